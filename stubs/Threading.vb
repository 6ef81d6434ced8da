' Stand-in for the maker's RenleTro threading library, written for this project from the program's calls.
Namespace RenleTro.Threading

    Public MustInherit Class ThreadManager
        Protected QuitEvent As New System.Threading.ManualResetEvent(False)
        Private mThread As System.Threading.Thread
        Private ReadOnly mLock As New Object

        Protected MustOverride Sub ThreadMain()

        Public Overridable ReadOnly Property Name As String
            Get
                Return Me.GetType().Name
            End Get
        End Property

        Public ReadOnly Property IsOpen As Boolean
            Get
                Dim t As System.Threading.Thread = mThread
                Return t IsNot Nothing AndAlso t.IsAlive
            End Get
        End Property

        Public Sub Open()
            SyncLock mLock
                If IsOpen Then Return
                QuitEvent.Reset()
                mThread = New System.Threading.Thread(AddressOf ThreadMain)
                mThread.IsBackground = True
                mThread.Name = Name
                mThread.Start()
            End SyncLock
        End Sub

        Public Sub Close(Optional ByVal Timeout_ms As Integer = 0)
            Dim t As System.Threading.Thread
            SyncLock mLock
                QuitEvent.Set()
                t = mThread
            End SyncLock
            If t Is Nothing OrElse t Is System.Threading.Thread.CurrentThread Then Return
            t.Join(If(Timeout_ms > 0, Timeout_ms, 5000))
        End Sub
    End Class

End Namespace
