' Draws a letter page, sized in millimetres by My.Settings.Breite and Höhe, either into an
' off-screen preview bitmap or straight onto a print Graphics, and also holds a key check and an
' update lookup. createBitmaps sizes BmpText to fit FormMain.PictureBox1. createVisitenkarte then
' clears that bitmap and calls paintVisitenkarte, which draws, from settings and form fields, the
' background, a clipped pattern, the logo, the header, the bank footer, the sender and recipient
' blocks, the date, the subject, the body and the fold marks. For the pattern, paintMuster crops
' its image with bildZentriertAnpassen, can recolour it with a matrix from
' Farbverschiebungsmatrixerstellen, and fills one of the layouts for schnitt 0 to 100 using
' GraphicsPaths that addPath must first append to pfade in a fixed order. Lizenz compares a key
' with a Triple DES MAC, and GetUpdate reads remote XML into the Version fields and into settings.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
''' <summary>
''' Inside createBitmaps, createVisitenkarte, paintMuster and paintVisitenkarte, members are reached
''' through prg rather than Me, so those methods work on whatever object prg refers to. addPath and
''' the property accessors use this instance's own fields.
''' </summary>
Public Class ClassPrg

    ''' <summary>
    ''' Backs mmX. createBitmaps multiplies My.Settings.Breite by it, together with Zoom, to get the
    ''' preview bitmap width in pixels, so there it acts as a per-millimetre factor. A value of 0
    ''' makes the Zoom calculation divide by zero.
    ''' </summary>
    Dim i1 As Single 'X Mittelpunkt der Karte
    ''' <summary>
    ''' Backs mmY, the vertical counterpart that createBitmaps multiplies with My.Settings.Höhe.
    ''' </summary>
    Dim i2 As Single 'Y Mittelpunkt der Karte

    ''' <summary>
    ''' Backs PfadMuster. paintVisitenkarte appends pattern file names straight onto this text with
    ''' no separator, so it has to end in a path separator.
    ''' </summary>
    Dim s1 As String 'Pfad der Muster
    ''' <summary>
    ''' Backs drucken. When it is True, paintVisitenkarte leaves the Graphics unscaled by Zoom and
    ''' takes the body text from FormDrucken.Drucktext instead of the setting.
    ''' </summary>
    Dim bool1 As Boolean
    Dim bool2 As Boolean
    ''' <summary>
    ''' Backs vollversion. GetUpdate uses it to choose between the current-version entry and the
    ''' upgrade entry, and to decide whether the second list is checked.
    ''' </summary>
    Dim bool3 As Boolean

    ''' <summary>
    ''' Off-screen bitmap that createVisitenkarte paints the page into. createBitmaps disposes it
    ''' and creates a new one on every call.
    ''' </summary>
    Public BmpText As Bitmap
    ''' <summary>
    ''' Created together with BmpText at the same pixel size, and disposed before each re-creation.
    ''' </summary>
    Public BmpBack As Bitmap

    ''' <summary>
    ''' Pattern image used by the three-argument paintMuster overload, which draws it with no
    ''' colour, alpha or gamma adjustment.
    ''' </summary>
    Public MusterKlein As Bitmap
    Public Muster() As Bitmap
    Public Schnitt() As Bitmap
    ''' <summary>
    ''' Starts with one empty slot at index 0. addPath appends after it, so the first path added
    ''' becomes pfade(1), which is the template paintMuster uses for its first group of cuts.
    ''' </summary>
    Public pfade(0) As GraphicsPath

    ''' <summary>
    ''' Set in createBitmaps from the picture box size. On screen, paintVisitenkarte scales its
    ''' millimetre drawing by this factor so the page fits the preview bitmap.
    ''' </summary>
    Public Zoom As Single
    ''' <summary>
    ''' Any value above 0 makes createBitmaps fit against twice the picture box height, so the page
    ''' can end up taller than the box.
    ''' </summary>
    Public Ansicht As Integer

    ''' <summary>
    ''' Logo that paintVisitenkarte draws with its longer side set to Bildgröße.
    ''' </summary>
    Public Bild As Image
    ''' <summary>
    ''' User pattern image, used when Musterart is 3.
    ''' </summary>
    Public bildMuster As Image
    ''' <summary>
    ''' Background image, used when Hintergrundart is 3.
    ''' </summary>
    Public bildHintergrund As Image

    ''' <summary>
    ''' GetUpdate fills this from the text of the matching XML element. The six fields below come
    ''' from the sibling elements that follow it, in a fixed order.
    ''' </summary>
    Public VersionAktuell As String
    Public VersionAktuellLink As String
    Public VersionNews As String
    Public VersionUpgrade As String
    Public VersionUpgradeLink As String
    Public VersionUpgradePreis As String
    Public VersionUpgradeNews As String

    Property mmX() As Single
        Get
            mmX = i1
        End Get
        Set(ByVal Wert As Single)
            i1 = Wert
        End Set
    End Property
    Property mmY() As Single
        Get
            mmY = i2
        End Get
        Set(ByVal Wert As Single)
            i2 = Wert
        End Set
    End Property

    Property PfadMuster() As String
        Get
            PfadMuster = s1
        End Get
        Set(ByVal Wert As String)
            s1 = Wert
        End Set
    End Property

    Property drucken() As Boolean
        Get
            drucken = bool1
        End Get
        Set(ByVal Wert As Boolean)
            bool1 = Wert
        End Set
    End Property

    Property vorschau() As Boolean
        Get
            vorschau = bool2
        End Get
        Set(ByVal Wert As Boolean)
            bool2 = Wert
        End Set
    End Property

    Property vollversion() As Boolean
        Get
            vollversion = bool3
        End Get
        Set(ByVal Wert As Boolean)
            bool3 = Wert
        End Set
    End Property

    ''' <summary>
    ''' Recomputes Zoom and replaces both bitmaps so the page fits FormMain.PictureBox1, with 10
    ''' pixels held back on each axis. Example: mmX = mmY = 4, Breite 210, Höhe 297 and a 500×400
    ''' box give a height factor of 390/1188 ≈ 0.328 and a width factor of 490/840 ≈ 0.583. Zoom is
    ''' therefore ≈ 0.328, and the bitmaps become 276×390 pixels.
    ''' </summary>
    Sub createBitmaps()

        Call FormDrucken.setParameter()

        ' The old bitmaps are disposed before new ones are assigned, which frees their GDI+ memory
        ' at once. Any code still holding the old BmpText must not use it after this point.
        If Not IsNothing(prg.BmpText) Then
            prg.BmpText.Dispose()
        End If

        If Not IsNothing(prg.BmpBack) Then
            prg.BmpBack.Dispose()
        End If

        ' Takes the smaller of the two fit factors so the whole page fits in both directions. The
        ' −10 leaves a small border in pixels.
        prg.Zoom = Math.Min((FormMain.PictureBox1.Height - 10) / (My.Settings.Höhe * prg.mmY), (FormMain.PictureBox1.Width - 10) / (My.Settings.Breite * prg.mmX))
        ' When Ansicht is above 0, the height budget doubles. In the example above the height
        ' factor becomes 790/1188 ≈ 0.665, so the width factor of 0.583 wins and the page fills
        ' the box width while running past its height.
        If prg.Ansicht > 0 Then
            prg.Zoom = Math.Min(((FormMain.PictureBox1.Height * 2) - 10) / (My.Settings.Höhe * prg.mmY), (FormMain.PictureBox1.Width - 10) / (My.Settings.Breite * prg.mmX))
        End If

        ' CInt rounds to the nearest integer, so each size can differ from the exact product by up
        ' to half a pixel. A box smaller than about 10 pixels gives a size of 0 or less, and the
        ' Bitmap constructor throws for that.
        prg.BmpText = New Bitmap(CInt(My.Settings.Breite * prg.mmX * prg.Zoom), CInt(My.Settings.Höhe * prg.mmY * prg.Zoom))
        prg.BmpBack = New Bitmap(CInt(My.Settings.Breite * prg.mmX * prg.Zoom), CInt(My.Settings.Höhe * prg.mmY * prg.Zoom))

    End Sub

    ''' <summary>
    ''' Redraws the preview. It clears BmpText to white, draws the whole page into it, and then
    ''' invalidates the picture box so it repaints. If BmpText does not exist yet, nothing is drawn
    ''' but the invalidate still runs, so createBitmaps must have run before a page becomes visible.
    ''' </summary>
    Sub createVisitenkarte()

        If Not IsNothing(prg.BmpText) Then

            Dim g1 As Graphics
            g1 = Graphics.FromImage(prg.BmpText)

            ' Clearing first is needed because paintVisitenkarte only fills the background when
            ' Hintergrundart selects a fill. Without the clear, the previous page would show
            ' through wherever no background is drawn.
            g1.Clear(Color.White)

            paintVisitenkarte(g1)

        End If

        FormMain.PictureBox1.Invalidate()

    End Sub

    ''' <summary>
    ''' Draws cut schnitt with MusterKlein as the texture. Passing init True skips the colour
    ''' matrix, transparency and gamma, and ignores Musterart, so the texture brush is always the
    ''' one used.
    ''' </summary>
    Sub paintMuster(ByVal gr As Graphics, ByVal rec As RectangleF, ByVal schnitt As Integer)


        Call paintMuster(gr, rec, schnitt, prg.MusterKlein, True)

    End Sub

    ''' <summary>
    ''' Fills one cut layout (schnitt 0–100) inside rec with a brush chosen from the pattern
    ''' settings. rec is expected to sit at the Graphics origin: placements are offsets from 0,0 and
    ''' never add rec.X or rec.Y, and the texture brush is anchored at the origin as well. Each case
    ''' clones a template from pfade, so the stored path stays unchanged, then builds Matrix m,
    ''' applies it to the clone and fills the result. Any schnitt outside 0–100 draws nothing.
    ''' </summary>
    Sub paintMuster(ByVal gr As Graphics, ByVal rec As RectangleF, ByVal schnitt As Integer, ByVal Muster As Bitmap, ByVal init As Boolean)


        ' Clipping to rec trims layouts that reach past the edges through negative offsets or
        ' oversized scales. ResetClip at the end removes the clip again for later drawing.
        gr.SetClip(rec)

        Dim ia As New ImageAttributes()
        Dim tb As Object, scb As SolidBrush, lgb As LinearGradientBrush, loca As Object
        Dim cm As New ColorMatrix()

        Dim scale, scale2 As Single
        Dim m As New Matrix, mr As New Matrix


        Dim lgm As LinearGradientMode
        Dim gp As GraphicsPath
        Dim posx, posy As Single

        ' Colour adjustments apply only when init is False. With init True the ImageAttributes
        ' stay empty and the texture is drawn as it is.
        If Not init Then

            ' Settings of 0 or 1 leave cm as the identity matrix that New ColorMatrix() produces,
            ' so no hue shift happens.
            If My.Settings.MusterFarbverschiebung > 1 Then
                cm = Farbverschiebungsmatrixerstellen(My.Settings.MusterFarbverschiebung)
            End If
            ' Matrix33 scales the alpha channel. Transparenz 0 keeps full opacity, 128 gives 1 −
            ' 128/256 = 0.5, and 256 makes the pattern invisible. It is set after the hue matrix
            ' is built, so this value replaces that matrix's alpha entry.
            cm.Matrix33 = 1 - My.Settings.MusterTransparenz / 256
            ia.SetColorMatrix(cm)
            ' Gamma from MusterHelligkeit is stored with the colour matrix, and both take effect
            ' when the texture brush is built.
            ia.SetGamma(My.Settings.MusterHelligkeit)

        End If


        Dim ratio As Single = CSng(Muster.Width / Muster.Height)

        Dim Bmp As Bitmap

        scale = rec.Width / ratio
        scale2 = rec.Width / Muster.Width
        If scale2 < rec.Height / Muster.Height Then scale2 = rec.Width / rec.Height

        ' The pattern is first cropped to rec's aspect ratio, so the per-axis brush scaling below
        ' does not distort it.
        Bmp = bildZentriertAnpassen(Muster, rec)

        Dim img As Bitmap = Bmp
        ' The ImageAttributes are applied when the TextureBrush is created, so the colour, alpha
        ' and gamma changes become part of the brush. tb is declared as Object, so member access
        ' on it is late-bound.
        tb = New TextureBrush(img, New Rectangle(0, 0, Bmp.Width, Bmp.Height), ia)

        ' Scales the cropped bitmap so one tile covers rec exactly. Example: a 400×250 Bmp and a
        ' 160×100 rec give factors 0.4 and 0.4, so a single tile spans the whole rec.
        mr.Scale(rec.Width / Bmp.Width, rec.Height / Bmp.Height)
        tb.transform = mr
        ' The texture is the default brush. With init True it is always kept, whatever Musterart
        ' says.
        loca = tb

        scb = New SolidBrush(My.Settings.MusterFarbe)

        lgm = LinearGradientMode.Horizontal
        ' The setting is cast straight to LinearGradientMode: 0 is Horizontal, 1 Vertical, 2
        ' ForwardDiagonal and 3 BackwardDiagonal. This replaces the Horizontal value assigned on
        ' the line above.
        lgm = CType(My.Settings.MusterFarbüberlaufrichtung, LinearGradientMode)
        ' This brush is built on every call, even when the texture ends up being used.
        ' LinearGradientBrush throws for a rec with zero width or height, so an empty rec fails
        ' here.
        lgb = New LinearGradientBrush(rec, My.Settings.MusterFarbe, My.Settings.MusterFarbüberlauf, lgm)


        If Not init Then
            ' Musterart 0 uses the texture, 1 a solid MusterFarbe, and 2 a gradient from
            ' MusterFarbe to MusterFarbüberlauf. Any other value, including 3 for a user image,
            ' keeps the texture.
            Select Case My.Settings.Musterart
                Case 0
                    loca = tb
                Case 1
                    loca = scb
                Case 2
                    loca = lgb
            End Select
        End If


        ' Every placement follows one recipe. Because Matrix operations prepend by default,
        ' calling m.Translate and then m.Scale scales path coordinates first and offsets them
        ' afterwards, so the offsets are in rec units. In the relative cases a path x of 100 times
        ' rec.Width/100 lands at rec.Width. The examples below use a 160×100 rec.
        Select Case schnitt
            ' Whole rec: path 0–100 maps to 0–160 horizontally and to 0–100 vertically.
            Case 0
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = rec.Width / 100
                scale2 = rec.Height / 100
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)
            ' Left three quarters: a scale of rec.Width × 3/400 puts path x 100 at 120.
            Case 1
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = rec.Width / 400 * 3
                scale2 = rec.Height / 100
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)
            ' Left half: path x 100 maps to 80.
            Case 2
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = rec.Width / 200
                scale2 = rec.Height / 100
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)
            ' Left quarter: path x 100 maps to 40.
            Case 3
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = rec.Width / 400
                scale2 = rec.Height / 100
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)
            ' Middle three quarters: shifted right by rec.Width/8 = 20 and scaled to 6/8 of the
            ' width, so x runs from 20 to 140.
            Case 4
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = rec.Width / 800 * 6
                scale2 = rec.Height / 100
                m.Translate(CSng(rec.Width / 8), 0)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)
            ' Two strips. The clone is first scaled to the left eighth (0–20). m is then reset,
            ' and the already transformed clone is only translated by 7/8 of the width (140),
            ' giving a second strip from 140 to 160. Transform changes the clone in place, which
            ' is why the second call must not scale again.
            Case 5
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = rec.Width / 800
                scale2 = rec.Height / 100
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)
                m.Reset()
                scale = rec.Width / 8 * 7
                scale2 = 0
                m.Translate(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)
            ' Quarter-width band starting at one eighth of the width: x from 20 to 60.
            Case 6
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = rec.Width / 8
                scale2 = 0
                m.Translate(scale, 0)

                scale = rec.Width / 400
                scale2 = rec.Height / 100
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Cases 7, 8 and 9 are the vertical counterparts. They start at 1/4, 1/2 and 3/4 of
            ' the height and scale to 3/4, 1/2 and 1/4 of it, so each one ends at the bottom edge
            ' (case 7 spans 25 to 100).
            Case 7
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = rec.Height / 4 * 1
                m.Translate(0, scale)
                scale = rec.Width / 100
                scale2 = rec.Height / 400 * 3
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)
            Case 8
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = rec.Height / 2 * 1
                m.Translate(0, scale)
                scale = rec.Width / 100
                scale2 = rec.Height / 400 * 2
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)
            Case 9
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = rec.Height / 4 * 3
                m.Translate(0, scale)
                scale = rec.Width / 100
                scale2 = rec.Height / 400
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)
            ' Top and bottom eighths. The first clone covers 0–12.5. A fresh clone is moved down
            ' by 7/8 × 100 = 87.5 and scaled the same way, covering 87.5–100.
            Case 10
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = rec.Width / 100
                scale2 = rec.Height / 800
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = 0
                scale2 = rec.Height / 8 * 7
                m.Translate(scale, scale2)

                scale = rec.Width / 100
                scale2 = rec.Height / 800 * 1
                m.Scale(scale, scale2)

                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)
            ' Middle band from 1/8 to 7/8 of the height, which is 12.5 to 87.5.
            Case 11
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = rec.Height / 8
                m.Translate(0, scale)
                scale = rec.Width / 100
                scale2 = rec.Height / 800 * 6
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)
            ' Inset by 1/16 on every side and scaled to 14/16. rec.Width/1600 × 14 maps path x 100
            ' to 140, and the offset places it from 10 to 150.
            Case 12
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = CSng(rec.Width / 1600)
                scale2 = CSng(rec.Height / 1600)
                m.Translate(rec.Width / 16, rec.Height / 16)
                m.Scale(scale * 14, scale2 * 14)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Bottom band: starts 14/16 of the way down (87.5), is 2/16 of the height tall, and
            ' keeps the same 1/16 horizontal inset as case 12.
            Case 13
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = CSng(rec.Width / 1600)
                scale2 = CSng(rec.Height / 1600)
                m.Translate(rec.Width / 16, rec.Height / 16 * 14)
                m.Scale(scale * 14, scale2 * 2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Right band: starts at 14/16 of the width (140), is 2/16 of the width wide and 14/16
            ' of the height tall.
            Case 14
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = CSng(rec.Width / 1600)
                scale2 = CSng(rec.Height / 1600)
                m.Translate(rec.Width / 16 * 14, rec.Height / 16)
                m.Scale(scale * 2, scale2 * 14)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Absolute placement. The factor 20 and the offsets of 20 are in the current Graphics
            ' units and do not follow rec's size, so the shape sits at a fixed distance from the
            ' bottom-right corner.
            Case 15
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = 20
                scale2 = 20
                m.Translate(CSng(rec.Width - 20), CSng(rec.Height - 20))
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Row of eight tiles, each rec.Width/16 wide (path x 100 maps to 10). The first tile
            ' sits at (5, 3.125). Each repeat translates the already placed clone by another
            ' rec.Width/8 = 20, so the tiles land at x 5, 25, …, 145 and leave 5 units free at
            ' both ends.
            Case 16
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600)
                scale2 = CSng(rec.Height / 1600)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                scale = rec.Width / 16 * 2
                scale2 = 0
                m.Translate(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                scale = rec.Width / 16 * 2
                scale2 = 0
                m.Translate(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                scale = rec.Width / 16 * 2
                scale2 = 0
                m.Translate(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                scale = rec.Width / 16 * 2
                scale2 = 0
                m.Translate(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                scale = rec.Width / 16 * 2
                scale2 = 0
                m.Translate(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                scale = rec.Width / 16 * 2
                scale2 = 0
                m.Translate(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                scale = rec.Width / 16 * 2
                scale2 = 0
                m.Translate(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)


            ' Column of eight tiles. It works like case 16, except the seven repeats step down by
            ' rec.Height/8 = 12.5, starting from y 3.125.
            Case 17
                Dim pos As Integer

                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                posx = CSng(rec.Width / 16 / 2)
                posy = CSng(rec.Height / 16 / 2)
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600)
                scale2 = CSng(rec.Height / 1600)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                For pos = 1 To 7
                    m.Reset()
                    scale = 0
                    scale2 = CSng(rec.Height / 16 * 2)
                    m.Translate(scale, scale2)
                    gp.Transform(m)
                    gr.FillPath(DirectCast(loca, Brush), gp)
                Next

            ' Column of eight that bulges sideways. Repeats 1–3 each add rec.Width/64 (2.5) to the
            ' right, repeat 4 adds nothing, and repeats 5–7 take it back. The cumulative x offsets
            ' are therefore +2.5, +5, +7.5, +7.5, +5, +2.5 and 0, each combined with the downward
            ' step of 12.5.
            Case 18
                Dim pos As Integer

                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600)
                scale2 = CSng(rec.Height / 1600)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                For pos = 1 To 7
                    m.Reset()
                    ' This is a single-line If whose Else part holds a nested If. For pos = 4
                    ' neither translation runs.
                    If pos < 4 Then m.Translate(rec.Width / 64, 0) Else If pos > 4 Then m.Translate(-rec.Width / 64, 0)
                    scale = 0
                    scale2 = CSng(rec.Height / 16 * 2)
                    m.Translate(scale, scale2)
                    gp.Transform(m)
                    gr.FillPath(DirectCast(loca, Brush), gp)
                Next


            ' Three small copies at absolute scale 0.11 near the bottom-right corner. The
            ' translations accumulate on the same clone: the first copy is at (W−10, H−10), the
            ' second 10 up at (W−10, H−20), and the third 10 left and 10 down at (W−20, H−10).
            Case 19
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = 0.11
                scale2 = 0.11
                m.Translate(CSng(rec.Width - 10), CSng(rec.Height - 10))
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                scale = 0
                scale2 = -10
                m.Translate(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                scale = -10
                scale2 = 10
                m.Translate(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)


            ' Same three-copy arrangement as case 19, at scale 0.05.
            Case 20
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = 0.05
                scale2 = 0.05
                m.Translate(CSng(rec.Width - 10), CSng(rec.Height - 10))
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                scale = 0
                scale2 = -10
                m.Translate(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                scale = -10
                scale2 = 10
                m.Translate(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Four corner marks at scale 0.05. Each comes from a fresh clone, so the placements do
            ' not accumulate. They sit 2 units from the left and top edges, and at W−7 or H−7 on
            ' the right and bottom.
            Case 21
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = 0.05
                scale2 = 0.05
                m.Translate(CSng(rec.Width - 7), CSng(rec.Height - 7))
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = 0.05
                scale2 = 0.05
                m.Translate(2, 2)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = 0.05
                scale2 = 0.05
                m.Translate(2, CSng(rec.Height - 7))
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                scale = 0.05
                scale2 = 0.05
                m.Translate(CSng(rec.Width - 7), 2)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Eight-by-eight grid. Each outer pass takes a fresh clone for a new column at x =
            ' rec.Width/8 × pos2 + rec.Width/32, then steps it down seven times by rec.Height/8,
            ' giving 64 tiles in total.
            Case 22
                Dim pos, pos2 As Integer

                For pos2 = 0 To 7
                    m.Reset()
                    gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                    posx = CSng(rec.Width / 16 * pos2 * 2 + rec.Width / 16 / 2)
                    posy = rec.Height / 16 / 2
                    m.Translate(posx, posy)
                    scale = CSng(rec.Width / 1600)
                    scale2 = CSng(rec.Height / 1600)
                    m.Scale(scale, scale2)
                    gp.Transform(m)
                    gr.FillPath(DirectCast(loca, Brush), gp)

                    For pos = 1 To 7
                        m.Reset()
                        scale = 0
                        scale2 = CSng(rec.Height / 16 * 2)
                        m.Translate(scale, scale2)
                        gp.Transform(m)
                        gr.FillPath(DirectCast(loca, Brush), gp)
                    Next

                Next

            ' Column as in case 17, but each tile is four times as wide (path x 100 maps to 40 at
            ' width 160).
            Case 23
                Dim pos As Integer

                m.Reset()
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                posx = CSng(rec.Width / 16 / 2)
                posy = CSng(rec.Height / 16 / 2)
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600)
                scale2 = CSng(rec.Height / 1600)
                m.Scale(scale * 4, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)


                For pos = 1 To 7
                    m.Reset()
                    scale = 0
                    scale2 = CSng(rec.Height / 16 * 2)
                    m.Translate(scale, scale2)
                    gp.Transform(m)
                    gr.FillPath(DirectCast(loca, Brush), gp)
                Next

            ' Two short columns of two tiles each. The tiles are 3/16 of the width wide and start
            ' at 12/32 of the height. The left pair is at x = W/32 (5) and the right pair at 25/32
            ' W (125), and each second tile is moved down by rec.Height/8.
            Case 24
                m.Reset()
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2 * 12
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600)
                scale2 = CSng(rec.Height / 1600)
                m.Scale(scale * 3, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                scale = 0
                scale2 = rec.Height / 16 * 2
                m.Translate(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2 * 25
                posy = rec.Height / 16 / 2 * 12
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600)
                scale2 = CSng(rec.Height / 1600)
                m.Scale(scale * 3, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                scale = 0
                scale2 = rec.Height / 16 * 2
                m.Translate(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Two pairs of double-width tiles. The first pair starts at (W/32, H/32), with its
            ' copy H/8 lower. The second pair starts at 27/32 W (135) and 25/32 H (78.125), again
            ' with a copy below.
            Case 25
                m.Reset()
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                posx = CSng(rec.Width / 16 / 2)
                posy = CSng(rec.Height / 16 / 2)
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600)
                scale2 = CSng(rec.Height / 1600)
                m.Scale(scale * 2, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                scale = 0
                scale2 = CSng(rec.Height / 16 * 2)
                m.Translate(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                posx = CSng(rec.Width / 16 / 2 * 27)
                posy = CSng(rec.Height / 16 / 2 * 25)
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600)
                scale2 = CSng(rec.Height / 1600)
                m.Scale(scale * 2, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                scale = 0
                scale2 = rec.Height / 16 * 2
                m.Translate(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Ten stacked bands, each 15/16 of the width wide. The first starts at 1.5/32 of the
            ' height (4.6875 for height 100), and each repeat moves 1.5/16 of the height (9.375)
            ' lower.
            Case 26
                Dim pos As Integer

                m.Reset()
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2 * 1.5
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600)
                scale2 = CSng(rec.Height / 1600)
                m.Scale(scale * 15, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                For pos = 1 To 9
                    m.Reset()
                    scale = 0
                    scale2 = rec.Height / 16 * 1.5
                    m.Translate(scale, scale2)
                    gp.Transform(m)
                    gr.FillPath(DirectCast(loca, Brush), gp)

                Next

            ' Three narrow bars, each W/32 wide, at x = 1/32, 3/32 and 5/32 of the width. Each is
            ' built from its own clone and scaled so path y 100 reaches 30/32, 25/32 and 20/32 of
            ' the height, so the bars get shorter from left to right.
            Case 27
                m.Reset()
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2)
                scale2 = CSng(rec.Height / 1600 / 2 * 30)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2 * 3
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2)
                scale2 = CSng(rec.Height / 1600 / 2 * 25)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2 * 5
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2)
                scale2 = CSng(rec.Height / 1600 / 2 * 20)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Two bars on the right. One starts at 30/32 of the width and is scaled to 30/32 of
            ' the height. The other starts at 28/32 of the width and 3/32 down, and is scaled to
            ' 26/32 of the height.
            Case 28
                m.Reset()
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2 * 30
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2)
                scale2 = CSng(rec.Height / 1600 / 2 * 30)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                gp = DirectCast(prg.pfade(1).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2 * 28
                posy = rec.Height / 16 / 2 * 3
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2)
                scale2 = CSng(rec.Height / 1600 / 2 * 26)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Single shape inset by 1/32 and scaled to 30/32 of rec, so x runs from 5 to 155 at
            ' width 160. Cases 30, 32, 40, 49, 50, 51 and 55 to 58 repeat this placement with
            ' other template paths.
            Case 29
                m.Reset()
                gp = DirectCast(prg.pfade(2).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 30)
                scale2 = CSng(rec.Height / 1600 / 2 * 30)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 30
                m.Reset()
                gp = DirectCast(prg.pfade(3).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 30)
                scale2 = CSng(rec.Height / 1600 / 2 * 30)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Inset by 1/16 and scaled to 28/32 of the width but only 8/32 of the height, which
            ' makes a band near the top.
            Case 31
                m.Reset()
                gp = DirectCast(prg.pfade(3).Clone(), GraphicsPath)
                posx = rec.Width / 16
                posy = rec.Height / 16
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 28)
                scale2 = CSng(rec.Height / 1600 / 2 * 8)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 32
                m.Reset()
                gp = DirectCast(prg.pfade(4).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 30)
                scale2 = CSng(rec.Height / 1600 / 2 * 30)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Vertical band at x = W/32, 4/32 (one eighth) of the width wide and the full height
            ' tall. Cases 34 and 44 use the same placement with other paths.
            Case 33
                m.Reset()
                gp = DirectCast(prg.pfade(4).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = 0
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 4)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 34
                m.Reset()
                gp = DirectCast(prg.pfade(5).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = 0
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 4)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Starts 4/32 of the width to the left of the edge (−20 at width 160) and is 8/32 of
            ' the width wide, so only its right half shows inside the clip. Cases 36 and 45 repeat
            ' this placement.
            Case 35
                m.Reset()
                gp = DirectCast(prg.pfade(5).Clone(), GraphicsPath)
                posx = -rec.Width / 16 / 2 * 4
                posy = 0
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 8)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 36
                m.Reset()
                gp = DirectCast(prg.pfade(6).Clone(), GraphicsPath)
                posx = -rec.Width / 16 / 2 * 4
                posy = 0
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 8)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Full-width horizontal band that starts 2/32 of the height above the top and is 4/32
            ' of the height tall, so its lower half is visible.
            Case 37
                m.Reset()
                gp = DirectCast(prg.pfade(6).Clone(), GraphicsPath)
                posx = 0
                posy = -rec.Height / 16 / 2 * 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 100)
                scale2 = CSng(rec.Height / 1600 / 2 * 4)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Full-width band starting at 10/32 of the height and 10/32 of the height tall,
            ' covering 31.25 to 62.5.
            Case 38
                m.Reset()
                gp = DirectCast(prg.pfade(6).Clone(), GraphicsPath)
                posx = 0
                posy = rec.Height / 16 / 2 * 10
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 100)
                scale2 = CSng(rec.Height / 1600 / 2 * 10)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Same band size starting at 28/32 of the height. The part below the bottom edge is
            ' clipped away.
            Case 39
                m.Reset()
                gp = DirectCast(prg.pfade(6).Clone(), GraphicsPath)
                posx = 0
                posy = rec.Height / 16 / 2 * 28
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 100)
                scale2 = CSng(rec.Height / 1600 / 2 * 10)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 40
                m.Reset()
                gp = DirectCast(prg.pfade(6).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 30)
                scale2 = CSng(rec.Height / 1600 / 2 * 30)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Three small copies at absolute scale 0.1 down the left side, at y 5, at rec.Height/2
            ' − 5 and at rec.Height − 15. Case 42 repeats this with another path.
            Case 41
                m.Reset()
                gp = DirectCast(prg.pfade(6).Clone(), GraphicsPath)

                posx = 5
                posy = 5
                m.Translate(posx, posy)
                scale = CSng(0.1)
                scale2 = CSng(0.1)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                gp = DirectCast(prg.pfade(6).Clone(), GraphicsPath)

                posx = 5
                posy = CSng(rec.Height - 15)
                m.Translate(posx, posy)
                scale = CSng(0.1)
                scale2 = CSng(0.1)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                gp = DirectCast(prg.pfade(6).Clone(), GraphicsPath)

                posx = 5
                posy = CSng(rec.Height / 2 - 5)
                m.Translate(posx, posy)
                scale = CSng(0.1)
                scale2 = CSng(0.1)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 42
                m.Reset()
                gp = DirectCast(prg.pfade(7).Clone(), GraphicsPath)

                posx = 5
                posy = 5
                m.Translate(posx, posy)
                scale = CSng(0.1)
                scale2 = CSng(0.1)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                gp = DirectCast(prg.pfade(7).Clone(), GraphicsPath)

                posx = 5
                posy = CSng(rec.Height - 15)
                m.Translate(posx, posy)
                scale = CSng(0.1)
                scale2 = CSng(0.1)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                gp = DirectCast(prg.pfade(7).Clone(), GraphicsPath)

                posx = 5
                posy = CSng(rec.Height / 2 - 5)
                m.Translate(posx, posy)
                scale = CSng(0.1)
                scale2 = CSng(0.1)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Single small copy inset from the bottom-right corner by 10 plus Musterrand. This
            ' Musterrand is subtracted on top of any inset that paintVisitenkarte has already
            ' applied to rec.
            Case 43
                m.Reset()
                gp = DirectCast(prg.pfade(7).Clone(), GraphicsPath)

                posx = rec.Width - 10 - My.Settings.Musterrand
                posy = rec.Height - 10 - My.Settings.Musterrand
                m.Translate(posx, posy)
                scale = CSng(0.1)
                scale2 = CSng(0.1)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 44
                gp = DirectCast(prg.pfade(7).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = 0
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 4)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 45
                gp = DirectCast(prg.pfade(7).Clone(), GraphicsPath)
                posx = -rec.Width / 16 / 2 * 4
                posy = 0
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 8)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Row of eight tiles along the bottom, starting at 29/32 of the height. As in case 16,
            ' each repeat moves the placed clone right by W/8.
            Case 46
                Dim pos As Integer

                gp = DirectCast(prg.pfade(7).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2 * 29
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600)
                scale2 = CSng(rec.Height / 1600)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                For pos = 1 To 7
                    m.Reset()
                    scale = CSng(rec.Width / 16 * 2)
                    scale2 = 0
                    m.Translate(scale, scale2)
                    gp.Transform(m)
                    gr.FillPath(DirectCast(loca, Brush), gp)

                Next


            ' Full-width shape moved up by half the height and scaled to the full height. Path y
            ' 0–100 maps to −50..50, so only the lower half of the path is visible.
            Case 47
                gp = DirectCast(prg.pfade(7).Clone(), GraphicsPath)
                posx = 0
                posy = -rec.Height / 16 / 2 * 16
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 100)
                scale2 = CSng(rec.Height / 1600 / 2 * 32)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Two copies, each 1.5 times the height tall. The first spans −0.75H to 0.75H, and the
            ' second starts at H − 0.75H = 0.25H. The clip trims both.
            Case 48
                gp = DirectCast(prg.pfade(7).Clone(), GraphicsPath)
                posx = 0
                posy = -rec.Height / 16 / 2 * 24
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 100)
                scale2 = CSng(rec.Height / 1600 / 2 * 48)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                gp = DirectCast(prg.pfade(7).Clone(), GraphicsPath)
                posx = 0
                posy = CSng(rec.Height - rec.Height / 16 / 2 * 24)
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 100)
                scale2 = CSng(rec.Height / 1600 / 2 * 48)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)


            Case 49
                gp = DirectCast(prg.pfade(7).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 30)
                scale2 = CSng(rec.Height / 1600 / 2 * 30)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)


            Case 50
                gp = DirectCast(prg.pfade(8).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 30)
                scale2 = CSng(rec.Height / 1600 / 2 * 30)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 51
                gp = DirectCast(prg.pfade(9).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 30)
                scale2 = CSng(rec.Height / 1600 / 2 * 30)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Shape 15/32 of the width wide, in the right part of rec. Case 52 starts at 24/32 of
            ' the width (120) and case 53 at 27/32 (135), so at width 160 case 53 reaches 210 and
            ' most of it is clipped.
            Case 52
                gp = DirectCast(prg.pfade(9).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2 * 24
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 15)
                scale2 = CSng(rec.Height / 1600 / 2 * 30)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 53
                gp = DirectCast(prg.pfade(9).Clone(), GraphicsPath)
                posx = CSng(rec.Width / 16 / 2 * 27)
                posy = CSng(rec.Height / 16 / 2)
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 15)
                scale2 = CSng(rec.Height / 1600 / 2 * 30)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Same size as cases 52 and 53, starting at 27/32 of the width and 20/32 of the
            ' height, so only its top-left part lies inside rec.
            Case 54
                gp = DirectCast(prg.pfade(10).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2 * 27
                posy = rec.Height / 16 / 2 * 20
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 15)
                scale2 = CSng(rec.Height / 1600 / 2 * 30)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 55
                gp = DirectCast(prg.pfade(11).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 30)
                scale2 = CSng(rec.Height / 1600 / 2 * 30)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 56
                gp = DirectCast(prg.pfade(12).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 30)
                scale2 = CSng(rec.Height / 1600 / 2 * 30)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 57
                gp = DirectCast(prg.pfade(14).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 30)
                scale2 = CSng(rec.Height / 1600 / 2 * 30)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 58
                gp = DirectCast(prg.pfade(17).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 30)
                scale2 = CSng(rec.Height / 1600 / 2 * 30)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Full-size placement moved down to 24/32 of the height, so only the upper part of the
            ' shape is visible.
            Case 59
                gp = DirectCast(prg.pfade(17).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2
                posy = rec.Height / 16 / 2 * 24
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 30)
                scale2 = CSng(rec.Height / 1600 / 2 * 30)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Small copy at 5/32 scale in the top-right area, at x 130 and y 6.25 for a 160×100
            ' rec.
            Case 60
                gp = DirectCast(prg.pfade(17).Clone(), GraphicsPath)
                posx = rec.Width / 16 / 2 * 26
                posy = rec.Height / 16 / 2 * 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 / 2 * 5)
                scale2 = CSng(rec.Height / 1600 / 2 * 5)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Full-width band that starts 2/32 of the height above the top and is 5/32 of the
            ' height tall.
            Case 61
                gp = DirectCast(prg.pfade(17).Clone(), GraphicsPath)
                posx = 0
                posy = -rec.Height / 16 / 2 * 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 100)
                scale2 = CSng(rec.Height / 1600 / 2 * 5)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' The horizontal offset is taken from rec.Height (−rec.Height/2, which is −50 for
            ' height 100). The vertical offset puts the band at 27/32 of the height.
            Case 62
                gp = DirectCast(prg.pfade(17).Clone(), GraphicsPath)
                posx = -rec.Height / 16 / 2 * 16
                posy = rec.Height / 16 / 2 * 27
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 100)
                scale2 = CSng(rec.Height / 1600 / 2 * 5)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Full-height band at the left edge, 2/16 of the width wide (path x 100 maps to 20).
            Case 63
                gp = DirectCast(prg.pfade(18).Clone(), GraphicsPath)
                posx = 0
                posy = 0
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 * 2)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Quarter-width, full-height band (path x 100 maps to 40), moved up by half the
            ' height.
            Case 64
                gp = DirectCast(prg.pfade(18).Clone(), GraphicsPath)
                posx = 0
                posy = -rec.Height / 2
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 * 4)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Two full-height side bands, each W/8 wide. The first sits at the left edge, and a
            ' second fresh clone sits at 14/16 of the width, covering 140 to 160.
            Case 65
                gp = DirectCast(prg.pfade(19).Clone(), GraphicsPath)
                posx = 0
                posy = 0
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 * 2)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)


                m.Reset()
                gp = DirectCast(prg.pfade(19).Clone(), GraphicsPath)
                posx = rec.Width / 16 * 14
                posy = 0
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 * 2)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Band along the top that starts W/16 in, is 14/16 of the width wide and 1/16 of the
            ' height tall.
            Case 66
                gp = DirectCast(prg.pfade(19).Clone(), GraphicsPath)
                posx = CSng(rec.Width / 16)
                posy = 0
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 1600 * 14)
                scale2 = CSng(rec.Height / 1600)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Absolute scale 0.2, placed 20 units in from the right edge with its top at
            ' rec.Height/2 − 10. Case 68 places it at the bottom-right corner instead and doubles
            ' the vertical scale to 0.4.
            Case 67
                m.Reset()
                gp = DirectCast(prg.pfade(20).Clone(), GraphicsPath)
                posx = CSng(rec.Width - 20)
                posy = CSng(rec.Height / 2 - 10)
                m.Translate(posx, posy)
                scale = CSng(0.2)
                scale2 = CSng(0.2)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 68
                m.Reset()
                gp = DirectCast(prg.pfade(20).Clone(), GraphicsPath)
                posx = CSng(rec.Width - 20)
                posy = CSng(rec.Height - 20)
                m.Translate(posx, posy)
                scale = CSng(0.2)
                scale2 = CSng(0.4)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Fixed-width pieces (scale 0.15) at the left edge. Case 69 starts at mid-height, and
            ' case 70 is stretched to the full height.
            Case 69
                m.Reset()
                gp = DirectCast(prg.pfade(21).Clone(), GraphicsPath)
                posx = CSng(2)
                posy = CSng(rec.Height / 2 - 10)
                m.Translate(posx, posy)
                scale = CSng(0.15)
                scale2 = CSng(0.2)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 70
                m.Reset()
                gp = DirectCast(prg.pfade(21).Clone(), GraphicsPath)
                posx = CSng(0)
                posy = CSng(0)
                m.Translate(posx, posy)
                scale = CSng(0.15)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Strip along the bottom, running from Musterrand to rec.Width − Musterrand, 13 units
            ' above the bottom at vertical scale 0.1. Example: width 160 and Musterrand 3 give an
            ' x scale of 1.54, so path x 100 ends at 157.
            Case 71
                m.Reset()
                gp = DirectCast(prg.pfade(21).Clone(), GraphicsPath)
                posx = CSng(My.Settings.Musterrand)
                posy = CSng(rec.Height - 13)
                m.Translate(posx, posy)
                scale = CSng((rec.Width - 2 * (My.Settings.Musterrand)) / 100)
                scale2 = CSng(0.1)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Same horizontal inset as case 71, along the top edge, with a vertical scale of 0.08.
            Case 72
                m.Reset()
                gp = DirectCast(prg.pfade(22).Clone(), GraphicsPath)
                posx = CSng(My.Settings.Musterrand)
                posy = CSng(0)
                m.Translate(posx, posy)
                scale = CSng((rec.Width - 2 * (My.Settings.Musterrand)) / 100)
                scale2 = CSng(0.08)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)


            ' Inset horizontally by Musterrand on both sides, full height.
            Case 73
                m.Reset()
                gp = DirectCast(prg.pfade(24).Clone(), GraphicsPath)
                posx = CSng(My.Settings.Musterrand)
                posy = CSng(0)
                m.Translate(posx, posy)
                scale = CSng((rec.Width - 2 * (My.Settings.Musterrand)) / 100)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Inset by Musterrand on all four sides. Cases 75, 85 and 86 repeat this with other
            ' paths. If 2 × Musterrand exceeds the rec size, the scale becomes negative and the
            ' shape is mirrored.
            Case 74
                m.Reset()
                gp = DirectCast(prg.pfade(25).Clone(), GraphicsPath)
                posx = CSng(My.Settings.Musterrand)
                posy = CSng(My.Settings.Musterrand)
                m.Translate(posx, posy)
                scale = CSng((rec.Width - 2 * (My.Settings.Musterrand)) / 100)
                scale2 = CSng((rec.Height - 2 * (My.Settings.Musterrand)) / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)


            Case 75
                m.Reset()
                gp = DirectCast(prg.pfade(26).Clone(), GraphicsPath)
                posx = CSng(My.Settings.Musterrand)
                posy = CSng(My.Settings.Musterrand)
                m.Translate(posx, posy)
                scale = CSng((rec.Width - 2 * (My.Settings.Musterrand)) / 100)
                scale2 = CSng((rec.Height - 2 * (My.Settings.Musterrand)) / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Small copy at scale 0.2, placed 20 units plus Musterrand in from the bottom-right
            ' corner. Case 83 repeats it.
            Case 76
                m.Reset()
                gp = DirectCast(prg.pfade(26).Clone(), GraphicsPath)
                posx = CSng(rec.Width - My.Settings.Musterrand - 20)
                posy = CSng(rec.Height - My.Settings.Musterrand - 20)
                m.Translate(posx, posy)
                scale = CSng(0.2)
                scale2 = CSng(0.2)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Narrow, full-height strip starting 10 units left of the edge, so part of it is
            ' clipped. Case 82 repeats it.
            Case 77
                m.Reset()
                gp = DirectCast(prg.pfade(26).Clone(), GraphicsPath)
                posx = CSng(-10)
                posy = CSng(0)
                m.Translate(posx, posy)
                scale = CSng(0.2)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)


            ' Scaled by the height on both axes and centred on the top-left corner. With height
            ' 100 the path spans −50 to 50, so only its lower-right quarter lies inside rec.
            Case 78
                m.Reset()
                gp = DirectCast(prg.pfade(26).Clone(), GraphicsPath)
                posx = CSng(-rec.Height / 2)
                posy = CSng(-rec.Height / 2)
                m.Translate(posx, posy)
                scale = CSng(rec.Height / 100)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Bottom strip from x 20 to rec.Width − 20, placed 10 units above the bottom edge.
            ' Case 81 repeats it.
            Case 79
                m.Reset()
                gp = DirectCast(prg.pfade(26).Clone(), GraphicsPath)
                posx = CSng(20)
                posy = CSng(rec.Height - 10)
                m.Translate(posx, posy)
                scale = CSng((rec.Width - 40) / 100)
                scale2 = CSng(0.2)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Two copies at fixed scale (0.4 by 0.2), each from its own clone. One starts 10 units
            ' above the top edge, the other 10 units above the bottom edge.
            Case 80
                m.Reset()
                gp = DirectCast(prg.pfade(27).Clone(), GraphicsPath)
                posx = CSng(0)
                posy = CSng(-10)
                m.Translate(posx, posy)
                scale = CSng(0.4)
                scale2 = CSng(0.2)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                gp = DirectCast(prg.pfade(27).Clone(), GraphicsPath)
                posx = CSng(0)
                posy = CSng(rec.Height - 10)
                m.Translate(posx, posy)
                scale = CSng(0.4)
                scale2 = CSng(0.2)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 81
                m.Reset()
                gp = DirectCast(prg.pfade(28).Clone(), GraphicsPath)
                posx = CSng(20)
                posy = CSng(rec.Height - 10)
                m.Translate(posx, posy)
                scale = CSng((rec.Width - 40) / 100)
                scale2 = CSng(0.2)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 82
                m.Reset()
                gp = DirectCast(prg.pfade(28).Clone(), GraphicsPath)
                posx = CSng(-10)
                posy = CSng(0)
                m.Translate(posx, posy)
                scale = CSng(0.2)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 83
                m.Reset()
                gp = DirectCast(prg.pfade(28).Clone(), GraphicsPath)
                posx = CSng(rec.Width - My.Settings.Musterrand - 20)
                posy = CSng(rec.Height - My.Settings.Musterrand - 20)
                m.Translate(posx, posy)
                scale = CSng(0.2)
                scale2 = CSng(0.2)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)


            ' Full-size shape shifted up by 20 units.
            Case 84
                m.Reset()
                gp = DirectCast(prg.pfade(28).Clone(), GraphicsPath)
                posx = CSng(0)
                posy = CSng(-20)
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 100)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 85
                m.Reset()
                gp = DirectCast(prg.pfade(28).Clone(), GraphicsPath)
                posx = CSng(My.Settings.Musterrand)
                posy = CSng(My.Settings.Musterrand)
                m.Translate(posx, posy)
                scale = CSng((rec.Width - 2 * (My.Settings.Musterrand)) / 100)
                scale2 = CSng((rec.Height - 2 * (My.Settings.Musterrand)) / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 86
                m.Reset()
                gp = DirectCast(prg.pfade(29).Clone(), GraphicsPath)
                posx = CSng(My.Settings.Musterrand)
                posy = CSng(My.Settings.Musterrand)
                m.Translate(posx, posy)
                scale = CSng((rec.Width - 2 * (My.Settings.Musterrand)) / 100)
                scale2 = CSng((rec.Height - 2 * (My.Settings.Musterrand)) / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 87
                m.Reset()
                gp = DirectCast(prg.pfade(29).Clone(), GraphicsPath)
                posx = CSng(0)
                posy = CSng(0)
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 100)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Small copy at scale 0.3 at the bottom-left, starting 30 units above the bottom edge.
            Case 88
                m.Reset()
                gp = DirectCast(prg.pfade(29).Clone(), GraphicsPath)
                posx = CSng(0)
                posy = CSng(rec.Height - 30)
                m.Translate(posx, posy)
                scale = CSng(0.3)
                scale2 = CSng(0.3)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Fills the full rec with no offset. Cases 87 and 90 do the same with other paths.
            Case 89
                m.Reset()
                gp = DirectCast(prg.pfade(30).Clone(), GraphicsPath)
                posx = CSng(0)
                posy = CSng(0)
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 100)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 90
                m.Reset()
                gp = DirectCast(prg.pfade(31).Clone(), GraphicsPath)
                posx = CSng(0)
                posy = CSng(0)
                m.Translate(posx, posy)
                scale = CSng(rec.Width / 100)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Fixed-width (0.15), full-height strip 3 units from the left. Cases 92 and 93 do the
            ' same, and cases 97, 99 and 100 place it at 5 units.
            Case 91
                m.Reset()
                gp = DirectCast(prg.pfade(31).Clone(), GraphicsPath)
                posx = CSng(3)
                posy = CSng(0)
                m.Translate(posx, posy)
                scale = CSng(0.15)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 92
                m.Reset()
                gp = DirectCast(prg.pfade(32).Clone(), GraphicsPath)
                posx = CSng(3)
                posy = CSng(0)
                m.Translate(posx, posy)
                scale = CSng(0.15)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 93
                m.Reset()
                gp = DirectCast(prg.pfade(33).Clone(), GraphicsPath)
                posx = CSng(3)
                posy = CSng(0)
                m.Translate(posx, posy)
                scale = CSng(0.15)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)


            ' Small copy near the bottom centre, at x = rec.Width/2 − 10 and 15 units above the
            ' bottom.
            Case 94
                m.Reset()
                gp = DirectCast(prg.pfade(33).Clone(), GraphicsPath)
                posx = CSng(rec.Width / 2 - 10)
                posy = CSng(rec.Height - 15)
                m.Translate(posx, posy)
                scale = CSng(0.2)
                scale2 = CSng(0.1)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Matching copies at scale 0.16 at the left edge (x 5) and the right edge (x rec.Width
            ' − 20), both at rec.Height/2 − 8. Case 96 draws only the left one.
            Case 95
                m.Reset()
                gp = DirectCast(prg.pfade(33).Clone(), GraphicsPath)
                posx = CSng(5)
                posy = CSng(rec.Height / 2 - 8)
                m.Translate(posx, posy)
                scale = CSng(0.16)
                scale2 = CSng(0.16)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                gp = DirectCast(prg.pfade(33).Clone(), GraphicsPath)
                posx = CSng(rec.Width - 5 - 15)
                posy = CSng(rec.Height / 2 - 8)
                m.Translate(posx, posy)
                scale = CSng(0.16)
                scale2 = CSng(0.16)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)


            Case 96
                m.Reset()
                gp = DirectCast(prg.pfade(34).Clone(), GraphicsPath)
                posx = CSng(5)
                posy = CSng(rec.Height / 2 - 8)
                m.Translate(posx, posy)
                scale = CSng(0.16)
                scale2 = CSng(0.16)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 97
                m.Reset()
                gp = DirectCast(prg.pfade(34).Clone(), GraphicsPath)
                posx = 5
                posy = 0
                m.Translate(posx, posy)
                scale = CSng(0.15)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            ' Full-height strips at both sides, at x 5 and x rec.Width − 20, each from its own
            ' clone.
            Case 98
                m.Reset()
                gp = DirectCast(prg.pfade(34).Clone(), GraphicsPath)
                posx = 5
                posy = 0
                m.Translate(posx, posy)
                scale = CSng(0.15)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

                m.Reset()
                gp = DirectCast(prg.pfade(34).Clone(), GraphicsPath)
                posx = CSng(rec.Width - 20)
                posy = 0
                m.Translate(posx, posy)
                scale = CSng(0.15)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)

            Case 99
                m.Reset()
                gp = DirectCast(prg.pfade(35).Clone(), GraphicsPath)
                posx = 5
                posy = 0
                m.Translate(posx, posy)
                scale = CSng(0.15)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)


            Case 100
                m.Reset()
                gp = DirectCast(prg.pfade(36).Clone(), GraphicsPath)
                posx = 5
                posy = 0
                m.Translate(posx, posy)
                scale = CSng(0.15)
                scale2 = CSng(rec.Height / 100)
                m.Scale(scale, scale2)
                gp.Transform(m)
                gr.FillPath(DirectCast(loca, Brush), gp)


        End Select

        ' Removing the clip keeps the caller's later drawing (lines, logo, text) from being
        ' limited to rec.
        gr.ResetClip()

    End Sub

    ''' <summary>
    ''' Draws the whole page onto gr in millimetres, in this order: background and pattern inside
    ''' the content area, decorative lines, logo, header block, bank footer, sender line, recipient,
    ''' date, subject, body and fold marks. Later parts paint over earlier ones. Text comes from
    ''' FormMain text boxes, FormDrucken fields and settings. A single StringFormat, sf, is reused
    ''' throughout, and its alignment carries over from one block to the next, which is why several
    ''' blocks reset it before drawing.
    ''' </summary>
    Sub paintVisitenkarte(ByVal gr As Graphics)

        gr.SmoothingMode = SmoothingMode.HighQuality
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
        ' From here on, all coordinates and sizes, including the page size and margin settings,
        ' are in millimetres.
        gr.PageUnit = GraphicsUnit.Millimeter

        Dim fontheightT, fontheightName, fontheightN, fontheightX, fontheightY As Single
        Dim fontheightNKlein, fontheightDatum, fontheightKonto As Single
        Dim sf As StringFormat
        Dim sb, sb2 As SolidBrush
        Dim rec, recb As RectangleF
        Dim Strg As String
        Dim lgm As LinearGradientMode
        Dim recshadow As Rectangle
        Dim y As Integer

        ' Im Drucker unterdrücken
        If Not prg.drucken Then
            ' On screen, the millimetre drawing is scaled by Zoom so it fits the preview bitmap.
            ' When printing, the printer's Graphics keeps its own scale.
            gr.ScaleTransform(prg.Zoom, prg.Zoom)
        End If


        sb = New SolidBrush(My.Settings.FontFarbe)
        sb2 = New SolidBrush(My.Settings.Textfarbe2)

        ' GenericTypographic avoids the extra padding of the default StringFormat, so measured
        ' heights match the drawn lines. Its starting alignment is Near.
        sf = New StringFormat(StringFormat.GenericTypographic)


        ' Each font's line height is measured once using a sample with both ascenders and
        ' descenders, with the width limited to 300 mm. These heights are the fixed line steps
        ' used below, so a line that wraps still advances by only one height.
        Dim copySizeB = gr.MeasureString("IgyT", My.Settings.Font, 300)
        fontheightT = copySizeB.Height
        copySizeB = gr.MeasureString("IgyT", My.Settings.FontName, 300)
        fontheightName = copySizeB.Height
        copySizeB = gr.MeasureString("IgyT", My.Settings.FontAdresse, 300)
        fontheightX = copySizeB.Height
        copySizeB = gr.MeasureString("IgyT", My.Settings.FontAdresseKlein, 300)
        fontheightY = copySizeB.Height
        copySizeB = gr.MeasureString("IgyT", My.Settings.FontAbsender, 300)
        fontheightN = copySizeB.Height
        copySizeB = gr.MeasureString("IgyT", My.Settings.FontAbsenderKlein, 300)
        fontheightNKlein = copySizeB.Height
        copySizeB = gr.MeasureString("IgyT", My.Settings.FontDatum, 300)
        fontheightDatum = copySizeB.Height
        copySizeB = gr.MeasureString("IgyT", My.Settings.FontKonto, 300)
        fontheightKonto = copySizeB.Height


        ' rec starts out covering the whole page and is then shrunk to the content area. The
        ' Graphics is translated so that this area begins at 0,0, which is the position
        ' paintMuster expects.
        rec.X = 0
        rec.Y = 0
        rec.Width = My.Settings.Breite
        rec.Height = My.Settings.Höhe

        ' recb is the text area inside the four page margins. It is recalculated again before the
        ' header block.
        recb.X = My.Settings.SeiteRandLinks
        recb.Y = My.Settings.SeiteRandOben
        recb.Width = (My.Settings.Breite) - My.Settings.SeiteRandLinks - My.Settings.SeiteRandRechts
        recb.Height = (My.Settings.Höhe) - My.Settings.SeiteRandOben - My.Settings.SeiteRandUnten

        ' With MusterrandAktiv, the background and pattern are inset by Musterrand on every side;
        ' otherwise they fill the area inside the page margins. Example: a page 210 wide with
        ' Musterrand 5 gives a rec 200 wide, drawn from x 5.
        If My.Settings.MusterrandAktiv Then
            gr.TranslateTransform(My.Settings.Musterrand, My.Settings.Musterrand)
            rec.Width = rec.Width - 2 * (My.Settings.Musterrand)
            rec.Height = rec.Height - 2 * (My.Settings.Musterrand)

        Else
            gr.TranslateTransform(My.Settings.SeiteRandLinks, My.Settings.SeiteRandOben)
            rec.Width = rec.Width - (My.Settings.SeiteRandLinks + My.Settings.SeiteRandRechts)
            rec.Height = rec.Height - (My.Settings.SeiteRandUnten + My.Settings.SeiteRandOben)
        End If

        ' Hintergrund zeichnen
        gr.SetClip(rec)
        ' Hintergrundart 1 fills a solid colour, 2 a gradient in the chosen direction, and 3 an
        ' image. Any other value leaves the area untouched.
        Select Case My.Settings.Hintergrundart
            Case 1
                gr.FillRectangle(DirectCast(New SolidBrush(My.Settings.Hintergrundfarbe), Brush), rec)
            Case 2
                lgm = LinearGradientMode.Horizontal
                lgm = CType(My.Settings.HintergrundFarbüberlaufRichtung, LinearGradientMode)
                gr.FillRectangle(DirectCast(New LinearGradientBrush(rec, My.Settings.Hintergrundfarbe, My.Settings.HintergrundFarbüberlauf, lgm), Brush), rec)
            Case 3
                ' Errors while drawing the background image are ignored, so a broken image just
                ' leaves the background empty.
                Try
                    If Not IsNothing(prg.bildHintergrund) Then
                        recshadow = New Rectangle
                        ' Scales the image to cover rec while keeping its aspect ratio, anchored
                        ' at the top-left, and the clip trims whatever overflows on the right or
                        ' bottom. Example: an image with ratio 2.0 against a 180×250 rec (ratio
                        ' 0.72) takes the height branch and becomes 500×250, of which the left 180
                        ' show.
                        Dim ratio As Single = CSng((prg.bildHintergrund.Width) / (prg.bildHintergrund.Height))

                        If ratio < (rec.Width / rec.Height) Then
                            recshadow.Width = CInt(rec.Width)
                            recshadow.Height = CInt(recshadow.Width / ratio)
                        Else
                            recshadow.Height = CInt(rec.Height)
                            recshadow.Width = CInt(recshadow.Height * ratio)
                        End If

                        recshadow.X = CInt(rec.X)
                        recshadow.Y = CInt(rec.Y)

                        gr.DrawImage(prg.bildHintergrund, recshadow)
                    End If
                Catch ex As Exception

                End Try
        End Select

        ' The clip ends before the pattern is drawn, because paintMuster sets its own clip to the
        ' same rec.
        gr.ResetClip()

        Try
            ' Musterart 3 uses the user image in bildMuster, and errors in that drawing are
            ' swallowed without any message.
            If My.Settings.Musterart = 3 And Not IsNothing(prg.bildMuster) Then
                Try
                    paintMuster(gr, rec, My.Settings.MusterSchnitt, DirectCast(prg.bildMuster, Bitmap), False)
                Catch ex As Exception

                End Try

            ElseIf My.Settings.Musterart > 0 Then
                ' Musterart 1, 2 or any other positive value loads the first numbered pattern file
                ' from PfadMuster. This branch also runs when Musterart is 3 but bildMuster is
                ' Nothing, and then the file is drawn as the texture. For 1 and 2 the fill is
                ' solid or gradient, but paintMuster still needs a bitmap to build its brushes. A
                ' missing file throws, and the Catch below shows the message.
                paintMuster(gr, rec, My.Settings.MusterSchnitt, New Bitmap(prg.PfadMuster & "SF_Muster0001.jpg"), False)
            ElseIf My.Settings.MusterBild > 0 Then
                ' With Musterart 0 and a pattern number set, that file is drawn as the texture;
                ' MusterBild 7 becomes "SF_Muster0007.jpg". When both settings are 0, no pattern
                ' is drawn.
                paintMuster(gr, rec, My.Settings.MusterSchnitt, New Bitmap(prg.PfadMuster & "SF_Muster" & My.Settings.MusterBild.ToString("0000") & ".jpg"), False)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' Undoes the earlier translation, so everything after this point uses page coordinates
        ' measured from the top-left of the sheet.
        If My.Settings.MusterrandAktiv Then
            gr.TranslateTransform(-My.Settings.Musterrand, -My.Settings.Musterrand)
        Else
            gr.TranslateTransform(-My.Settings.SeiteRandLinks, -My.Settings.SeiteRandOben)
        End If

        ' Inside this block, names that start with a dot refer to FormMain's controls.
        With FormMain

            'Schmucklinien
            Dim stift As Pen = New Pen(Color.Black)
            If prg.drucken Then
                stift.Width = 0.5
            Else
                stift.Width = 0.5
            End If



            ' The decorative lines run along the top and bottom page margins, across the full text
            ' width.
            If My.Settings.LinieOben Then
                gr.DrawLine(stift, My.Settings.SeiteRandLinks, My.Settings.SeiteRandOben, My.Settings.Breite - My.Settings.SeiteRandRechts, My.Settings.SeiteRandOben)
            End If

            If My.Settings.LinieUnten Then
                gr.DrawLine(stift, My.Settings.SeiteRandLinks, My.Settings.Höhe - My.Settings.SeiteRandUnten, My.Settings.Breite - My.Settings.SeiteRandRechts, My.Settings.Höhe - My.Settings.SeiteRandUnten)
            End If

            'Logo 
            If Not IsNothing(prg.Bild) Then
                Dim ratio As Single
                Dim recbild As RectangleF
                recbild = New RectangleF

                ' The logo is sized so its longer side equals Bildgröße. For example, a 400×200
                ' image with Bildgröße 30 becomes 30×15.
                ratio = CSng(prg.Bild.Width / prg.Bild.Height)

                If ratio > 1 Then
                    recbild.Width = My.Settings.Bildgröße
                    recbild.Height = My.Settings.Bildgröße / ratio
                Else
                    recbild.Height = My.Settings.Bildgröße
                    recbild.Width = My.Settings.Bildgröße * ratio
                End If

                ' With manual positioning, the logo's top-left corner is placed at the stored page
                ' coordinates.
                If My.Settings.BildPositionManuell Then

                    recbild.X = My.Settings.BildPositionLeft
                    recbild.Y = My.Settings.BildPositionTop
                    gr.DrawImage(prg.Bild, recbild)

                Else

                    ' Automatic positioning follows the text alignment. Value 1 places the logo
                    ' right-aligned with its bottom edge 1 mm above the top margin, 2 places it
                    ' left-aligned at that same height, and 3 places it right-aligned starting 1
                    ' mm below the margin. Any other value draws no logo.
                    Select Case My.Settings.Textausrichtung
                        Case 1
                            recbild.X = My.Settings.Breite - My.Settings.SeiteRandRechts - recbild.Width
                            recbild.Y = My.Settings.SeiteRandOben - 1 - recbild.Height
                            gr.DrawImage(prg.Bild, recbild)
                        Case 2
                            recbild.X = My.Settings.SeiteRandLinks
                            recbild.Y = My.Settings.SeiteRandOben - 1 - recbild.Height
                            gr.DrawImage(prg.Bild, recbild)
                        Case 3
                            recbild.X = My.Settings.Breite - My.Settings.SeiteRandRechts - recbild.Width
                            recbild.Y = My.Settings.SeiteRandOben + 1
                            gr.DrawImage(prg.Bild, recbild)
                    End Select

                End If
            End If

            ' Header text starts at the top margin, and recb.Y then moves down by one line height
            ' for each line printed.
            recb.X = My.Settings.SeiteRandLinks
            recb.Y = My.Settings.SeiteRandOben
            recb.Width = (My.Settings.Breite) - My.Settings.SeiteRandLinks - My.Settings.SeiteRandRechts
            recb.Height = (My.Settings.Höhe) - My.Settings.SeiteRandOben - My.Settings.SeiteRandUnten

            ' In the header block, the first line (company, or the name if there is no company)
            ' goes above the top margin. Y moves up by that line's height before drawing and
            ' afterwards moves back down past the margin plus 2 mm. Example: a top margin of 40
            ' and a company height of 8 put the company at y 32 and the next line at 42. Empty
            ' text boxes are skipped and leave no gap.
            Select Case My.Settings.Textausrichtung
                Case 1
                    If Not .TextBoxFirma.Text = "" Then
                        recb.Y = recb.Y - fontheightT
                        ' In alignment 1, the company line is drawn at a point, left-aligned,
                        ' while sf is still Near. sf is switched to Far right afterwards, so the
                        ' name and address lines are right-aligned inside recb.
                        gr.DrawString(.TextBoxFirma.Text, My.Settings.Font, DirectCast(New SolidBrush(My.Settings.FontFarbe), Brush), recb.X, recb.Y, sf)
                        recb.Y = recb.Y + fontheightT + 2
                        sf.Alignment = StringAlignment.Far
                        If Not .TextBoxName.Text = "" Then
                            gr.DrawString(.TextBoxName.Text, My.Settings.FontName, DirectCast(New SolidBrush(My.Settings.FontFarbeName), Brush), recb, sf)
                            recb.Y = recb.Y + fontheightName + 1
                        End If
                    Else
                        ' When there is no company, the name takes its place above the margin,
                        ' with a 2 mm gap below it.
                        If Not .TextBoxName.Text = "" Then
                            recb.Y = recb.Y - fontheightName
                            gr.DrawString(.TextBoxName.Text, My.Settings.FontName, DirectCast(New SolidBrush(My.Settings.FontFarbeName), Brush), recb, sf)
                            recb.Y = recb.Y + fontheightName + 2
                        End If
                    End If

                    sf.Alignment = StringAlignment.Far
                    If Not .TextBoxZusatz.Text = "" Then
                        gr.DrawString(.TextBoxZusatz.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If
                    If Not .TextBoxStraße.Text = "" Then
                        gr.DrawString(.TextBoxStraße.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If
                    If Not .TextBoxOrt.Text = "" Then
                        gr.DrawString(.TextBoxOrt.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If
                    If Not .TextBoxTelefon.Text = "" Then
                        gr.DrawString(.TextBoxTelefon.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxMobil.Text = "" Then
                        gr.DrawString(.TextBoxMobil.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxFax.Text = "" Then
                        gr.DrawString(.TextBoxFax.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxMail.Text = "" Then
                        gr.DrawString(.TextBoxMail.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxHomepage.Text = "" Then
                        gr.DrawString(.TextBoxHomepage.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxSteuernummer.Text = "" Then
                        gr.DrawString(.TextBoxSteuernummer.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxUID.Text = "" Then
                        gr.DrawString(.TextBoxUID.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxSonstiges1.Text = "" Then
                        gr.DrawString(.TextBoxSonstiges1.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                ' Alignment 2 sets Far before the company line is drawn, so every header line is
                ' right-aligned.
                Case 2
                    sf.Alignment = StringAlignment.Far
                    If Not .TextBoxFirma.Text = "" Then
                        recb.Y = recb.Y - fontheightT
                        gr.DrawString(.TextBoxFirma.Text, My.Settings.Font, DirectCast(New SolidBrush(My.Settings.FontFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightT + 2
                        If Not .TextBoxName.Text = "" Then
                            gr.DrawString(.TextBoxName.Text, My.Settings.FontName, DirectCast(New SolidBrush(My.Settings.FontFarbeName), Brush), recb, sf)
                            recb.Y = recb.Y + fontheightName + 1
                        End If
                    Else
                        If Not .TextBoxName.Text = "" Then
                            recb.Y = recb.Y - fontheightName
                            gr.DrawString(.TextBoxName.Text, My.Settings.FontName, DirectCast(New SolidBrush(My.Settings.FontFarbeName), Brush), recb, sf)
                            recb.Y = recb.Y + fontheightName + 2
                        End If
                    End If

                    If Not .TextBoxZusatz.Text = "" Then
                        gr.DrawString(.TextBoxZusatz.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If
                    If Not .TextBoxStraße.Text = "" Then
                        gr.DrawString(.TextBoxStraße.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If
                    If Not .TextBoxOrt.Text = "" Then
                        gr.DrawString(.TextBoxOrt.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If
                    If Not .TextBoxTelefon.Text = "" Then
                        gr.DrawString(.TextBoxTelefon.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxMobil.Text = "" Then
                        gr.DrawString(.TextBoxMobil.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxFax.Text = "" Then
                        gr.DrawString(.TextBoxFax.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxMail.Text = "" Then
                        gr.DrawString(.TextBoxMail.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxHomepage.Text = "" Then
                        gr.DrawString(.TextBoxHomepage.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxSteuernummer.Text = "" Then
                        gr.DrawString(.TextBoxSteuernummer.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxUID.Text = "" Then
                        gr.DrawString(.TextBoxUID.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxSonstiges1.Text = "" Then
                        gr.DrawString(.TextBoxSonstiges1.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                ' Alignment 3 centres every header line inside recb. Any other alignment value
                ' draws no header at all.
                Case 3
                    sf.Alignment = StringAlignment.Center
                    If Not .TextBoxFirma.Text = "" Then
                        recb.Y = recb.Y - fontheightT
                        gr.DrawString(.TextBoxFirma.Text, My.Settings.Font, DirectCast(New SolidBrush(My.Settings.FontFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightT + 2
                        If Not .TextBoxName.Text = "" Then
                            gr.DrawString(.TextBoxName.Text, My.Settings.FontName, DirectCast(New SolidBrush(My.Settings.FontFarbeName), Brush), recb, sf)
                            recb.Y = recb.Y + fontheightName + 1
                        End If
                    Else
                        If Not .TextBoxName.Text = "" Then
                            recb.Y = recb.Y - fontheightName
                            gr.DrawString(.TextBoxName.Text, My.Settings.FontName, DirectCast(New SolidBrush(My.Settings.FontFarbeName), Brush), recb, sf)
                            recb.Y = recb.Y + fontheightName + 2
                        End If
                    End If

                    If Not .TextBoxZusatz.Text = "" Then
                        gr.DrawString(.TextBoxZusatz.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If
                    If Not .TextBoxStraße.Text = "" Then
                        gr.DrawString(.TextBoxStraße.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If
                    If Not .TextBoxOrt.Text = "" Then
                        gr.DrawString(.TextBoxOrt.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If
                    If Not .TextBoxTelefon.Text = "" Then
                        gr.DrawString(.TextBoxTelefon.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxMobil.Text = "" Then
                        gr.DrawString(.TextBoxMobil.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxFax.Text = "" Then
                        gr.DrawString(.TextBoxFax.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxMail.Text = "" Then
                        gr.DrawString(.TextBoxMail.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxHomepage.Text = "" Then
                        gr.DrawString(.TextBoxHomepage.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxSteuernummer.Text = "" Then
                        gr.DrawString(.TextBoxSteuernummer.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxUID.Text = "" Then
                        gr.DrawString(.TextBoxUID.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

                    If Not .TextBoxSonstiges1.Text = "" Then
                        gr.DrawString(.TextBoxSonstiges1.Text, My.Settings.FontAdresse, DirectCast(New SolidBrush(My.Settings.FontAdresseFarbe), Brush), recb, sf)
                        recb.Y = recb.Y + fontheightX
                    End If

            End Select

            ' LineAlignment is set to Near here. Alignment keeps the header's value until the
            ' footer sets its own.
            sf.LineAlignment = StringAlignment.Near

            ' Bankverbindungen
            rec.X = My.Settings.SeiteRandLinks
            ' The footer box starts 1 mm below the bottom margin line and fills the rest of the
            ' margin height.
            rec.Y = My.Settings.Höhe - My.Settings.SeiteRandUnten + 1
            rec.Width = (My.Settings.Breite) - My.Settings.SeiteRandLinks - My.Settings.SeiteRandRechts
            rec.Height = My.Settings.SeiteRandUnten - 1

            ' Footer alignment 1 stacks the lines left-aligned. After the bank code line, the
            ' position jumps back to the top of the footer and 50 mm to the right, so IBAN and
            ' SWIFT form a second column. If the bank code is empty, they continue in the first
            ' column instead.
            Select Case My.Settings.TextausrichtungUnten
            Case 1
                sf.Alignment = StringAlignment.Near

                If Not .TextBoxBank.Text = "" Then
                    gr.DrawString(.TextBoxBank.Text, My.Settings.FontKonto, DirectCast(New SolidBrush(My.Settings.FontFarbeKonto), Brush), rec, sf)
                    rec.Y = rec.Y + fontheightKonto
                End If
                If Not .TextBoxKontonummer.Text = "" Then
                    gr.DrawString(.TextBoxKontonummer.Text, My.Settings.FontKonto, DirectCast(New SolidBrush(My.Settings.FontFarbeKonto), Brush), rec, sf)
                    rec.Y = rec.Y + fontheightKonto
                End If
                If Not .TextBoxBankleitzahl.Text = "" Then
                    gr.DrawString(.TextBoxBankleitzahl.Text, My.Settings.FontKonto, DirectCast(New SolidBrush(My.Settings.FontFarbeKonto), Brush), rec, sf)
                    rec.Y = My.Settings.Höhe - My.Settings.SeiteRandUnten + 1
                    rec.X = rec.X + 50
                End If
                If Not .TextBoxIban.Text = "" Then
                    gr.DrawString(.TextBoxIban.Text, My.Settings.FontKonto, DirectCast(New SolidBrush(My.Settings.FontFarbeKonto), Brush), rec, sf)
                    rec.Y = rec.Y + fontheightKonto
                End If
                If Not .TextBoxSwift.Text = "" Then
                    gr.DrawString(.TextBoxSwift.Text, My.Settings.FontKonto, DirectCast(New SolidBrush(My.Settings.FontFarbeKonto), Brush), rec, sf)
                    rec.Y = rec.Y + fontheightKonto
                End If
            ' Alignment 3 draws one centred line that joins all non-empty bank fields with ", ".
            ' For example, bank A, an empty account number and IBAN X give "A, X".
            Case 3
                sf.Alignment = StringAlignment.Center
                Dim StrgBank As String
                StrgBank = .TextBoxBank.Text
                If Not .TextBoxKontonummer.Text = "" Then
                    If StrgBank <> "" Then StrgBank = StrgBank & ", "
                    StrgBank = StrgBank & .TextBoxKontonummer.Text
                End If
                If Not .TextBoxBankleitzahl.Text = "" Then
                    If StrgBank <> "" Then StrgBank = StrgBank & ", "
                    StrgBank = StrgBank & .TextBoxBankleitzahl.Text
                End If
                If Not .TextBoxIban.Text = "" Then
                    If StrgBank <> "" Then StrgBank = StrgBank & ", "
                    StrgBank = StrgBank & .TextBoxIban.Text
                End If
                If Not .TextBoxSwift.Text = "" Then
                    If StrgBank <> "" Then StrgBank = StrgBank & ", "
                    StrgBank = StrgBank & .TextBoxSwift.Text
                End If

                If Not StrgBank = "" Then
                    gr.DrawString(StrgBank, My.Settings.FontKonto, DirectCast(New SolidBrush(My.Settings.FontFarbeKonto), Brush), rec, sf)
                    rec.Y = rec.Y + fontheightKonto
                End If

            ' Right-aligned version of case 1. The second column is made by moving the box 50 mm
            ' to the left, which moves its right edge, and so the end of the text, 50 mm earlier.
            Case 2
                sf.Alignment = StringAlignment.Far
                If Not .TextBoxBank.Text = "" Then
                    gr.DrawString(.TextBoxBank.Text, My.Settings.FontKonto, DirectCast(New SolidBrush(My.Settings.FontFarbeKonto), Brush), rec, sf)
                    rec.Y = rec.Y + fontheightKonto
                End If
                If Not .TextBoxKontonummer.Text = "" Then
                    gr.DrawString(.TextBoxKontonummer.Text, My.Settings.FontKonto, DirectCast(New SolidBrush(My.Settings.FontFarbeKonto), Brush), rec, sf)
                    rec.Y = rec.Y + fontheightKonto
                End If
                If Not .TextBoxBankleitzahl.Text = "" Then
                    gr.DrawString(.TextBoxBankleitzahl.Text, My.Settings.FontKonto, DirectCast(New SolidBrush(My.Settings.FontFarbeKonto), Brush), rec, sf)
                    rec.Y = My.Settings.Höhe - My.Settings.SeiteRandUnten + 1
                    rec.X = rec.X - 50
                End If
                If Not .TextBoxIban.Text = "" Then
                    gr.DrawString(.TextBoxIban.Text, My.Settings.FontKonto, DirectCast(New SolidBrush(My.Settings.FontFarbeKonto), Brush), rec, sf)
                    rec.Y = rec.Y + fontheightKonto
                End If
                If Not .TextBoxSwift.Text = "" Then
                    gr.DrawString(.TextBoxSwift.Text, My.Settings.FontKonto, DirectCast(New SolidBrush(My.Settings.FontFarbeKonto), Brush), rec, sf)
                    rec.Y = rec.Y + fontheightKonto
                End If

            End Select

            ' Both alignments are reset so the sender line starts from known values, whichever
            ' footer variant ran.
            sf.LineAlignment = StringAlignment.Near
            sf.Alignment = StringAlignment.Near

            'Absender Name
            Strg = ""
            ' The sender line box has a fixed position: 25 mm from the left, from 34 to 53.5 mm
            ' down, and 80 mm wide. It does not depend on any margin setting.
            rec.X = 25
            rec.Y = 34
            rec.Width = 80
            rec.Height = 19.5

            If My.Settings.LinieAbsender Then
                ' Joins the non-empty sender settings with ", ". No separator is added after Ort.
                If Not My.Settings.Firma = "" Then Strg = Strg & My.Settings.Firma & ", "
                If Not My.Settings.Name = "" Then Strg = Strg & My.Settings.Name & ", "
                If Not My.Settings.Zusatz = "" Then Strg = Strg & My.Settings.Zusatz & ", "
                If Not My.Settings.Straße = "" Then Strg = Strg & My.Settings.Straße & ", "
                If Not My.Settings.Ort = "" Then Strg = Strg & My.Settings.Ort

                ' LineAlignment Far puts the text at the bottom of the 19.5 mm box, so it sits
                ' just above the 0.1 mm line drawn at y 54 (34 + 20).
                sf.LineAlignment = StringAlignment.Far
                sf.Alignment = StringAlignment.Near
                gr.DrawString(Strg, My.Settings.FontAdresseKlein, DirectCast(New SolidBrush(My.Settings.FontAdresseKleinFarbe), Brush), rec, sf)

                Dim p As Pen = New Pen(Color.Black)
                p.Width = 0.1
                rec.Height = 20
                gr.DrawLine(p, rec.X, rec.Y + rec.Height, rec.X + rec.Width, rec.Y + rec.Height)

            End If


            ' TO-ADRESSE Name, Firmenname, (optional) Position , Postfach , Straße, Land, PLZ, Ort
            rec.Y = 58
            ' Recipient block at x 27, starting at y 58, 150 mm wide and 50 mm tall. Each printed
            ' line advances Y by the measured height of its font.
            rec.Height = 50
            rec.X = 27
            rec.Width = 150

            sf.LineAlignment = StringAlignment.Near

            ' With a company, the company line uses the larger font and the person's name follows
            ' in the smaller one. Without a company, the name itself uses the larger font,
            ' followed by a 1 mm gap.
            If Not FormDrucken.TextFirma = "" Then
                gr.DrawString(FormDrucken.TextFirma, My.Settings.FontAbsender, DirectCast(New SolidBrush(My.Settings.FontFarbeAbsender), Brush), rec, sf)
                rec.Y = rec.Y + fontheightN + 1

                'Name
                If Not FormDrucken.TextNachname = "" Or Not FormDrucken.TextVorname = "" Then

                    Dim strgName As String

                    ' The name is built as "Vorname Nachname". The space is added only when a
                    ' first name exists, so a last name on its own has no leading space.
                    strgName = FormDrucken.TextVorname
                    If Not strgName = "" Then strgName = strgName + " "
                    strgName = strgName + FormDrucken.TextNachname

                    gr.DrawString(strgName, My.Settings.FontAbsenderKlein, DirectCast(New SolidBrush(My.Settings.FontFarbeAbsenderKlein), Brush), rec, sf)
                    rec.Y = rec.Y + fontheightNKlein
                End If
            Else
                'Name
                If Not FormDrucken.TextNachname = "" Or Not FormDrucken.TextVorname = "" Then

                    Dim strgName As String

                    strgName = FormDrucken.TextVorname
                    If Not strgName = "" Then strgName = strgName + " "
                    strgName = strgName + FormDrucken.TextNachname
                    gr.DrawString(strgName, My.Settings.FontAbsender, DirectCast(New SolidBrush(My.Settings.FontFarbeAbsender), Brush), rec, sf)
                    rec.Y = rec.Y + fontheightN + 1
                End If
            End If

            'Position
            If Not FormDrucken.TextPosition = "" Then
                gr.DrawString(FormDrucken.TextPosition, My.Settings.FontAbsenderKlein, DirectCast(New SolidBrush(My.Settings.FontFarbeAbsenderKlein), Brush), rec, sf)
                rec.Y = rec.Y + fontheightNKlein
            End If
            'Postfach
            If Not FormDrucken.TextPostfach = "" Then
                gr.DrawString(FormDrucken.TextPostfach, My.Settings.FontAbsenderKlein, DirectCast(New SolidBrush(My.Settings.FontFarbeAbsenderKlein), Brush), rec, sf)
                rec.Y = rec.Y + fontheightNKlein
            End If
            'Straße
            If Not FormDrucken.TextStraße = "" Then
                gr.DrawString(FormDrucken.TextStraße, My.Settings.FontAbsenderKlein, DirectCast(New SolidBrush(My.Settings.FontFarbeAbsenderKlein), Brush), rec, sf)
                rec.Y = rec.Y + fontheightNKlein + 1
            End If

            'Postleitzahl + Ort
            If Not FormDrucken.TextOrt = "" Or Not FormDrucken.TextPostleitzahl = "" Then
                Dim strgOrt As String

                ' Builds "Land-PLZ Ort" and trims it. Country D, postcode 12345 and town Town give
                ' "D-12345 Town"; without a country the result is "12345 Town"; with only a town,
                ' the leading space is trimmed away. This runs only when the town or the postcode
                ' is set, so a country on its own is never printed.
                strgOrt = FormDrucken.TextLand
                If Not strgOrt = "" Then strgOrt = strgOrt + "-"
                strgOrt = strgOrt + FormDrucken.TextPostleitzahl + " " + FormDrucken.TextOrt
                strgOrt = Trim(strgOrt)
                gr.DrawString(strgOrt, My.Settings.FontAbsenderKlein, DirectCast(New SolidBrush(My.Settings.FontFarbeAbsenderKlein), Brush), rec, sf)

                rec.Y = rec.Y + fontheightNKlein
            End If

            'DATUM

            If Not FormMain.TextBoxDatum.Text = "" Then

                ' The date is right-aligned at y 90, within the text width further reduced by
                ' SeiteRandText on the right.
                sf.Alignment = StringAlignment.Far
                sf.LineAlignment = StringAlignment.Near

                rec.X = My.Settings.SeiteRandLinks
                rec.Y = 90
                rec.Width = (My.Settings.Breite) - My.Settings.SeiteRandLinks - My.Settings.SeiteRandRechts - My.Settings.SeiteRandText
                rec.Height = (My.Settings.Höhe) - 102 - My.Settings.SeiteRandUnten

                Dim strgDatum As String
                ' The placeholder #Datum is replaced with today's date in the current culture's
                ' short date format. The rest of the text is printed as typed.
                strgDatum = .TextBoxDatum.Text.Replace("#Datum", Today.ToShortDateString)

                gr.DrawString(strgDatum, My.Settings.FontDatum, DirectCast(New SolidBrush(My.Settings.FontFarbeDatum), Brush), rec, sf)

            End If

            ' Betreff
            y = 105
            ' The subject is drawn in bold at y 105. When a subject is present, the body's
            ' starting y moves from 105 to 115.
            If Not My.Settings.Betreff = "" Then

                rec.X = My.Settings.SeiteRandLinks + My.Settings.SeiteRandText
                rec.Y = 105
                rec.Width = (My.Settings.Breite) - My.Settings.SeiteRandLinks - My.Settings.SeiteRandRechts - 2 * My.Settings.SeiteRandText
                rec.Height = (My.Settings.Höhe) - 105 - My.Settings.SeiteRandUnten

                y = y + 10
                If prg.drucken Then
                    ' New Font(font, style) keeps Brieffont's family and size and applies the bold
                    ' style.
                    gr.DrawString(My.Settings.Betreff, New Font(My.Settings.Brieffont, FontStyle.Bold), DirectCast(New SolidBrush(My.Settings.BrieffontFarbe), Brush), rec, New StringFormat(StringFormat.GenericTypographic))
                Else
                    gr.DrawString(My.Settings.Betreff, New Font(My.Settings.Brieffont, FontStyle.Bold), DirectCast(New SolidBrush(My.Settings.BrieffontFarbe), Brush), rec, New StringFormat(StringFormat.GenericTypographic))
                End If
            End If

            If Not My.Settings.Brieftext = "" Then

                ' The body box runs from y down to the bottom margin, inset by SeiteRandText on
                ' both sides. Text that does not fit inside DrawString's layout box is not drawn.
                rec.X = My.Settings.SeiteRandLinks + My.Settings.SeiteRandText
                rec.Y = y
                rec.Width = (My.Settings.Breite) - My.Settings.SeiteRandLinks - My.Settings.SeiteRandRechts - 2 * My.Settings.SeiteRandText
                rec.Height = (My.Settings.Höhe) - y - My.Settings.SeiteRandUnten

                Dim sItemsSf As StringFormat
                Dim vals(5) As Single
                Dim tabs() As Single

                sItemsSf = New StringFormat(StringFormat.GenericTypographic)

                ' Six tab stops, each 10 mm apart, so tabs advance to 10, 20, … 60 mm from the
                ' box's left edge. The first argument, 0, means no extra offset before the first
                ' stop.
                vals(0) = 10
                vals(1) = 10
                vals(2) = 10
                vals(3) = 10
                vals(4) = 10
                vals(5) = 10
                tabs = vals
                sItemsSf.SetTabStops(0, tabs)
                ' When printing, the body text comes from FormDrucken.Drucktext instead of the
                ' Brieftext setting. The block still runs only when Brieftext is non-empty.
                If prg.drucken Then
                    gr.DrawString(FormDrucken.Drucktext, My.Settings.Brieffont, DirectCast(New SolidBrush(My.Settings.BrieffontFarbe), Brush), rec, sItemsSf)
                Else
                    gr.DrawString(My.Settings.Brieftext, My.Settings.Brieffont, DirectCast(New SolidBrush(My.Settings.BrieffontFarbe), Brush), rec, sItemsSf)
                End If

            End If

            ' Schnittmarken
            If My.Settings.Schnittmarken Then
                ' Draws fold marks at one third and two thirds of the page height, each 2 mm long
                ' starting at x 10, plus a 4 mm mark at half the height. For a height of 297 they
                ' fall at 99, 198 and 148.5 mm. stift is changed to 0.1 mm wide here.
                Dim p As Pen = New Pen(Color.Black)
                stift.Width = 0.1
                gr.DrawLine(stift, 10, My.Settings.Höhe / 3, 12, My.Settings.Höhe / 3)
                gr.DrawLine(stift, 10, My.Settings.Höhe / 3 * 2, 12, My.Settings.Höhe / 3 * 2)
                gr.DrawLine(stift, 10, My.Settings.Höhe / 2, 14, My.Settings.Höhe / 2)
            End If

        End With


    End Sub

    ''' <summary>
    ''' Only invalidates the picture box. BmpText is not redrawn by this call.
    ''' </summary>
    Sub refresh()

        FormMain.PictureBox1.Invalidate()

    End Sub

    ''' <summary>
    ''' Appends a copy of pfad to pfade, growing the array by one each time. Because pfade starts
    ''' with an empty slot 0, the n-th path added becomes pfade(n), and paintMuster's cut numbers
    ''' depend on that order. Storing a clone lets the caller dispose of or change its own path
    ''' afterwards.
    ''' </summary>
    Sub addPath(ByVal pfad As Drawing2D.GraphicsPath)

        ' ReDim Preserve copies the existing references into a new array that is one element
        ' longer.
        ReDim Preserve Me.pfade(Me.pfade.GetUpperBound(0) + 1)
        Me.pfade(Me.pfade.GetUpperBound(0)) = New Drawing2D.GraphicsPath
        Me.pfade(Me.pfade.GetUpperBound(0)) = DirectCast(pfad.Clone, Drawing2D.GraphicsPath)

    End Sub

    ''' <summary>
    ''' Returns False when ReNr or Key is empty. Otherwise it computes a Triple DES MAC over ReNr,
    ''' Code and version data, and returns True only when Key equals the first 8 hex digits of that
    ''' MAC.
    ''' </summary>
    Function Lizenz(ByVal ReNr As String, ByVal Key As String, ByVal Code As String) As Boolean

        If Not ReNr = "" And Not Key = "" Then
            Dim Daten, DatenHash, CodeArraykey As Byte()
            Dim String1 As String
            Dim Version As String
            ' The MAC key is the UTF-8 bytes of fixed text surrounding ReNr, so each ReNr gives a
            ' different key. Triple DES accepts only 16- or 24-byte keys, and the constructor
            ' throws for any other length; nothing in this method catches that.
            Dim mTripleDES As New System.Security.Cryptography.MACTripleDES(System.Text.Encoding.UTF8.GetBytes("SYDENOR" & ReNr & "Fehlermeldung: "))

            ' Takes the text before the first dot of Programmversion and pads it to two digits:
            ' "3.1.0" gives "03" and "12.0" gives "12". A version with no dot makes InStr return
            ' 0, and Left then throws.
            Version = Left(My.Settings.Programmversion, InStr(My.Settings.Programmversion, ".") - 1)
            If Len(Version) < 2 Then Version = "0" & Version

            ' The MAC input joins ReNr, Code, the program name, the two-digit major version and a
            ' fixed suffix, so a key is tied to all of them. A new major version changes every
            ' expected key.
            String1 = ReNr & Code & My.Settings.Programmname & Version & "omkh"
            Daten = System.Text.Encoding.UTF8.GetBytes(String1)
            DatenHash = mTripleDES.ComputeHash(Daten)


            CodeArraykey = DatenHash
            ' BitConverter.ToString returns upper-case hex pairs separated by dashes. Once the
            ' dashes are removed, the first 8 characters (4 of the 8 MAC bytes) are compared
            ' case-sensitively, so a lower-case key fails.
            If Key = Left(BitConverter.ToString(CodeArraykey).Replace("-", ""), 8) Then Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Hides the order button and the unlock and order menu entries. It does not change vollversion
    ''' or any setting.
    ''' </summary>
    Sub freischalten()

        FormMain.ButtonBestellen.Visible = False
        FormMain.FreischaltenToolStripMenuItem.Visible = False
        FormMain.BestellenToolStripMenuItem.Visible = False
    End Sub

    ''' <summary>
    ''' Builds a 5×5 ColorMatrix that mixes red, green and blue for a hue setting between 0 and 360.
    ''' hue is clamped to that range, and I = CInt(hue) \ 60 picks one of seven segments, with
    ''' hue/60 as the position inside it; 360 gives I = 6, which is the identity. Output red = c11·R
    ''' + c12·G + c13·B, and green and blue follow the same pattern. The alpha and offset rows stay
    ''' identity.
    ''' </summary>
    Private Function Farbverschiebungsmatrixerstellen(ByVal hue) As ColorMatrix

        ' hue has no declared type, so these comparisons and the later arithmetic are late-bound.
        ' CInt rounds to the nearest integer, with ties going to even, before the integer
        ' division.
        If hue < 0 Then hue = 0
        If hue > 360 Then hue = 360

        Dim I As Integer = CInt(hue) \ 60

        ' After this line, hue holds the segment position. For a setting of 90, I = 1 and hue =
        ' 1.5, so c11 = 0.5, c12 = −0.5 and c13 = 1, which makes output red = 0.5R − 0.5G + B.
        hue = hue / 60

        Dim c11, c12, c13, c21, c22, c23, c31, c32, c33 As Single
        Select Case I
            ' A setting of 0 gives all off-diagonal terms 0, so segment 0 starts at the identity.
            Case 0
                c11 = 1
                c12 = -hue
                c13 = hue
                c21 = hue
                c22 = 1
                c23 = -hue
                c31 = -hue
                c32 = hue
                c33 = 1
            Case 1
                c11 = 2 - hue
                c12 = hue - 2
                c13 = 1
                c21 = 1
                c22 = 2 - hue
                c23 = hue - 2
                c31 = hue - 2
                c32 = 1
                c33 = 2 - hue
            Case 2
                c11 = 2 - hue
                c12 = hue - 2
                c13 = 1
                c21 = 1
                c22 = 2 - hue
                c23 = hue - 2
                c31 = hue - 2
                c32 = 1
                c33 = 2 - hue
            Case 3
                c11 = hue - 4
                c12 = 1
                c13 = 4 - hue
                c21 = 4 - hue
                c22 = hue - 4
                c23 = 1
                c31 = 1
                c32 = 4 - hue
                c33 = hue - 4
            Case 4
                c11 = hue - 4
                c12 = 1
                c13 = 4 - hue
                c21 = 4 - hue
                c22 = hue - 4
                c23 = 1
                c31 = 1
                c32 = 4 - hue
                c33 = hue - 4
            Case 5
                c11 = 1
                c12 = 6 - hue
                c13 = hue - 6
                c21 = hue - 6
                c22 = 1
                c23 = 6 - hue
                c31 = 6 - hue
                c32 = hue - 6
                c33 = 1
            Case 6
                c11 = 1
                c12 = 0
                c13 = 0
                c21 = 0
                c22 = 1
                c23 = 0
                c31 = 0
                c32 = 0
                c33 = 1
        End Select

        ' The coefficients are placed transposed in the jagged array, so each row lists one input
        ' channel's contribution to red, green and blue. The fourth row keeps alpha unchanged, and
        ' the fifth adds no offset.
        Return New ColorMatrix(New Single()() _
      {New Single() {c11, c21, c31, 0, 0}, New Single() {c12, c22, c32, 0, 0}, New Single() {c13, c23, c33, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {0, 0, 0, 0, 1}})

    End Function

    ''' <summary>
    ''' Returns a bitmap with rec's aspect ratio, cut from the centre of image and keeping image's
    ''' resolution along the axis that fits. Example: 400×300 into a 160×100 rec (ratio 1.6) gives
    ''' 400×250, trimming 25 rows at the top and bottom. 400×200 into the same rec gives 320×200,
    ''' trimming 40 columns on each side. When the ratios are equal, the same image object is
    ''' returned rather than a copy.
    ''' </summary>
    Function bildZentriertAnpassen(ByVal image As Bitmap, ByVal rec As RectangleF) As Bitmap

        Dim ratio, recratio As Single

        ratio = CSng(image.Width / image.Height)
        recratio = rec.Width / rec.Height

        Dim scale As Single = rec.Width / ratio

        If ratio < recratio Then

            ' Bild schmaler
            Dim bmp As Bitmap = New Bitmap(image.Width, CInt(image.Width / recratio), System.Drawing.Imaging.PixelFormat.Format24bppRgb)
            Dim g As Graphics = Graphics.FromImage(bmp)
            ' Drawing at a negative y shifts the image up by half the excess height, so its middle
            ' lands in bmp. Integer division means that with an odd excess, the bottom loses one
            ' row more than the top.
            g.DrawImage(image, 0, -(image.Height - bmp.Height) \ 2, image.Width, image.Height)
            Return bmp
        ElseIf ratio > recratio Then
            ' Bild flacher
            Dim bmp2 As Bitmap = New Bitmap(CInt(image.Height * recratio), image.Height, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
            Dim g2 As Graphics = Graphics.FromImage(bmp2)

            ' Same centring along x. With an odd excess, the right side loses one column more than
            ' the left.
            g2.DrawImage(image, -(image.Width - bmp2.Width) \ 2, 0, image.Width, image.Height)
            Return bmp2
        Else
            Return image
        End If

    End Function

    ''' <summary>
    ''' Paints a title bar of size sz. It fills a vertical gradient from light to dark steel blue,
    ''' draws the text in 10 pt bold Arial, 7 units from the left and vertically centred, and then
    ''' lays a gloss overlay over the upper part.
    ''' </summary>
    Sub paintGlastitel(ByVal gr As Graphics, ByVal sz As Size, ByVal Text As String)

        Dim lgb As LinearGradientBrush
        Dim ltb As LinearGradientBrush
        Dim rect As Rectangle
        Dim myFont As Font
        Dim sf As StringFormat

        rect = New Rectangle(0, 0, sz.Width, sz.Height)
        lgb = New LinearGradientBrush(rect, Color.LightSteelBlue, Color.SteelBlue, LinearGradientMode.Vertical)
        gr.FillRectangle(lgb, rect)

        myFont = New Font("Arial", 10, FontStyle.Bold)

        sf = New StringFormat
        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Near

        ' Only X moves, so the text box keeps its full width and reaches 7 units past the right
        ' edge. X is moved back afterwards for the overlay.
        rect.X = rect.X + 7
        gr.DrawString(Text, myFont, Brushes.Black, rect, sf)

        rect.X = rect.X - 7

        ' The overlay covers the top 1/1.4 of the height (20 of 28) with a gradient from fully
        ' transparent to white at alpha 170. SetBlendTriangularShape(0.3) puts the peak 30% of the
        ' way down and fades out on both sides. Because it is drawn after the text, the text is
        ' lightened too.
        rect.Height = CInt(rect.Height / 1.4)
        ltb = New LinearGradientBrush(rect, Color.FromArgb(0, 0, 0, 0), Color.FromArgb(170, 255, 255, 255), LinearGradientMode.Vertical)
        ltb.SetBlendTriangularShape(0.3)

        gr.FillRectangle(ltb, rect)

    End Sub

    ''' <summary>
    ''' Reads version data from a remote XML file, decides whether an update applies and stores the
    ''' result in settings; for a full version it also checks a second list. It returns True when
    ''' every step finishes and False on any exception (network, XML or missing data). In the False
    ''' case some settings may already have changed; for example, UpdateVorhanden is cleared before
    ''' the second download runs.
    ''' </summary>
    Function GetUpdate() As Boolean

        Dim xmlDokument As New Xml.XmlDocument
        Dim ReadXML As Xml.XmlNodeReader
        Dim strg As String
        Dim z As Integer
        Dim xmlDokumentV As Xml.XmlDocument
        Dim ReadXMLV As Xml.XmlNodeReader
        Dim xmlEinstellungen As New Xml.XmlReaderSettings
        ' Ignore skips DTD declarations instead of rejecting them, which is the reader's default,
        ' so files with a DOCTYPE still load.
        xmlEinstellungen.DtdProcessing = Xml.DtdProcessing.Ignore

        Try

            'Prüfung, ob eine neue Version vorhanden ist
            Using quelle As Xml.XmlReader = Xml.XmlReader.Create("http://updates.example/download/version.xml", xmlEinstellungen)
                xmlDokument.Load(quelle)
            End Using

            ReadXML = New Xml.XmlNodeReader(xmlDokument)

            ' The element name is the program name followed by the characters of Programmversion
            ' up to the first dot: name P and version "4.2" give "P4". If there is no dot, the
            ' whole version string is appended.
            strg = My.Settings.Programmname
            For z = 1 To Len(My.Settings.Programmversion)
                If Mid(My.Settings.Programmversion, z, 1) = "." Then Exit For
                strg = strg + Mid(My.Settings.Programmversion, z, 1)
            Next

            ' Expects the matching element to hold the current version as text, followed by six
            ' sibling elements holding the link, news, upgrade version, upgrade link, upgrade news
            ' and upgrade price, in that order. Each field after the first takes three Read calls:
            ' end tag, next start tag, and its text. If several elements match, the last one wins;
            ' if none match, the fields keep their earlier values.
            Do While ReadXML.ReadToFollowing(strg)

                ReadXML.Read()
                VersionAktuell = ReadXML.Value
                ReadXML.Read()
                ReadXML.Read()
                ReadXML.Read()
                VersionAktuellLink = ReadXML.Value

                ReadXML.Read()
                ReadXML.Read()
                ReadXML.Read()
                VersionNews = ReadXML.Value

                ReadXML.Read()
                ReadXML.Read()
                ReadXML.Read()
                VersionUpgrade = ReadXML.Value

                ReadXML.Read()
                ReadXML.Read()
                ReadXML.Read()
                VersionUpgradeLink = ReadXML.Value

                ReadXML.Read()
                ReadXML.Read()
                ReadXML.Read()
                VersionUpgradeNews = ReadXML.Value

                ReadXML.Read()
                ReadXML.Read()
                ReadXML.Read()
                VersionUpgradePreis = ReadXML.Value

            Loop

            ' These are cleared first so an old update notice does not survive a check that finds
            ' nothing newer.
            My.Settings.UpdateVorhanden = ""
            My.Settings.UpdatePfad = ""
            If prg.vollversion Then
                ' Val compares the versions as decimal numbers, reading leading digits and the
                ' first dot: "3.2" against "3.10" gives 3.2 > 3.1. A field that is Nothing or
                ' empty gives 0 and never counts as newer.
                If Val(prg.VersionAktuell) > Val(My.Settings.Programmversion) Then
                    My.Settings.UpdateVorhanden = prg.VersionAktuell
                    My.Settings.UpdatePfad = prg.VersionAktuellLink
                    FormMain.ButtonUpdate.Visible = True
                Else
                    ' UpdateZähler is reset to 0 whenever no newer version is found.
                    My.Settings.UpdateZähler = 0
                End If
            Else

                ' Non-full versions compare against the upgrade entry instead, and use its link.
                If Val(prg.VersionUpgrade) > Val(My.Settings.Programmversion) Then
                    My.Settings.UpdateVorhanden = prg.VersionUpgrade
                    My.Settings.UpdatePfad = prg.VersionUpgradeLink
                    FormMain.ButtonUpdate.Visible = True
                Else
                    My.Settings.UpdateZähler = 0
                End If
            End If

            ' Full versions also download a second list. NichtGezahlt becomes True if the text of
            ' any Nr element equals setting.Rechnungsnummer; otherwise it stays False.
            If prg.vollversion Then
                xmlDokumentV = New Xml.XmlDocument
                Using quelle As Xml.XmlReader = Xml.XmlReader.Create("http://updates.example/download/vliste.xml", xmlEinstellungen)
                    xmlDokumentV.Load(quelle)
                End Using
                ReadXMLV = New Xml.XmlNodeReader(xmlDokumentV)

                My.Settings.NichtGezahlt = False
                Do While ReadXMLV.ReadToFollowing("Nr")

                    ReadXMLV.Read()

                    If ReadXMLV.Value = setting.Rechnungsnummer Then
                        My.Settings.NichtGezahlt = True
                    End If

                Loop

            End If

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

End Class
