' Prints a letter built from a stored template, either once for the sender entered on FormMain or
' as a serial letter with one print job per address row, optionally filtered by category. The
' button handlers fill the public Text* fields, set prg.vorschau and start a print or preview run.
' PrintDocument1_PrintPage then fills the template's placeholders and splits the text across
' pages, carrying the unprinted rest in textB and the page count in seite between calls. On load,
' a remote XML list may set a settings flag; that flag and a click counter in the settings decide
' whether printing ends the program or adds extra lines to pages.
Imports System.Xml

''' <summary>
''' Beinhaltet alle Funktionen und Ereignisse zum Ausdruck bzw. zur Überprüfung zeitlich befristeter Funktionen
''' </summary>
''' <remarks>Die Aktuallisierung beschränkt sich derzeit auf Nicht-Zahler
''' </remarks>
Public Class FormDrucken
    'Class für die automatische Druckfunktion des Document-Objektes mehrere Seiten
    Dim seite As Integer
    ''' <summary>
    ''' Holds the letter text not yet printed; it is set on the first page and shortened by each
    ''' later page until the last page draws all of it.
    ''' </summary>
    Dim textB As String
    ''' <summary>
    ''' Holds the text chosen for the current page; PrintPage declares a local with the same name,
    ''' so it writes this field as Me.Drucktext.
    ''' </summary>
    Public Drucktext As String
    ' The document's print controller while the preview is open.
    Dim druckweg As Printing.PrintController
    ''' <summary>
    ''' Values that replace the #-placeholders in the letter template; they come from FormMain or,
    ''' in a serial letter, from the current address row.
    ''' </summary>
    Public TextAnrede, TextVorname, TextNachname, TextFirma, TextStraße, TextLand, TextPostleitzahl, TextOrt, TextPosition, TextPostfach, TextKategorie As String

    ''' <summary>
    ''' Only runs the remote check when the counter is exactly 10 or 30, so for most form openings
    ''' no request is made.
    ''' </summary>
    Private Sub FormDrucken_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Überprüfung ob Aktualisierungsdatei  vorhanden ist
        If My.Settings.DruckStart = 10 Or My.Settings.DruckStart = 30 Then
            ' Any exception, such as no network or invalid XML, is swallowed, and NichtGezahlt is
            ' left as it was.
            Try
                Dim xmldoc As New XmlDocument
                Dim readerSettings As New XmlReaderSettings
                ' Prohibiting DTDs makes the reader throw on a document that contains one instead
                ' of processing it.
                readerSettings.DtdProcessing = DtdProcessing.Prohibit
                Using xmlquelle As XmlReader = XmlReader.Create("http://updates.example/download/vliste.xml", readerSettings)
                    xmldoc.Load(xmlquelle)
                End Using

                Dim docmyxmlreader As New XmlNodeReader(xmldoc)
                ' ReadToFollowing stops on each Nr element, and Read moves onto its text node so
                ' Value holds the number; a match with setting.Rechnungsnummer sets the flag.
                Do While docmyxmlreader.ReadToFollowing("Nr")
                    docmyxmlreader.Read()
                    If docmyxmlreader.Value = setting.Rechnungsnummer Then My.Settings.NichtGezahlt = True
                Loop
            Catch ex As Exception 'Ausnahmen abfangen
            End Try
        End If

        ' Restores the saved print offsets and always resets the copy count to 1.
        NumericUpDownDruckAusgleichX.Value = My.Settings.DruckAusgleichX
        NumericUpDownDruckAusgleichY.Value = My.Settings.DruckAusgleichY
        NumericUpDownSeitenanzahl.Value = 1

    End Sub
    Private Sub ButtonAbbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAbbruch.Click
        ' Saves the offsets and cut-mark choice even when the form is cancelled.
        Me.setParameter()
        Me.Close()
    End Sub

    Private Sub ButtonDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDrucken.Click
        ' Counts print clicks in the settings before the check below, so the 16th click is the
        ' first that can end the program.
        My.Settings.DruckStart += 1
        Me.setParameter()
        prg.vorschau = False
        PrintDocument1.PrinterSettings.Copies = NumericUpDownSeitenanzahl.Value
        ' End stops the whole application at once, skipping the print dialog.
        If My.Settings.DruckStart > 15 And My.Settings.NichtGezahlt Then End
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            'Serienbrief
            If CheckBoxSerienbrief.Checked Or CheckBoxFilter.Checked Then
                ' Each row overwrites the Text* fields and starts a separate Print call, which
                ' runs PrintPage from page 1 for that address; the filter alone also takes this
                ' path.
                For Each ZeileX As DataRow In FormMain.DataSetAdressen.Tables("Adressen").Rows
                    TextAnrede = Convert.ToString(ZeileX.Item("Anrede"))
                    TextVorname = Convert.ToString(ZeileX.Item("Vorname"))
                    TextNachname = Convert.ToString(ZeileX.Item("Nachname"))
                    TextFirma = Convert.ToString(ZeileX.Item("Firma"))
                    TextStraße = Convert.ToString(ZeileX.Item("Straße"))
                    TextPostleitzahl = Convert.ToString(ZeileX.Item("Postleitzahl"))
                    TextOrt = Convert.ToString(ZeileX.Item("Ort"))
                    TextLand = Convert.ToString(ZeileX.Item("Land"))
                    TextPosition = Convert.ToString(ZeileX.Item("Position"))
                    TextPostfach = Convert.ToString(ZeileX.Item("Postfach"))
                    TextKategorie = Convert.ToString(ZeileX.Item("Kategorie"))
                    If CheckBoxFilter.Checked Then
                        ' Only rows whose Kategorie text equals the TextBoxKategorie text are
                        ' printed.
                        If Convert.ToString(ZeileX.Item("Kategorie")) = TextBoxKategorie.Text Then
                            PrintDocument1.Print()
                        End If
                    Else
                        PrintDocument1.Print()
                    End If
                Next
            Else 'nur einen Ausdruck
                ' Prints with the sender values copied from FormMain by setParameter.
                PrintDocument1.Print()
            End If
        End If
    End Sub
    Private Sub ButtonVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVorschau.Click
        Me.setParameter()
        ' Preview mode makes PrintPage skip the hard-margin and offset shifts that only apply to
        ' paper.
        prg.vorschau = True
        PrintPreviewDialog1.ShowDialog()
    End Sub
    ''' <summary>
    ''' Copies the sender fields from FormMain into the Text* fields and stores the form's offsets
    ''' and cut-mark choice in the settings.
    ''' </summary>
    Public Sub setParameter()
        TextAnrede = FormMain.ComboBoxAnrede.Text
        TextVorname = FormMain.TextBoxAbsVorname.Text
        TextNachname = FormMain.TextBoxAbsName.Text
        TextFirma = FormMain.TextBoxAbsFirma.Text
        TextStraße = FormMain.TextBoxAbsStraße.Text
        TextPostleitzahl = FormMain.TextBoxAbsPLZ.Text
        TextOrt = FormMain.TextBoxAbsOrt.Text
        TextLand = FormMain.TextBoxAbsLand.Text
        TextPosition = FormMain.TextBoxAbsPos.Text
        TextPostfach = FormMain.TextBoxAbsPostfach.Text
        TextKategorie = FormMain.ComboBoxKategorie.Text
        My.Settings.DruckAusgleichX = NumericUpDownDruckAusgleichX.Value
        My.Settings.DruckAusgleichY = NumericUpDownDruckAusgleichY.Value
        My.Settings.Schnittmarken = CheckBoxSchnittmarken.Checked
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Position der Druckrobotereinstellungen
        Dim Drucktext As String

        Dim _DrucktextSize As SizeF
        ' Text width is the page width less both side margins and twice the text margin, e.g. 210
        ' - 20 - 10 - 2*5 = 170.
        _DrucktextSize.Width = My.Settings.Breite - My.Settings.SeiteRandLinks - My.Settings.SeiteRandRechts - (2 * My.Settings.SeiteRandText)
        _DrucktextSize.Height = My.Settings.Höhe - 105 - My.Settings.SeiteRandUnten

        ' seite counts pages in the current job and is reset to 0 on the last page, so the next
        ' Print call starts again at 1.
        seite = seite + 1
        prg.drucken = True
        e.Graphics.ResetTransform()
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        If Not prg.vorschau Then
            ' HardMarginX/Y are in hundredths of an inch and 0.254 turns them into millimetres,
            ' e.g. 25 becomes 6.35 mm, so the origin moves to the paper corner before the user
            ' offsets are added.
            e.Graphics.TranslateTransform(-e.PageSettings.HardMarginX * 0.254F, -e.PageSettings.HardMarginY * 0.254F)
            e.Graphics.TranslateTransform(My.Settings.DruckAusgleichX, My.Settings.DruckAusgleichY)
        End If

        ' Page 1 fills the template and picks the part that fits; later pages take the next part
        ' from textB.
        If seite = 1 Then
            If Not My.Settings.Betreff = "" Then
                _DrucktextSize.Height = _DrucktextSize.Height - 10
            End If
            Dim textA As String = My.Settings.Brieftext
            textA = textA.Replace("#Anrede", TextAnrede)
            textA = textA.Replace("#Vorname", TextVorname)
            textA = textA.Replace("#Nachname", TextNachname)
            textA = textA.Replace("#Firma", TextFirma)
            textA = textA.Replace("#Straße", TextStraße)
            textA = textA.Replace("#Postleitzahl", TextPostleitzahl)
            textA = textA.Replace("#Ort", TextOrt)
            textA = textA.Replace("#Postion", TextPosition)
            textA = textA.Replace("#Postfach", TextPostfach)
            textA = textA.Replace("#Kategorie", TextKategorie)
            textA = textA.Replace("#Land", TextLand)

            ' With a width limit MeasureString wraps the text and returns the height it would
            ' need, which is compared with the space available.
            Dim _var As SizeF = e.Graphics.MeasureString(textA, My.Settings.Brieffont, CInt(_DrucktextSize.Width), New StringFormat(StringFormat.GenericTypographic))

            If _var.Height > _DrucktextSize.Height Then
                e.HasMorePages = True
                textB = textA
                Dim Drucktext2 As String
                Drucktext = textA
                Drucktext2 = ""
                Do While _var.Height > _DrucktextSize.Height
                    Drucktext2 = Microsoft.VisualBasic.Right(Drucktext, 30)
                    Drucktext = Microsoft.VisualBasic.Left(Drucktext, Len(Drucktext) - 30)
                    _var = e.Graphics.MeasureString(Drucktext, My.Settings.Brieffont, CInt(_DrucktextSize.Width), New StringFormat(StringFormat.GenericTypographic))
                Loop
                Drucktext = Drucktext + Drucktext2

                _var = e.Graphics.MeasureString(Drucktext, My.Settings.Brieffont, CInt(_DrucktextSize.Width), New StringFormat(StringFormat.GenericTypographic))
                Do While _var.Height > _DrucktextSize.Height
                    Drucktext = Microsoft.VisualBasic.Left(Drucktext, Len(Drucktext) - 1)
                    _var = e.Graphics.MeasureString(Drucktext, My.Settings.Brieffont, CInt(_DrucktextSize.Width), New StringFormat(StringFormat.GenericTypographic))
                Loop

                ' Backs up to the last space, period, comma, hyphen or carriage return so a word
                ' is not split, but never below 200 characters.
                Do While Not Microsoft.VisualBasic.Right(Drucktext, 1) = " " And Not Microsoft.VisualBasic.Right(Drucktext, 1) = "." And Not Microsoft.VisualBasic.Right(Drucktext, 1) = "," And Not Microsoft.VisualBasic.Right(Drucktext, 1) = "-" And Not Microsoft.VisualBasic.Right(Drucktext, 1) = vbCr And Len(Drucktext) > 200
                    Drucktext = Microsoft.VisualBasic.Left(Drucktext, Len(Drucktext) - 1)
                Loop

                Me.Drucktext = Drucktext
                ' The rest after the chosen part stays in textB for the next page.
                textB = Microsoft.VisualBasic.Right(textB, Len(textB) - Len(Drucktext))
            Else 'erste Seite
                Me.Drucktext = textA
                e.HasMorePages = False
                seite = 0
            End If

            ' The first page's text is placed in Me.Drucktext and the drawing of the page is
            ' handed to prg.paintVisitenkarte.
            prg.paintVisitenkarte(e.Graphics)
        Else 'fertiger Ausdruck der ersten Seite der anderen Seiten
            ' Later pages use the full height between top and bottom margins.
            _DrucktextSize.Height = My.Settings.Höhe - My.Settings.SeiteRandOben - My.Settings.SeiteRandUnten
            Dim randPos As RectangleF
            randPos.X = My.Settings.SeiteRandLinks + My.Settings.SeiteRandText
            randPos.Y = My.Settings.SeiteRandOben
            randPos.Width = My.Settings.Breite - My.Settings.SeiteRandLinks - My.Settings.SeiteRandRechts - (2 * My.Settings.SeiteRandText)
            randPos.Height = My.Settings.Höhe - My.Settings.SeiteRandOben - My.Settings.SeiteRandUnten

            Dim randsizeSeitennr As New RectangleF
            randsizeSeitennr.X = My.Settings.SeiteRandLinks + My.Settings.SeiteRandText
            ' The page number box, 10 high, sits right below the text area and is centred both
            ' ways.
            randsizeSeitennr.Y = My.Settings.Höhe - My.Settings.SeiteRandUnten
            randsizeSeitennr.Width = My.Settings.Breite - My.Settings.SeiteRandLinks - My.Settings.SeiteRandRechts - (2 * My.Settings.SeiteRandText)
            randsizeSeitennr.Height = 10

            Dim format As New StringFormat
            format.Alignment = StringAlignment.Center
            format.LineAlignment = StringAlignment.Center
            e.Graphics.DrawString("Seite " & seite, My.Settings.Brieffont, New SolidBrush(My.Settings.BrieffontFarbe), randsizeSeitennr, format)

            ' After more than 20 clicks, and when Val of the number is below 1030000 or above
            ' 1040000, 29 horizontal lines are drawn from 10 to 290 across 0 to 210.
            If My.Settings.DruckStart > 20 And (Val(setting.Rechnungsnummer) < 1030000 Or Val(setting.Rechnungsnummer) > 1040000) Then
                For i As Integer = 10 To 290 Step 10
                    e.Graphics.DrawLine(Pens.Black, 0, i, 210, i)
                Next
            End If

            ' Same fitting as on page 1, applied to what remains in textB.
            Dim _var As SizeF = e.Graphics.MeasureString(textB, My.Settings.Brieffont, CInt(_DrucktextSize.Width), New StringFormat(StringFormat.GenericTypographic))

            If _var.Height > _DrucktextSize.Height Then
                e.HasMorePages = True
                Dim Drucktext2 As String
                Drucktext = textB
                Drucktext2 = ""
                Do While _var.Height > _DrucktextSize.Height
                    Drucktext2 = Microsoft.VisualBasic.Right(Drucktext, 30)
                    Drucktext = Microsoft.VisualBasic.Left(Drucktext, Len(Drucktext) - 30)
                    _var = e.Graphics.MeasureString(Drucktext, My.Settings.Brieffont, CInt(_DrucktextSize.Width), New StringFormat(StringFormat.GenericTypographic))
                Loop
                Drucktext = Drucktext + Drucktext2

                _var = e.Graphics.MeasureString(Drucktext, My.Settings.Brieffont, CInt(_DrucktextSize.Width), New StringFormat(StringFormat.GenericTypographic))
                Do While _var.Height > _DrucktextSize.Height
                    Drucktext = Microsoft.VisualBasic.Left(Drucktext, Len(Drucktext) - 1)
                    _var = e.Graphics.MeasureString(Drucktext, My.Settings.Brieffont, CInt(_DrucktextSize.Width), New StringFormat(StringFormat.GenericTypographic))
                Loop

                ' Unlike page 1, a carriage return is not among the break characters here.
                Do While Not Microsoft.VisualBasic.Right(Drucktext, 1) = " " And Not Microsoft.VisualBasic.Right(Drucktext, 1) = "." And Not Microsoft.VisualBasic.Right(Drucktext, 1) = "," And Not Microsoft.VisualBasic.Right(Drucktext, 1) = "-" And Len(Drucktext) > 200
                    Drucktext = Microsoft.VisualBasic.Left(Drucktext, Len(Drucktext) - 1)
                Loop

                Me.Drucktext = Drucktext
                textB = Microsoft.VisualBasic.Right(textB, Len(textB) - Len(Drucktext))
                e.Graphics.DrawString(Me.Drucktext, My.Settings.Brieffont, (New SolidBrush(My.Settings.BrieffontFarbe)), randPos, New StringFormat(StringFormat.GenericTypographic))
            Else
                ' Everything left fits, so it is drawn whole and the job ends, with seite reset
                ' for the next run.
                e.Graphics.DrawString(textB, My.Settings.Brieffont, (New SolidBrush(My.Settings.BrieffontFarbe)), randPos, New StringFormat(StringFormat.GenericTypographic))
                e.HasMorePages = False
                seite = 0
            End If
        End If
        ' Versionstexte
        If Not prg.vollversion Then
            ' Draws the notice at 45 degrees and rotates back so later drawing on the page is not
            ' affected.
            e.Graphics.RotateTransform(45)
            Dim drawFont As New Font("Arial", 6)
            e.Graphics.DrawString("Sharewareversion - bitte bestellen Sie die Vollversion", drawFont, Brushes.Black, 120, 0)
            e.Graphics.RotateTransform(-45)
        End If

        ' prg.drucken is cleared after every page and prg.vorschau after the last page, so
        ' prg.vorschau must be set again before each print or preview run.
        prg.drucken = False
        If Not e.HasMorePages Then prg.vorschau = False
    End Sub

    Private Sub PrintPreviewDialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewDialog1.Load
        ' On Mono a print leaves a status-dialog controller on the document, which the preview
        ' keeps (it prints instead of showing the page), and the preview leaves its own behind (a
        ' later print renders into the preview). So the preview starts from a plain controller,
        ' and the print gets its own back when the preview closes.
        druckweg = PrintDocument1.PrintController
        PrintDocument1.PrintController = New Printing.StandardPrintController
        TextAnrede = FormMain.ComboBoxAnrede.Text
        TextVorname = FormMain.TextBoxAbsVorname.Text
        TextNachname = FormMain.TextBoxAbsName.Text
        TextFirma = FormMain.TextBoxAbsFirma.Text
        TextStraße = FormMain.TextBoxAbsStraße.Text
        TextPostleitzahl = FormMain.TextBoxAbsPLZ.Text
        TextOrt = FormMain.TextBoxAbsOrt.Text
        TextLand = FormMain.TextBoxAbsLand.Text
        TextPosition = FormMain.TextBoxAbsPos.Text
        TextPostfach = FormMain.TextBoxAbsPostfach.Text
        TextKategorie = FormMain.ComboBoxKategorie.Text
    End Sub

    Private Sub PrintPreviewDialog1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles PrintPreviewDialog1.FormClosed
        PrintDocument1.PrintController = druckweg
    End Sub

    ''' <summary>
    ''' The checkbox state is only read in setParameter.
    ''' </summary>
    Private Sub CheckBoxSchnittmarken_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSchnittmarken.CheckedChanged
    End Sub
End Class
