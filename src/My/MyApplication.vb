' Makes FormMain the form the application framework opens at start.
Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SelviNo.FormMain
        End Sub

    End Class

End Namespace
