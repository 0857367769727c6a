' Covers the help and web links, the licence check and unlock dialog, the settings round trip
' through config.ini, and closing the main window. All tests share one main form and the
' module-level prg and setting objects, so each test clears or resets what it changes.
Imports SelviNo

''' <summary>
''' Jobs 21 bis 23: Homepage, Support und Hilfe; Bestellen und Freischalten mit der Lizenzprüfung;
''' Schließen mit Einstellungen, config.ini, Meinungs- und Sharewarehinweis und Adressdatei.
''' </summary>
Public Class AbschlussTest

    Private ReadOnly f As FormMain = Hauptform()

    <Fact>
    Public Sub HomepageUndSupportGehenAnDenBrowserHilfeAnDenHilfeViewer()
        ' xdg-open reicht Adressen ohne Desktop an BROWSER weiter; das Skript schreibt sie auf.
        Dim empfangen = IO.Path.GetTempFileName()
        Dim skript = IO.Path.GetTempFileName()
        ' The script appends its first argument as one line to the temp file, so each address the
        ' program opens becomes one line.
        IO.File.WriteAllText(skript, "echo ""$1"" >> " & empfangen & vbLf)
        Environment.SetEnvironmentVariable("BROWSER", "sh " & skript)
        Try
            Ui(Sub()
                   f.HomepageToolStripMenuItem.PerformClick()
                   f.SupportanfrageToolStripMenuItem.PerformClick()
               End Sub)
            ' Das Update-Angebot wie nach der Updateprüfung gegen den Stand-in-Server; der Shareware gibt es das Upgrade.
            ' Eine Fehlermeldung hielte den Klick auf.
            Dim laufend = Starte(Sub() f.NachUpdatesSuchenToolStripMenuItem.PerformClick())
            Dim update = CType(Offen("FormUpdate"), FormUpdate)
            Fertig(Starte(Sub() update.ButtonUpdate.PerformClick()))
            ' Expects three lines in total: the homepage, the support mail and the upgrade
            ' download.
            Warten(Function() If(IO.File.ReadAllLines(empfangen).Length = 3, CObj(True), Nothing))
            Klicke(update, "Weiter")
            Fertig(laufend)
        Finally
            ' Cleared in Finally so later tests do not write through the script.
            Environment.SetEnvironmentVariable("BROWSER", Nothing)
        End Try
        ' Sorted because the three openers run as separate processes and may finish in any order.
        Assert.Equal({"http://updates.example/download/SYDENOR-Fixbrief5.exe", "http://www.vendor.example", "mailto:support@briefmuster.example"}, IO.File.ReadAllLines(empfangen).OrderBy(Function(z) z))
        ' Only the main window may remain visible, so the update dialog must have closed after
        ' "Weiter".
        Assert.Equal({"FormMain"}, Ui(Function() Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).Select(Function(x) x.GetType().Name).ToArray()))
        ' Mono reicht die Hilfedatei an MONO_HELP_VIEWER weiter; hier legt "touch" sie als Zeichen an.
        Dim hilfe = IO.Path.Combine(Environment.CurrentDirectory, "hilfe.chm")
        ' Deleted first, so the file's appearance can only come from the help click.
        IO.File.Delete(hilfe)
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", "touch")
        Try
            Ui(Sub() f.HilfeToolStripMenuItem1.PerformClick())
            Warten(Function() If(IO.File.Exists(hilfe), CObj(True), Nothing))
        Finally
            Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
            IO.File.Delete(hilfe)
        End Try
    End Sub

    <Fact>
    Public Sub LizenzLehntErfundeneSchlüsselAb()
        ' An empty invoice number or an empty key must be refused outright.
        Assert.False(ModuleInit.prg.Lizenz("", "12345678", "ABC"))
        Assert.False(ModuleInit.prg.Lizenz("1031234", "", "ABC"))
        ' Ein erfundener Schlüssel schaltet nicht frei (unter Mono wirft die Prüfung dabei).
        Dim freigeschaltet = False
        ' Only a CryptographicException is tolerated; any other exception fails the test.
        Try
            freigeschaltet = ModuleInit.prg.Lizenz("1031234", "12345678", "ABC")
        Catch ex As Security.Cryptography.CryptographicException
        End Try
        Assert.False(freigeschaltet)
    End Sub

    <Fact>
    Public Sub FreischaltenMitUngültigemCodeBleibtShareware()
        Dim laufend = Starte(Sub() f.FreischaltenToolStripMenuItem.PerformClick())
        Dim dialog = CType(Offen("FormBestellen"), FormBestellen)
        Ui(Sub()
               dialog.TextBoxRechnungsnummer.Text = "1031234"
               dialog.TextBoxCode.Text = "ABC"
               dialog.TextBoxKey.Text = "DEADBEEF"
           End Sub)
        Dim klick = Starte(Sub() dialog.ButtonFreischalten.PerformClick())
        ' This is the message FormBestellen shows whenever prg.Lizenz does not return True.
        Assert.Contains("nicht gültig", Antworte("OK"))
        Fertig(klick)
        Assert.False(ModuleInit.prg.vollversion)
        ' Rejection stores nothing, so the shared settings keep their empty invoice number.
        Assert.Equal("", ModuleInit.setting.Rechnungsnummer)
        Assert.True(Ui(Function() f.ButtonBestellen.Visible))
        Ui(Sub()
               ' The order button runs through the program's own Process.Start; any failure there
               ' is swallowed inside the dialog.
               dialog.ButtonBestellen.PerformClick()
               dialog.ButtonAbbruch.PerformClick()
           End Sub)
        Fertig(laufend)
        Assert.Contains("Sharewareversion", Ui(Function() f.Text))
    End Sub

    <Fact>
    Public Sub EinstellungenKommenMitUndOhneBilderAusConfigIniZurück()
        Dim s = ModuleInit.setting
        Try
            s.Rechnungsnummer = "1031234"
            s.Code = "ABC"
            s.Key = "DEADBEEF"
            ' The assertion below expects load to count one more start, so 4 saved reads back as
            ' 5.
            s.Starts = 4
            ModuleInit.prg.Bild = New Bitmap(30, 20)
            ' A missing image must stay missing after the round trip.
            ModuleInit.prg.bildMuster = Nothing
            ModuleInit.prg.bildHintergrund = New Bitmap(12, 18)
            s.save()
            ' Cleared before load, so the assertions can only pass on values read back from the
            ' file.
            s.Rechnungsnummer = "" : s.Code = "" : s.Key = ""
            ModuleInit.prg.Bild = Nothing
            ModuleInit.prg.bildHintergrund = Nothing
            s.load()
            Assert.Equal({"1031234", "ABC", "DEADBEEF"}, {s.Rechnungsnummer, s.Code, s.Key})
            Assert.Equal(5, s.Starts)
            Assert.Equal(New Size(30, 20), ModuleInit.prg.Bild.Size)
            Assert.Null(ModuleInit.prg.bildMuster)
            Assert.Equal(New Size(12, 18), ModuleInit.prg.bildHintergrund.Size)

            ModuleInit.prg.Bild = Nothing
            ModuleInit.prg.bildHintergrund = Nothing
            s.save()
            ' A stale image set just before load must be cleared when the file holds none.
            ModuleInit.prg.Bild = New Bitmap(5, 5)
            s.load()
            Assert.Null(ModuleInit.prg.Bild)
            Assert.Null(ModuleInit.prg.bildHintergrund)
        Finally
            ' Leaves the shared settings unlicensed and at zero starts for the other tests.
            s.Rechnungsnummer = "" : s.Code = "" : s.Key = "" : s.Starts = 0
            s.save()
        End Try
    End Sub

    <Fact>
    Public Sub SchließenSpeichertAllesUndZeigtDieHinweise()
        ' Wie beim ersten Start: keine gespeicherten Einstellungen, alle mit ihren Vorgabewerten.
        IO.File.Delete(Configuration.ConfigurationManager.OpenExeConfiguration(Configuration.ConfigurationUserLevel.PerUserRoamingAndLocal).FilePath)
        Einstellungen.Reload()
        Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "selvino-" & Guid.NewGuid().ToString("N") & ".sfadr")
        Einstellungen.DateiAdressen = datei
        Einstellungen.DialogMeinung = False
        Einstellungen.Firma = "Beim Schließen gespeichert"
        ' Deleted so that its existence afterwards proves that closing wrote it.
        IO.File.Delete(IO.Path.Combine(Programmordner, "config.ini"))
        Ui(Sub()
               Dim zeile = f.DataSetAdressen.Tables("Adressen").NewRow()
               zeile("Nachname") = "Bleibt"
               f.DataSetAdressen.Tables("Adressen").Rows.Add(zeile)
           End Sub)
        ' Das Ereignis FormClosing, wie beim Schließen des Fensters, ohne das Programm zu beenden.
        Dim laufend = Starte(Sub() GetType(Form).GetMethod("OnFormClosing", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                                      .Invoke(f, New Object() {New FormClosingEventArgs(CloseReason.UserClosing, False)}))
        ' Closing shows these two dialogs in this order; each must be dismissed before the closing
        ' handler returns.
        Klicke(Offen("FrmMeinung"), "  Ende")
        Klicke(Offen("FormWerbung"), "Schließen")
        Fertig(laufend)
        Assert.True(IO.File.Exists(IO.Path.Combine(Programmordner, "config.ini")))
        ' Beim Programmende speichert My.Application die Einstellungen noch einmal (SaveMySettingsOnExit).
        Einstellungen.Save()
        ' Beim nächsten Start gelesen: die geänderte und die unberührten Einstellungen.
        Dim nächsterStart As New SelviNo.My.MySettings()
        Assert.Equal("Beim Schließen gespeichert", nächsterStart.Firma)
        ' An untouched setting must come back with its default rather than an empty text.
        Assert.Equal("Vorname Nachname", nächsterStart.Name)
        Assert.Equal(Einstellungen.FontName.Name, nächsterStart.FontName.Name)
        Dim gelesen As New DataSetAdressen()
        gelesen.ReadXml(datei)
        Assert.Contains("Bleibt", gelesen.Tables("Adressen").Rows.Cast(Of DataRow)().Select(Function(r) r("Nachname").ToString()))
        ' Cleared because the next test uses the same form.
        Ui(Sub() f.DataSetAdressen.Tables("Adressen").Rows.Clear())
    End Sub

End Class
