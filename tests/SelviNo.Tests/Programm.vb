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

    Private Function Warten(ByVal suche As Func(Of Object)) As Object
        Dim bis = DateTime.Now.AddSeconds(60)
        Do
            Dim gefunden = suche()
            If gefunden IsNot Nothing Then Return gefunden
            Thread.Sleep(50)
        Loop Until DateTime.Now > bis
        Throw New TimeoutException("Nicht erschienen.")
    End Function

End Module
