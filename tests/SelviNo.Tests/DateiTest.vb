' Round-trips a letter file and a design file through the program's own save and load dialogs.
' Known values are set and saved to a fresh temp path, then overwritten with different values. The
' file is loaded back, and the values are checked in both the settings and the form fields.
' Rundreise fixes this order. Save and load are started with Starte because they open modal file
' dialogs, DateiWählen fills in the path, and Fertig waits for the step to end.
Imports SelviNo

''' <summary>Jobs 13 und 14: Brief (.Fixbrief) und Design (.sfdesign) speichern und wieder laden.</summary>
Public Class DateiTest

    Private ReadOnly f As FormMain = Hauptform()

    Private Shared Function NeueDatei(ByVal endung As String) As String
        ' A GUID in "N" form makes each path new, so a file from an earlier run can never be
        ' loaded by mistake.
        Return IO.Path.Combine(IO.Path.GetTempPath(), "selvino-" & Guid.NewGuid().ToString("N") & endung)
    End Function

    ''' <summary>
    ''' Sets one recognisable value per saved item: recipient, letter text, subject, sender, both
    ''' fonts, sender colour, background kind and colour, cut shape, top margin and a 30×20 image.
    ''' </summary>
    Private Sub Gestalten()
        Einstellungen.AdrFirma = "Empfänger AG"
        Einstellungen.Brieftext = "Sehr geehrte Damen und Herren"
        Einstellungen.Betreff = "Angebot"
        Einstellungen.Firma = "Absender KG"
        Einstellungen.Font = New Font("DejaVu Sans", 21.0F, FontStyle.Bold)
        Einstellungen.FontAbsender = New Font("DejaVu Serif", 13.0F, FontStyle.Italic)
        Einstellungen.FontFarbeAbsender = Color.FromArgb(255, 10, 120, 30)
        Einstellungen.Hintergrundart = 2
        Einstellungen.HintergrundFarbüberlauf = Color.FromArgb(255, 200, 20, 20)
        Einstellungen.MusterSchnitt = 7
        Einstellungen.SeiteRandOben = 40
        ModuleInit.prg.Bild = New Bitmap(30, 20)
    End Sub

    ''' <summary>
    ''' Overwrites every value Gestalten set, so each check in Prüfen can only pass if loading
    ''' really restored it.
    ''' </summary>
    Private Sub Verändern()
        Einstellungen.AdrFirma = "x"
        Einstellungen.Brieftext = "x"
        Einstellungen.Betreff = "x"
        Einstellungen.Firma = "x"
        Einstellungen.Font = New Font("DejaVu Sans", 8.0F)
        Einstellungen.FontAbsender = New Font("DejaVu Sans", 8.0F)
        Einstellungen.FontFarbeAbsender = Color.Black
        Einstellungen.Hintergrundart = 0
        Einstellungen.HintergrundFarbüberlauf = Color.Gray
        Einstellungen.MusterSchnitt = 0
        Einstellungen.SeiteRandOben = 30
        ModuleInit.prg.Bild = Nothing
    End Sub

    ''' <summary>
    ''' Checks the settings and the text boxes that must mirror them after loading. Recipient,
    ''' letter text and subject are checked only when mitEmpfänger is True, and the design round
    ''' trip passes False.
    ''' </summary>
    Private Sub Prüfen(ByVal mitEmpfänger As Boolean)
        If mitEmpfänger Then
            Assert.Equal("Empfänger AG", Einstellungen.AdrFirma)
            Assert.Equal("Sehr geehrte Damen und Herren", Einstellungen.Brieftext)
            Assert.Equal("Sehr geehrte Damen und Herren", Ui(Function() f.TextBoxBrief.Text))
            Assert.Equal("Angebot", Einstellungen.Betreff)
            Assert.Equal("Empfänger AG", Ui(Function() f.TextBoxAbsFirma.Text))
            Assert.Equal("Angebot", Ui(Function() f.TextBoxBetreff.Text))
        End If
        Assert.Equal("Absender KG", Einstellungen.Firma)
        Assert.Equal("Absender KG", Ui(Function() f.TextBoxFirma.Text))
        Assert.Equal("DejaVu Sans", Einstellungen.Font.Name)
        Assert.Equal(21.0F, Einstellungen.Font.Size)
        Assert.True(Einstellungen.Font.Bold)
        Assert.Equal("DejaVu Serif", Einstellungen.FontAbsender.Name)
        Assert.Equal(13.0F, Einstellungen.FontAbsender.Size)
        Assert.True(Einstellungen.FontAbsender.Italic)
        ' Colours are compared through ToArgb, so only the channel values count, not how the Color
        ' was created.
        Assert.Equal(Color.FromArgb(255, 10, 120, 30).ToArgb(), Einstellungen.FontFarbeAbsender.ToArgb())
        Assert.Equal(2, Einstellungen.Hintergrundart)
        Assert.Equal(Color.FromArgb(255, 200, 20, 20).ToArgb(), Einstellungen.HintergrundFarbüberlauf.ToArgb())
        Assert.Equal(7, Einstellungen.MusterSchnitt)
        Assert.Equal(40.0F, Einstellungen.SeiteRandOben)
        ' Verändern set the image to Nothing, so a 30×20 size here can only come from the loaded
        ' file.
        Assert.Equal(New Size(30, 20), ModuleInit.prg.Bild.Size)
    End Sub

    <Fact>
    Public Sub BriefKommtSoZurückWieErGespeichertWurde()
        Rundreise(".Fixbrief", Sub() f.SpeichernToolStripMenuItem.PerformClick(), Sub() f.ButtonLaden.PerformClick())
        Prüfen(True)
    End Sub

    <Fact>
    Public Sub DesignKommtSoZurückWieEsGespeichertWurde()
        Rundreise(".sfdesign", Sub() f.DesignSpeichernToolStripMenuItem.PerformClick(), Sub() f.DesignLadenToolStripMenuItem.PerformClick())
        Prüfen(False)
    End Sub

    ''' <summary>Gestaltet, speichert über den Dateidialog, verändert und lädt die Datei wieder.</summary>
    Private Sub Rundreise(ByVal endung As String, ByVal speichern As Action, ByVal laden As Action)
        Dim datei = NeueDatei(endung)
        Ui(Sub() Gestalten())
        ' Started without waiting, because the menu item opens a modal file dialog that
        ' DateiWählen must fill in before Fertig can return.
        Dim laufend = Starte(speichern)
        DateiWählen(datei)
        Fertig(laufend)
        Ui(Sub() Verändern())
        laufend = Starte(laden)
        DateiWählen(datei)
        Fertig(laufend)
    End Sub

End Class
