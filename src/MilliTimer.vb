Namespace Global.Pribevel

    ' =============================================================================================================
    '   MILLITIMER
    ' =============================================================================================================

    ''' <summary>
    ''' Raises MilliTimerElapsed every Interval milliseconds from a background thread of its own, so
    ''' the handler must marshal onto the form's thread itself. The thread does not keep the process
    ''' alive, and after Stop no new MilliTimerElapsed starts.
    ''' </summary>
    Friend Class MilliTimer

        Friend Event MilliTimerElapsed()

        Private _Interval As Int32
        Private Running As Boolean

        Sub New(ByVal Interval As Int32)
            _Interval = Interval
        End Sub

        Property Interval() As Int32
            Get
                Return _Interval
            End Get
            Set(ByVal Value As Int32)
                _Interval = Value
            End Set
        End Property

        Sub Start()
            If Running Then Exit Sub
            Running = True
            Dim t As New Threading.Thread(AddressOf Run)
            t.IsBackground = True
            t.Start()
        End Sub

        Sub [Stop]()
            Running = False
        End Sub

        Private Sub Run()
            Do
                Threading.Thread.Sleep(_Interval)
                If Not Running Then Exit Do
                Try
                    RaiseEvent MilliTimerElapsed()
                Catch ex As Exception When Not Running
                    ' A tick that began just before Stop may find its form already closed.
                End Try
            Loop
        End Sub

    End Class

End Namespace
