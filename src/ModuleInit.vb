' Sets up the program-wide state at start-up: the settings, the data folder, the pattern bitmaps,
' the numbered cut-shape paths, and one small preview per shape index. Inside init the order
' matters. The settings are loaded first, because the folder and preview size come from
' My.Settings. The patterns and paths are filled before the previews, because each preview is
' drawn with prg.MusterKlein through prg.paintMuster. Welle and Stern build the point lists for
' the wavy, zigzag and star shapes in the same 100 x 100 field as the other shapes.
Imports System.Drawing.Drawing2D

''' <summary>
''' Programmweite Objekte und die Einrichtung beim Programmstart (FormMain_Load ruft init auf).
''' </summary>
Public Module ModuleInit

    ''' <summary>
    ''' Shared by every form and by the tests, so any change to these two objects is seen everywhere
    ''' in the process.
    ''' </summary>
    Public prg As New ClassPrg
    Public setting As New ClassSettings

    Sub init()

        setting.load()

        'Programmverzeichnis, darin die Muster (mit dem Trennzeichen des Systems, das auch GDI+ versteht)
        Dim pfad As String = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "SYDENOR", _
            My.Settings.Programmname & Left(My.Settings.Programmversion, InStr(My.Settings.Programmversion, ".") - 1)) & System.IO.Path.DirectorySeparatorChar
        ' The folder name is the program name followed by the part of the version before the first
        ' dot. The path ends with the directory separator, so file names below are appended by
        ' plain concatenation.
        If Not System.IO.Directory.Exists(pfad) Then System.IO.Directory.CreateDirectory(pfad)
        prg.PfadMuster = pfad

        ' Only an empty setting is replaced; an address file the user already chose is kept.
        If My.Settings.DateiAdressen = "" Then My.Settings.DateiAdressen = pfad & "Adressen.sfadr"

        'Muster 0 ist "kein Muster", danach die geladenen Muster in der Nummerierung des Downloads
        ReDim prg.Muster(0)
        ' Index 0 is a blank white 50 x 50 image, so pattern number n from the files lands at
        ' index n.
        prg.Muster(0) = New Bitmap(50, 50)
        Graphics.FromImage(prg.Muster(0)).Clear(Color.White)
        Dim i As Integer = 1
        ' Files are probed by number with four-digit padding, so 1 gives "SF_MusterKlein0001.jpg".
        ' The loop stops at the first missing number, so a gap hides every later file, and ReDim
        ' Preserve grows the array one slot per file.
        Do While System.IO.File.Exists(pfad & "SF_MusterKlein" & i.ToString("0000") & ".jpg")
            ReDim Preserve prg.Muster(i)
            prg.Muster(i) = New Bitmap(pfad & "SF_MusterKlein" & i.ToString("0000") & ".jpg")
            i += 1
        Loop

        'Schnittpfade, jeweils in einem Feld von 100 x 100
        ReDim prg.pfade(0)
        ' One GraphicsPath is reused for all shapes. The order of the addPath calls gives each
        ' shape the number in its trailing comment, so inserting a shape renumbers every later
        ' one.
        Dim gp As New GraphicsPath
        Dim z As Integer

        gp.AddRectangle(New RectangleF(0, 0, 100, 100)) '1 Fläche
        prg.addPath(gp) : gp.Reset()
        gp.AddEllipse(0, 0, 100, 100) '2 Oval
        prg.addPath(gp) : gp.Reset()
        gp.AddPolygon(New PointF() {New PointF(50, 0), New PointF(100, 50), New PointF(50, 100), New PointF(0, 50)}) '3 Raute
        prg.addPath(gp) : gp.Reset()
        gp.AddPolygon(New PointF() {New PointF(0, 100), New PointF(50, 0), New PointF(100, 100)}) '4 Dreieck
        prg.addPath(gp) : gp.Reset()
        gp.AddPolygon(Welle(70, 100, True, False)) '5 Band mit Wellenkante
        prg.addPath(gp) : gp.Reset()
        gp.AddEllipse(0, 0, 100, 100) '6 Kreis
        prg.addPath(gp) : gp.Reset()
        gp.AddPolygon(Stern(4)) '7 Stern
        prg.addPath(gp) : gp.Reset()
        gp.AddRectangle(New RectangleF(0, 0, 100, 100)) '8 Rahmen
        ' With the default alternate fill mode, the inner rectangle cuts a hole, leaving only the
        ' 10-unit band around the edge.
        gp.AddRectangle(New RectangleF(10, 10, 80, 80))
        prg.addPath(gp) : gp.Reset()
        ' The ellipse is centred at (100, 50); starting at 90 degrees (bottom) and sweeping 180
        ' through the left side, it yields its left half, which exactly fills x 0 to 100.
        gp.AddPie(0, 0, 200, 100, 90, 180) '9 Halboval
        prg.addPath(gp) : gp.Reset()
        ' A circle of radius 100 centred at (100, 100), swept from 180 to 270 degrees, gives the
        ' top-left quarter with its corner at (100, 100).
        gp.AddPie(0, 0, 200, 200, 180, 90) '10 Viertelkreis
        prg.addPath(gp) : gp.Reset()
        gp.AddRectangle(New RectangleF(0, 0, 100, 100)) '11 Ovalrahmen
        gp.AddEllipse(5, 5, 90, 90)
        prg.addPath(gp) : gp.Reset()
        For z = 0 To 3 '12 Doppelrahmen
            ' The insets are 0, 4, 8 and 12 units, so alternate filling leaves two filled bands: 0
            ' to 4 and 8 to 12 from each edge.
            gp.AddRectangle(New RectangleF(z * 4, z * 4, 100 - z * 8, 100 - z * 8))
        Next
        prg.addPath(gp) : gp.Reset()
        gp.AddPolygon(New PointF() {New PointF(35, 0), New PointF(65, 0), New PointF(65, 35), New PointF(100, 35), New PointF(100, 65), New PointF(65, 65), _
                                    New PointF(65, 100), New PointF(35, 100), New PointF(35, 65), New PointF(0, 65), New PointF(0, 35), New PointF(35, 35)}) '13 Kreuz
        prg.addPath(gp) : gp.Reset()
        For z = 0 To 3 '14 Eckdreiecke
            ' An even z puts the corner at x 0 and an odd z at x 100; z below 2 puts it at y 0. So
            ' z = 0 gives (0,0), (30,0), (0,30), and z = 3 gives (100,100), (70,100), (100,70).
            gp.AddPolygon(New PointF() {New PointF(If(z Mod 2 = 0, 0, 100), If(z < 2, 0, 100)), New PointF(If(z Mod 2 = 0, 30, 70), If(z < 2, 0, 100)), New PointF(If(z Mod 2 = 0, 0, 100), If(z < 2, 30, 70))})
        Next
        prg.addPath(gp) : gp.Reset()
        For z = 0 To 4 '15 Querstreifen
            gp.AddRectangle(New RectangleF(0, z * 20, 100, 10))
        Next
        prg.addPath(gp) : gp.Reset()
        For z = 0 To 4 '16 Längsstreifen
            gp.AddRectangle(New RectangleF(z * 20, 0, 10, 100))
        Next
        prg.addPath(gp) : gp.Reset()
        gp.AddPolygon(Welle(70, 100, False, False)) '17 Band mit Wellenkante unten
        prg.addPath(gp) : gp.Reset()
        gp.AddPolygon(Welle(70, 100, True, False, 8)) '18 Band mit Zackenkante
        prg.addPath(gp) : gp.Reset()
        gp.AddPolygon(Welle(85, 100, True, True, 8)) '19 Zackenband
        prg.addPath(gp) : gp.Reset()
        gp.AddPolygon(New PointF() {New PointF(0, 30), New PointF(50, 30), New PointF(50, 0), New PointF(100, 50), New PointF(50, 100), New PointF(50, 70), New PointF(0, 70)}) '20 Pfeil
        prg.addPath(gp) : gp.Reset()
        gp.AddPolygon(New PointF() {New PointF(0, 0), New PointF(100, 50), New PointF(0, 100)}) '21 Keil
        prg.addPath(gp) : gp.Reset()
        ' The ellipse is centred at (50, 0); sweeping 0 to 180 degrees runs through its bottom, so
        ' the arch hangs down from the top edge to y 100.
        gp.AddPie(0, -100, 100, 200, 0, 180) '22 Bogen
        prg.addPath(gp) : gp.Reset()
        gp.AddEllipse(0, 25, 100, 50) '23 Querellipse
        prg.addPath(gp) : gp.Reset()
        For z = 0 To 2 '24 Säulen
            gp.AddRectangle(New RectangleF(z * 40, 0, 20, 100))
        Next
        prg.addPath(gp) : gp.Reset()
        gp.AddRectangle(New RectangleF(0, 0, 100, 100)) '25 Rahmen mit Achteck
        gp.AddPolygon(New PointF() {New PointF(20, 10), New PointF(80, 10), New PointF(90, 20), New PointF(90, 80), New PointF(80, 90), New PointF(20, 90), New PointF(10, 80), New PointF(10, 20)})
        prg.addPath(gp) : gp.Reset()
        gp.AddPolygon(Stern(5)) '26 Stern
        prg.addPath(gp) : gp.Reset()
        gp.AddPolygon(Welle(50, 100, False, False, 8)) '27 Zackenband
        prg.addPath(gp) : gp.Reset()
        ' Winding makes the two circles and the triangle unite instead of cancelling where they
        ' overlap. Reset restores alternate mode, so the following shapes fill as before.
        gp.FillMode = FillMode.Winding '28 Herz
        gp.AddEllipse(0, 0, 54, 54)
        gp.AddEllipse(46, 0, 54, 54)
        gp.AddPolygon(New PointF() {New PointF(96, 40), New PointF(4, 40), New PointF(50, 100)})
        prg.addPath(gp) : gp.Reset()
        ' Alternate filling makes the inner ellipse a hole, leaving a ring 20 units wide.
        gp.AddEllipse(0, 0, 100, 100) '29 Ring
        gp.AddEllipse(20, 20, 60, 60)
        prg.addPath(gp) : gp.Reset()
        gp.AddPolygon(New PointF() {New PointF(0, 0), New PointF(0, 100), New PointF(100, 100)}) '30 Diagonale
        prg.addPath(gp) : gp.Reset()
        gp.AddPolygon(New PointF() {New PointF(0, 0), New PointF(30, 0), New PointF(100, 70), New PointF(100, 100), New PointF(70, 100), New PointF(0, 30)}) '31 Schrägband
        prg.addPath(gp) : gp.Reset()
        For z = 0 To 4 '32 Punkte
            gp.AddEllipse(0, z * 20, 100, 18)
        Next
        prg.addPath(gp) : gp.Reset()
        For z = 0 To 4 '33 Rautenkette
            gp.AddPolygon(New PointF() {New PointF(50, z * 20), New PointF(100, z * 20 + 10), New PointF(50, z * 20 + 20), New PointF(0, z * 20 + 10)})
        Next
        prg.addPath(gp) : gp.Reset()
        For z = 0 To 9 '34 Leiter
            gp.AddRectangle(New RectangleF(0, z * 10, 100, 6))
        Next
        prg.addPath(gp) : gp.Reset()
        gp.AddPolygon(Welle(80, 100, True, True)) '35 Wellenband
        prg.addPath(gp) : gp.Reset()
        For z = 0 To 4 '36 Dreieckkette
            gp.AddPolygon(New PointF() {New PointF(0, z * 20), New PointF(100, z * 20 + 10), New PointF(0, z * 20 + 20)})
        Next
        prg.addPath(gp) : gp.Reset()

        'Schnittvorschau mit dem ersten Muster
        If prg.Muster.GetUpperBound(0) > 0 Then
            ' This shares the pattern-1 bitmap object itself rather than a copy.
            prg.MusterKlein = prg.Muster(1)
        Else
            prg.MusterKlein = New Bitmap(50, 50)
            Graphics.FromImage(prg.MusterKlein).Clear(Color.Gray)
        End If
        ' Holds 101 thumbnails, indexes 0 to 100, each drawn with its own shape index z.
        ReDim prg.Schnitt(100)
        For z = 0 To 100
            prg.Schnitt(z) = New Bitmap(70, 50)
            Dim g As Graphics = Graphics.FromImage(prg.Schnitt(z))
            g.Clear(Color.White)
            ' VB's "/" always divides in floating point, so a width setting of 210 scales by
            ' 70/210 = 0.333 rather than 0, and the whole Breite x Höhe area fits the 70 x 50
            ' bitmap.
            g.ScaleTransform(70 / My.Settings.Breite, 50 / My.Settings.Höhe)
            prg.paintMuster(g, New RectangleF(0, 0, My.Settings.Breite, My.Settings.Höhe), z)
            g.Dispose()
        Next

    End Sub

    ''' <summary>
    ''' Fläche im Feld 100 x 100 mit einer welligen (mit zacken: gezackten) Kante, die zwischen von
    ''' und bis schwingt; senkrecht liegt sie rechts, sonst unten. Als Band ist die Gegenkante
    ''' gespiegelt, sonst gerade am Rand.
    ''' </summary>
    Private Function Welle(ByVal von As Single, ByVal bis As Single, ByVal senkrecht As Boolean, ByVal band As Boolean, Optional ByVal zacken As Integer = 0) As PointF()
        ' With zacken 8, n = 16, so each tooth takes two steps; without zacken, 40 steps trace a
        ' smooth curve.
        Dim n As Integer = If(zacken > 0, zacken * 2, 40)
        ' Holds 2n + 2 points: indexes 0 to n trace the shaped edge and n + 1 to 2n + 1 trace the
        ' opposite edge backwards, so the polygon goes out along one edge and back along the other
        ' without crossing itself.
        Dim punkte(2 * n + 1) As PointF
        For k = 0 To n
            Dim t As Single = k * 100.0F / n
            ' The sine runs over 4π, giving two full waves. At k = 0 the value is von + (bis −
            ' von) / 2, which for 70 and 100 is 85. With zacken, even steps sit at bis and odd
            ' steps at von.
            Dim a As Single = If(zacken > 0, If(k Mod 2 = 0, bis, von), CSng(von + (bis - von) * (1 + Math.Sin(k / n * 4 * Math.PI)) / 2))
            ' As a band, the opposite edge is mirrored: a = 85 gives b = 15, and a = 100 gives b =
            ' 0.
            Dim b As Single = If(band, 100 - a, 0)
            punkte(k) = If(senkrecht, New PointF(a, t), New PointF(t, a))
            ' k = 0 fills the last slot (2n + 1), and k = n fills slot n + 1.
            punkte(2 * n + 1 - k) = If(senkrecht, New PointF(b, t), New PointF(t, b))
        Next
        Return punkte
    End Function

    ''' <summary>Stern mit der angegebenen Zahl Zacken im Feld 100 x 100.</summary>
    Private Function Stern(ByVal zacken As Integer) As PointF()
        ' Uses two points per tip, alternating an outer radius of 50 with an inner radius of 20
        ' around the centre (50, 50).
        Dim punkte(zacken * 2 - 1) As PointF
        For k = 0 To zacken * 2 - 1
            Dim r As Double = If(k Mod 2 = 0, 50, 20)
            ' The step is π/zacken (36 degrees for five tips). Subtracting π/2 puts point 0 at the
            ' top, (50, 0), because y grows downward.
            Dim w As Double = k * Math.PI / zacken - Math.PI / 2
            punkte(k) = New PointF(CSng(50 + r * Math.Cos(w)), CSng(50 + r * Math.Sin(w)))
        Next
        Return punkte
    End Function

End Module
