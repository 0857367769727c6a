''' <summary>
''' Lets the user choose font family, style, size, underline and colour for one of nine text
''' categories, and previews the word "Muster" with an optional colour gradient and shadow.
''' Selecting a category in ComboBoxSchriftwahl loads its stored font and colour from My.Settings
''' into the controls, while Gesperrt blocks the preview. Every later control change repaints
''' PictureBoxMuster, and each paint rebuilds fnt from the controls. SetFont then writes fnt and the
''' colour swatch into the settings pair picked by Auswahl. Because Auswahl is updated only after
''' SetFont runs, switching category saves the previous category before loading the new one.
''' </summary>
Public Class FormSchrift

    ' Parameter zur Rückgabe
    Public fnt As New Drawing.Font("Arial", 5)
    Public col As Drawing.Color
    Public colVerlauf As Drawing.Color
    Public colSchatten As Drawing.Color
    Public sizeSchatten As Single
    Public richtungVerlauf As Integer
    Public richtungSchatten As Integer
    ''' <summary>
    ''' Index of the category being edited. SetFont uses it to choose the settings slot.
    ''' </summary>
    Public Auswahl As Integer
    ''' <summary>
    ''' While True the paint handler draws nothing and leaves fnt alone. Refresh paints
    ''' synchronously, so without this lock each control set during a category load would rebuild
    ''' fnt from half-updated controls.
    ''' </summary>
    Public Gesperrt As Boolean

    Private Sub FormSchrift_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Auswahl = 0
        ' The list holds plain family names and is later matched against fnt.Name by exact string
        ' comparison.
        For Each ff As FontFamily In FontFamily.Families()
            Me.ListBoxFont.Items.Add(ff.Name)
        Next
        ' When this changes the index, the selector handler loads category 0. The combo has no
        ' focus at that point, so nothing is saved first.
        ComboBoxSchriftwahl.SelectedIndex = 0
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        ' Saves the last previewed font and colour for the current category before the form
        ' closes.
        SetFont()
        Me.Close()
    End Sub

    Private Sub PictureBoxFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxFarbe.Click
        ' The swatch BackColor itself is the stored colour, read by both the paint handler and
        ' SetFont.
        ColorDialog1.Color = PictureBoxFarbe.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PictureBoxFarbe.BackColor = ColorDialog1.Color
            PictureBoxMuster.Refresh()
        End If
    End Sub

    Private Sub PictureBoxFarbverlauf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxFarbverlauf.Click
        ColorDialog1.Color = PictureBoxFarbverlauf.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PictureBoxFarbverlauf.BackColor = ColorDialog1.Color
            PictureBoxMuster.Refresh()
        End If
    End Sub

    Private Sub PictureBoxSchatten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxSchatten.Click
        ColorDialog1.Color = PictureBoxSchatten.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PictureBoxSchatten.BackColor = ColorDialog1.Color
            PictureBoxMuster.Refresh()
        End If
    End Sub

    Private Sub PictureBoxMuster_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxMuster.Paint

        If Gesperrt = False Then
            Try
                Dim myStylesFont As New FontStyle
                myStylesFont = FontStyle.Regular
                ' With millimetre page units, the 3,3 text origin and the shadow offsets are
                ' millimetres, while font sizes stay in points.
                e.Graphics.PageUnit = Drawing.GraphicsUnit.Millimeter
                e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
                e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

                ' Style index mapping is 0 regular, 1 bold, 2 italic and 3 bold italic, combined
                ' with Or. It is the inverse of the mapping in the selector handler.
                If ComboBoxStil.SelectedIndex = 1 Or ComboBoxStil.SelectedIndex = 3 Then
                    myStylesFont = myStylesFont Or FontStyle.Bold
                End If
                If ComboBoxStil.SelectedIndex = 2 Or ComboBoxStil.SelectedIndex = 3 Then
                    myStylesFont = myStylesFont Or FontStyle.Italic
                End If
                If CheckBoxUnterstrichen.Checked = True Then
                    myStylesFont = myStylesFont Or FontStyle.Underline
                End If

                ' Val only understands a period, so the culture separator is swapped first. German
                ' "10,5" becomes "10.5", which gives 10.5. Unparseable text gives 0, and any value
                ' outside 2 to 200 resets both the size and the box to 8.
                Dim tmpSize As Single = Val(ComboBoxGröße.Text.Replace(Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, "."))
                If tmpSize < 2 Or tmpSize > 200 Then tmpSize = 8 : ComboBoxGröße.Text = 8
                Dim tmpSizeMuster As Single = tmpSize
                Dim tmpName As String = fnt.Name
                ' The list's selected item is used only if the list text matches an existing
                ' entry. Otherwise the name of the current fnt is kept.
                For i As Short = 0 To ListBoxFont.Items.Count - 1
                    If ListBoxFont.Items(i) = ListBoxFont.Text Then
                        tmpName = ListBoxFont.SelectedItem
                    End If
                Next
                If tmpSizeMuster < 1 Or tmpSizeMuster > 200 Then tmpSizeMuster = fnt.Size
                Using myFont As New Font(tmpName, tmpSizeMuster, myStylesFont)

                ' A clone is kept because myFont is disposed at End Using.
                fnt = myFont.Clone()

                Dim myMode As New Drawing2D.LinearGradientMode
                ' The index is assigned straight to LinearGradientMode, so the combo items must
                ' follow the enum order Horizontal, Vertical, ForwardDiagonal, BackwardDiagonal.
                myMode = ComboBoxFarbverlauf.SelectedIndex


                Dim myBrush As System.Drawing.Brush

                If CheckBoxFarbverlauf.Checked = True Then
                    ' The gradient rectangle covers the measured size of "Muster" at the 3,3
                    ' origin, so the colour transition spans exactly the drawn text.
                    Dim myTextRectangle As New RectangleF(3, 3, e.Graphics.MeasureString("Muster", myFont, 500).Width, e.Graphics.MeasureString("Muster", myFont, 500).Height)
                    myBrush = New Drawing2D.LinearGradientBrush(myTextRectangle, PictureBoxFarbe.BackColor, PictureBoxFarbverlauf.BackColor, myMode)
                Else
                    myBrush = New SolidBrush(PictureBoxFarbe.BackColor)
                End If


                ' The shadow is drawn before the text so the text ends up on top.
                If CheckBoxSchatten.Checked = True Then
                    Using shadowBrush As New SolidBrush(PictureBoxSchatten.BackColor)
                    ' Directions run clockwise from top-left: 0 up-left, 1 up, 2 up-right, 3
                    ' right, 4 down-right, 5 down, 6 down-left, 7 left. For example, index 4 with
                    ' value 1 draws the shadow at 4,4 behind text at 3,3. Any other index draws no
                    ' shadow.
                    Select Case ComboBoxSchatten.SelectedIndex
                        Case 0
                            e.Graphics.DrawString("Muster", myFont, shadowBrush, 3 - NumericUpDownSchatten.Value, 3 - NumericUpDownSchatten.Value)
                        Case 1
                            e.Graphics.DrawString("Muster", myFont, shadowBrush, 3, 3 - NumericUpDownSchatten.Value)
                        Case 2
                            e.Graphics.DrawString("Muster", myFont, shadowBrush, 3 + NumericUpDownSchatten.Value, 3 - NumericUpDownSchatten.Value)
                        Case 3
                            e.Graphics.DrawString("Muster", myFont, shadowBrush, 3 + NumericUpDownSchatten.Value, 3)
                        Case 4
                            e.Graphics.DrawString("Muster", myFont, shadowBrush, 3 + NumericUpDownSchatten.Value, 3 + NumericUpDownSchatten.Value)
                        Case 5
                            e.Graphics.DrawString("Muster", myFont, shadowBrush, 3, 3 + NumericUpDownSchatten.Value)
                        Case 6
                            e.Graphics.DrawString("Muster", myFont, shadowBrush, 3 - NumericUpDownSchatten.Value, 3 + NumericUpDownSchatten.Value)
                        Case 7
                            e.Graphics.DrawString("Muster", myFont, shadowBrush, 3 - NumericUpDownSchatten.Value, 3)
                    End Select
                    End Using
                End If

                e.Graphics.DrawString("Muster", myFont, myBrush, 3, 3)
                myBrush.Dispose()
                End Using


            Catch ex As Exception
                ' On any failure, such as a family that cannot take the requested style, the
                ' exception message is shown in red in place of the preview.
                e.Graphics.DrawString(ex.Message, Me.Font, Brushes.Red, 3, 3)
            End Try

        End If
    End Sub

    Private Sub ComboBoxArt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        PictureBoxMuster.Refresh()
    End Sub

    Private Sub ComboBoxArt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PictureBoxMuster.Refresh()
    End Sub

    Private Sub ComboBoxStil_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStil.LostFocus
        PictureBoxMuster.Refresh()
    End Sub

    Private Sub ComboBoxStil_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStil.SelectedIndexChanged
        PictureBoxMuster.Refresh()
    End Sub

    Private Sub ComboBoxGröße_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxGröße.LostFocus
        PictureBoxMuster.Refresh()
    End Sub

    Private Sub ComboBoxGröße_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxGröße.SelectedIndexChanged
        ' Repaints only for index changes made while the user has focus on the size box.
        If ComboBoxGröße.Focused Then
            PictureBoxMuster.Refresh()
        End If
    End Sub

    Private Sub CheckBoxFarbverlauf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxFarbverlauf.CheckedChanged
        PictureBoxMuster.Refresh()
    End Sub

    Private Sub CheckBoxSchatten_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSchatten.CheckedChanged
        PictureBoxMuster.Refresh()
    End Sub

    Private Sub CheckBoxUnterstrichen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxUnterstrichen.CheckedChanged
        PictureBoxMuster.Refresh()
    End Sub

    Private Sub ComboBoxFarbverlauf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFarbverlauf.SelectedIndexChanged
        PictureBoxMuster.Refresh()
    End Sub

    Private Sub ComboBoxSchatten_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSchatten.SelectedIndexChanged
        PictureBoxMuster.Refresh()
    End Sub

    Private Sub NumericUpDownSchatten_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownSchatten.ValueChanged
        PictureBoxMuster.Refresh()
    End Sub

    Private Sub ComboBoxSchriftwahl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSchriftwahl.SelectedIndexChanged
        ' ComboBoxSchriftwahl dient zur eingabe welche Art von Schrift festgelegt werden soll

        Gesperrt = True

        Dim i As Short
        ' Saves the previous category only for a user-driven change. The programmatic selection in
        ' Load skips this, so the initial Arial 5 default is never written. Auswahl still holds
        ' the old index at this point.
        If ComboBoxSchriftwahl.Focused Then
            SetFont()
        End If
        Auswahl = ComboBoxSchriftwahl.SelectedIndex
        PanelFarbeExtra.Visible = False
        Select Case ComboBoxSchriftwahl.SelectedIndex
            Case 0
                ' Cases 0 to 8 mirror SetFont's slots. Any other index leaves fnt unchanged.
                fnt = My.Settings.Font
                PictureBoxFarbe.BackColor = My.Settings.FontFarbe
            Case 1
                fnt = My.Settings.FontName
                PictureBoxFarbe.BackColor = My.Settings.FontFarbeName
            Case 2
                fnt = My.Settings.FontAdresse
                PictureBoxFarbe.BackColor = My.Settings.FontAdresseFarbe
            Case 3
                fnt = My.Settings.FontAdresseKlein
                PictureBoxFarbe.BackColor = My.Settings.FontAdresseKleinFarbe
            Case 4
                fnt = My.Settings.FontAbsender
                PictureBoxFarbe.BackColor = My.Settings.FontFarbeAbsender
            Case 5
                fnt = My.Settings.FontAbsenderKlein
                PictureBoxFarbe.BackColor = My.Settings.FontFarbeAbsenderKlein
            Case 6
                fnt = My.Settings.FontDatum
                PictureBoxFarbe.BackColor = My.Settings.FontFarbeDatum
            Case 7
                fnt = My.Settings.Brieffont
                PictureBoxFarbe.BackColor = My.Settings.BrieffontFarbe
            Case 8
                fnt = My.Settings.FontKonto
                PictureBoxFarbe.BackColor = My.Settings.FontFarbeKonto
        End Select


        ' Selects the list entry named like the stored font. If none matches, the previous
        ' selection stays. The resulting repaint is suppressed by Gesperrt.
        For i = 0 To ListBoxFont.Items.Count - 1
            If ListBoxFont.Items(i) = fnt.Name Then
                Me.ListBoxFont.SelectedIndex = i

            End If
        Next

        ' anpassung des Schriftstils abhängig von der auswahl
        If fnt.Bold = False And fnt.Italic = False Then ComboBoxStil.SelectedIndex = 0
        ' Sets the style combo from the font's bold and italic flags, reversing the paint
        ' handler's mapping.
        If fnt.Bold = True And fnt.Italic = False Then ComboBoxStil.SelectedIndex = 1
        If fnt.Bold = False And fnt.Italic = True Then ComboBoxStil.SelectedIndex = 2
        If fnt.Bold = True And fnt.Italic = True Then ComboBoxStil.SelectedIndex = 3
        ' The implicit conversion uses the current culture, for example 10.5 becomes "10,5" under
        ' German settings, which the paint handler converts back.
        ComboBoxGröße.Text = fnt.Size

        'unterstreichung aktivieren / deaktivieren
        If fnt.Underline Then CheckBoxUnterstrichen.Checked = True Else CheckBoxUnterstrichen.Checked = False

        ' Unlocks the preview and repaints once, so fnt is rebuilt from the now complete controls.
        Gesperrt = False
        PictureBoxMuster.Refresh()

    End Sub

    ''' <summary>
    ''' Copies fnt and the main swatch colour into the settings pair for Auswahl, with slots 0 to 8
    ''' matching the selector's load cases. Any other value writes nothing. Nothing here calls
    ''' My.Settings.Save.
    ''' </summary>
    Private Sub SetFont()
        Select Case Auswahl
            Case 0 ' Schriftart für Firmenbezeichnung
                My.Settings.Font = fnt
                My.Settings.FontFarbe = PictureBoxFarbe.BackColor
            Case 1 ' Eigener Name
                My.Settings.FontName = fnt
                My.Settings.FontFarbeName = PictureBoxFarbe.BackColor
            Case 2 ' Eigene Adresse
                My.Settings.FontAdresse = fnt
                My.Settings.FontAdresseFarbe = PictureBoxFarbe.BackColor
            Case 3 ' Eigene Adresse über dem Adressfeld
                My.Settings.FontAdresseKlein = fnt
                My.Settings.FontAdresseKleinFarbe = PictureBoxFarbe.BackColor
            Case 4 ' Empfänger Firma oder Name
                My.Settings.FontAbsender = fnt
                My.Settings.FontFarbeAbsender = PictureBoxFarbe.BackColor
            Case 5 ' Empfänger Anschrift
                My.Settings.FontAbsenderKlein = fnt
                My.Settings.FontFarbeAbsenderKlein = PictureBoxFarbe.BackColor
            Case 6 ' Datum
                My.Settings.FontDatum = fnt
                My.Settings.FontFarbeDatum = PictureBoxFarbe.BackColor
            Case 7 ' Brieftext
                My.Settings.Brieffont = fnt
                My.Settings.BrieffontFarbe = PictureBoxFarbe.BackColor
            Case 8 ' Kontodaten unten
                My.Settings.FontKonto = fnt
                My.Settings.FontFarbeKonto = PictureBoxFarbe.BackColor
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SetFont()
        ' Stores the current choice first, so the settings hold it when createVisitenkarte is
        ' called.
        ModuleInit.prg.createVisitenkarte()
    End Sub

    Private Sub FontDialog1_Apply(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontDialog1.Apply

    End Sub

    ''' <summary>
    ''' Any change of family redraws the preview, which also rebuilds fnt with the new name.
    ''' </summary>
    Private Sub ListBoxFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxFont.SelectedIndexChanged
        PictureBoxMuster.Refresh()
    End Sub
End Class
