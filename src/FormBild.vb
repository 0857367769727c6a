Public Class FormBild

    Private Sub ButtonDurchsuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDurchsuchen.Click
        Dim proceed As Boolean = Me.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK
        If proceed Then
            My.Settings.Bildpfad = Me.OpenFileDialog1.FileName

            Try
                ' A load failure is swallowed, and Bildpfad then already holds the new path while
                ' the old picture stays.
                prg.Bild = Image.FromFile(My.Settings.Bildpfad)
                Me.PictureBoxVorschau.BackgroundImage = prg.Bild
            Catch ex As Exception
            End Try

        End If
        ' This runs even after Cancel, so the width is saved and the card redrawn either way.
        My.Settings.Bildgröße = Me.NumericUpDownGröße.Value
        prg.createVisitenkarte()
    End Sub

    Private Sub FormBild_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting Value throws if a stored setting lies outside the spinner range (width 2–300,
        ' left 0–200, top 0–290 mm).
        Me.NumericUpDownGröße.Value = My.Settings.Bildgröße
        Me.NumericUpDownPosLeft.Value = My.Settings.BildPositionLeft
        Me.NumericUpDownPosTop.Value = My.Settings.BildPositionTop

        Try
            Me.PictureBoxVorschau.BackgroundImage = prg.Bild
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        My.Settings.Bildgröße = Me.NumericUpDownGröße.Value
        My.Settings.BildPositionLeft = Me.NumericUpDownPosLeft.Value
        My.Settings.BildPositionTop = Me.NumericUpDownPosTop.Value
        ' This saves without redrawing; only Übernehmen redraws the card.
        Me.Close()
    End Sub

    Private Sub ButtonÜbernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonÜbernehmen.Click
        My.Settings.Bildgröße = Me.NumericUpDownGröße.Value
        My.Settings.BildPositionLeft = Me.NumericUpDownPosLeft.Value
        My.Settings.BildPositionTop = Me.NumericUpDownPosTop.Value
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLöschen.Click
        Try
            prg.Bild = Nothing
            Me.PictureBoxVorschau.BackgroundImage = Nothing
        Catch ex As Exception
        End Try
    End Sub
End Class
