' Opens the layout dialogs for margins and lines, fonts, logo and background from the main form,
' and changes them as a user would. Each test then checks the resulting settings and that the
' preview bitmap changed. Each dialog is started with Starte because it is modal, found with
' Offen, and confirmed with OK before Fertig is awaited. Settings that other tests rely on are set
' back at the end of the test that changed them.
Imports SelviNo

''' <summary>Jobs 5, 6, 8 und 9: Seitenränder und Linien, Schriften, Bild (Logo), Hintergrund.</summary>
Public Class GestaltungTest

    Private ReadOnly f As FormMain = Hauptform()

    Public Sub New()
        ' Runs before every test, so each one starts on the first tab.
        Ui(Sub() f.TabControl1.SelectTab(0))
    End Sub

    ''' <summary>
    ''' Writes a 60×30 dark green JPEG to one fixed temp path, overwriting it on each call. The
    ''' tests check that size and the file name.
    ''' </summary>
    Private Shared Function Bilddatei() As String
        Dim pfad = IO.Path.Combine(IO.Path.GetTempPath(), "selvino-logo.jpg")
        Using b As New Bitmap(60, 30)
            Using g = Graphics.FromImage(b)
                g.Clear(Color.DarkGreen)
            End Using
            b.Save(pfad, Imaging.ImageFormat.Jpeg)
        End Using
        Return pfad
    End Function

    <Fact>
    Public Sub RänderUndLinienÄndernDieVorschau()
        Dim vorher = Vorschau()
        Dim laufend = Starte(Sub() f.ToolStripButtonKartengröße.PerformClick())
        Dim dialog = CType(Offen("FormGröße"), FormGröße)
        Ui(Sub()
               dialog.NumericUpDownRandOben.Value = 45
               ' Toggles the top line. The assertion expects it off afterwards, so the test
               ' assumes it starts on, and it sets it back to on at the end.
               dialog.CheckBoxLinieOben.Checked = Not dialog.CheckBoxLinieOben.Checked
               dialog.ButtonOk.PerformClick()
           End Sub)
        Fertig(laufend)
        Assert.Equal(45.0F, Einstellungen.SeiteRandOben)
        Assert.False(Einstellungen.LinieOben)
        Assert.False(Gleich(vorher, Vorschau()))
        ' Restores the margin and the line for the other tests that share the settings.
        Einstellungen.SeiteRandOben = 30
        Einstellungen.LinieOben = True
    End Sub

    <Fact>
    Public Sub SchriftUndFarbeEinesTextteilsWerdenÜbernommen()
        Dim vorher = Vorschau()
        Dim laufend = Starte(Sub() f.ToolStripButtonSchriftGross.PerformClick())
        Dim dialog = CType(Offen("FormSchrift"), FormSchrift)
        Ui(Sub()
               dialog.ListBoxFont.SelectedItem = "DejaVu Serif"
               ' Index 3 must yield bold italic, which the wait below checks on the sample font.
               dialog.ComboBoxStil.SelectedIndex = 3
               dialog.PictureBoxFarbe.BackColor = Color.DarkRed
           End Sub)
        ' Die Schrift entsteht im Paint der Schriftprobe, wie beim Benutzer vor dem Klick auf OK.
        WartenBis(Function() dialog.fnt.Name = "DejaVu Serif" And dialog.fnt.Bold And dialog.fnt.Italic)
        ' Unter deutscher Kultur (sie geht mit jedem Schritt auf den Programmthread) zeigt und liest das Feld die Größe mit Komma.
        Dim kultur = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Ui(Sub() dialog.ComboBoxGröße.Text = "10,5")
            ' The size text is only applied when the box loses focus, so OnLostFocus is raised
            ' directly.
            Auslösen(dialog.ComboBoxGröße, "OnLostFocus", EventArgs.Empty)
            Assert.Equal(10.5F, dialog.fnt.Size)
        Finally
            ' Restored in Finally, so a failed assertion does not leave later steps running under
            ' German culture.
            Threading.Thread.CurrentThread.CurrentCulture = kultur
        End Try
        Ui(Sub() dialog.ButtonOk.PerformClick())
        Fertig(laufend)
        Assert.Equal(10.5F, Einstellungen.Font.Size)
        Assert.Equal("DejaVu Serif", Einstellungen.Font.Name)
        Assert.True(Einstellungen.Font.Bold And Einstellungen.Font.Italic)
        ' FontFarbe takes the back colour of the colour sample box.
        Assert.Equal(Color.DarkRed.ToArgb(), Einstellungen.FontFarbe.ToArgb())
        Assert.False(Gleich(vorher, Vorschau()))
    End Sub

    <Fact>
    Public Sub BildWirdGewähltUndInSeinerGrößeGezeichnet()
        Ui(Sub() ModuleInit.prg.Bild = Nothing)
        Dim ohne = Vorschau()
        Dim laufend = Starte(Sub() f.ToolStripButtonBild.PerformClick())
        Dim dialog = CType(Offen("FormBild"), FormBild)
        ' The size is set before browsing, so the check after loading shows that the value is
        ' stored even before OK.
        Ui(Sub() dialog.NumericUpDownGröße.Value = 40)
        Dim suchen = Starte(Sub() dialog.ButtonDurchsuchen.PerformClick())
        DateiWählen(Bilddatei())
        Fertig(suchen)
        ' The loaded image keeps the 60×30 size of the file.
        Assert.Equal(New Size(60, 30), ModuleInit.prg.Bild.Size)
        Assert.Equal(40.0F, Einstellungen.Bildgröße)
        Dim mitBild = Vorschau()
        Assert.False(Gleich(ohne, mitBild))
        Ui(Sub()
               ' Changing the size to 80 and confirming must change the preview again.
               dialog.NumericUpDownGröße.Value = 80
               dialog.ButtonOk.PerformClick()
           End Sub)
        Fertig(laufend)
        Assert.Equal(80.0F, Einstellungen.Bildgröße)
        Assert.False(Gleich(mitBild, Vorschau()))
        Ui(Sub() ModuleInit.prg.Bild = Nothing)
    End Sub

    <Fact>
    Public Sub HintergrundAlsVerlaufOderBild()
        Einstellungen.Hintergrundart = 0
        Dim weiß = Vorschau()
        Dim laufend = Starte(Sub() f.ToolStripButtonHintergrund.PerformClick())
        Dim dialog = CType(Offen("FormHintergrund"), FormHintergrund)
        ' RadioButton3 stores 2 at once, without OK. Choosing an image file afterwards switches
        ' the setting to 3.
        Ui(Sub() dialog.RadioButton3.Checked = True)
        Assert.Equal(2, Einstellungen.Hintergrundart)
        Dim verlauf = Vorschau()
        Assert.False(Gleich(weiß, verlauf))
        Dim suchen = Starte(Sub() dialog.ButtonDurchsuchen.PerformClick())
        DateiWählen(Bilddatei())
        Fertig(suchen)
        Assert.Equal(3, Einstellungen.Hintergrundart)
        Assert.NotNull(ModuleInit.prg.bildHintergrund)
        Assert.False(Gleich(verlauf, Vorschau()))
        Ui(Sub() dialog.ButtonOk.PerformClick())
        Fertig(laufend)
        ' After OK, the path of the chosen file is stored.
        Assert.EndsWith("selvino-logo.jpg", Einstellungen.HintergrundFile)
        Einstellungen.Hintergrundart = 0
        ModuleInit.prg.bildHintergrund = Nothing
    End Sub

    <Fact>
    Public Sub MusterfarbeStattMusterbild()
        ' A fixed starting point, redrawn with createVisitenkarte so that the reference preview
        ' matches these settings.
        Einstellungen.MusterBild = 0
        Einstellungen.Musterart = 0
        Einstellungen.MusterFarbe = Color.SteelBlue
        Ui(Sub() ModuleInit.prg.createVisitenkarte())
        Dim ohne = Vorschau()
        Dim laufend = Starte(Sub() f.ButtonMusterFarbe.PerformClick())
        Dim dialog = CType(Offen("FormHintergrund"), FormHintergrund)
        ' ButtonMusterFarbe reuses FormHintergrund under this title.
        Assert.Equal("Eigene Musterfarben", Ui(Function() dialog.Text))
        ' RadioButton2 stores Musterart 1 at once, before OK is clicked.
        Ui(Sub() dialog.RadioButton2.Checked = True)
        Assert.Equal(1, Einstellungen.Musterart)
        Ui(Sub() dialog.ButtonOk.PerformClick())
        Fertig(laufend)
        Assert.False(Gleich(ohne, Vorschau()))
        Einstellungen.Musterart = 0
    End Sub

End Class
