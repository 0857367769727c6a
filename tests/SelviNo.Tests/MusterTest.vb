' Checks what init loads for patterns and cut shapes. It also checks how clicks, step buttons, a
' held button and the sliders change the pattern settings and the preview. The tests count on the
' two placeholder patterns that Programm.Starten writes into the program folder. Only the
' missing-files test removes them, and it restores them.
Imports SelviNo

''' <summary>Jobs 3 und 4: Muster und Schnittformen wählen; was init dafür einrichtet.</summary>
Public Class MusterTest

    Private ReadOnly f As FormMain = Hauptform()

    Public Sub New()
        Ui(Sub() f.TabControl1.SelectTab(0))
        ' Clicked before every test, so each one starts after the same reset of the pattern
        ' choice.
        Ui(Sub() f.ButtonMusterLöschen.PerformClick())
        ' Die Knöpfe der Musterleisten zählt erst deren Paint; ein Mensch klickt nie vorher.
        WartenBis(Function() CInt(GetType(FormMain).GetField("anzahlmusterbuttons", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)) > 0)
    End Sub

    <Fact>
    Public Sub InitLädtDieMusterDesOrdnersUndDie101Schnitte()
        ' An upper bound of 2 means three slots: the two patterns Programm.Starten wrote, plus
        ' slot 0, which is all that remains without files. Schnitt holds 101 entries.
        Assert.Equal(2, ModuleInit.prg.Muster.GetUpperBound(0))
        Assert.Equal(100, ModuleInit.prg.Schnitt.GetUpperBound(0))
        Assert.Equal(36, ModuleInit.prg.pfade.GetUpperBound(0))
    End Sub

    <Fact>
    Public Sub OhneMusterdateienBleibtNurKeinMuster()
        Dim weg = IO.Path.Combine(IO.Path.GetTempPath(), "selvino-muster")
        IO.Directory.CreateDirectory(weg)
        ' Only SF_*.jpg files are moved, which are the files MusterAnlegen writes.
        Dim dateien = IO.Directory.GetFiles(Programmordner, "SF_*.jpg")
        Try
            For Each d In dateien
                IO.File.Move(d, IO.Path.Combine(weg, IO.Path.GetFileName(d)))
            Next
            ' init reloads from the folder, which now holds no pattern files.
            Ui(Sub() ModuleInit.init())
            Assert.Equal(0, ModuleInit.prg.Muster.GetUpperBound(0))
            Assert.Equal(100, ModuleInit.prg.Schnitt.GetUpperBound(0))
        Finally
            For Each d In dateien
                IO.File.Move(IO.Path.Combine(weg, IO.Path.GetFileName(d)), d)
            Next
            ' In Finally the files are moved back and init runs again, so later tests see the two
            ' patterns even if an assertion failed.
            Ui(Sub() ModuleInit.init())
        End Try
    End Sub

    <Fact>
    Public Sub KlickAufMusterbildWähltEsUndMaltEs()
        Dim vorher = Vorschau()
        ' Half the panel width plus 80; a width of 600 gives x = 380. A click there at height 40
        ' selects pattern 1, as asserted.
        Dim x = Ui(Function() f.PanelUnten.Width \ 2 + 55 + 25)
        Auslösen(f.PanelMusterBild, "OnMouseDown", Maus(x, 40))
        Assert.Equal(1, Einstellungen.MusterBild)
        Assert.False(Gleich(vorher, Vorschau()))
    End Sub

    <Fact>
    Public Sub MusterVorUndZurückBleibenInDenGrenzen()
        ' Four steps forward are more than the two patterns allow, so MusterBild stops at the last
        ' one, 2.
        For i = 1 To 4
            Ui(Sub() f.ButtonMusterVor.PerformClick())
        Next
        Assert.Equal(2, Einstellungen.MusterBild)
        Ui(Sub() f.ButtonMusterZurück.PerformClick())
        Assert.Equal(1, Einstellungen.MusterBild)
    End Sub

    <Fact>
    Public Sub SchnittformBestimmtDieGemalteFläche()
        ' In der Musterfarbe gemalt: Monos libgdiplus bildet Texturpinsel in Millimetern nicht ganz ab.
        Einstellungen.Musterart = 1
        Einstellungen.MusterFarbe = Color.DarkRed
        ' Redrawn so that the reference preview uses the colour mode set above.
        Ui(Sub() ModuleInit.prg.createVisitenkarte())
        Dim ganzeSeite = Vorschau()
        Dim x = Ui(Function() f.PanelUnten.Width \ 2 + 55 + 25)
        Auslösen(f.PanelMusterSchnitt, "OnMouseDown", Maus(x, 40))
        Assert.Equal(1, Einstellungen.MusterSchnitt)
        Dim band = Vorschau()
        Assert.False(Gleich(ganzeSeite, band))
        Ui(Sub() f.ButtonSchnittVor.PerformClick())
        Assert.Equal(2, Einstellungen.MusterSchnitt)
        Assert.False(Gleich(band, Vorschau()))
    End Sub

    <Fact>
    Public Sub GedrückterSchnittknopfWiederholtMitTimerMuster()
        Ui(Sub() f.ButtonSchnittVor.Focus())
        ' Holding the button down repeats the step through a timer until the mouse is released.
        Auslösen(f.ButtonSchnittVor, "OnMouseDown", Maus(5, 5))
        WartenBis(Function() Einstellungen.MusterSchnitt >= 2)
        Auslösen(f.ButtonSchnittVor, "OnMouseUp", Maus(5, 5))
        Dim stand = Einstellungen.MusterSchnitt
        ' Waits 1.2 seconds: a timer still running after mouse-up would change the value
        ' meanwhile.
        Threading.Thread.Sleep(1200)
        Assert.Equal(stand, Einstellungen.MusterSchnitt)
    End Sub

    <Fact>
    Public Sub HelligkeitUndTransparenzKommenVonDenReglern()
        Ui(Sub() f.TrackBarHelligkeit.Value = 5)
        ' Setting Value in code does not raise Scroll, so OnScroll is raised directly. A slider
        ' value of 5 becomes 0.5.
        Auslösen(f.TrackBarHelligkeit, "OnScroll", EventArgs.Empty)
        Assert.Equal(0.5F, Einstellungen.MusterHelligkeit)
        Ui(Sub() f.TrackBarTransparenz.Value = 200)
        Auslösen(f.TrackBarTransparenz, "OnScroll", EventArgs.Empty)
        Assert.Equal(200.0F, Einstellungen.MusterTransparenz)
        ' The reset sets brightness back to 1.0, the brightness slider to 10 and the transparency
        ' slider to 1.
        Ui(Sub() f.ButtonMusterZurücksetzen.PerformClick())
        Assert.Equal(1.0F, Einstellungen.MusterHelligkeit)
        Assert.Equal(10, Ui(Function() f.TrackBarHelligkeit.Value))
        Assert.Equal(1, Ui(Function() f.TrackBarTransparenz.Value))
    End Sub

End Class
