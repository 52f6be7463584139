' Each test shows the program's one Form1 and shares its settings and slots files: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' =============================================================================================================
'   FORM RUNNER
' =============================================================================================================

Friend Module FormRunner

    ''' <summary>
    ''' Runs Test on a UI thread of its own with the program's Form1 (My.Forms keeps one per thread)
    ''' loaded from no settings file and shown, then closes it as a user would.
    ''' </summary>
    Friend Sub WithForm(ByVal Test As Action(Of Form1))
        IO.File.Delete(INI_FileName)
        Dim Failure As Exception = Nothing
        Dim t As New Threading.Thread(
            Sub()
                Dim f As Form1 = Global.PriteRel.My.MyProject.Forms.Form1
                Try
                    f.Show()
                    Application.DoEvents()
                    Test(f)
                Catch ex As Exception
                    Failure = ex
                Finally
                    f.Close()
                End Try
            End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        t.Join()
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    ''' <summary>
    ''' Sends a key message to Target as the message loop does: through the program's message
    ''' filters, then the control's key preprocessing and its window procedure.
    ''' </summary>
    Friend Sub SendKey(ByVal Target As Control, ByVal k As Keys, ByVal Down As Boolean)
        Dim m As Message = Message.Create(Target.Handle, If(Down, Pribevel.Keyboard.WM_KEYDOWN, Pribevel.Keyboard.WM_KEYUP), New IntPtr(k), IntPtr.Zero)
        If Application.FilterMessage(m) OrElse Target.PreProcessMessage(m) Then Exit Sub
        Target.WindowTarget.OnMessage(m)
    End Sub

    ''' <summary>
    ''' Lets the form handle its messages, the timer's polls among them, for Milliseconds.
    ''' </summary>
    Friend Sub PumpMessages(ByVal Milliseconds As Int32)
        Dim Watch As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        Do While Watch.ElapsedMilliseconds < Milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop
    End Sub

    Friend Function ReadSlot(ByVal Slot As Int32) As Single
        Using fs As New IO.FileStream(Pribevel.Slots.SlotsFile, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            fs.Position = Slot * 4
            Return New IO.BinaryReader(fs).ReadSingle()
        End Using
    End Function

End Module
