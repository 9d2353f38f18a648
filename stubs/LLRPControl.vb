' Stand-in for the maker's LLRP reader control, which no registry serves; the reader is a device
' and is not rebuilt. This reader is whatever serves tag reports over TCP at the address, one a
' line: "<EPC hex> <antenna> <RSSI>" (for a try, nc -lk 127.0.0.1 5084).
Imports System.Globalization
Imports System.IO
Imports System.Net.Sockets
Imports System.Threading
Imports MELLELIO.CabineTrack.TagStructure

Namespace RenleTro

    Public Class LLRPControl

        Public Enum CtrlState
            Disconnected
            Idle
        End Enum

        Public Enum CtrlEventId
            EnableRead
        End Enum

        Public Class RFIDMode
            Public Enum RFIDModeIdentifier
                MaxThroughput
                HybridMode
                DenseReader_M4
                DenseReader_M8
                MaxMiller
                AutoSet
                AutoSet_Statid
                AutoSet_Static_Fast
                AutoSet_Static_DRM
            End Enum

            Public Enum RFIDSearchMode
                Reader_Selected
                Single_Target
                Dual_Target
                Single_Target_With_Suppression
            End Enum

            Public Enum RFIDSession
                Session0
                Session1
                Session2
                Session3
            End Enum

            Public Property ReaderMode As RFIDModeIdentifier
            Public Property SearchMode As RFIDSearchMode
            Public Property Session As RFIDSession
        End Class

        Public Class TagActivity
            Public Property EPCTag As EpcTag
            Public Property Antenna As Integer
            Public Property RSSI As Double
        End Class

        Private Class AntennaConfig
            Public Enabled As Boolean
            Public TxPower As Double
            Public RxSensitivity As Double
        End Class

        Public Delegate Sub ConnectionStatusChangedDelegate(isConnected As Boolean)
        Public Delegate Sub StatusChangeDelegate(sender As LLRPControl, state As CtrlState)
        Public Delegate Sub TagObservedDelegate(sender As Object, tags As ArrayList)

        Public Event ConnectionStatusChanged As ConnectionStatusChangedDelegate
        Public Event StatusChange As StatusChangeDelegate
        Public Event TagsObserved As TagObservedDelegate

        Private Const LlrpPort As Integer = 5084
        Private Const RetryMs As Integer = 3000
        Private ReadOnly mHost As String
        Private ReadOnly mPort As Integer = LlrpPort
        Private ReadOnly mAntennas As New Dictionary(Of Integer, AntennaConfig)
        Private ReadOnly mMode As New RFIDMode()
        Private mThread As Thread
        Private mClient As TcpClient
        Private mStopped As Boolean
        Private mReading As Boolean
        Private mLastReported As Boolean?

        ''' <summary>
        ''' The key the form signs in to Core with: this stand-in's is the reader address.
        ''' </summary>
        Public ReadOnly Property ActivationKey As String
        Public ReadOnly Property IsConnected As Boolean

        Public ReadOnly Property IsRunning As Boolean
            Get
                Return mThread IsNot Nothing AndAlso mThread.IsAlive
            End Get
        End Property

        ''' <param name="address">"host" or "host:port"</param>
        Public Sub New(address As String)
            ActivationKey = address
            Dim parts As String() = address.Split(":"c)
            mHost = parts(0)
            If parts.Length > 1 Then mPort = Integer.Parse(parts(1))
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub(sender, e) Shutdown()
        End Sub

        Public Sub SetRFIDConfig(readerMode As RFIDMode.RFIDModeIdentifier, session As RFIDMode.RFIDSession, searchMode As RFIDMode.RFIDSearchMode)
            mMode.ReaderMode = readerMode
            mMode.Session = session
            mMode.SearchMode = searchMode
        End Sub

        Public Sub ClearAntennaConfiguration()
            SyncLock mAntennas
                mAntennas.Clear()
            End SyncLock
        End Sub

        Public Sub SetAntennaConfiguration(port As Integer, enabled As Boolean, txPower As Double, rxSensitivity As Double)
            SyncLock mAntennas
                mAntennas(port) = New AntennaConfig With {.Enabled = enabled, .TxPower = txPower, .RxSensitivity = rxSensitivity}
            End SyncLock
        End Sub

        Public Sub EnableRead(id As CtrlEventId)
            mReading = True
        End Sub

        Public Sub DisableRead()
            mReading = False
        End Sub

        ''' <summary>
        ''' Connects in the background, retrying every few seconds while it cannot.
        ''' </summary>
        Public Sub Start()
            mThread = New Thread(AddressOf Run) With {.IsBackground = True}
            mThread.Start()
        End Sub

        Public Sub Shutdown()
            mStopped = True
            Dim client As TcpClient = mClient
            If client IsNot Nothing Then client.Close()
        End Sub

        Public Sub ShutdownWithWait(ms As Integer)
            Shutdown()
            If mThread IsNot Nothing Then mThread.Join(ms)
        End Sub

        Private Sub Run()
            Do Until mStopped
                Try
                    mClient = New TcpClient()
                    mClient.Connect(mHost, mPort)
                    Using reader As New StreamReader(mClient.GetStream())
                        SetConnected(True)
                        If Not mStopped Then RaiseEvent StatusChange(Me, CtrlState.Idle)
                        Dim line As String = reader.ReadLine()
                        Do Until line Is Nothing OrElse mStopped
                            Report(line)
                            line = reader.ReadLine()
                        Loop
                    End Using
                Catch ex As Exception When TypeOf ex Is SocketException OrElse TypeOf ex Is IOException OrElse TypeOf ex Is ObjectDisposedException
                End Try
                mClient.Close()
                SetConnected(False)
                If Not mStopped Then RaiseEvent StatusChange(Me, CtrlState.Disconnected)
                If Not mStopped Then Thread.Sleep(RetryMs)
            Loop
        End Sub

        ''' <summary>
        ''' Raised on a change only, and on the first failed try.
        ''' </summary>
        Private Sub SetConnected(connected As Boolean)
            _IsConnected = connected
            If mStopped OrElse mLastReported = connected Then Return
            mLastReported = connected
            RaiseEvent ConnectionStatusChanged(connected)
        End Sub

        ''' <summary>
        ''' As a reader does, a line from a port that is not enabled, or below its sensitivity, is not
        ''' reported; nor is one that is not a tag report, or that arrives while reading is off.
        ''' </summary>
        Private Sub Report(line As String)
            Dim fields As String() = line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            Dim antenna As Integer
            Dim rssi As Double
            If Not mReading OrElse fields.Length <> 3 OrElse Not Integer.TryParse(fields(1), antenna) OrElse Not Double.TryParse(fields(2), NumberStyles.Float, CultureInfo.InvariantCulture, rssi) Then Return
            Dim config As AntennaConfig = Nothing
            SyncLock mAntennas
                If Not mAntennas.TryGetValue(antenna, config) OrElse Not config.Enabled OrElse rssi < config.RxSensitivity Then Return
            End SyncLock
            Dim tag As EpcTag = Tag128Factory.CreateTag(fields(0))
            If tag Is Nothing Then Return
            RaiseEvent TagsObserved(Me, New ArrayList From {New TagActivity With {.EPCTag = tag, .Antenna = antenna, .RSSI = rssi}})
        End Sub
    End Class

End Namespace
