''' <summary>
''' Drives the number boxes through the running form: a typed velocity is capped and plays at the
''' capped value, empty text keeps the last number, and the Up arrow steps a box by one.
''' </summary>
Public Class BoxTests

    <Fact>
    Sub TypedVelocityIsLimitedAndPlaysAtItsNewValue()
        WithForm(Sub(f)
                     f.txt_Velocity.Focus()
                     Application.DoEvents()
                     f.txt_Velocity.Text = "200"
                     ' Moving the focus away raises LostFocus, which rewrites the capped number as
                     ' text.
                     f.GroupBox_Controls.Focus()
                     Application.DoEvents()
                     Assert.Equal("127", f.txt_Velocity.Text)
                     f.txt_Octave.Text = "2"
                     SendKey(f, Keys.A, True)
                     f.PollSlots()
                     Assert.Equal(1000.0F, ReadSlot(84))

                     ' Empty text fails to parse, so the box keeps 127 and the slot holds its
                     ' value.
                     f.txt_Velocity.Text = ""
                     f.PollSlots()
                     Assert.Equal(1000.0F, ReadSlot(84))
                     SendKey(f, Keys.A, False)
                 End Sub)
    End Sub

    <Fact>
    Sub UpArrowInABoxStepsItsNumber()
        WithForm(Sub(f)
                     SendKey(f.txt_ArrowUpSlot, Keys.Up, True)
                     SendKey(f.txt_ArrowUpSlot, Keys.Up, False)
                     Assert.Equal("101", f.txt_ArrowUpSlot.Text)
                 End Sub)
    End Sub

End Class
