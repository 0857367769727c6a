' Event handlers for the main form that keep a card preview in step with user choices, manage an
' address table and letter templates. Most handlers write a value into My.Settings and then call
' prg.createVisitenkarte to rebuild the preview. Where a dialog can change images,
' prg.createBitmaps runs first, so the settings change, then the bitmaps, then the card. Address
' handlers move data between the input boxes, the Adressen table of DataSetAdressen, the grid and
' .sfadr XML files. Template handlers copy text between TextBoxBrief and the ten Vorlage settings.
Imports SelviNo.ModuleInit

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    Private Sub ButtonSchriftfarbeBrief_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The dialog opens on the stored colour, and only OK writes the new colour and rebuilds
        ' the card; Cancel leaves BrieffontFarbe unchanged.
        ColorDialog1.Color = My.Settings.BrieffontFarbe
        If ColorDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            My.Settings.BrieffontFarbe = ColorDialog1.Color
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl1.SelectTab(0)
    End Sub

    Private Sub FormMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Refresh repaints the two pattern panels at once during the resize, while the picture box
        ' is only invalidated after its new size is set.
        PanelMusterBild.Refresh()
        PanelMusterSchnitt.Refresh()
        PictureBox1.Height = PanelVisitenkarte.Height - 6
        ' Width follows height by a fixed factor: with PanelVisitenkarte 306 high, the height is
        ' 300 and the width CInt(300 * 0.70707…) = CInt(212.12) = 212.
        PictureBox1.Width = CInt(PictureBox1.Height * 0.7070707070707071)
        ' Integer division centres the box: a panel 500 wide gives 250 - 106 = 144 as Left.
        PictureBox1.Left = PanelVisitenkarte.Width \ 2 - PictureBox1.Width \ 2
        PictureBox1.Invalidate()
    End Sub

    Private Sub TrackBarFarbverschiebung_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarFarbverschiebung.Scroll
        ' The value is stored before the panel repaints and the card is rebuilt, so both read the
        ' new shift.
        My.Settings.MusterFarbverschiebung = TrackBarFarbverschiebung.Value
        PanelMusterBild.Invalidate()

        prg.createVisitenkarte()

    End Sub

    Private Sub PictureBox1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Rebuilding is skipped while prg.BmpText is Nothing; any exception raised by the
            ' rebuild is caught and not reported.
            If Not IsNothing(prg.BmpText) Then
                prg.createBitmaps()
                prg.createVisitenkarte()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButtonMusterBildStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMusterBildStart.Click
        ' Clears MusterBild and Musterart but keeps MusterSchnitt, unlike ButtonMusterLöschen,
        ' which clears all three.
        My.Settings.MusterBild = Nothing
        My.Settings.Musterart = Nothing
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonDrucken_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDrucken.Click
        FormDrucken.ShowDialog()
    End Sub

    Private Sub ButtonVorschau_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVorschau.Click
        ' The flag is set before the preview dialog opens, so printing code run by the preview
        ' sees vorschau as True.
        prg.vorschau = True
        FormDrucken.PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub ButtonBestellen_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBestellen.Click
        FormBestellen.ShowDialog()
    End Sub

    Private Sub ButtonDesignStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDesignStart.Click
        ' Clears only MusterSchnitt; the pattern image and Musterart stay.
        My.Settings.MusterSchnitt = Nothing
        PanelMusterSchnitt.Invalidate()
        prg.createVisitenkarte()
    End Sub


    Private Sub ButtonMusterZurücksetzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMusterZurücksetzen.Click
        ' All three settings return to 1 before the track bars are set, and each track bar range
        ' must contain the value it gets or setting Value throws.
        My.Settings.MusterTransparenz = 1
        My.Settings.MusterFarbverschiebung = 1
        My.Settings.MusterHelligkeit = 1
        ' Helligkeit is shown scaled by 10 on its track bar, so the reset value 1 becomes position
        ' 10; transparency and colour shift are shown unscaled.
        TrackBarHelligkeit.Value = My.Settings.MusterHelligkeit * 10
        TrackBarTransparenz.Value = My.Settings.MusterTransparenz
        TrackBarFarbverschiebung.Value = My.Settings.MusterFarbverschiebung

        ' Setting Value in code does not raise the Scroll event, so the card is rebuilt here
        ' explicitly.
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonMusterLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMusterLöschen.Click
        My.Settings.MusterBild = Nothing
        My.Settings.MusterSchnitt = Nothing
        My.Settings.Musterart = Nothing
        PanelMusterBild.Invalidate()
        PanelMusterSchnitt.Invalidate()
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonMusterFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMusterFarbe.Click
        ' auswahl is assigned before the modal dialog opens; ToolStripButtonHintergrund uses the
        ' same dialog with "Hintergrund" instead of "Muster".
        FormHintergrund.auswahl = "Muster"
        FormHintergrund.ShowDialog()
        ' The dialog result is not checked, so bitmaps and card are rebuilt whether the dialog was
        ' confirmed or cancelled.
        prg.createBitmaps()
        prg.createVisitenkarte()
    End Sub

    Private Sub ToolStripButtonKartengröße_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonKartengröße.Click
        FormGröße.ShowDialog()
    End Sub

    Private Sub ToolStripButtonSchriftGross_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSchriftGross.Click
        FormSchrift.ShowDialog()
        prg.createVisitenkarte()
    End Sub

    Private Sub ToolStripButtonLinks1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonLinks1.Click
        ' The upper text alignment takes 1 from ToolStripButtonLinks1, 3 from
        ' ToolStripButtonZentriert1 and 2 from ToolStripButtonRechts1.
        My.Settings.Textausrichtung = 1
        prg.createVisitenkarte()
    End Sub

    Private Sub ToolStripButtonZentriert1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZentriert1.Click
        My.Settings.Textausrichtung = 3
        prg.createVisitenkarte()
    End Sub

    Private Sub ToolStripButtonRechts1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRechts1.Click
        My.Settings.Textausrichtung = 2
        prg.createVisitenkarte()
    End Sub
    Private Sub ToolStripButtonLinks2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonLinks2.Click
        ' TextausrichtungUnten uses the same codes as Textausrichtung: 1 from Links2, 3 from
        ' Zentriert2, 2 from Rechts2.
        My.Settings.TextausrichtungUnten = 1
        prg.createVisitenkarte()
    End Sub
    Private Sub ToolStripButtonZentriert2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZentriert2.Click
        My.Settings.TextausrichtungUnten = 3
        prg.createVisitenkarte()
    End Sub
    Private Sub ToolStripButtonRechts2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRechts2.Click
        My.Settings.TextausrichtungUnten = 2
        prg.createVisitenkarte()
    End Sub
    Private Sub ToolStripButtonBild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonBild.Click
        ' As with the background dialog, both rebuild steps run after FormBild closes regardless
        ' of how it was closed.
        FormBild.ShowDialog()
        prg.createBitmaps()
        prg.createVisitenkarte()
    End Sub

    Private Sub ToolStripButtonHintergrund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHintergrund.Click
        FormHintergrund.auswahl = "Hintergrund"
        FormHintergrund.ShowDialog()
        prg.createBitmaps()
        prg.createVisitenkarte()
    End Sub

    Private Sub ToolStripButtonSchriftKlein_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ToolStripComboBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.Click

    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' The Focused test limits the rebuild to changes made while the combo box has focus; an
        ' index change made in code while it is unfocused leaves prg.Ansicht and the preview as
        ' they are.
        If ToolStripComboBox1.Focused Then
            ' prg.Ansicht takes the selected index before createBitmaps and createVisitenkarte
            ' run, so both build for the new view.
            prg.Ansicht = ToolStripComboBox1.SelectedIndex
            PictureBox1.Invalidate()
            prg.createBitmaps()
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub ButtonLaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLaden.Click
        ' Delegates to the Laden menu item so the button and the menu share one handler.
        LadenToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ButtonDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDesign.Click
        TabControl1.SelectTab(0)
    End Sub

    Private Sub ButtonBrief_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBrief.Click
        TabControl1.SelectTab(1)
    End Sub

    Private Sub ButtonLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLöschen.Click
        ' Both the stored subject and text and the visible boxes are emptied, so the letter stays
        ' empty after a restart as well as on screen.
        My.Settings.Betreff = ""
        My.Settings.Brieftext = ""
        TextBoxBrief.Text = ""
        TextBoxBetreff.Text = ""
    End Sub

    Private Sub ButtonAdresseHinzufügen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdresseHinzufügen.Click
        Try
            Dim zeile As DataRow
            ' NewRow gives a row with the table's schema; it joins the table only at Rows.Add, so
            ' an exception while filling leaves the table unchanged and is shown as a message.
            zeile = DataSetAdressen.Tables("Adressen").NewRow()
            zeile.Item("Anrede") = ComboBoxAnrede.Text
            zeile.Item("Firma") = TextBoxAbsFirma.Text
            zeile.Item("Vorname") = TextBoxAbsVorname.Text
            zeile.Item("Nachname") = TextBoxAbsName.Text
            zeile.Item("Position") = TextBoxAbsPos.Text
            zeile.Item("Postfach") = TextBoxAbsPostfach.Text
            zeile.Item("Straße") = TextBoxAbsStraße.Text
            zeile.Item("Land") = TextBoxAbsLand.Text
            zeile.Item("Postleitzahl") = TextBoxAbsPLZ.Text
            zeile.Item("Ort") = TextBoxAbsOrt.Text
            zeile.Item("Kategorie") = ComboBoxKategorie.Text
            ' The list label depends on whether a Firma is given: Firma "F", Name "N", Vorname "V"
            ' gives "F - N V"; with Firma empty it gives "N V".
            If TextBoxAbsFirma.Text = "" Then
                zeile.Item("Listenanzeige") = TextBoxAbsName.Text & " " & TextBoxAbsVorname.Text
            Else
                zeile.Item("Listenanzeige") = TextBoxAbsFirma.Text + " - " + TextBoxAbsName.Text + " " + TextBoxAbsVorname.Text
            End If
            ' Today stores the current date with no time part.
            zeile.Item("Erstelldatum") = Today

            DataSetAdressen.Tables("Adressen").Rows.Add(zeile)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub BearbeitenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BearbeitenToolStripMenuItem.Click
        FormAdressen.ShowDialog()
    End Sub

    Private Sub PanelTitelAbsender_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelTitelAbsender.Paint
        prg.paintGlastitel(e.Graphics, PanelTitelAbsender.Size, "Meine Adresse")
    End Sub

    Private Sub PanelTitelEinstellungen_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelTitelEinstellungen.Paint
        prg.paintGlastitel(e.Graphics, PanelTitelEinstellungen.Size, "Einstellungen")
    End Sub

    Private Sub PanelTitelEmpfänger_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelTitelEmpfänger.Paint
        prg.paintGlastitel(e.Graphics, PanelTitelEmpfänger.Size, "Empfänger")
    End Sub

    Private Sub PanelTitelBrief_Paint_1(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelTitelBrief.Paint
        prg.paintGlastitel(e.Graphics, PanelTitelBrief.Size, "Brief")
    End Sub

    Private Sub FreischaltenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FreischaltenToolStripMenuItem.Click
        FormBestellen.ShowDialog()
    End Sub

    Private Sub BestellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BestellenToolStripMenuItem.Click
        FormBestellen.ShowDialog()
    End Sub

    Private Sub AdressenSpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdressenSpeichernToolStripMenuItem.Click
        Dim dlg As New SaveFileDialog
        dlg.Filter = "Adressendatei *.sfadr|*.sfadr"
        ' InitialDirectory is set only when the folder of the last used address file still exists;
        ' the last file name is offered in either case.
        If System.IO.Directory.Exists(IO.Path.GetDirectoryName(My.Settings.DateiAdressen)) = True Then
            dlg.InitialDirectory = IO.Path.GetDirectoryName(My.Settings.DateiAdressen)
        End If
        dlg.FileName = IO.Path.GetFileName(My.Settings.DateiAdressen)
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' WriteXml writes the whole data set, and the path is remembered only once the write
            ' has returned.
            DataSetAdressen.WriteXml(dlg.FileName)
            My.Settings.DateiAdressen = dlg.FileName
        End If
    End Sub
    Private Sub AdressenLadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdressenLadenToolStripMenuItem.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Adressendatei *.sfadr|*.sfadr"
        If System.IO.Directory.Exists(IO.Path.GetDirectoryName(My.Settings.DateiAdressen)) = True Then
            dlg.InitialDirectory = IO.Path.GetDirectoryName(My.Settings.DateiAdressen)
        End If
        dlg.FileName = IO.Path.GetFileName(My.Settings.DateiAdressen)
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' The file is read into an empty copy of the data set first. Existing rows are
                ' cleared only after reading succeeded, so a loaded file replaces the address
                ' list rather than adding to it. If reading fails, the old rows stay and
                ' DateiAdressen still names the previous file.
                Dim gelesen As DataSet = DataSetAdressen.Clone()
                Dim leseEinstellungen As New System.Xml.XmlReaderSettings
                ' The reader refuses documents with a DTD and resolves no external resources, so
                ' such a file raises an XmlException that the Catch below shows.
                leseEinstellungen.DtdProcessing = System.Xml.DtdProcessing.Prohibit
                leseEinstellungen.XmlResolver = Nothing
                Using leser As System.Xml.XmlReader = System.Xml.XmlReader.Create(dlg.FileName, leseEinstellungen)
                    gelesen.ReadXml(leser)
                End Using
                DataSetAdressen.Tables("Adressen").Rows.Clear()
                ' The clone shares the schema of DataSetAdressen, so Merge matches the read tables
                ' to the existing ones by name.
                DataSetAdressen.Merge(gelesen)
                My.Settings.DateiAdressen = dlg.FileName
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub ButtonAdresseVerwenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdresseVerwenden.Click
        ' Only the first selected row is used. Cell indexes follow the grid's column order: 0
        ' Firma, 1 Name, 2 Vorname, then position, Postfach, Straße, Land, PLZ, Ort, Anrede and
        ' Kategorie. The same mapping is repeated in DataGridView1_CellDoubleClick, so a column
        ' change must be made in both.
        If DataGridView1.SelectedRows.Count > 0 Then
            TextBoxAbsFirma.Text = DataGridView1.SelectedRows(0).Cells(0).Value
            TextBoxAbsVorname.Text = DataGridView1.SelectedRows(0).Cells(2).Value
            TextBoxAbsName.Text = DataGridView1.SelectedRows(0).Cells(1).Value
            TextBoxAbsPos.Text = DataGridView1.SelectedRows(0).Cells(3).Value
            TextBoxAbsPostfach.Text = DataGridView1.SelectedRows(0).Cells(4).Value
            TextBoxAbsStraße.Text = DataGridView1.SelectedRows(0).Cells(5).Value
            TextBoxAbsLand.Text = DataGridView1.SelectedRows(0).Cells(6).Value
            TextBoxAbsPLZ.Text = DataGridView1.SelectedRows(0).Cells(7).Value
            TextBoxAbsOrt.Text = DataGridView1.SelectedRows(0).Cells(8).Value
            ComboBoxAnrede.Text = DataGridView1.SelectedRows(0).Cells(9).Value
            ComboBoxKategorie.Text = DataGridView1.SelectedRows(0).Cells(10).Value
        End If
    End Sub

    Private Sub ButtonAdresseLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdresseLöschen.Click
        ' Nothing happens without a selection, and with several rows selected only the first one
        ' is removed.
        If DataGridView1.SelectedRows.Count > 0 Then
            DataGridView1.Rows.Remove(DataGridView1.SelectedRows(0))
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Double-clicking a cell fills the input boxes exactly as ButtonAdresseVerwenden does,
        ' with the same cell-to-field mapping.
        If DataGridView1.SelectedRows.Count > 0 Then
            TextBoxAbsFirma.Text = DataGridView1.SelectedRows(0).Cells(0).Value
            TextBoxAbsVorname.Text = DataGridView1.SelectedRows(0).Cells(2).Value
            TextBoxAbsName.Text = DataGridView1.SelectedRows(0).Cells(1).Value
            TextBoxAbsPos.Text = DataGridView1.SelectedRows(0).Cells(3).Value
            TextBoxAbsPostfach.Text = DataGridView1.SelectedRows(0).Cells(4).Value
            TextBoxAbsStraße.Text = DataGridView1.SelectedRows(0).Cells(5).Value
            TextBoxAbsLand.Text = DataGridView1.SelectedRows(0).Cells(6).Value
            TextBoxAbsPLZ.Text = DataGridView1.SelectedRows(0).Cells(7).Value
            TextBoxAbsOrt.Text = DataGridView1.SelectedRows(0).Cells(8).Value
            ComboBoxAnrede.Text = DataGridView1.SelectedRows(0).Cells(9).Value
            ComboBoxKategorie.Text = DataGridView1.SelectedRows(0).Cells(10).Value
        End If
    End Sub

    Private Sub ComboBoxVorlage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxVorlage.SelectedIndexChanged
        ' A negative index means nothing is selected; the handler returns early so the save button
        ' stays hidden and the letter text is untouched.
        If ComboBoxVorlage.SelectedIndex < 0 Then Exit Sub
        ' Indexes 0 to 9 map to Vorlage1 to Vorlage10, and picking a template replaces the current
        ' letter text.
        Select Case ComboBoxVorlage.SelectedIndex
            Case 0 : TextBoxBrief.Text = My.Settings.Vorlage1
            Case 1 : TextBoxBrief.Text = My.Settings.Vorlage2
            Case 2 : TextBoxBrief.Text = My.Settings.Vorlage3
            Case 3 : TextBoxBrief.Text = My.Settings.Vorlage4
            Case 4 : TextBoxBrief.Text = My.Settings.Vorlage5
            Case 5 : TextBoxBrief.Text = My.Settings.Vorlage6
            Case 6 : TextBoxBrief.Text = My.Settings.Vorlage7
            Case 7 : TextBoxBrief.Text = My.Settings.Vorlage8
            Case 8 : TextBoxBrief.Text = My.Settings.Vorlage9
            Case 9 : TextBoxBrief.Text = My.Settings.Vorlage10
        End Select
        ' The save button appears only after a template is picked, so saving has a slot to write
        ' to.
        ButtonVorlageSpeichern.Visible = True
    End Sub

    Private Sub ButtonVorlageSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVorlageSpeichern.Click
        ' The text is written back to the slot of the currently selected template; an index
        ' outside 0 to 9 matches no case and nothing is stored.
        Select Case ComboBoxVorlage.SelectedIndex
            Case 0 : My.Settings.Vorlage1 = TextBoxBrief.Text
            Case 1 : My.Settings.Vorlage2 = TextBoxBrief.Text
            Case 2 : My.Settings.Vorlage3 = TextBoxBrief.Text
            Case 3 : My.Settings.Vorlage4 = TextBoxBrief.Text
            Case 4 : My.Settings.Vorlage5 = TextBoxBrief.Text
            Case 5 : My.Settings.Vorlage6 = TextBoxBrief.Text
            Case 6 : My.Settings.Vorlage7 = TextBoxBrief.Text
            Case 7 : My.Settings.Vorlage8 = TextBoxBrief.Text
            Case 8 : My.Settings.Vorlage9 = TextBoxBrief.Text
            Case 9 : My.Settings.Vorlage10 = TextBoxBrief.Text
        End Select
    End Sub
End Class
