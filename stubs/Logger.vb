' Stand-in for the maker's RenleTro logging library, written for this project from the program's calls.
Namespace RenleTro

    Public Class Logger
        Public Enum LogLevel
            Trace
            Debug
            Info
            Warning
            [Error]
            Urgent
        End Enum

        Friend Shared ReadOnly Loggers As New List(Of Logger)
        Private ReadOnly mLevel As LogLevel

        Public Sub New(ByVal Level As LogLevel)
            mLevel = Level
        End Sub

        Public Sub Log(ByVal Level As LogLevel, ByVal Format As String, ByVal ParamArray Args() As Object)
            If Level < mLevel Then Return
            Write(Level, Format, Args)
        End Sub

        Public Shared Sub LogMessage(ByVal Level As LogLevel, ByVal Format As String, Optional ByVal Args() As Object = Nothing)
            Dim targets As Logger()
            SyncLock Loggers
                targets = Loggers.ToArray()
            End SyncLock
            If targets.Length = 0 Then
                Console.Error.WriteLine(Line(Level, Format, Args))
            End If
            For Each l As Logger In targets
                l.Log(Level, Format, Args)
            Next
        End Sub

        Private Shared Sub Write(ByVal Level As LogLevel, ByVal Format As String, ByVal Args() As Object)
            Dim text As String = Line(Level, Format, Args)
            System.Diagnostics.Trace.WriteLine(text)
            Console.Error.WriteLine(text)
        End Sub

        Private Shared Function Line(ByVal Level As LogLevel, ByVal Format As String, ByVal Args() As Object) As String
            Dim message As String = Format
            If Args IsNot Nothing AndAlso Args.Length > 0 Then message = String.Format(Format, Args)
            Return DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff") & " " & Level.ToString() & " " & message
        End Function
    End Class

    Public Module Logging
        Public Sub ResetLoggers()
            SyncLock Logger.Loggers
                Logger.Loggers.Clear()
            End SyncLock
        End Sub

        Public Sub AddLogger(ByVal l As Logger)
            If l Is Nothing Then Return
            SyncLock Logger.Loggers
                Logger.Loggers.Add(l)
            End SyncLock
        End Sub

        Public Function InitializeLogger(ByVal Level As Logger.LogLevel) As Logger
            Return New Logger(Level)
        End Function

        Public Sub UninitializeLogger(ByVal Owner As Object)
            System.Diagnostics.Trace.Flush()
            ResetLoggers()
        End Sub
    End Module

    Public Class ExceptionForensics
        Public Shared Function FormatException(ByVal ex As Exception) As String
            Dim sb As New System.Text.StringBuilder
            Dim depth As Integer = 0
            While ex IsNot Nothing
                If depth > 0 Then sb.AppendLine().Append("---> Inner exception ").Append(depth).Append(": ")
                sb.Append(ex.GetType().FullName).Append(": ").Append(ex.Message)
                If ex.StackTrace IsNot Nothing Then sb.AppendLine().Append(ex.StackTrace)
                ex = ex.InnerException
                depth += 1
            End While
            Return sb.ToString()
        End Function
    End Class

End Namespace
