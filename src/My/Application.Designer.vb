Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global._18F45K22.Form1
        End Sub
    End Class
End Namespace
