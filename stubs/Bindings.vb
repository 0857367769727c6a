' STAND-IN for one behaviour of Mono's data binding: a Binding on a plain object listens only for a
' <Property>Changed event of its data source and ignores INotifyPropertyChanged, which is all that
' My.Settings raises. So a control bound to a setting did not show what the program's code assigns
' to the setting (loading a letter or a design), as it does on .NET. When a setting changes, this
' makes the open forms' bindings on that setting read the value again.
Namespace My

    Partial Friend NotInheritable Class MySettings

        Private Sub BindungenNachziehen(ByVal sender As Object, ByVal e As Global.System.ComponentModel.PropertyChangedEventArgs) Handles Me.PropertyChanged
            For Each form As Form In Application.OpenForms
                BindungenLesen(form, e.PropertyName)
            Next
        End Sub

        Private Sub BindungenLesen(ByVal steuerelement As Control, ByVal einstellung As String)
            For Each bindung As Binding In steuerelement.DataBindings
                If bindung.DataSource Is Me AndAlso bindung.BindingMemberInfo.BindingField = einstellung Then bindung.ReadValue()
            Next
            For Each kind As Control In steuerelement.Controls
                BindungenLesen(kind, einstellung)
            Next
        End Sub

    End Class

End Namespace
