Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.CreditCards.CardValidator
        End Sub
    End Class
End Namespace
