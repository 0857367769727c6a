Imports System.Threading
Imports SelviNo

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Startet SelviNo einmal für alle Tests über seinen eigenen Einstieg (My.MyApplication.Main) auf
''' einem STA-Thread und führt die Schritte der Tests auf diesem Thread aus, wo auch die
''' Standardinstanzen der Formulare leben.
''' </summary>
Friend Module Programm

    Private haupt As FormMain
    Public ServerPort As Integer

    Public ReadOnly Property Einstellungen As SelviNo.My.MySettings
        Get
            Return SelviNo.My.MySettings.Default
        End Get
    End Property

    ''' <summary>Das Programmverzeichnis, wie init es anlegt; darin liegen Muster und config.ini.</summary>
    Public ReadOnly Property Programmordner As String
        Get
            Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "SYDENOR", "SYDENOR-Fixbrief4")
        End Get
    End Property

    Public Function Hauptform() As FormMain
        SyncLock GetType(Programm)
            If haupt Is Nothing Then Starten()
        End SyncLock
        Return haupt
    End Function

    Private Sub Starten()
        ' Ein bekannter Anfang: Grundeinstellungen, kein Lernvideo-Angebot, kein Update-Dialog, zwei Muster.
        Einstellungen.Reset()
        Einstellungen.ProgrammStartAnzahl = 1
        Einstellungen.UpdateZähler = 3
        IO.Directory.CreateDirectory(Programmordner)
        For Each f In IO.Directory.GetFiles(Programmordner)
            IO.File.Delete(f)
        Next
        MusterAnlegen(2)
        ' Der Stand-in-Server aus stubs/ als Proxy, wie http_proxy beim Programmstart laut README.
        ServerPort = FreierPort()
        Dim server As New Thread(Sub() UpdateServer.Server.Main(New String() {ServerPort.ToString()}))
        server.IsBackground = True
        server.Start()
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", ServerPort)
        Dim t As New Thread(Sub()
                                ' Ein Fehler im Programm erscheint in der Testausgabe statt in Monos Fehlerdialog.
                                AddHandler Application.ThreadException, Sub(o, e) Console.Error.WriteLine(e.Exception.ToString())
                                SelviNo.My.MyApplication.Main(New String() {})
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        haupt = DirectCast(Warten(Function() Application.OpenForms.OfType(Of FormMain)().FirstOrDefault(Function(f) f.Visible)), FormMain)
        Warten(Function() If(Ui(Function() ModuleInit.prg.BmpText IsNot Nothing), haupt, Nothing))
    End Sub

    ''' <summary>Legt leere Platzhaltermuster 1 … anzahl im Programmordner an.</summary>
    Public Sub MusterAnlegen(ByVal anzahl As Integer)
        For i = 1 To anzahl
            For Each name In {"SF_Muster", "SF_MusterKlein"}
                Using b As New Bitmap(40, 40)
                    Using g = Graphics.FromImage(b)
                        g.Clear(Color.FromArgb(40 * i, 90, 160))
                    End Using
                    b.Save(IO.Path.Combine(Programmordner, name & i.ToString("0000") & ".jpg"), Imaging.ImageFormat.Jpeg)
                End Using
            Next
        Next
    End Sub

    ''' <summary>Ein Port auf 127.0.0.1, an dem gerade niemand lauscht.</summary>
    Public Function FreierPort() As Integer
        Dim frei As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        frei.Start()
        FreierPort = CType(frei.LocalEndpoint, Net.IPEndPoint).Port
        frei.Stop()
    End Function

    Public Sub Ui(ByVal schritt As Action)
        haupt.Invoke(schritt)
    End Sub

    Public Function Ui(Of T)(ByVal schritt As Func(Of T)) As T
        Return DirectCast(haupt.Invoke(schritt), T)
    End Function

    ''' <summary>Startet einen Schritt, der einen modalen Dialog öffnet, ohne auf ihn zu warten.</summary>
    Public Function Starte(ByVal schritt As Action) As IAsyncResult
        Return haupt.BeginInvoke(schritt)
    End Function

    ''' <summary>Wartet, bis der gestartete Schritt (samt seiner Dialoge) zu Ende ist.</summary>
    Public Sub Fertig(ByVal laufend As IAsyncResult)
        If Not laufend.AsyncWaitHandle.WaitOne(60000) Then Throw New TimeoutException("Der Schritt endet nicht.")
        haupt.EndInvoke(laufend)
    End Sub

    ''' <summary>Wartet auf das offene, sichtbare Formular mit diesem Typnamen (auch Mono-interne Dialoge).</summary>
    Public Function Offen(ByVal typName As String) As Form
        Return Warten(Function() Ui(Function() Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible And f.GetType().Name = typName)))
    End Function

    ''' <summary>Klickt im Formular den Knopf mit dieser Aufschrift.</summary>
    Public Sub Klicke(ByVal form As Form, ByVal aufschrift As String)
        Ui(Sub() Knöpfe(form).First(Function(b) b.Text.Replace("&", "") = aufschrift).PerformClick())
    End Sub

    Private Function Knöpfe(ByVal c As Control) As IEnumerable(Of Button)
        Return c.Controls.OfType(Of Button)().Concat(c.Controls.Cast(Of Control)().SelectMany(Function(k) Knöpfe(k)))
    End Function

    ''' <summary>Eine Kopie der Briefvorschau (prg.BmpText).</summary>
    Public Function Vorschau() As Bitmap
        Return Ui(Function() New Bitmap(ModuleInit.prg.BmpText))
    End Function

    ''' <summary>Gleich, wenn beide Bilder Pixel für Pixel übereinstimmen.</summary>
    Public Function Gleich(ByVal a As Bitmap, ByVal b As Bitmap) As Boolean
        If a.Size <> b.Size Then Return False
        For y = 0 To a.Height - 1
            For x = 0 To a.Width - 1
                If a.GetPixel(x, y) <> b.GetPixel(x, y) Then Return False
            Next
        Next
        Return True
    End Function

    ''' <summary>Löst ein geschütztes On-Ereignis eines Steuerelements aus, wie es Maus oder Tastatur täten.</summary>
    Public Sub Auslösen(ByVal steuerelement As Object, ByVal ereignis As String, ByVal argumente As EventArgs)
        Ui(Sub() steuerelement.GetType().GetMethod(ereignis, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, New Type() {argumente.GetType()}, Nothing).Invoke(steuerelement, New Object() {argumente}))
    End Sub

    Public Function Maus(ByVal x As Integer, ByVal y As Integer) As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
    End Function

    ''' <summary>Gibt im offenen Dateidialog den Pfad ein und bestätigt mit Save oder Open.</summary>
    Public Sub DateiWählen(ByVal pfad As String)
        Dim dialog = Offen("DialogForm")
        ' Mono füllt die Dateiliste im Hintergrund; ein Klick davor bleibt hängen.
        Thread.Sleep(1000)
        Ui(Sub() dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = pfad)
        Dim knopf = Ui(Function() dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" Or b.Text = "Open").Text)
        Klicke(dialog, knopf)
    End Sub

    ''' <summary>Wartet auf ein Meldungsfenster, gibt seinen Text zurück und klickt den Knopf.</summary>
    Public Function Antworte(ByVal knopf As String) As String
        Dim meldung = Offen("MessageBoxForm")
        ' Mono zeichnet den Text selbst; er steht in einem Feld des Meldungsfensters.
        Dim text = Ui(Function() meldung.Text & " " & String.Join(" ", meldung.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                                     .Where(Function(feld) feld.FieldType Is GetType(String)).Select(Function(feld) feld.GetValue(meldung))))
        Klicke(meldung, knopf)
        Return text
    End Function

    ''' <summary>Wartet, bis die Bedingung auf dem Programmthread gilt.</summary>
    Public Sub WartenBis(ByVal bedingung As Func(Of Boolean))
        Warten(Function() If(Ui(bedingung), CObj(True), Nothing))
    End Sub

    Public Function Warten(ByVal suche As Func(Of Object)) As Object
        Dim bis = DateTime.Now.AddSeconds(60)
        Do
            Dim gefunden = suche()
            If gefunden IsNot Nothing Then Return gefunden
            Thread.Sleep(50)
        Loop Until DateTime.Now > bis
        Throw New TimeoutException("Nicht erschienen.")
    End Function

End Module
