Imports System.IO

Namespace RenleTro.Logger

    ''' <summary>
    ''' Levels from least to most severe. The names are the ones the programs use; names of one
    ''' rank (Warn and Warning, the error names, Fatal and Critical) sit next to each other so a
    ''' logger set to the first of them writes them all.
    ''' </summary>
    Public Enum LogLevel
        All = 0
        TRAC = 10
        Debug = 20
        Info = 30
        Warn = 40
        Warning = 41
        [Error] = 50
        ERR = 51
        ERROR_LEVEL = 52
        ERROR_OCCURRED = 53
        LEV_ERROR = 54
        Exception = 55
        Exceptions = 56
        Fatal = 60
        Critical = 61
        LEV_MANDATORY = 90
        Off = 100
    End Enum

    ''' <summary>
    ''' The program's log: every message goes to each logger added. LogMsg writes only to loggers
    ''' whose level the message reaches; LogMsgUncond writes to all of them.
    ''' </summary>
    Public Class AppLogger
        Private Shared ReadOnly Loggers As New List(Of FileLogger)

        Public Shared Sub Clear()
            SyncLock Loggers
                Loggers.Clear()
            End SyncLock
        End Sub

        Public Shared Sub Add(ByVal logger As FileLogger)
            SyncLock Loggers
                Loggers.Add(logger)
            End SyncLock
        End Sub

        Public Shared Sub LogMsg(ByVal level As LogLevel, ByVal fmt As String, ParamArray args() As Object)
            Write(level, fmt, args, False)
        End Sub

        Public Shared Sub LogMsgUncond(ByVal level As LogLevel, ByVal msg As String, ParamArray args() As Object)
            Write(level, msg, args, True)
        End Sub

        ''' <summary>
        ''' A message with {0} placeholders is formatted with the arguments; otherwise the
        ''' arguments are appended to it, separated by spaces.
        ''' </summary>
        Private Shared Sub Write(ByVal level As LogLevel, ByVal fmt As String, ByVal args() As Object, ByVal always As Boolean)
            If args Is Nothing Then args = New Object() {}
            Dim text As String = fmt
            Try
                If args.Length > 0 AndAlso fmt.Contains("{0") Then
                    text = String.Format(fmt, args)
                ElseIf args.Length > 0 Then
                    text = fmt & " " & String.Join(" ", args)
                End If
            Catch ex As FormatException
                text = fmt & " " & String.Join(" ", args)
            End Try
            SyncLock Loggers
                For Each l As FileLogger In Loggers
                    If always OrElse level >= l.Level Then l.Write(level, text)
                Next
            End SyncLock
        End Sub
    End Class

    ''' <summary>
    ''' Appends timestamped lines to "program name".log beside the program.
    ''' </summary>
    Public Class FileLogger
        Friend ReadOnly Level As LogLevel
        Private ReadOnly _path As String

        Public Sub New(ByVal level As LogLevel)
            Me.Level = level
            Dim entry As Reflection.Assembly = Reflection.Assembly.GetEntryAssembly()
            _path = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, If(entry Is Nothing, "App", entry.GetName().Name) & ".log")
        End Sub

        Friend Sub Write(ByVal level As LogLevel, ByVal text As String)
            Try
                File.AppendAllText(_path, String.Format("{0:yyyy-MM-dd HH:mm:ss.fff} {1,-14} {2}{3}", DateTime.Now, level, text, Environment.NewLine))
            Catch ex As IOException
                ' A log that cannot be written must not stop the program.
            End Try
        End Sub
    End Class

End Namespace
