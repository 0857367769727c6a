''' <summary>
''' Zeigt Kurzinformationen zum Programm an.
''' 1. Programmversion
''' 2. Adressdaten des SF-Software
''' 3. Updatestatus
''' </summary>
Public Class FormInfo
    ''' <summary>
    ''' Closes the dialog without changing any setting.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub FormInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.LabelProgramm.Text = My.Settings.Programmname
        Me.LabelVersion.Text = My.Settings.Programmversion
        Me.LabelAutor.Text = "SF-Software" & vbNewLine
        Me.LabelAutor.Text += "Hans Beispiel" & vbNewLine
        Me.LabelAutor.Text += "Musterstraße 1" & vbNewLine
        Me.LabelAutor.Text += "D-12345 Musterstadt" & vbNewLine
        Me.LabelAutor.Text += "info@sf-software.example" & vbNewLine
        Me.LabelAutor.Text += "www.SF-Software.example" & vbNewLine

        ' When the invoice number is empty, LabelRegister keeps the text it already had.
        If setting.Rechnungsnummer <> "" Then Me.LabelRegister.Text = "Vollversion - Rechnungsnummer: " & setting.Rechnungsnummer
        ' GetUpdate is called only while VersionAktuell is still empty, so a version that is
        ' already known is not fetched again.
        If prg.VersionAktuell = "" Then prg.GetUpdate()
        ' If no current version is known even after that, GroupBox1 stays hidden and no update
        ' check runs.
        If prg.VersionAktuell <> "" Then
            Me.GroupBox1.Visible = True
            If prg.vollversion Then
                ' Val turns both version strings into numbers, so "2.1" against an installed "2.0"
                ' gives 2.1 > 2.0 and shows the update notice.
                If Val(prg.VersionAktuell) > Val(My.Settings.Programmversion) Then
                    Me.LabelUpdate.Text = "Es gibt eine aktuellere Version. Diese können Sie kostenlos laden."
                    Me.LabelUpdate.ForeColor = Color.Red
                    Me.ButtonUpdate.Visible = True
                End If
                ' The upgrade box appears only when the upgrade is more than 0.6 ahead: an upgrade
                ' of 2.7 over 2.0 shows it, but 2.5 does not.
                If Val(prg.VersionUpgrade) > Val(My.Settings.Programmversion) + 0.6 Then
                    GroupBoxUpgrade.Visible = True
                End If

            Else
                ' Without a full version, the check uses the upgrade version instead of the
                ' current version.
                If Val(prg.VersionUpgrade) > Val(My.Settings.Programmversion) Then
                    Me.LabelUpdate.Text = "Es gibt eine aktuellere Version. Diese können Sie kostenlos laden."
                    Me.LabelUpdate.ForeColor = Color.Red
                    Me.ButtonUpdate.Visible = True
                End If
            End If
        End If
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        Try
            ' Picks the same link the Load check used, so the download matches the notice.
            If prg.vollversion Then
                Process.Start(prg.VersionAktuellLink)
            Else
                Process.Start(prg.VersionUpgradeLink)
            End If

        Catch ex As Exception
            MessageBox.Show("Fehler beim Updatedownload: " & ex.Message)
        End Try
    End Sub

    Private Sub ButtonUpgrade_Click(sender As Object, e As EventArgs) Handles ButtonUpgrade.Click
        Try
            Process.Start(prg.VersionUpgradeLink)

        Catch ex As Exception
            MessageBox.Show("Fehler beim Upgradedownload: " & ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Process.Start("http://www.sf-software.example")
        Catch ex As Exception

        End Try
    End Sub

End Class
