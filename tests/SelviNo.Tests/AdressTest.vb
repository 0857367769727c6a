' Tests the address book on the letter tab: adding, using, deleting and editing entries, and
' saving and loading the address file. The entries are typed into the form's sender fields and
' read back from the table and the Adr settings.
Imports SelviNo

''' <summary>Job 12: Adressbuch im Reiter Brief, Bearbeiten in FormAdressen, Adressdatei speichern und laden.</summary>
Public Class AdressTest

    Private ReadOnly f As FormMain = Hauptform()

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts on the letter tab with an
    ''' empty table.
    ''' </summary>
    Public Sub New()
        Ui(Sub()
               f.ButtonBrief.PerformClick()
               f.DataSetAdressen.Tables("Adressen").Rows.Clear()
           End Sub)
    End Sub

    Private Sub Eintragen(ByVal firma As String, ByVal nachname As String, ByVal vorname As String)
        Ui(Sub()
               f.ComboBoxAnrede.Text = "Herr"
               f.TextBoxAbsFirma.Text = firma
               f.TextBoxAbsName.Text = nachname
               f.TextBoxAbsVorname.Text = vorname
               f.TextBoxAbsPos.Text = "Einkauf"
               f.TextBoxAbsPostfach.Text = ""
               f.TextBoxAbsStraße.Text = "Weg 1"
               f.TextBoxAbsLand.Text = "D"
               f.TextBoxAbsPLZ.Text = "12345"
               f.TextBoxAbsOrt.Text = "Musterstadt"
               f.ComboBoxKategorie.Text = "Verein"
               f.ButtonAdresseHinzufügen.PerformClick()
           End Sub)
    End Sub

    Private Sub Auswählen(ByVal zeile As Integer)
        Ui(Sub()
               ' Clearing first ensures that only the given row is selected when a button acts on
               ' the selection.
               f.DataGridView1.ClearSelection()
               f.DataGridView1.Rows(zeile).Selected = True
           End Sub)
    End Sub

    <Fact>
    Public Sub AdresseHinzufügenVerwendenUndLöschen()
        Eintragen("Muster AG", "Meier", "Anna")
        Eintragen("", "Schulz", "Bernd")
        Dim tabelle = f.DataSetAdressen.Tables("Adressen")
        Assert.Equal(2, tabelle.Rows.Count)
        ' The list text is "Firma - Nachname Vorname", and just "Nachname Vorname" when the firm
        ' is empty.
        Assert.Equal("Muster AG - Meier Anna", tabelle.Rows(0)("Listenanzeige"))
        Assert.Equal("Schulz Bernd", tabelle.Rows(1)("Listenanzeige"))
        Assert.Equal(Today, tabelle.Rows(0)("Erstelldatum"))
        ' The grid's empty new-row placeholder is not counted.
        Assert.Equal(2, Ui(Function() f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow)))

        Auswählen(0)
        Ui(Sub() f.ButtonAdresseVerwenden.PerformClick())
        Assert.Equal("Muster AG", Einstellungen.AdrFirma)
        Assert.Equal("Meier", Einstellungen.AdrName)
        Assert.Equal("Anna", Einstellungen.AdrVorname)
        Assert.Equal("Verein", Ui(Function() f.ComboBoxKategorie.Text))

        Auswählen(1)
        ' A double-click on row 1 must use that row, just like the Verwenden button.
        Auslösen(f.DataGridView1, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 1))
        Assert.Equal("Schulz", Einstellungen.AdrName)
        Assert.Equal("", Einstellungen.AdrFirma)

        ' Removes the selected row, Schulz, leaving only Meier.
        Ui(Sub() f.ButtonAdresseLöschen.PerformClick())
        Assert.Equal(1, tabelle.Rows.Count)
        Assert.Equal("Meier", tabelle.Rows(0)("Nachname"))

        ' Eine Zeile mit leeren Feldern (DBNull), etwa in FormAdressen angelegt, wird ebenso verwendet.
        Ui(Sub()
               ' Every column except Nachname stays DBNull; using the row must give empty texts,
               ' not an exception.
               Dim zeile = tabelle.NewRow()
               zeile("Nachname") = "Ohne"
               tabelle.Rows.Add(zeile)
           End Sub)
        Auswählen(1)
        Ui(Sub() f.ButtonAdresseVerwenden.PerformClick())
        Assert.Equal("Ohne", Einstellungen.AdrName)
        Assert.Equal("", Einstellungen.AdrFirma)
    End Sub

    <Fact>
    Public Sub BearbeitenInFormAdressenÜbernimmtDieZeile()
        Eintragen("Alt GmbH", "Krause", "Clara")
        Dim laufend = Starte(Sub() f.BearbeitenToolStripMenuItem.PerformClick())
        Dim dialog = CType(Offen("FormAdressen"), FormAdressen)
        Ui(Sub()
               ' Cell 1 is the column that the assertion below reads back as Firma.
               dialog.DataGridView1.Rows(0).Cells(1).Value = "Neu GmbH"
               dialog.DataGridView1.EndEdit()
           End Sub)
        ' The double-click both applies the edited row and closes FormAdressen; only then does the
        ' menu click finish.
        Auslösen(dialog.DataGridView1, "OnCellMouseDoubleClick", New DataGridViewCellMouseEventArgs(1, 0, 5, 5, Maus(5, 5)))
        Fertig(laufend)
        Assert.Equal("Neu GmbH", f.DataSetAdressen.Tables("Adressen").Rows(0)("Firma"))
        Assert.Equal("Neu GmbH", Einstellungen.AdrFirma)
        Assert.Equal("Krause", Einstellungen.AdrName)

        ' Eine Zeile mit leeren Feldern (DBNull): ein Doppelklick übernimmt sie.
        Ui(Sub()
               Dim zeile = f.DataSetAdressen.Tables("Adressen").NewRow()
               zeile("Nachname") = "Ohne"
               f.DataSetAdressen.Tables("Adressen").Rows.Add(zeile)
           End Sub)
        laufend = Starte(Sub() f.BearbeitenToolStripMenuItem.PerformClick())
        dialog = CType(Offen("FormAdressen"), FormAdressen)
        Auslösen(dialog.DataGridView1, "OnCellMouseDoubleClick", New DataGridViewCellMouseEventArgs(1, 1, 5, 5, Maus(5, 5)))
        Fertig(laufend)
        Assert.Equal("Ohne", Einstellungen.AdrName)
        Assert.Equal("", Einstellungen.AdrFirma)
    End Sub

    <Fact>
    Public Sub AdressdateiSpeichernUndLaden()
        Eintragen("Datei AG", "Lang", "Dora")
        Eintragen("", "Kurz", "Emil")
        Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "selvino-" & Guid.NewGuid().ToString("N") & ".sfadr")
        Dim laufend = Starte(Sub() f.AdressenSpeichernToolStripMenuItem.PerformClick())
        DateiWählen(datei)
        Fertig(laufend)
        ' Saving also remembers the chosen path as the current address file.
        Assert.Equal(datei, Einstellungen.DateiAdressen)
        ' Cleared so that the rows checked below can only come from the file.
        Ui(Sub() f.DataSetAdressen.Tables("Adressen").Rows.Clear())
        laufend = Starte(Sub() f.AdressenLadenToolStripMenuItem.PerformClick())
        DateiWählen(datei)
        Fertig(laufend)
        Dim namen = f.DataSetAdressen.Tables("Adressen").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Nachname"))).ToArray()
        ' Rows must come back in their saved order.
        Assert.Equal({"Lang", "Kurz"}, namen)
        Assert.Equal(Today, f.DataSetAdressen.Tables("Adressen").Rows(0)("Erstelldatum"))

        ' Eine beschädigte Datei: die Meldung erscheint, die Liste und die gemerkte Datei bleiben.
        Dim kaputt = IO.Path.ChangeExtension(datei, ".kaputt.sfadr")
        ' Truncated XML that ReadXml cannot finish; not even the complete first row, Halb, may
        ' reach the table.
        IO.File.WriteAllText(kaputt, "<DataSetAdressen><Adressen><Nachname>Halb</Nachname></Adressen><Adressen><Nach")
        laufend = Starte(Sub() f.AdressenLadenToolStripMenuItem.PerformClick())
        DateiWählen(kaputt)
        Antworte("OK")
        Fertig(laufend)
        Assert.Equal({"Lang", "Kurz"}, f.DataSetAdressen.Tables("Adressen").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Nachname"))).ToArray())
        Assert.Equal(datei, Einstellungen.DateiAdressen)
    End Sub

End Class
