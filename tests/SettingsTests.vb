''' <summary>
''' Checks that Save_INI and Load_INI carry the boxes and the window position across, and that bad
''' lines are skipped and a far position is pulled back on screen.
''' </summary>
Public Class SettingsTests

    <Fact>
    Sub SavedBoxesAndPositionComeBackThroughLoad_INI()
        WithForm(Sub(f)
                     Assert.Matches("^Pribevel MusicKeys \d+\.\d+", f.Text)
                     f.txt_Velocity.NumericValue = 100
                     f.txt_Octave.NumericValue = 2
                     f.Location = New Point(40, 30)
                     Save_INI()
                     ' Load_INI overwrites these changes, which shows that the values come from
                     ' the file.
                     f.txt_Velocity.NumericValue = 5
                     f.txt_Octave.NumericValue = 0
                     f.Location = New Point(0, 0)

                     Load_INI()
                     Assert.Equal("100", f.txt_Velocity.Text)
                     Assert.Equal("2", f.txt_Octave.Text)
                     Assert.Equal(New Point(40, 30), f.Location)
                     SendKey(f, Keys.A, True)
                     f.PollSlots()
                     Assert.Equal(787.4F, ReadSlot(84), 1)
                     SendKey(f, Keys.A, False)
                 End Sub)
    End Sub

    <Fact>
    Sub UnreadableLinesAreSkippedAndAFarPositionIsBroughtOnScreen()
        WithForm(Sub(f)
                     ' The abc value and the line with no equals sign are skipped, so velocity
                     ' keeps its starting 64, and LimitFormPosition pulls the window back into the
                     ' working area.
                     IO.File.WriteAllLines(INI_FileName, {"txt_Velocity=abc", "txt_Octave=3", "garbage", "Left=50000", "Top=-9000"})
                     Load_INI()
                     Assert.Equal(64, f.txt_Velocity.NumericValueInteger)
                     Assert.Equal(3, f.txt_Octave.NumericValueInteger)
                     Assert.True(Screen.GetWorkingArea(f).Contains(f.Bounds))
                 End Sub)
    End Sub

End Class
