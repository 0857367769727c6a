''' <summary>
''' Shows the installed version beside the current and upgrade versions that prg.GetUpdate supplies,
''' and picks which offers to reveal. GetUpdate runs first in Load because every later check reads
''' the prg fields it fills. Full versions get the update button when the current version is newer,
''' and the upgrade group when the upgrade version is far enough ahead. Demo versions get the update
''' button only when the upgrade version is newer. The update and upgrade buttons open links from
''' prg through Process.Start and report failures in a message box.
''' </summary>
Public Class FormUpdate

    Private Sub FormUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        prg.GetUpdate()
        LabelInstalliert.Text = My.Settings.Programmversion
        LabelUpdateversion.Text = prg.VersionAktuell
        LabelUpgradeversion.Text = prg.VersionUpgrade
        ' An empty current version leaves the group box hidden, so only the version labels are
        ' shown.
        If prg.VersionAktuell <> "" Then
            GroupBox1.Visible = True
            If prg.vollversion = True Then

                ' Val compares the leading numeric part, so "1.10" reads as 1.1 and counts as
                ' lower than "1.9".
                If Val(prg.VersionAktuell) > Val(My.Settings.Programmversion) Then
                    LabelUpdate.Text = "Es gibt eine aktuellere Version. Diese können Sie kostenlos laden."
                    LabelUpdate.ForeColor = Color.Red
                    ButtonUpdate.Visible = True
                End If

                ' The upgrade must lead by more than 0.6. For example, with "2.1" installed, "2.8"
                ' shows the group (2.8 > 2.7) and "2.5" does not.
                If Val(prg.VersionUpgrade) > Val(My.Settings.Programmversion) + 0.6 Then
                    GroupBoxUpgrade.Visible = True
                End If
            Else
                ' Demo-Version
                If Val(prg.VersionUpgrade) > Val(My.Settings.Programmversion) Then
                    LabelUpdate.Text = "Es gibt eine aktuellere Version. Wir empfehlen diese zu installieren."
                    LabelUpdate.ForeColor = Color.Red
                    ButtonUpdate.Visible = True
                End If
            End If

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Process.Start("http://www.vendor.example")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButtonUpgrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpgrade.Click
        Try
            Process.Start(prg.VersionUpgradeLink)
        Catch ex As Exception
            MessageBox.Show("Fehler beim Upgradedownload: " & ex.Message)
        End Try
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        Try
            ' The link matches the comparison made in Load: full versions use the current-version
            ' link, and demos use the upgrade link.
            If prg.vollversion = True Then
                Process.Start(prg.VersionAktuellLink)
            Else
                Process.Start(prg.VersionUpgradeLink)
            End If
        Catch ex As Exception
            MessageBox.Show("Fehler beim Updatedownload: " & ex.Message)
        End Try
    End Sub
End Class
