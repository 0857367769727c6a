''' <summary>
''' Lets the user choose an image file, preview it, set its size, left and top values, and remove
''' it. The current image is shared through prg.Bild, while the path and the three numbers are kept
''' in My.Settings. Load copies the stored numbers into the controls. Browse and Apply write them
''' back before calling prg.createVisitenkarte, so the redraw uses the new values; OK only saves
''' them and closes.
''' </summary>
Public Class FormBild

    Private Sub ButtonDurchsuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDurchsuchen.Click
        Dim proceed As Boolean = Me.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK
        If proceed Then
            Try
                ' Bildpfad is only stored once the new picture has loaded; on failure the old
                ' picture and path stay.
                Dim neuesBild As Image = Image.FromFile(Me.OpenFileDialog1.FileName)
                ' The old image is kept so it can be disposed only after prg.Bild and the preview
                ' point to the new one.
                Dim altesBild As Image = prg.Bild
                My.Settings.Bildpfad = Me.OpenFileDialog1.FileName
                prg.Bild = neuesBild
                Me.PictureBoxVorschau.BackgroundImage = prg.Bild
                If altesBild IsNot Nothing Then altesBild.Dispose()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
        ' This runs even after Cancel, so width, left and top are saved and the card redrawn either way.
        My.Settings.Bildgröße = Me.NumericUpDownGröße.Value
        My.Settings.BildPositionLeft = Me.NumericUpDownPosLeft.Value
        My.Settings.BildPositionTop = Me.NumericUpDownPosTop.Value
        prg.createVisitenkarte()
    End Sub

    Private Sub FormBild_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each stored value must lie within its control's Minimum and Maximum, because assigning a
        ' NumericUpDown value outside that range throws.
        Me.NumericUpDownGröße.Value = My.Settings.Bildgröße
        Me.NumericUpDownPosLeft.Value = My.Settings.BildPositionLeft
        Me.NumericUpDownPosTop.Value = My.Settings.BildPositionTop

        ' Any error while showing the preview is ignored, so the form still opens.
        Try
            Me.PictureBoxVorschau.BackgroundImage = prg.Bild
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        My.Settings.Bildgröße = Me.NumericUpDownGröße.Value
        My.Settings.BildPositionLeft = Me.NumericUpDownPosLeft.Value
        My.Settings.BildPositionTop = Me.NumericUpDownPosTop.Value
        ' OK does not redraw the card, so the saved values appear only at the next
        ' createVisitenkarte call.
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
            Dim altesBild As Image = prg.Bild
            ' Both references are cleared before disposal. Bildpfad stays unchanged and the card
            ' is not redrawn here.
            prg.Bild = Nothing
            Me.PictureBoxVorschau.BackgroundImage = Nothing
            If altesBild IsNot Nothing Then altesBild.Dispose()
        Catch ex As Exception
        End Try
    End Sub
End Class
