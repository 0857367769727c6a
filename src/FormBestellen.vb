''' <summary>
''' Bestellung der Vollversion und Freischaltung mit Rechnungsnummer, Code und Freischaltcode.
''' </summary>
Public Class FormBestellen

    ''' <summary>
    ''' Reloads any stored invoice number, code and key, so a user who retries unlocking does not
    ''' retype them.
    ''' </summary>
    Private Sub FormBestellen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBoxRechnungsnummer.Text = setting.Rechnungsnummer
        TextBoxCode.Text = setting.Code
        TextBoxKey.Text = setting.Key
    End Sub

    ''' <summary>
    ''' The product name and the version setting go into the query string. Any failure to start the
    ''' opener is swallowed, so the dialog stays open without a message.
    ''' </summary>
    Private Sub ButtonBestellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBestellen.Click
        Try
            Process.Start("http://www.vendor.example/steuerung.aspx?seite=bestellen&programm=" & My.Application.Info.ProductName _
            & "&version=" & My.Settings.Programmversion)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButtonFreischalten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFreischalten.Click
        ' Nur ein Freischaltcode, den prg.Lizenz annimmt, macht die Vollversion; ein Fehler der Prüfung gilt als Ablehnung.
        Dim gültig As Boolean = False
        Try
            gültig = prg.Lizenz(TextBoxRechnungsnummer.Text, TextBoxKey.Text, TextBoxCode.Text)
        Catch ex As Exception
        End Try
        If gültig Then
            ' Runs only after prg.Lizenz returned True. On rejection nothing is stored, so the
            ' earlier values survive.
            setting.Rechnungsnummer = TextBoxRechnungsnummer.Text
            setting.Code = TextBoxCode.Text
            setting.Key = TextBoxKey.Text
            ' Saved before freischalten, so the unlock is already persisted when the form updates
            ' itself.
            setting.save()
            prg.vollversion = True
            prg.freischalten()
            MessageBox.Show("Vielen Dank! Das Programm ist jetzt als Vollversion freigeschaltet.")
            Me.Close()
        Else
            MessageBox.Show("Der Freischaltcode ist nicht gültig. Das Programm bleibt eine Sharewareversion.")
        End If
    End Sub

    Private Sub ButtonAbbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAbbruch.Click
        Me.Close()
    End Sub

End Class
