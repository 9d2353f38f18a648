' Stand-in for the Core service and its client library, a server that can't be had here. The
' endpoint name names the server's data: "<endpoint name>.csv" beside the program, one order a line
' (sequence number, material number, finish). An endpoint with no such file cannot be reached.
Imports System.IO
Imports System.Threading
Imports MELLELIO.CabineTrack.TagStructure

Namespace RenleTro.CabineTrack.Syritec.Core

    Public Enum ErrorCode
        None
        Unknown
    End Enum

    Public Class CoreAuthResponse
        Private ReadOnly mCode As ErrorCode
        Public Property ErrMsg As String

        Public Sub New(code As ErrorCode, message As String)
            mCode = code
            ErrMsg = message
        End Sub

        Public ReadOnly Property IsError As Boolean
            Get
                Return mCode <> ErrorCode.None
            End Get
        End Property
    End Class

    Public Class Observation
        Public Enum ObservationType
            Portal
        End Enum

        Public ReadOnly Property Time As Date
        Public ReadOnly Property TagHex As String
        Public ReadOnly Property Location As String
        Public ReadOnly Property Antenna As Integer
        Public ReadOnly Property Type As ObservationType
        Public ReadOnly Property UserId As String
        Public ReadOnly Property Count As Integer
        Public ReadOnly Property RSSI As String

        Public Sub New(time As Date, tagHex As String, location As String, antenna As Integer, type As ObservationType, userId As String, count As Integer, rssi As String)
            Me.Time = time
            Me.TagHex = tagHex
            Me.Location = location
            Me.Antenna = antenna
            Me.Type = type
            Me.UserId = userId
            Me.Count = count
            Me.RSSI = rssi
        End Sub
    End Class

    Public Class ScanObservationResponse
        Public Property SeqNo As String
        Public Property MATNR As String
        Public Property Finish As String
        Public Property BDTER As Date
    End Class

    Public Class lstScanObservationResponse
        Public Property lstScanObsvResp As New List(Of ScanObservationResponse)
    End Class

    Public Class CoreClientControl
        Public Delegate Sub ConnectionStatusChangedDelegate(sender As Object, isConnected As Boolean)
        Public Delegate Sub AuthenticationChangedDelegate(sender As Object, response As CoreAuthResponse)

        Public Event ConnectionStatusChanged As ConnectionStatusChangedDelegate
        Public Event AuthenticationChanged As AuthenticationChangedDelegate

        Private ReadOnly mOrdersFile As String
        Private ReadOnly mActivationKey As String
        Private mThread As Thread
        Private mStopped As Boolean
        Private mAuthenticated As Boolean

        Public Sub New(endpointName As String, activationKey As String)
            mOrdersFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, endpointName & ".csv")
            mActivationKey = activationKey
        End Sub

        ''' <summary>
        ''' Connects and signs in in the background: a reachable server accepts a key that is not
        ''' blank.
        ''' </summary>
        Public Sub Start()
            mThread = New Thread(AddressOf SignIn) With {.IsBackground = True}
            mThread.Start()
        End Sub

        Private Sub SignIn()
            Dim reachable As Boolean = File.Exists(mOrdersFile)
            If Not mStopped Then RaiseEvent ConnectionStatusChanged(Me, reachable)
            Dim response As CoreAuthResponse
            If Not reachable Then
                response = New CoreAuthResponse(ErrorCode.Unknown, "No Core server at " & mOrdersFile)
            ElseIf String.IsNullOrWhiteSpace(mActivationKey) Then
                response = New CoreAuthResponse(ErrorCode.Unknown, "The activation key is blank")
            Else
                response = New CoreAuthResponse(ErrorCode.None, "")
            End If
            mAuthenticated = Not response.IsError
            If Not mStopped Then RaiseEvent AuthenticationChanged(Me, response)
        End Sub

        ''' <summary>
        ''' False while not signed in; else one response per observation, looked up by the
        ''' sequence number of its tag in the orders file.
        ''' </summary>
        Public Function LogPortalObservation(observations As List(Of Observation), ByRef response As lstScanObservationResponse) As Boolean
            If Not mAuthenticated OrElse Not File.Exists(mOrdersFile) Then Return False
            Dim orders As New Dictionary(Of String, String())
            For Each line As String In File.ReadAllLines(mOrdersFile)
                Dim fields As String() = line.Split(","c)
                If fields.Length = 3 Then orders(fields(0).Trim()) = fields
            Next
            response = New lstScanObservationResponse()
            For Each obs As Observation In observations
                Dim seqNo As String = Tag128.TryConvertTagHexToTag128(obs.TagHex).SeqId.ToString()
                Dim order As String() = Nothing
                If orders.TryGetValue(seqNo, order) Then
                    response.lstScanObsvResp.Add(New ScanObservationResponse With {.SeqNo = seqNo, .MATNR = order(1).Trim(), .Finish = order(2).Trim(), .BDTER = obs.Time})
                Else
                    response.lstScanObsvResp.Add(New ScanObservationResponse With {.SeqNo = seqNo, .BDTER = Date.MinValue})
                End If
            Next
            Return True
        End Function

        Public Sub Shutdown()
            mStopped = True
            mAuthenticated = False
        End Sub

        Public Sub ShutdownWithWait(ms As Integer)
            Shutdown()
            If mThread IsNot Nothing Then mThread.Join(ms)
        End Sub
    End Class

End Namespace
