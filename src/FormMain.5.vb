' Main-form event handlers for the business card editor, covering letter font and colour, pattern
' and background settings, text alignment, printing and ordering dialogs, the address list and
' letter templates. Most handlers write a value to My.Settings and then call
' prg.createVisitenkarte, and handlers that change images call prg.createBitmaps first, so the
' rebuild reads the updated settings and bitmaps. Addresses live in DataSetAdressen's "Adressen"
' table: they are added from the sender text boxes, copied back from the selected grid row, and
' saved to or loaded from .sfadr XML files, with the last file path kept in
' My.Settings.DateiAdressen.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' FormMain_Resize sizes and centres PictureBox1 from this panel's size.
    ''' </summary>
    Friend WithEvents PanelVisitenkarte As System.Windows.Forms.Panel
    ''' <summary>
    ''' ButtonLaden_Click triggers this item from code, so its Click handlers also serve the load
    ''' button.
    ''' </summary>
    Friend WithEvents LadenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' The dialog opens with the stored font. Only OK stores the new font and rebuilds the card;
    ''' Cancel leaves both unchanged.
    ''' </summary>
    Private Sub ButtonSchriftartBrief_Click(sender As System.Object, e As System.EventArgs)
        FontDialog1.Font = My.Settings.Brieffont
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            My.Settings.Brieffont = FontDialog1.Font
            prg.createVisitenkarte()
        End If
    End Sub


    ''' <summary>
    ''' Same pattern as the font handler: the stored colour preselects the dialog, and only OK
    ''' stores the choice and rebuilds.
    ''' </summary>
    Private Sub ButtonSchriftfarbeBrief_Click(sender As System.Object, e As System.EventArgs)
        ColorDialog1.Color = My.Settings.BrieffontFarbe
        If (ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            My.Settings.BrieffontFarbe = ColorDialog1.Color
            prg.createVisitenkarte()
        End If
    End Sub


    Private Sub TabPage1_Click(sender As System.Object, e As System.EventArgs) Handles TabPage1.Click


    End Sub


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        TabControl1.SelectTab(0)

    End Sub

    ''' <summary>
    ''' Keeps the preview in step with the window: the two pattern panels are repainted and
    ''' PictureBox1 is resized to a fixed aspect ratio and centred horizontally in
    ''' PanelVisitenkarte.
    ''' </summary>
    Private Sub FormMain_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize


        ' Refresh repaints immediately rather than waiting for the next paint message, as
        ' Invalidate would.
        PanelMusterBild.Refresh()

        PanelMusterSchnitt.Refresh()


        ' Example: panel height 306 gives height 300; width is 300 * 0.70707… ≈ 212.1, stored as
        ' 212. With a panel width of 500, Left = 250 - 106 = 144, which centres the box. The
        ' 6-pixel gap keeps the box inside the panel.
        PictureBox1.Height = PanelVisitenkarte.Height - 6
        PictureBox1.Width = PictureBox1.Height * 0.7070707070707071
        PictureBox1.Left = PanelVisitenkarte.Width \ 2 - PictureBox1.Width \ 2

        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' The slider value is stored first, so the panel repaint and the card rebuild that follow can
    ''' read the new shift.
    ''' </summary>
    Private Sub TrackBarFarbverschiebung_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBarFarbverschiebung.Scroll
        My.Settings.MusterFarbverschiebung = TrackBarFarbverschiebung.Value
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()
    End Sub

    ''' <summary>
    ''' A size change needs new bitmaps before the card is rebuilt. The rebuild is skipped while
    ''' prg.BmpText is Nothing, for example before the first bitmaps exist, and any exception from
    ''' it is caught and ignored, so resizing never shows an error.
    ''' </summary>
    Private Sub PictureBox1_Resize(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Resize
        Try
            If Not IsNothing(prg.BmpText) Then
                prg.createBitmaps()
                prg.createVisitenkarte()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets only the image pattern and the pattern type; MusterSchnitt stays as it is, unlike
    ''' ButtonMusterLöschen_Click.
    ''' </summary>
    Private Sub ButtonMusterBildStart_Click(sender As System.Object, e As System.EventArgs) Handles ButtonMusterBildStart.Click
        My.Settings.MusterBild = 0
        My.Settings.Musterart = 0 'leer
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()

    End Sub

    Private Sub ButtonDrucken_Click_1(sender As System.Object, e As System.EventArgs) Handles ButtonDrucken.Click
        FormDrucken.ShowDialog()
    End Sub

    ''' <summary>
    ''' prg.vorschau is set before the preview dialog opens, so printing code reached through the
    ''' preview can tell it from a real print started by ButtonDrucken.
    ''' </summary>
    Private Sub ButtonVorschau_Click_1(sender As System.Object, e As System.EventArgs) Handles ButtonVorschau.Click
        prg.vorschau = True
        FormDrucken.PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub ButtonBestellen_Click_1(sender As System.Object, e As System.EventArgs) Handles ButtonBestellen.Click
        FormBestellen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Resets only the cut pattern; the image pattern and Musterart stay.
    ''' </summary>
    Private Sub ButtonDesignStart_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDesignStart.Click
        My.Settings.MusterSchnitt = 0
        PanelMusterSchnitt.Invalidate()
        prg.createVisitenkarte()
    End Sub

    ''' <summary>
    ''' All three pattern settings go back to 1 and the sliders are synced to them. Brightness is
    ''' shown scaled by ten, so 1 becomes slider value 10, while transparency and colour shift map
    ''' one to one. Setting Value from code does not raise Scroll, so the Scroll handler does not
    ''' run again; each value must lie within its slider's Minimum and Maximum or the assignment
    ''' throws.
    ''' </summary>
    Private Sub ButtonMusterZurücksetzen_Click(sender As System.Object, e As System.EventArgs) Handles ButtonMusterZurücksetzen.Click
        My.Settings.MusterTransparenz = 1
        My.Settings.MusterFarbverschiebung = 1
        My.Settings.MusterHelligkeit = 1
        TrackBarHelligkeit.Value = My.Settings.MusterHelligkeit * 10
        TrackBarTransparenz.Value = My.Settings.MusterTransparenz
        TrackBarFarbverschiebung.Value = My.Settings.MusterFarbverschiebung
        prg.createVisitenkarte()
    End Sub

    ''' <summary>
    ''' Clears every pattern choice at once and repaints both pattern panels before the rebuild.
    ''' </summary>
    Private Sub ButtonMusterLöschen_Click(sender As System.Object, e As System.EventArgs) Handles ButtonMusterLöschen.Click
        My.Settings.MusterBild = 0
        My.Settings.MusterSchnitt = 0
        My.Settings.Musterart = 0
        PanelMusterBild.Invalidate()
        PanelMusterSchnitt.Invalidate()
        prg.createVisitenkarte()
    End Sub

    ''' <summary>
    ''' auswahl must be set before the modal dialog opens, because the same FormHintergrund also
    ''' serves the background button with "Hintergrund". Bitmaps and card are rebuilt after the
    ''' dialog closes, whatever the dialog result.
    ''' </summary>
    Private Sub ButtonMusterFarbe_Click(sender As System.Object, e As System.EventArgs) Handles ButtonMusterFarbe.Click
        FormHintergrund.auswahl = "Muster"
        FormHintergrund.ShowDialog()
        prg.createBitmaps()
        prg.createVisitenkarte()
    End Sub


    Private Sub ToolStripButtonKartengröße_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonKartengröße.Click
        FormGröße.ShowDialog()
    End Sub

    ''' <summary>
    ''' The card is rebuilt after the font dialog closes, whatever the dialog result.
    ''' </summary>
    Private Sub ToolStripButtonSchriftGross_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonSchriftGross.Click
        FormSchrift.ShowDialog()
        prg.createVisitenkarte()
    End Sub


    ''' <summary>
    ''' Upper text alignment codes used by these three buttons: left stores 1, right 2, centred 3.
    ''' </summary>
    Private Sub ToolStripButtonLinks1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonLinks1.Click
        My.Settings.Textausrichtung = 1
        prg.createVisitenkarte()
    End Sub

    Private Sub ToolStripButtonZentriert1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonZentriert1.Click
        My.Settings.Textausrichtung = 3
        prg.createVisitenkarte()
    End Sub

    Private Sub ToolStripButtonRechts1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonRechts1.Click
        My.Settings.Textausrichtung = 2
        prg.createVisitenkarte()
    End Sub

    ''' <summary>
    ''' Lower text alignment uses the same codes as the upper one: left 1, right 2, centred 3.
    ''' </summary>
    Private Sub ToolStripButtonLinks2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonLinks2.Click
        My.Settings.TextausrichtungUnten = 1
        prg.createVisitenkarte()
    End Sub

    Private Sub ToolStripButtonZentriert2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonZentriert2.Click
        My.Settings.TextausrichtungUnten = 3
        prg.createVisitenkarte()
    End Sub

    Private Sub ToolStripButtonRechts2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonRechts2.Click
        My.Settings.TextausrichtungUnten = 2
        prg.createVisitenkarte()
    End Sub

    ''' <summary>
    ''' After the image dialog closes, bitmaps are rebuilt before the card, since the card is built
    ''' from them.
    ''' </summary>
    Private Sub ToolStripButtonBild_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonBild.Click
        FormBild.ShowDialog()
        prg.createBitmaps()
        prg.createVisitenkarte()
    End Sub

  
    ''' <summary>
    ''' Same flow as ButtonMusterFarbe_Click, with FormHintergrund told to work on the background.
    ''' </summary>
    Private Sub ToolStripButtonHintergrund_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonHintergrund.Click
        FormHintergrund.auswahl = "Hintergrund"
        FormHintergrund.ShowDialog()
        prg.createBitmaps()
        prg.createVisitenkarte()
    End Sub

    Private Sub ToolStripButtonSchriftKlein_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub ToolStripComboBox1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripComboBox1.Click

    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' SelectedIndexChanged also fires when the index is set from code. Only a change made
        ' while the box has focus or its list is open (a pick with the mouse) updates the view
        ' and redraws.
        If ToolStripComboBox1.Focused Or ToolStripComboBox1.DroppedDown Then
            ' The selected index is stored as prg.Ansicht before the bitmaps are rebuilt, so the
            ' rebuild uses the new view.
            prg.Ansicht = ToolStripComboBox1.SelectedIndex
            PictureBox1.Invalidate()
            prg.createBitmaps()
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub ButtonLaden_Click(sender As System.Object, e As System.EventArgs) Handles ButtonLaden.Click
        LadenToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ButtonDesign_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDesign.Click
        TabControl1.SelectTab(0)
    End Sub

    Private Sub ButtonBrief_Click(sender As System.Object, e As System.EventArgs) Handles ButtonBrief.Click
        TabControl1.SelectTab(1)
    End Sub

    ''' <summary>
    ''' Clears the subject and letter text both in the settings and in the text boxes.
    ''' </summary>
    Private Sub ButtonLöschen_Click(sender As System.Object, e As System.EventArgs) Handles ButtonLöschen.Click
        My.Settings.Betreff = ""
        My.Settings.Brieftext = ""
        TextBoxBrief.Text = ""
        TextBoxBetreff.Text = ""
    End Sub

    ''' <summary>
    ''' Builds a new address row from the sender fields. The row is added to the table only after
    ''' every column is filled, so a failing assignment, such as a missing column, shows its message
    ''' and adds nothing.
    ''' </summary>
    Private Sub ButtonAdresseHinzufügen_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdresseHinzufügen.Click
        Try
            Dim row As DataRow = DataSetAdressen.Tables("Adressen").NewRow()
            row("Anrede") = ComboBoxAnrede.Text
            row("Firma") = TextBoxAbsFirma.Text
            row("Vorname") = TextBoxAbsVorname.Text
            row("Nachname") = TextBoxAbsName.Text
            row("Position") = TextBoxAbsPos.Text
            row("Postfach") = TextBoxAbsPostfach.Text
            row("Straße") = TextBoxAbsStraße.Text
            row("Land") = TextBoxAbsLand.Text
            row("Postleitzahl") = TextBoxAbsPLZ.Text
            row("Ort") = TextBoxAbsOrt.Text
            row("Kategorie") = ComboBoxKategorie.Text
            ' Example: Firma "F", Nachname "N", Vorname "V" gives "F - N V"; with Firma empty it
            ' gives "N V".
            If TextBoxAbsFirma.Text = "" Then
                row("Listenanzeige") = TextBoxAbsName.Text & " " & TextBoxAbsVorname.Text
            Else
                row("Listenanzeige") = TextBoxAbsFirma.Text & " - " & TextBoxAbsName.Text & " " & TextBoxAbsVorname.Text
            End If
            ' Today() stores the date without a time of day.
            row("Erstelldatum") = Today()
            DataSetAdressen.Tables("Adressen").Rows.Add(row)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub BearbeitenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BearbeitenToolStripMenuItem.Click
        FormAdressen.ShowDialog()

    End Sub

    Private Sub PanelTitelAbsender_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PanelTitelAbsender.Paint
        prg.paintGlastitel(e.Graphics, PanelTitelAbsender.Size, "Meine Adresse")
    End Sub

    Private Sub PanelTitelEinstellungen_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PanelTitelEinstellungen.Paint
        prg.paintGlastitel(e.Graphics, PanelTitelEinstellungen.Size, "Einstellungen")
    End Sub

    Private Sub PanelTitelEmpfänger_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PanelTitelEmpfänger.Paint
        prg.paintGlastitel(e.Graphics, PanelTitelEmpfänger.Size, "Empfänger")
    End Sub

    Private Sub PanelTitelBrief_Paint_1(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PanelTitelBrief.Paint
        prg.paintGlastitel(e.Graphics, PanelTitelBrief.Size, "Brief")
    End Sub


    Private Sub FreischaltenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FreischaltenToolStripMenuItem.Click
        FormBestellen.ShowDialog()
    End Sub


    Private Sub BestellenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BestellenToolStripMenuItem.Click
        FormBestellen.ShowDialog()
    End Sub

    ''' <summary>
    ''' The dialog starts in the folder of the last address file if that folder still exists, with
    ''' its file name filled in. Only OK writes the whole data set as XML, remembers the new path
    ''' and clears adressenLesenFehlgeschlagen.
    ''' </summary>
    Private Sub AdressenSpeichernToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AdressenSpeichernToolStripMenuItem.Click
        Dim dialogSave As New SaveFileDialog()
        dialogSave.Filter = "Adressendatei *.sfadr|*.sfadr"
        If System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(My.Settings.DateiAdressen)) = True Then
            dialogSave.InitialDirectory = System.IO.Path.GetDirectoryName(My.Settings.DateiAdressen)
        End If
        dialogSave.FileName = System.IO.Path.GetFileName(My.Settings.DateiAdressen)
        If dialogSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            DataSetAdressen.WriteXml(dialogSave.FileName)
            My.Settings.DateiAdressen = dialogSave.FileName
            adressenLesenFehlgeschlagen = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the save handler for choosing the file. The stored path and the failure flag change
    ''' only after a successful read.
    ''' </summary>
    Private Sub AdressenLadenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AdressenLadenToolStripMenuItem.Click
        Dim dialogOpen As New OpenFileDialog()
        dialogOpen.Filter = "Adressendatei *.sfadr|*.sfadr"
        If System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(My.Settings.DateiAdressen)) = True Then
            dialogOpen.InitialDirectory = System.IO.Path.GetDirectoryName(My.Settings.DateiAdressen)
        End If
        dialogOpen.FileName = System.IO.Path.GetFileName(My.Settings.DateiAdressen)
        If dialogOpen.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' ReadXml adds to rows already present, so the file is read into an empty copy and
                ' replaces the list only after reading succeeded. If reading fails, the list stays.
                Dim gelesen As DataSet = DataSetAdressen.Clone()
                ' The reader rejects DTDs and has no resolver, so the file cannot make it fetch
                ' external resources.
                Dim readerSettings As New System.Xml.XmlReaderSettings()
                readerSettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
                readerSettings.XmlResolver = Nothing
                Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(dialogOpen.FileName, readerSettings)
                    gelesen.ReadXml(reader)
                End Using
                ' The cloned copy shares the table schema, so after the old rows are cleared Merge
                ' fills the table with exactly the rows read.
                DataSetAdressen.Tables("Adressen").Rows.Clear()
                DataSetAdressen.Merge(gelesen)
                My.Settings.DateiAdressen = dialogOpen.FileName
                adressenLesenFehlgeschlagen = False
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies the first selected grid row into the sender fields. Grid columns are not in the order
    ''' the add handler writes them: cell 0 is Firma, 1 Nachname, 2 Vorname, then Position through
    ''' Ort in cells 3 to 8, Anrede in 9 and Kategorie in 10. Convert.ToString turns Nothing or
    ''' DBNull into empty text. The double-click handler repeats this mapping, so both must change
    ''' together if the columns change.
    ''' </summary>
    Private Sub ButtonAdresseVerwenden_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdresseVerwenden.Click
        If DataGridView1.SelectedRows.Count > 0 Then
            TextBoxAbsFirma.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(0).Value)
            TextBoxAbsVorname.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(2).Value)
            TextBoxAbsName.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(1).Value)
            TextBoxAbsPos.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(3).Value)
            TextBoxAbsPostfach.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(4).Value)
            TextBoxAbsStraße.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(5).Value)
            TextBoxAbsLand.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(6).Value)
            TextBoxAbsPLZ.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(7).Value)
            TextBoxAbsOrt.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(8).Value)
            ComboBoxAnrede.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(9).Value)
            ComboBoxKategorie.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(10).Value)
        End If
    End Sub

    ''' <summary>
    ''' The grid row index is used as the position in AdressenBindingSource1, so both must list the
    ''' rows in the same order; with nothing selected, nothing is removed.
    ''' </summary>
    Private Sub ButtonAdresseLöschen_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdresseLöschen.Click
        If DataGridView1.SelectedRows.Count > 0 Then
            AdressenBindingSource1.RemoveAt(DataGridView1.SelectedRows(0).Index)
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Double-clicking a cell copies the selected row exactly as ButtonAdresseVerwenden_Click does.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.SelectedRows.Count > 0 Then
            TextBoxAbsFirma.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(0).Value)
            TextBoxAbsVorname.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(2).Value)
            TextBoxAbsName.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(1).Value)
            TextBoxAbsPos.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(3).Value)
            TextBoxAbsPostfach.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(4).Value)
            TextBoxAbsStraße.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(5).Value)
            TextBoxAbsLand.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(6).Value)
            TextBoxAbsPLZ.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(7).Value)
            TextBoxAbsOrt.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(8).Value)
            ComboBoxAnrede.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(9).Value)
            ComboBoxKategorie.Text = Convert.ToString(DataGridView1.SelectedRows(0).Cells(10).Value)
        End If
    End Sub

    ''' <summary>
    ''' Indexes 0 to 9 load Vorlage1 to Vorlage10 into the letter box. Setting the index to -1, for
    ''' example by clearing the selection, changes nothing. Any other index leaves the text
    ''' unchanged but still shows the save button.
    ''' </summary>
    Private Sub ComboBoxVorlage_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxVorlage.SelectedIndexChanged
        If ComboBoxVorlage.SelectedIndex >= 0 Then
            Select Case ComboBoxVorlage.SelectedIndex
                Case 0
                    TextBoxBrief.Text = My.Settings.Vorlage1
                Case 1
                    TextBoxBrief.Text = My.Settings.Vorlage2
                Case 2
                    TextBoxBrief.Text = My.Settings.Vorlage3
                Case 3
                    TextBoxBrief.Text = My.Settings.Vorlage4
                Case 4
                    TextBoxBrief.Text = My.Settings.Vorlage5
                Case 5
                    TextBoxBrief.Text = My.Settings.Vorlage6
                Case 6
                    TextBoxBrief.Text = My.Settings.Vorlage7
                Case 7
                    TextBoxBrief.Text = My.Settings.Vorlage8
                Case 8
                    TextBoxBrief.Text = My.Settings.Vorlage9
                Case 9
                    TextBoxBrief.Text = My.Settings.Vorlage10
            End Select
            ButtonVorlageSpeichern.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Writes the letter text back to the template slot of the current index, using the same 0 to 9
    ''' mapping as loading. An index outside that range stores nothing.
    ''' </summary>
    Private Sub ButtonVorlageSpeichern_Click(sender As System.Object, e As System.EventArgs) Handles ButtonVorlageSpeichern.Click
        Select Case ComboBoxVorlage.SelectedIndex
            Case 0
                My.Settings.Vorlage1 = TextBoxBrief.Text
            Case 1
                My.Settings.Vorlage2 = TextBoxBrief.Text
            Case 2
                My.Settings.Vorlage3 = TextBoxBrief.Text
            Case 3
                My.Settings.Vorlage4 = TextBoxBrief.Text
            Case 4
                My.Settings.Vorlage5 = TextBoxBrief.Text
            Case 5
                My.Settings.Vorlage6 = TextBoxBrief.Text
            Case 6
                My.Settings.Vorlage7 = TextBoxBrief.Text
            Case 7
                My.Settings.Vorlage8 = TextBoxBrief.Text
            Case 8
                My.Settings.Vorlage9 = TextBoxBrief.Text
            Case 9
                My.Settings.Vorlage10 = TextBoxBrief.Text
        End Select
    End Sub
End Class
