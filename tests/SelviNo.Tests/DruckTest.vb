' Prints through FormDrucken and the print dialog, using a page-counting PrintController instead
' of a printer, and opens print previews. The tests cover a single letter, mail merge over all
' addresses or over one category, multi-page previews, and switching between preview and print.
' Handlers are attached to PrintDocument1 of the default FormDrucken instance to collect page
' texts or preview flags. They are detached afterwards, because that instance outlives each test.
' Modal dialogs are opened with Starte, found with Offen, and closed before Fertig is awaited.
Imports System.Drawing.Printing
Imports SelviNo

''' <summary>Jobs 15 und 16: Drucken über FormDrucken (ein Brief, Serienbrief, Kategorie) und Vorschau.</summary>
Public Class DruckTest

    Private ReadOnly f As FormMain = Hauptform()

    ''' <summary>Zählt die Seiten und merkt sich den Brieftext jeder ersten Seite, statt zu drucken.</summary>
    Private Class Seitenzähler
        Inherits PrintController
        Public Seiten As Integer
        Public Overrides Function OnStartPage(ByVal document As PrintDocument, ByVal e As PrintPageEventArgs) As Graphics
            Seiten += 1
            Return Graphics.FromImage(New Bitmap(850, 1100))
        End Function
    End Class

    ''' <summary>Öffnet FormDrucken wie ButtonDrucken, stellt es ein und druckt über den Druckdialog.</summary>
    Private Sub DruckenÜberDenDialog(ByVal einstellen As Action(Of FormDrucken))
        ' Started without waiting, because ButtonDrucken shows FormDrucken modally. The print
        ' click below then runs inside that dialog's message loop.
        Dim laufend = Starte(Sub() f.ButtonDrucken.PerformClick())
        Dim dialog = CType(Offen("FormDrucken"), FormDrucken)
        Ui(Sub() einstellen(dialog))
        Dim druck = Starte(Sub() dialog.ButtonDrucken.PerformClick())
        Dim druckdialog = Offen("DialogForm")
        Threading.Thread.Sleep(500)
        Klicke(druckdialog, "OK")
        ' Fertig(laufend) returns only once FormDrucken has closed after printing; otherwise it
        ' throws after 60 seconds.
        Fertig(druck)
        Fertig(laufend)
    End Sub

    ''' <summary>Druckt über den Druckdialog und zählt die Seiten mit einem eigenen PrintController.</summary>
    Private Function Drucken(ByVal einstellen As Action(Of FormDrucken), ByVal texte As List(Of String)) As Integer
        Dim zähler As New Seitenzähler()
        ' The default instance is the one ButtonDrucken opens, so the handler removed below is the
        ' same one attached in the callback.
        Dim dialog = Ui(Function() FormDruckenInstanz())
        ' Runs once per page, so texte gets one entry per printed page, holding Drucktext as it
        ' stands for that page.
        Dim merken As PrintPageEventHandler = Sub(o, e) texte.Add(dialog.Drucktext)
        DruckenÜberDenDialog(Sub(d)
                                 d.PrintDocument1.PrintController = zähler
                                 AddHandler d.PrintDocument1.PrintPage, merken
                                 einstellen(d)
                             End Sub)
        ' Detached so that a later print does not keep adding to this test's list.
        Ui(Sub() RemoveHandler dialog.PrintDocument1.PrintPage, merken)
        Return zähler.Seiten
    End Function

    Private Sub Adresse(ByVal nachname As String, ByVal kategorie As String)
        Ui(Sub()
               ' The other columns get empty strings rather than DBNull, unlike the bare row added
               ' in the mail merge test.
               Dim zeile = f.DataSetAdressen.Tables("Adressen").NewRow()
               For Each spalte In {"Anrede", "Firma", "Vorname", "Position", "Postfach", "Straße", "Land", "Postleitzahl", "Ort"}
                   zeile(spalte) = ""
               Next
               zeile("Nachname") = nachname
               zeile("Kategorie") = kategorie
               f.DataSetAdressen.Tables("Adressen").Rows.Add(zeile)
           End Sub)
    End Sub

    <Fact>
    Public Sub EinBriefMitVersatzUndSchnittmarken()
        Einstellungen.Brieftext = "Kurzer Brief an #Nachname"
        Dim texte As New List(Of String)
        Dim seiten = Drucken(Sub(d)
                                 d.CheckBoxSerienbrief.Checked = False
                                 d.CheckBoxFilter.Checked = False
                                 d.NumericUpDownDruckAusgleichX.Value = 2.5D
                                 d.CheckBoxSchnittmarken.Checked = False
                             End Sub, texte)
        Assert.Equal(1, seiten)
        Assert.Equal(2.5F, Einstellungen.DruckAusgleichX)
        Assert.False(Einstellungen.Schnittmarken)
        ' Without mail merge, #Nachname takes the value of AdrName. Single also requires exactly
        ' one page.
        Assert.Equal("Kurzer Brief an " & Einstellungen.AdrName, texte.Single())
        ' Turns crop marks back on, since the settings are shared with later tests.
        Einstellungen.Schnittmarken = True
    End Sub

    <Fact>
    Public Sub SerienbriefAnAlleOderAnEineKategorie()
        Ui(Sub() f.DataSetAdressen.Tables("Adressen").Rows.Clear())
        Adresse("Kunde Eins", "Kunde")
        Adresse("Privat Zwei", "Privat")
        Adresse("Kunde Drei", "Kunde")
        Einstellungen.Brieftext = "Hallo #Nachname (#Kategorie)"
        Dim alle As New List(Of String)
        Assert.Equal(3, Drucken(Sub(d)
                                    d.CheckBoxFilter.Checked = False
                                    d.CheckBoxSerienbrief.Checked = True
                                End Sub, alle))
        ' One page per row, in row order, with #Nachname and #Kategorie replaced from that row.
        Assert.Equal({"Hallo Kunde Eins (Kunde)", "Hallo Privat Zwei (Privat)", "Hallo Kunde Drei (Kunde)"}, alle)
        ' Eine Adresse mit leeren Feldern (DBNull), etwa in FormAdressen angelegt, hat keine Kategorie.
        Ui(Sub()
               Dim zeile = f.DataSetAdressen.Tables("Adressen").NewRow()
               zeile("Nachname") = "Ohne Felder"
               f.DataSetAdressen.Tables("Adressen").Rows.Add(zeile)
           End Sub)
        Dim kunden As New List(Of String)
        ' Two pages: the two Kunde rows pass the filter, while the Privat row and the row without
        ' a category are left out.
        Assert.Equal(2, Drucken(Sub(d)
                                    d.CheckBoxSerienbrief.Checked = False
                                    d.CheckBoxFilter.Checked = True
                                    d.TextBoxKategorie.Text = "Kunde"
                                End Sub, kunden))
        Assert.Equal({"Hallo Kunde Eins (Kunde)", "Hallo Kunde Drei (Kunde)"}, kunden)
        Ui(Sub() f.DataSetAdressen.Tables("Adressen").Rows.Clear())
    End Sub

    <Fact>
    Public Sub VorschauZeigtAlleSeitenEinesLangenBriefs()
        ' Eighty copies of the sentence give more text than fits on one page.
        Einstellungen.Brieftext = String.Join(" ", Enumerable.Repeat("Ein langer Brief, der nicht auf eine Seite passt.", 80))
        Dim seiten = 0
        Dim zählen As PrintPageEventHandler = Sub(o, e) seiten += 1
        ' Counts the pages drawn by the main form's preview, which prints through FormDrucken's
        ' PrintDocument1.
        Dim drucken = Ui(Function() FormDruckenInstanz())
        Ui(Sub() AddHandler drucken.PrintDocument1.PrintPage, zählen)
        Dim laufend = Starte(Sub() f.ButtonVorschau.PerformClick())
        Dim vorschau = Offen("PrintPreviewDialog")
        ' The preview is closed only after the second page has been drawn, so the count is not cut
        ' short.
        WartenBis(Function() seiten >= 2)
        Ui(Sub() vorschau.Close())
        Fertig(laufend)
        Ui(Sub() RemoveHandler drucken.PrintDocument1.PrintPage, zählen)
        Assert.True(seiten >= 2)
        Einstellungen.Brieftext = ""
    End Sub

    <Fact>
    Public Sub DruckenNachDerVorschauUndVorschauNachDemDrucken()
        Einstellungen.Brieftext = "Vorschau und Druck"
        Dim drucken = Ui(Function() FormDruckenInstanz())
        ' Wie nach dem Programmstart; die anderen Drucktests setzen ihren eigenen Seitenzähler.
        Ui(Sub() drucken.PrintDocument1.PrintController = New StandardPrintController())
        Dim seiten As New List(Of Boolean)
        ' Records for each page whether the current controller is previewing, which tells preview
        ' pages from printed ones.
        Dim merken As PrintPageEventHandler = Sub(o, e) seiten.Add(drucken.PrintDocument1.PrintController.IsPreview)
        Ui(Sub() AddHandler drucken.PrintDocument1.PrintPage, merken)
        Dim laufend = Starte(Sub() f.ButtonVorschau.PerformClick())
        Dim vorschau = Offen("PrintPreviewDialog")
        WartenBis(Function() seiten.Count = 1)
        Ui(Sub() vorschau.Close())
        Fertig(laufend)
        DruckenÜberDenDialog(Sub(d)
                                 d.CheckBoxSerienbrief.Checked = False
                                 d.CheckBoxFilter.Checked = False
                             End Sub)
        ' Opens FormDrucken again, this time to start its own preview and then cancel.
        laufend = Starte(Sub() f.ButtonDrucken.PerformClick())
        Offen("FormDrucken")
        Dim wieder = Starte(Sub() drucken.ButtonVorschau.PerformClick())
        vorschau = Offen("PrintPreviewDialog")
        ' Waits for the third page, the one drawn by FormDrucken's preview.
        Warten(Function() If(seiten.Count = 3, "", Nothing))
        Ui(Sub() vorschau.Close())
        Fertig(wieder)
        ' The cancel button closes FormDrucken without printing, which ends the step started by
        ' ButtonDrucken.
        Klicke(Offen("FormDrucken"), "Abbruch")
        Fertig(laufend)
        Ui(Sub() RemoveHandler drucken.PrintDocument1.PrintPage, merken)
        ' Expected order: the main form's preview, then a real print, then FormDrucken's preview.
        ' Each switch must leave PrintDocument1 in the matching mode.
        Assert.Equal({True, False, True}, seiten)
        Einstellungen.Brieftext = ""
    End Sub

    Private Function FormDruckenInstanz() As FormDrucken
        ' My.Forms returns the program's default FormDrucken, the same object that ButtonDrucken
        ' and ButtonVorschau use.
        Return SelviNo.My.MyProject.Forms.FormDrucken
    End Function

End Class
