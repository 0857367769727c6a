' Drives the update check, the update and info dialogs, the sample download and the tutorial video
' through one main form, with all web traffic going through the default web proxy. The constructor
' clears the remembered upgrade before each test. Dialog tests start a menu action with Starte,
' fetch the dialog by type name with Offen, read it through Ui, close it and wait with Fertig.
' Tests that change shared state, such as the proxy, sample files or program data, restore it in
' Finally.
Imports System.Net
Imports SelviNo

''' <summary>
''' Jobs 17 bis 20 gegen den Stand-in-Server aus stubs/, den Programm.vb als Proxy einträgt:
''' Updateprüfung, Info, Musterdownload, Lernvideo.
''' </summary>
Public Class UpdateTest

    ''' <summary>
    ''' xUnit builds a new instance per test, so each test gets its form from Hauptform and the
    ''' reset below.
    ''' </summary>
    Private ReadOnly f As FormMain = Hauptform()

    Public Sub New()
        ' Without this, a test that expects the setting to stay empty would see an upgrade
        ' remembered by an earlier test.
        Einstellungen.UpdateVorhanden = ""
    End Sub

    <Fact>
    Public Sub UpdateprüfungLiestVersionenUndMerktDasUpgradeFürDieShareware()
        ' Mehrmals hintereinander, wie Start und "Nach Updates suchen": keine Prüfung darf eine Verbindung belegt lassen.
        For i = 1 To 3
            Assert.True(Ui(Function() ModuleInit.prg.GetUpdate()))
        Next
        ' The installed version is 4.03 shareware, so the offered 5.01 upgrade is stored in the
        ' settings and the update button becomes visible.
        Assert.Equal("4.05", ModuleInit.prg.VersionAktuell)
        Assert.Equal("5.01", ModuleInit.prg.VersionUpgrade)
        Assert.Equal("19,90", ModuleInit.prg.VersionUpgradePreis)
        Assert.Equal("5.01", Einstellungen.UpdateVorhanden)
        Assert.Equal("http://updates.example/download/SYDENOR-Fixbrief5.exe", Einstellungen.UpdatePfad)
        Assert.True(Ui(Function() f.ButtonUpdate.Visible))
    End Sub

    <Fact>
    Public Sub OhneServerMisslingtDieUpdateprüfung()
        Dim niemand = FreierPort()
        ' GetUpdate is expected to fail on this free port, and the remembered upgrade must then
        ' stay empty.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", niemand)
        Try
            Assert.False(Ui(Function() ModuleInit.prg.GetUpdate()))
            Assert.Equal("", Einstellungen.UpdateVorhanden)
        Finally
            ' Finally points the proxy back at ServerPort even if an assertion fails, so later
            ' tests reach the server again.
            WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", ServerPort)
        End Try
    End Sub

    <Fact>
    Public Sub NachUpdatesSuchenZeigtDieNeuereVersion()
        ' The click runs through Starte while the test inspects the dialog it opens. Button1
        ' closes the dialog, and Fertig waits for the click to finish.
        Dim laufend = Starte(Sub() f.NachUpdatesSuchenToolStripMenuItem.PerformClick())
        Dim dialog = CType(Offen("FormUpdate"), FormUpdate)
        Assert.Equal("4.03", Ui(Function() dialog.LabelInstalliert.Text))
        Assert.Equal("5.01", Ui(Function() dialog.LabelUpgradeversion.Text))
        Assert.True(Ui(Function() dialog.ButtonUpdate.Visible))
        Ui(Sub() dialog.Button1.PerformClick())
        Fertig(laufend)
    End Sub

    <Fact>
    Public Sub InfoZeigtProgrammVersionUndUpdatestand()
        Dim laufend = Starte(Sub() f.InfoToolStripMenuItem.PerformClick())
        Dim dialog = CType(Offen("FormInfo"), FormInfo)
        Assert.Equal("SYDENOR-Fixbrief", Ui(Function() dialog.LabelProgramm.Text))
        Assert.Equal("4.03", Ui(Function() dialog.LabelVersion.Text))
        Assert.True(Ui(Function() dialog.ButtonUpdate.Visible))
        ' The registration label must not claim a full version, which matches the shareware start.
        Assert.DoesNotContain("Vollversion", Ui(Function() dialog.LabelRegister.Text))
        Ui(Sub() dialog.Button1.PerformClick())
        Fertig(laufend)
    End Sub

    <Fact>
    Public Sub MusterdownloadHoltDieFehlendenMusterUndEndetBeimErstenFehlenden()
        Try
            ' LinkLabel has no public way to raise LinkClicked, so the protected OnLinkClicked is
            ' invoked through reflection with the label's first link.
            Dim laufend = Starte(Sub() GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                                     .Invoke(f.LinkLabelMusterladen, New Object() {New LinkLabelLinkClickedEventArgs(f.LinkLabelMusterladen.Links(0))}))
            ' The download ends in an error message. Antworte confirms it with OK and returns its
            ' text, which must name the 404 for the first missing sample.
            Dim meldung = Antworte("OK")
            Assert.Contains("Fehler beim Download", meldung)
            Assert.Contains("404", meldung)
            Fertig(laufend)
            ' An upper bound of 3 means samples 0 to 3 exist. Sample 3 was added and the download
            ' stopped at 4, so neither file of sample 4 may exist.
            Assert.Equal(3, ModuleInit.prg.Muster.GetUpperBound(0))
            Assert.Equal(3, Einstellungen.MusterBild)
            Assert.True(IO.File.Exists(IO.Path.Combine(Programmordner, "SF_Muster0003.jpg")))
            Assert.False(IO.File.Exists(IO.Path.Combine(Programmordner, "SF_Muster0004.jpg")))
            Assert.False(IO.File.Exists(IO.Path.Combine(Programmordner, "SF_MusterKlein0004.jpg")))
        Finally
            ' Both downloaded files of sample 3 are removed, and ModuleInit.init is run again so
            ' the program data is rebuilt without them.
            IO.File.Delete(IO.Path.Combine(Programmordner, "SF_Muster0003.jpg"))
            IO.File.Delete(IO.Path.Combine(Programmordner, "SF_MusterKlein0003.jpg"))
            Ui(Sub() ModuleInit.init())
            Einstellungen.MusterBild = 0
        End Try
    End Sub

    <Fact>
    Public Sub LernvideoWirdInDenProgrammordnerGeladen()
        Dim video = IO.Path.Combine(Programmordner, "SYDENOR-Fixbrief.wmv")
        Dim laufend = Starte(Sub() f.ToolStripMenuItemLernvideo.PerformClick())
        ' Answering the prompt with Yes lets the video download go ahead.
        Antworte("Yes")
        ' Das Video geht an xdg-open; ohne Fehlermeldung bleibt es im Programmordner.
        Fertig(laufend)
        ' Only FormMain may still be visible, so no error dialog stayed open.
        Assert.Equal({"FormMain"}, Ui(Function() Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).Select(Function(x) x.GetType().Name).ToArray()))
        ' The file must hold exactly the served text, ending in a single LF, and it is deleted
        ' afterwards.
        Assert.Equal("Platzhalter fuer das Lernvideo" & vbLf, IO.File.ReadAllText(video))
        IO.File.Delete(video)
    End Sub

End Class
