''' <summary>
''' Lets the user edit one of two groups of drawing settings, chosen by auswahl before the form
''' loads: "Hintergrund" or "Muster". Load copies that group's My.Settings values into the controls.
''' Each control handler writes its change straight back to the same group and calls
''' prg.createVisitenkarte, so the card is redrawn at once. Any other auswahl value leaves the
''' controls at their designer defaults, and the handlers then only redraw. Browse also replaces the
''' matching prg image, disposing the previous one first.
''' </summary>
Public Class FormHintergrund
    Public auswahl As String

    Private Sub PictureBoxHintergrund_Click(sender As System.Object, e As System.EventArgs) Handles PictureBoxHintergrund.Click
        ' The dialog opens on the swatch's current colour. On Cancel, neither the swatch nor the
        ' settings change, and no redraw happens.
        ColorDialog1.Color = PictureBoxHintergrund.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PictureBoxHintergrund.BackColor = ColorDialog1.Color
            If auswahl = "Hintergrund" Then
                My.Settings.Hintergrundfarbe = ColorDialog1.Color
                'Muster
            ElseIf auswahl = "Muster" Then
                My.Settings.MusterFarbe = ColorDialog1.Color
            End If
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub PictureBoxFarbüberlauf_Click(sender As System.Object, e As System.EventArgs) Handles PictureBoxFarbüberlauf.Click
        ColorDialog1.Color = PictureBoxFarbüberlauf.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PictureBoxFarbüberlauf.BackColor = ColorDialog1.Color
            If auswahl = "Hintergrund" Then
                My.Settings.HintergrundFarbüberlauf = ColorDialog1.Color
                'Muster
            ElseIf auswahl = "Muster" Then
                My.Settings.MusterFarbüberlauf = ColorDialog1.Color
            End If
            prg.createVisitenkarte()
        End If

    End Sub

    Private Sub FormHintergrund_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If auswahl = "Hintergrund" Then
            RadioButton1.Text = "Kein Hintergrund"
            ' Stored values 0 to 3 map to RadioButton1 to RadioButton4, and any other value leaves
            ' none checked. Setting Checked here fires that button's CheckedChanged handler, which
            ' writes the same value back and redraws.
            If My.Settings.Hintergrundart = 0 Then
                RadioButton1.Checked = True
            ElseIf My.Settings.Hintergrundart = 1 Then
                RadioButton2.Checked = True
            ElseIf My.Settings.Hintergrundart = 2 Then
                RadioButton3.Checked = True
            ElseIf My.Settings.Hintergrundart = 3 Then
                RadioButton4.Checked = True
            End If

            ' Setting SelectedIndex fires ComboBoxFarbverlauf_SelectedIndexChanged, which writes
            ' the value back and redraws. A stored direction beyond the list's item count throws
            ' ArgumentOutOfRangeException.
            ComboBoxFarbverlauf.SelectedIndex = My.Settings.HintergrundFarbüberlaufRichtung
            PictureBoxHintergrund.BackColor = My.Settings.Hintergrundfarbe
            PictureBoxFarbüberlauf.BackColor = My.Settings.HintergrundFarbüberlauf
            TextBoxFile.Text = My.Settings.HintergrundFile

        ElseIf auswahl = "Muster" Then
            Me.Text = "Eigene Musterfarben"
            RadioButton1.Text = "Standard"
            If My.Settings.Musterart = 0 Then
                RadioButton1.Checked = True
            ElseIf My.Settings.Musterart = 1 Then
                RadioButton2.Checked = True
            ElseIf My.Settings.Musterart = 2 Then
                RadioButton3.Checked = True
            ElseIf My.Settings.Musterart = 3 Then
                RadioButton4.Checked = True
            End If

            ComboBoxFarbverlauf.SelectedIndex = My.Settings.MusterFarbüberlaufrichtung
            PictureBoxHintergrund.BackColor = My.Settings.MusterFarbe
            PictureBoxFarbüberlauf.BackColor = My.Settings.MusterFarbüberlauf
            TextBoxFile.Text = My.Settings.MusterFile
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' CheckedChanged fires both for the button losing the check and for the one gaining it.
        ' The guard makes only the newly checked button write its number, for example 0 here.
        If RadioButton1.Checked = True Then
            If auswahl = "Hintergrund" Then
                My.Settings.Hintergrundart = 0
                'Muster
            ElseIf auswahl = "Muster" Then
                My.Settings.Musterart = 0
            End If
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            If auswahl = "Hintergrund" Then
                My.Settings.Hintergrundart = 1
                'Muster
            ElseIf auswahl = "Muster" Then
                My.Settings.Musterart = 1
            End If
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            If auswahl = "Hintergrund" Then
                My.Settings.Hintergrundart = 2
                'Muster
            ElseIf auswahl = "Muster" Then
                My.Settings.Musterart = 2
            End If
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked = True Then
            If auswahl = "Hintergrund" Then
                My.Settings.Hintergrundart = 3
                'Muster
            ElseIf auswahl = "Muster" Then
                My.Settings.Musterart = 3
            End If
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub ComboBoxFarbverlauf_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxFarbverlauf.SelectedIndexChanged
        ' Unlike the radio handlers, this has no guard, so it also runs when Load sets the index.
        If auswahl = "Hintergrund" Then
            My.Settings.HintergrundFarbüberlaufRichtung = ComboBoxFarbverlauf.SelectedIndex
            'Muster
        ElseIf auswahl = "Muster" Then
            My.Settings.MusterFarbüberlaufrichtung = ComboBoxFarbverlauf.SelectedIndex
        End If
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonDurchsuchen_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDurchsuchen.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim bild As Image
            ' If the file cannot be read as an image, the message is shown and the handler returns
            ' early. The old image, the stored file name and the text box stay as they were, and
            ' no redraw happens.
            Try
                bild = Image.FromFile(OpenFileDialog1.FileName)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
            If auswahl = "Hintergrund" Then
                ' The previous image is disposed before the new one takes its place, so only the
                ' latest loaded picture stays open in prg.
                If prg.bildHintergrund IsNot Nothing Then prg.bildHintergrund.Dispose()
                prg.bildHintergrund = bild
                My.Settings.HintergrundFile = OpenFileDialog1.FileName
                'Muster
            ElseIf auswahl = "Muster" Then
                If prg.bildMuster IsNot Nothing Then prg.bildMuster.Dispose()
                prg.bildMuster = bild
                My.Settings.MusterFile = OpenFileDialog1.FileName
            End If
            TextBoxFile.Text = OpenFileDialog1.FileName
            ' Checking RadioButton4 runs its CheckedChanged handler, which sets the group's art to
            ' 3 and redraws. A newly chosen file therefore always switches the group to art 3. If
            ' RadioButton4 was already checked, no event fires and the art stays 3.
            RadioButton4.PerformClick()
        End If
        ' This sits outside the If, so a redraw also happens when the file dialog is cancelled.
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonOk_Click(sender As System.Object, e As System.EventArgs) Handles ButtonOk.Click
        If auswahl = "Hintergrund" Then
            ' This stores whatever the text box holds. Unlike Browse, it neither loads nor
            ' replaces prg's image.
            My.Settings.HintergrundFile = TextBoxFile.Text
            'Muster
        ElseIf auswahl = "Muster" Then
            My.Settings.MusterFile = TextBoxFile.Text
        End If
        Me.Close()
    End Sub
End Class
