' Stand-in for the maker's RenleTro.Logger library, which no registry serves: the loggers the
' forms add and the messages they log, written to a daily file and to the event log.
Imports System.IO

Namespace RenleTro.Logger

    ''' <summary>
    ''' A logger at a level writes messages at that level and the ones before it.
    ''' </summary>
    Public Enum LogLevel
        RuntimeError
        Trace
        Verbose
        Debug
    End Enum

    Public MustInherit Class LoggerBase
        Public ReadOnly Property Level As LogLevel

        Protected Sub New(level As LogLevel)
            Me.Level = level
        End Sub

        Public MustOverride Sub Write(level As LogLevel, source As String, text As String)

        ''' <summary>
        ''' Two loggers are equal when they are of the same kind and level.
        ''' </summary>
        Public Overrides Function Equals(obj As Object) As Boolean
            Return obj IsNot Nothing AndAlso obj.GetType() Is Me.GetType() AndAlso DirectCast(obj, LoggerBase).Level = Level
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return Level
        End Function
    End Class

    Public NotInheritable Class AppLogger
        Private Shared ReadOnly mLoggers As New List(Of LoggerBase)

        ''' <summary>
        ''' A logger equal to one already added is skipped.
        ''' </summary>
        Public Shared Sub Add(logger As LoggerBase)
            SyncLock mLoggers
                If Not mLoggers.Contains(logger) Then mLoggers.Add(logger)
            End SyncLock
        End Sub

        Public Shared Sub Remove(logger As LoggerBase)
            SyncLock mLoggers
                mLoggers.Remove(logger)
            End SyncLock
        End Sub

        Public Shared Sub LogMsg(level As LogLevel, text As String)
            LogMsg(level, "", text)
        End Sub

        Public Shared Sub LogMsg(level As LogLevel, source As String, ex As Exception)
            LogMsg(level, source, ex.ToString())
        End Sub

        Public Shared Sub LogMsg(level As LogLevel, source As String, text As String)
            SyncLock mLoggers
                For Each logger As LoggerBase In mLoggers
                    If level <= logger.Level Then logger.Write(level, source, text)
                Next
            End SyncLock
        End Sub
    End Class

    ''' <summary>
    ''' Writes dated lines to Logs/yyyy-MM-dd.log under RenleTro in LocalApplicationData.
    ''' </summary>
    Public Class FileLogger
        Inherits LoggerBase

        Public Sub New()
            Me.New(LogLevel.Trace)
        End Sub

        Public Sub New(level As LogLevel)
            MyBase.New(level)
        End Sub

        Public Shared ReadOnly Property LogFile As String
            Get
                Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "RenleTro", "Logs", Date.Now.ToString("yyyy-MM-dd") & ".log")
            End Get
        End Property

        Public Overrides Sub Write(level As LogLevel, source As String, text As String)
            Dim file As String = LogFile
            Directory.CreateDirectory(Path.GetDirectoryName(file))
            IO.File.AppendAllText(file, String.Format("{0:yyyy-MM-dd HH:mm:ss.fff} {1} {2}: {3}{4}", Date.Now, level, source, text, Environment.NewLine))
        End Sub
    End Class

    Public Class WindowsEventLogLogger
        Inherits LoggerBase

        Private ReadOnly mSource As String

        Public Sub New(level As LogLevel, source As String, logName As String)
            MyBase.New(level)
            mSource = source
            If Not EventLog.SourceExists(source) Then EventLog.CreateEventSource(source, logName)
        End Sub

        Public Overrides Sub Write(level As LogLevel, source As String, text As String)
            EventLog.WriteEntry(mSource, source & ": " & text, If(level = LogLevel.RuntimeError, EventLogEntryType.Error, EventLogEntryType.Information))
        End Sub
    End Class

End Namespace
