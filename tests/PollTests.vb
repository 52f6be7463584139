''' <summary>
''' Checks how held keys reach the slots file, through the form's timer or a direct PollSlots, and
''' that MilliTimer raises no tick after Stop.
''' </summary>
Public Class PollTests

    <Fact>
    Sub HeldKeyWritesVelocityIntoItsSlotAndReleaseWritesZero()
        WithForm(Sub(f)
                     f.PollSlots()
                     SendKey(f, Keys.A, True)
                     ' No direct poll here: the form's own timer must write the slot while
                     ' messages are pumped.
                     PumpMessages(100)
                     Assert.Equal(503.937F, ReadSlot(60), 3)
                     SendKey(f, Keys.A, False)
                     PumpMessages(100)
                     Assert.Equal(0.0F, ReadSlot(60))
                 End Sub)
    End Sub

    <Fact>
    Sub SlotsFollowOctaveAndArrowsAndSkipSlotsPastTheEnd()
        WithForm(Sub(f)
                     ' Each octave moves a key by 12 slots: A sits at 60 at the start, at 84 at
                     ' octave 2, and at 0 here at octave -5.
                     f.txt_Octave.NumericValue = -5
                     SendKey(f, Keys.A, True)
                     SendKey(f, Keys.M, True)
                     f.PollSlots()
                     Assert.Equal(503.937F, ReadSlot(0), 3)
                     Assert.Equal(503.937F, ReadSlot(36), 3)
                     SendKey(f, Keys.A, False)
                     SendKey(f, Keys.M, False)
                     f.PollSlots()

                     f.txt_Octave.NumericValue = 0
                     ' With the first key at 980, OemMinus falls past slot 999 and is skipped
                     ' while Up still writes its slot 100, so the file keeps its 4000 bytes.
                     f.txt_FirstKeySlot.NumericValue = 980
                     SendKey(f, Keys.OemMinus, True)
                     SendKey(f, Keys.Up, True)
                     f.PollSlots()
                     Assert.Equal(503.937F, ReadSlot(100), 3)
                     Assert.Equal(4000, New IO.FileInfo(Pribevel.Slots.SlotsFile).Length)
                     SendKey(f, Keys.OemMinus, False)
                     SendKey(f, Keys.Up, False)
                     f.PollSlots()
                     Assert.Equal(0.0F, ReadSlot(100))
                 End Sub)
    End Sub

    <Fact>
    Sub MilliTimerTicksUntilStopped()
        Dim Ticks As Int32
        Dim t As New Pribevel.MilliTimer(100)
        AddHandler t.MilliTimerElapsed, Sub() Threading.Interlocked.Increment(Ticks)
        t.Interval = 5
        t.Start()
        Threading.Thread.Sleep(300)
        t.Stop()
        ' At 5 ms, 300 ms gives at most about 60 ticks; the low bound allows for coarse sleeps.
        Assert.InRange(Ticks, 10, 70)
        ' This wait lets a tick that was already sleeping at Stop end its loop before the count is
        ' taken.
        Threading.Thread.Sleep(50)
        Dim AfterStop As Int32 = Ticks
        Threading.Thread.Sleep(100)
        Assert.Equal(AfterStop, Ticks)
    End Sub

End Class
