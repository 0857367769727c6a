' Lets the user edit one of nine text slots kept in My.Settings (font family, style, size,
' underline and fill color) and previews it as the word "Muster" in PictureBoxMuster.
' ComboBoxSchriftwahl picks the slot, and its handler copies that slot's font and color into the
' controls while Gesperrt holds off painting. Almost every other control only calls Refresh, so
' the Paint handler rebuilds the font from the controls and leaves it in fnt. SetFont then writes
' fnt and the main fill color back to the slot numbered by Auswahl; the gradient and shadow
' choices are drawn in the preview but SetFont writes neither.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Public Class FormSchrift
    ''' <summary>
    ''' fnt holds the font last loaded from settings or rebuilt by the preview, and it is what
    ''' SetFont stores; Auswahl is the slot SetFont writes to; Gesperrt stays True while a slot is
    ''' being loaded into the controls so the preview does not paint.
    ''' </summary>
    Public fnt As New Font("Arial", 5), col As Color, colVerlauf As Color, colSchatten As Color,
        sizeSchatten As Single, richtungVerlauf As Integer, richtungSchatten As Integer, Auswahl As Integer,
        Gesperrt As Boolean
    ''' <summary>
    ''' Fills ListBoxFont with the installed family names before choosing slot 0, so the selection
    ''' handler can find the loaded font's name in the list.
    ''' </summary>
    Private Sub FormSchrift_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Auswahl is set before the slot is chosen; SetFont is skipped in the selection handler
        ' here because the combo box has no focus while the form loads.
        Auswahl = 0
        For Each fontFam As FontFamily In FontFamily.Families
            ListBoxFont.Items.Add(fontFam.Name)
        Next
        ComboBoxSchriftwahl.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Stores whatever fnt the last preview paint produced, so the settings match what the sample
    ''' showed.
    ''' </summary>
    Private Sub ButtonOk_Click(sender As Object, e As EventArgs) Handles ButtonOk.Click
        SetFont()
        Me.Close()
    End Sub
    ''' <summary>
    ''' The dialog opens on the current color; only OK changes the box color and redraws the sample,
    ''' while Cancel leaves everything unchanged.
    ''' </summary>
    Private Sub PictureBoxFarbe_Click(sender As Object, e As EventArgs) Handles PictureBoxFarbe.Click
        ColorDialog1.Color = PictureBoxFarbe.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PictureBoxFarbe.BackColor = ColorDialog1.Color
            PictureBoxMuster.Refresh()
        End If
    End Sub
    Private Sub PictureBoxFarbverlauf_Click(sender As Object, e As EventArgs) Handles PictureBoxFarbverlauf.Click
        ColorDialog1.Color = PictureBoxFarbverlauf.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PictureBoxFarbverlauf.BackColor = ColorDialog1.Color
            PictureBoxMuster.Refresh()
        End If
    End Sub
    Private Sub PictureBoxSchatten_Click(sender As Object, e As EventArgs) Handles PictureBoxSchatten.Click
        ColorDialog1.Color = PictureBoxSchatten.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PictureBoxSchatten.BackColor = ColorDialog1.Color
            PictureBoxMuster.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Builds a font from the controls, keeps a copy in fnt, then draws the optional shadow and the
    ''' text at 3,3; nothing happens while Gesperrt is set.
    ''' </summary>
    Private Sub PictureBoxMuster_Paint(sender As Object, e As PaintEventArgs) Handles PictureBoxMuster.Paint
        If Not Gesperrt Then
            Try
                Dim fontFamName As String, sizeFloat As Single, stil As FontStyle
                stil = New FontStyle
                stil = FontStyle.Regular
                ' With millimetres as the unit, the 3,3 origin and the shadow offsets are in mm,
                ' so a shadow value of 2 moves the shadow by 2 mm.
                e.Graphics.PageUnit = GraphicsUnit.Millimeter
                e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
                e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                ' Style index 0 is regular, 1 bold, 2 italic and 3 bold italic, the same mapping
                ' the slot selection handler uses in reverse.
                If ComboBoxStil.SelectedIndex = 1 Or ComboBoxStil.SelectedIndex = 3 Then stil = stil Or System.Drawing.FontStyle.Bold
                If ComboBoxStil.SelectedIndex = 2 Or ComboBoxStil.SelectedIndex = 3 Then stil = stil Or System.Drawing.FontStyle.Italic
                If CheckBoxUnterstrichen.Checked = True Then stil = stil Or System.Drawing.FontStyle.Underline
                ' Val reads only "." as the decimal point, so the culture's separator is replaced
                ' first: with a comma separator, "10,5" becomes "10.5" and gives 10.5.
                Dim num As Single = Val(ComboBoxGröße.Text.Replace(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, "."))
                ' Sizes outside 2 to 200 reset to 8 and are written back to the box; text that is
                ' not a number gives 0 from Val and so also becomes 8.
                If num < 2 Or num > 200 Then
                    num = 8
                    ComboBoxGröße.Text = 8
                End If
                sizeFloat = num
                fontFamName = fnt.Name
                ' The family stays fnt's family unless the list's text matches one of its entries,
                ' in which case the selected entry is used.
                For i As Int16 = 0 To ListBoxFont.Items.Count - 1
                    If ListBoxFont.Items.Item(i) = ListBoxFont.Text Then fontFamName = ListBoxFont.SelectedItem
                Next

                'Fontart festlegen oder Größe verändern

                If sizeFloat < 1 Or sizeFloat > 200 Then sizeFloat = fnt.Size
                ' fo is drawn with and disposed at the end, so fnt receives a clone that outlives
                ' the paint.
                Dim fo As Font = New Font(fontFamName, sizeFloat, stil)
                fnt = CType(fo.Clone(), Font)


                'Füllung festlegen
                Dim linGrBrush As Brush
                Dim hatch As LinearGradientMode
                hatch = New LinearGradientMode
                ' The dropdown index is cast straight to LinearGradientMode, so its items must
                ' stay in the enum order: Horizontal, Vertical, ForwardDiagonal, BackwardDiagonal.
                hatch = ComboBoxFarbverlauf.SelectedIndex
                If CheckBoxFarbverlauf.Checked = True Then
                    ' The gradient rectangle is the measured size of "Muster" in millimetres
                    ' starting at 3,3, so one full gradient spans the sample text.
                    linGrBrush = New LinearGradientBrush(
                        New RectangleF(3, 3, e.Graphics.MeasureString("Muster", fo, 500).Width, e.Graphics.MeasureString("Muster", fo, 500).Height),
                        PictureBoxFarbe.BackColor, PictureBoxFarbverlauf.BackColor,
        hatch)
                Else
                    linGrBrush = New SolidBrush(PictureBoxFarbe.BackColor)
                End If


                'Schatten (Position) festlegen und zeichnen

                If CheckBoxSchatten.Checked = True Then
                    Dim schattenBrush As New SolidBrush(PictureBoxSchatten.BackColor)
                    ' Index 0 puts the shadow up and left, and the indices go clockwise to 7,
                    ' left; index 4 with an offset of 1 draws the shadow at 4,4, below and right
                    ' of the text.
                    Select Case ComboBoxSchatten.SelectedIndex
                        Case 0
                            e.Graphics.DrawString("Muster", fo, schattenBrush, 3 - NumericUpDownSchatten.Value, 3 - NumericUpDownSchatten.Value)
                        Case 1
                            e.Graphics.DrawString("Muster", fo, schattenBrush, 3, 3 - NumericUpDownSchatten.Value)
                        Case 2
                            e.Graphics.DrawString("Muster", fo, schattenBrush, 3 + NumericUpDownSchatten.Value, 3 - NumericUpDownSchatten.Value)
                        Case 3
                            e.Graphics.DrawString("Muster", fo, schattenBrush, 3 + NumericUpDownSchatten.Value, 3)
                        Case 4
                            e.Graphics.DrawString("Muster", fo, schattenBrush, 3 + NumericUpDownSchatten.Value, 3 + NumericUpDownSchatten.Value)
                        Case 5
                            e.Graphics.DrawString("Muster", fo, schattenBrush, 3, 3 + NumericUpDownSchatten.Value)
                        Case 6
                            e.Graphics.DrawString("Muster", fo, schattenBrush, 3 - NumericUpDownSchatten.Value, 3 + NumericUpDownSchatten.Value)
                        Case 7
                            e.Graphics.DrawString("Muster", fo, schattenBrush, 3 - NumericUpDownSchatten.Value, 3)
                    End Select
                    ' The shadow is drawn before the main text, so the text covers it wherever the
                    ' two overlap.
                    schattenBrush.Dispose()
                End If


                ' Text zeichnen

                e.Graphics.DrawString("Muster", fo, linGrBrush, 3, 3)
                ' The brush and fo are disposed after drawing, but fnt keeps its own clone.
                linGrBrush.Dispose()
                fo.Dispose()
            Catch ex As Exception
                ' Any error while building the font or brushes is drawn as text in the sample
                ' instead of ending the paint.
                e.Graphics.DrawString(ex.Message, Me.Font, Brushes.Red, 3, 3)
            End Try
        End If
    End Sub
    Private Sub ComboBoxArt_LostFocus(sender As Object, e As EventArgs)
        PictureBoxMuster.Refresh()
    End Sub
    Private Sub ComboBoxArt_SelectedIndexChanged(sender As Object, e As EventArgs)
        PictureBoxMuster.Refresh()
    End Sub
    Private Sub ComboBoxStil_LostFocus(sender As Object, e As EventArgs) Handles ComboBoxStil.LostFocus
        PictureBoxMuster.Refresh()
    End Sub
    Private Sub ComboBoxStil_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxStil.SelectedIndexChanged
        PictureBoxMuster.Refresh()
    End Sub
    Private Sub ComboBoxGröße_LostFocus(sender As Object, e As EventArgs) Handles ComboBoxGröße.LostFocus
        PictureBoxMuster.Refresh()
    End Sub
    ''' <summary>
    ''' Repaints only while the box has focus, so when the code itself sets the size text the sample
    ''' is not redrawn from this handler.
    ''' </summary>
    Private Sub ComboBoxGröße_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxGröße.SelectedIndexChanged
        If ComboBoxGröße.Focused Then PictureBoxMuster.Refresh()
    End Sub
    Private Sub CheckBoxFarbverlauf_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxFarbverlauf.CheckedChanged
        PictureBoxMuster.Refresh()
    End Sub
    Private Sub CheckBoxSchatten_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxSchatten.CheckedChanged
        PictureBoxMuster.Refresh()
    End Sub
    Private Sub CheckBoxUnterstrichen_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxUnterstrichen.CheckedChanged
        PictureBoxMuster.Refresh()
    End Sub
    Private Sub ComboBoxFarbverlauf_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxFarbverlauf.SelectedIndexChanged
        PictureBoxMuster.Refresh()
    End Sub
    Private Sub ComboBoxSchatten_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxSchatten.SelectedIndexChanged
        PictureBoxMuster.Refresh()
    End Sub
    Private Sub NumericUpDownSchatten_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownSchatten.ValueChanged
        PictureBoxMuster.Refresh()
    End Sub
    ''' <summary>
    ''' Loads the chosen slot into the controls. Gesperrt must be set first, because each control
    ''' change below would otherwise repaint at once and overwrite fnt with a half-loaded mix before
    ''' the style, size and underline are read from it.
    ''' </summary>
    Private Sub ComboBoxSchriftwahl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxSchriftwahl.SelectedIndexChanged
        Gesperrt = True
        ' Saves the slot being left, which is still in Auswahl, only when the user changed the
        ' selection; this has to happen before Auswahl is updated.
        If ComboBoxSchriftwahl.Focused Then SetFont()
        Auswahl = ComboBoxSchriftwahl.SelectedIndex
        PanelFarbeExtra.Visible = False

        'Auswahl
        Select Case ComboBoxSchriftwahl.SelectedIndex
            Case 0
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
        ' Selects the list entry whose name equals the loaded font's name; if none matches, the
        ' earlier selection stays.
        For i As Int16 = 0 To ListBoxFont.Items.Count - 1
            If ListBoxFont.Items.Item(i) = fnt.Name Then ListBoxFont.SelectedIndex = i
        Next
        'Stil
        If fnt.Bold = False And fnt.Italic = False Then
            ComboBoxStil.SelectedIndex = 0
        ElseIf fnt.Bold = True And fnt.Italic = False Then
            ComboBoxStil.SelectedIndex = 1
        ElseIf fnt.Bold = False And fnt.Italic = True Then
            ComboBoxStil.SelectedIndex = 2
        ElseIf fnt.Bold = True And fnt.Italic = True Then
            ComboBoxStil.SelectedIndex = 3
        End If
        'Größe
        ComboBoxGröße.Text = fnt.Size
        'Unterstreichen

        If fnt.Underline Then
            CheckBoxUnterstrichen.Checked = True
        Else
            CheckBoxUnterstrichen.Checked = False
        End If
        ' Only after all controls hold the slot's values is painting allowed again, and one
        ' refresh rebuilds fnt from them.
        Gesperrt = False
        PictureBoxMuster.Refresh()
    End Sub
    ''' <summary>
    ''' Copies fnt and the main fill color into the settings pair for slot Auswahl; an Auswahl
    ''' outside 0 to 8 writes nothing.
    ''' </summary>
    Private Sub SetFont()
        Select Case Auswahl
            Case 0
                My.Settings.Font = fnt
                My.Settings.FontFarbe = PictureBoxFarbe.BackColor
            Case 1
                My.Settings.FontName = fnt
                My.Settings.FontFarbeName = PictureBoxFarbe.BackColor
            Case 2
                My.Settings.FontAdresse = fnt
                My.Settings.FontAdresseFarbe = PictureBoxFarbe.BackColor
            Case 3
                My.Settings.FontAdresseKlein = fnt
                My.Settings.FontAdresseKleinFarbe = PictureBoxFarbe.BackColor
            Case 4
                My.Settings.FontAbsender = fnt
                My.Settings.FontFarbeAbsender = PictureBoxFarbe.BackColor
            Case 5
                My.Settings.FontAbsenderKlein = fnt
                My.Settings.FontFarbeAbsenderKlein = PictureBoxFarbe.BackColor
            Case 6
                My.Settings.FontDatum = fnt
                My.Settings.FontFarbeDatum = PictureBoxFarbe.BackColor
            Case 7
                My.Settings.Brieffont = fnt
                My.Settings.BrieffontFarbe = PictureBoxFarbe.BackColor
            Case 8
                My.Settings.FontKonto = fnt
                My.Settings.FontFarbeKonto = PictureBoxFarbe.BackColor
        End Select
    End Sub
    ''' <summary>
    ''' Stores the current slot first, so My.Settings holds the edited values when
    ''' prg.createVisitenkarte runs.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        SetFont()
        prg.createVisitenkarte()
    End Sub

    Private Sub FontDialog1_Apply(sender As Object, e As EventArgs) Handles FontDialog1.Apply

    End Sub

    Private Sub ListBoxFont_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxFont.SelectedIndexChanged
        PictureBoxMuster.Refresh()
    End Sub
End Class
