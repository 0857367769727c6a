''' <summary>
''' Dialog with two closing buttons: one opens a web feedback page, and the other first saves the
''' DialogMeinung setting if the checkbox is ticked.
''' </summary>
Public Class FrmMeinung

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Me.CheckBox1.Checked Then
            My.Settings.DialogMeinung = True
            My.Settings.Save()
        End If
        Me.Close()
    End Sub

    Private Sub FrmMeinung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The checkbox stays visible only when prg.vollversion is True, so only then can Button1
        ' save the setting.
        If prg.vollversion = False Then Me.CheckBox1.Visible = False
    End Sub

    Private Sub ButtonMeinung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMeinung.Click
        Try
            ' Program name and version are joined by "  V "; a failed launch is ignored and the
            ' dialog still closes.
            Process.Start("http://www.feedback-portal.example/meinung.aspx?programm=" & My.Settings.Programmname & "  V " & My.Settings.Programmversion)
        Catch
        End Try
        Me.Close()
    End Sub

End Class
