''' <summary>
''' Lets the user pick an image file, stores the loaded image in the shared prg.Bild, and shows it
''' in a preview box. The image's size, left and top values are kept in My.Settings: they are read
''' into the spinners on load and written back by Browse, Ok and Übernehmen. Only Browse and
''' Übernehmen call prg.createVisitenkarte.
''' </summary>
Public Class FormBild
    Private Sub ButtonDurchsuchen_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDurchsuchen.Click
        If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Try
                ' If loading fails, the previous image and path stay and the user is told.
                prg.Bild = Image.FromFile(OpenFileDialog1.FileName)
                My.Settings.Bildpfad = OpenFileDialog1.FileName
                PictureBoxVorschau.BackgroundImage = prg.Bild
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
        ' Reached even when the file dialog is cancelled; width, left and top are saved before the
        ' redraw.
        My.Settings.Bildgröße = NumericUpDownGröße.Value
        My.Settings.BildPositionLeft = NumericUpDownPosLeft.Value
        My.Settings.BildPositionTop = NumericUpDownPosTop.Value

        prg.createVisitenkarte()
    End Sub

    Private Sub FormBild_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' A saved value outside a spinner's Minimum–Maximum range makes this assignment throw
        ' ArgumentOutOfRangeException, because these lines are not inside the Try.
        NumericUpDownGröße.Value = My.Settings.Bildgröße
        NumericUpDownPosLeft.Value = My.Settings.BildPositionLeft
        NumericUpDownPosTop.Value = My.Settings.BildPositionTop

        Try
            PictureBoxVorschau.BackgroundImage = prg.Bild
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ButtonOk_Click(sender As System.Object, e As System.EventArgs) Handles ButtonOk.Click
        ' Saves the values and closes without calling prg.createVisitenkarte.
        My.Settings.Bildgröße = NumericUpDownGröße.Value
        My.Settings.BildPositionLeft = NumericUpDownPosLeft.Value
        My.Settings.BildPositionTop = NumericUpDownPosTop.Value

        Me.Close()

    End Sub

    Private Sub ButtonÜbernehmen_Click(sender As System.Object, e As System.EventArgs) Handles ButtonÜbernehmen.Click

        My.Settings.Bildgröße = NumericUpDownGröße.Value
        My.Settings.BildPositionLeft = NumericUpDownPosLeft.Value
        My.Settings.BildPositionTop = NumericUpDownPosTop.Value

        ' Same three saves as Ok, then redraws while the form stays open.
        prg.createVisitenkarte()

    End Sub

    Private Sub ButtonLöschen_Click(sender As System.Object, e As System.EventArgs) Handles ButtonLöschen.Click
        Try
            ' Only the in-memory image is cleared; My.Settings.Bildpath is left as it was and no
            ' redraw happens here.
            prg.Bild = Nothing
            PictureBoxVorschau.BackgroundImage = Nothing
        Catch ex As Exception

        End Try

    End Sub

End Class
