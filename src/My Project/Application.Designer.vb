Namespace My

    ' Started by the compiler's My.Application (MyType WindowsForms): it shows Form1 and ends
    ' the program when Form1 closes.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PriteRel.Form1
        End Sub

    End Class

End Namespace
