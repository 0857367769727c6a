' Main form of a card designer. On load it restores the UI from My.Settings, reads the address
' list from XML, runs the licence and update checks, measures the screen DPI and builds the card
' preview through prg. The designer handlers change a setting (pattern or cut index, font, colour,
' alignment) and then call prg.createVisitenkarte to rebuild the card. The two thumbnail strips
' share the anzahlmusterbuttons count and one geometry between their Paint and MouseDown handlers,
' so a click maps only to thumbnails counted at the last paint. On close, settings are saved and
' the address list is written back.
Imports System.Drawing.Drawing2D

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shared by Load and FormClosing. It starts False, so the address file is written on close
    ''' unless the read during Load threw.
    ''' </summary>
    Private adressenNichtGelesen As Boolean

    ''' <summary>
    ''' Settings are saved first, so a later failure in a dialog or in the XML write cannot lose
    ''' them. Any exception is only shown; closing goes ahead because e.Cancel is never set.
    ''' </summary>
    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            My.Settings.Save()
            setting.save()

            ' The feedback dialog appears on every close while DialogMeinung is False; this
            ' handler never changes that setting.
            If Not My.Settings.DialogMeinung Then
                Dim frm As New FrmMeinung
                frm.ShowDialog()
            End If

            If prg.vollversion = False Then
                Dim frmWerbung As New FormWerbung
                frmWerbung.ShowDialog()
            End If

            ' Writes to the path stored in My.Settings.DateiAdressen, the same path Load reads
            ' from.
            If Not adressenNichtGelesen Then DataSetAdressen.WriteXml(My.Settings.DateiAdressen)
        Catch x As Exception
            MessageBox.Show(x.Message)
        End Try
    End Sub


    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' init runs before everything else in Load, ahead of the address read and all
        ' settings-driven control values.
        init()
        Try
            ' A missing file leaves the address list empty. After a read error the list may be
            ' partly filled, and it is not written back on close.
            If IO.File.Exists(My.Settings.DateiAdressen) Then DataSetAdressen.ReadXml(My.Settings.DateiAdressen)
        Catch ex As Exception
            adressenNichtGelesen = True
        End Try

        ' The tab is selected here and again after the licence check, with the same stored index
        ' both times.
        TabControl1.SelectTab(My.Settings.TabSelect)
        ToolStripComboBox1.SelectedIndex = 0
        ' Only the upper bound is checked. With 20 patterns (upper bound 19), a stored value of 25
        ' resets to 0, not to 19.
        If My.Settings.MusterBild > prg.Muster.GetUpperBound(0) Then My.Settings.MusterBild = 0
        Me.Text = My.Application.Info.ProductName & "  V " & My.Settings.Programmversion
        ' Reset before the check, so only a True result from prg.Lizenz with a non-empty
        ' Rechnungsnummer turns the full version on.
        prg.vollversion = False

        If setting.Rechnungsnummer <> "" Then
            If prg.Lizenz(setting.Rechnungsnummer, setting.Key, setting.Code) = True Then
                prg.vollversion = True
                ButtonBestellen.Visible = False
                BestellenToolStripMenuItem.Visible = False
                FreischaltenToolStripMenuItem.Visible = False
            End If
        End If

        If prg.vollversion = False Then Me.Text = Me.Text & " (Sharewareversion: es erscheint ein Hinweis auf dem Ausdruck)"
        TabControl1.SelectTab(My.Settings.TabSelect)

        ' Pixels per millimetre for each axis. At 96 dpi that is 96 / 25.4 ≈ 3.78.
        Dim graphic = Me.CreateGraphics 'Helper to determine dpi
        prg.mmX = graphic.DpiX / 25.4F
        prg.mmY = graphic.DpiY / 25.4F

        ' Brightness is stored as a fraction and the trackbar holds ten times that, so 1.0 becomes
        ' 10. TrackBarHelligkeit_Scroll converts it back.
        TrackBarHelligkeit.Value = My.Settings.MusterHelligkeit * 10
        TrackBarTransparenz.Value = My.Settings.MusterTransparenz
        TrackBarFarbverschiebung.Value = My.Settings.MusterFarbverschiebung
        TextBoxBrief.Text = My.Settings.Brieftext

        ' Bitmaps are built before the card, the same order ButtonHintergrund_Click uses.
        prg.createBitmaps()
        prg.createVisitenkarte()

        If prg.vollversion = True Then
            ' Counts starts only in full-version mode. The number range check below runs only from
            ' the 16th counted start on.
            My.Settings.Programmstart += 1

            If My.Settings.Programmstart > 15 Then
                If setting.Rechnungsnummer < 1029000 Or setting.Rechnungsnummer > 1050000 Then
                    MsgBox("Sie haben vermutlich einen illegalen Freischaltecode benutzt. Ihre Daten mit Ihrer IP-Adresse wurden zu SYDENOR-Software gesendet. Wir geben Ihnen 8 Tage Zeit um eine legale Bestellung bei uns aufzugeben, ansonsten leiten wir nach einer Überprüfung der Daten die Informationen der Polizei und unserem Anwalt weiter. Sollten Sie sich für eine legale Bestellung entscheiden, geben Sie bei der Bestellung unter Bemerkung den Code Leg586418468 mit an. Weitere Fragen an info@hersteller.example.")
                    ' After the order dialog closes, End stops the process at once. FormClosing
                    ' does not run, so nothing changed during this load is saved.
                    FormBestellen.ShowDialog()
                    End
                End If
            End If

        End If


        ' wenn das erste Mal gestartet wird, gleich zeigen, wie das Programm gebraucht wird
        If My.Settings.ProgrammStartAnzahl = 0 Then
            ' Errors raised while showing the prompt or running the video menu item are swallowed,
            ' so start-up continues.
            Try
                If MessageBox.Show("Wollen Sie sich ein Video über dieses Programm ansehen?", "Lernvideo", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then ToolStripMenuItemLernvideo.PerformClick()
            Catch
            End Try
        End If
        ' Incremented on every start, so the video prompt above appears only when the count is 0.
        My.Settings.ProgrammStartAnzahl += 1

        prg.GetUpdate()

        ' Val reads the leading number of each string. "2.5" beats "2.4", but "2.10" gives 2.1 and
        ' loses to "2.9".
        If Val(My.Settings.UpdateVorhanden) > Val(My.Settings.Programmversion) Then
            ' UpdateZähler is never reset here, so the update dialog appears on at most three
            ' starts in total.
            If My.Settings.UpdateZähler < 3 Then
                Dim frmupdate As New FormUpdate
                frmupdate.ShowDialog()
                My.Settings.UpdateZähler += 1
            End If
        End If

        ' The update button shows whenever a newer version is known, even after the dialog limit
        ' is reached.
        If Val(My.Settings.UpdateVorhanden) > Val(My.Settings.Programmversion) Then ButtonUpdate.Visible = True

        ' GetUpdate is called a second time and NichtGezahlt is read again afterwards. The program
        ' ends only if the flag is still True after that call.
        If prg.vollversion = True And My.Settings.NichtGezahlt = True Then
            prg.GetUpdate()
            ' wenn nicht gezahlt, nach Updateinformationen suchen, ggf freischalten
            If My.Settings.NichtGezahlt = True Then
                MessageBox.Show("Sie haben bisher noch nicht Ihre Rechnung bezahlt. Geben Sie uns nach der Überweisung Bescheid, dass wir das Programm entsperren können.")
                End
            End If
        End If


    End Sub


#Region "Visitenkartenform"


    ''' <summary>
    ''' Hit test for the pattern strip. It uses the same geometry as PanelMusterBild_Paint, measured
    ''' from PanelUnten's centre. With a width of 800, the first left thumbnail covers x 301–349
    ''' (current index − 1) and the first right one covers x 456–504 (current index + 1). Clicks in
    ''' the gaps leave m at −1.
    ''' </summary>
    Private Sub PanelMusterBild_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim m As Integer = -1

        ' Matches the 50-pixel-high thumbnails drawn at y = 18.
        If e.Y > 17 And e.Y < 68 Then
            For x As Integer = 1 To anzahlmusterbuttons
                If e.X > PanelUnten.Width \ 2 - 100 - (x - 1) * 70 And e.X < PanelUnten.Width \ 2 - 100 + 50 - (x - 1) * 70 Then
                    m = My.Settings.MusterBild - x
                End If
            Next
            For x As Integer = 1 To anzahlmusterbuttons
                If e.X > PanelUnten.Width \ 2 + 55 + (x - 1) * 70 And e.X < PanelUnten.Width \ 2 + 55 + 50 + (x - 1) * 70 Then
                    m = My.Settings.MusterBild + x
                End If
            Next

            ' Rejects the gap value −1 and any slot beyond either end of prg.Muster, where no
            ' thumbnail is drawn.
            If m >= 0 And m <= prg.Muster.GetUpperBound(0) Then
                ' Picking a different pattern resets colour shift, transparency and brightness to
                ' 1. Brightness is 10 on its trackbar because of the factor of ten.
                If My.Settings.MusterBild <> m Then
                    My.Settings.MusterFarbverschiebung = 1
                    TrackBarFarbverschiebung.Value = 1
                    My.Settings.MusterTransparenz = 1
                    TrackBarTransparenz.Value = 1
                    My.Settings.MusterHelligkeit = 1
                    TrackBarHelligkeit.Value = 10

                    My.Settings.MusterBild = m
                    My.Settings.Musterart = 0
                    PanelMusterBild.Invalidate()
                    prg.createVisitenkarte()

                End If
            End If
        End If
    End Sub


    Private Sub PanelMusterBild_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim rec As New Rectangle()
            rec.Width = PanelMusterBild.Width - 150
            rec.Height = PanelMusterBild.Height
            Dim lb As New LinearGradientBrush(rec, Color.FromArgb(150, 150, 150), Color.FromArgb(200, 200, 200), LinearGradientMode.Vertical)
            lb.SetBlendTriangularShape(0.2)
            lb.Dispose()

            e.Graphics.PageUnit = GraphicsUnit.Pixel

            ' Number of thumbnails on each side, by integer division. A panel width of 800 gives
            ' rec.Width 650, then 650 \ 2 − 110 = 215, and 215 \ 70 = 3. The field is shared with
            ' the MouseDown handlers and with the cut strip, so it holds the value from whichever
            ' strip painted last.
            anzahlmusterbuttons = (rec.Width \ 2 - 80 - 30) \ 70

            ' Neighbours are drawn at 50×50 in 70-pixel steps. A slot is skipped when its index
            ' falls outside the array.
            For x As Integer = 1 To anzahlmusterbuttons
                If My.Settings.MusterBild - x >= 0 Then
                    e.Graphics.DrawImage(prg.Muster(My.Settings.MusterBild - x), PanelUnten.Width \ 2 - 100 - (x - 1) * 70, 18, 50, 50)
                End If
                If My.Settings.MusterBild + x <= prg.Muster.GetUpperBound(0) Then
                    e.Graphics.DrawImage(prg.Muster(My.Settings.MusterBild + x), PanelUnten.Width \ 2 + 55 + (x - 1) * 70, 18, 50, 50)
                End If
            Next
            ' The current pattern is drawn larger (70×70) in the centre and framed by two nested
            ' rectangles.
            e.Graphics.DrawImage(prg.Muster(My.Settings.MusterBild), PanelUnten.Width \ 2 - 43, 8, 70, 70)
            e.Graphics.DrawRectangle(Pens.Orange, PanelUnten.Width \ 2 - 46, 5, 75, 75)
            e.Graphics.DrawRectangle(Pens.Yellow, PanelUnten.Width \ 2 - 47, 4, 77, 77)
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Same hit test as the pattern strip, applied to MusterSchnitt and prg.Schnitt. A change here
    ''' resets none of the trackbars.
    ''' </summary>
    Private Sub PanelMusterSchnitt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim m As Integer = -1

        If e.Y > 17 And e.Y < 68 Then
            For x As Integer = 1 To anzahlmusterbuttons
                If e.X > PanelUnten.Width \ 2 - 100 - (x - 1) * 70 And e.X < PanelUnten.Width \ 2 - 100 + 50 - (x - 1) * 70 Then
                    m = My.Settings.MusterSchnitt - x
                End If
            Next
            For x As Integer = 1 To anzahlmusterbuttons
                If e.X > PanelUnten.Width \ 2 + 55 + (x - 1) * 70 And e.X < PanelUnten.Width \ 2 + 55 + 50 + (x - 1) * 70 Then
                    m = My.Settings.MusterSchnitt + x
                End If
            Next

            ' Also runs when m equals the current index. In that case it only redraws and
            ' rebuilds.
            If m >= 0 And m <= prg.Schnitt.GetUpperBound(0) Then
                My.Settings.MusterSchnitt = m
                PanelMusterSchnitt.Invalidate()
                prg.createVisitenkarte()
            End If
        End If
    End Sub

    Private Sub PanelMusterSchnitt_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim rec As New Rectangle()
            rec.Width = PanelMusterSchnitt.Width - 150
            rec.Height = PanelMusterSchnitt.Height
            Dim lb As New LinearGradientBrush(rec, Color.FromArgb(100, 100, 100), Color.FromArgb(200, 200, 200), LinearGradientMode.Vertical)
            lb.SetBlendTriangularShape(0.2)
            lb.Dispose()

            e.Graphics.PageUnit = GraphicsUnit.Pixel

            anzahlmusterbuttons = (rec.Width \ 2 - 80 - 30) \ 70

            For x As Integer = 1 To anzahlmusterbuttons
                If My.Settings.MusterSchnitt - x >= 0 Then
                    e.Graphics.DrawImage(prg.Schnitt(My.Settings.MusterSchnitt - x), PanelUnten.Width \ 2 - 100 - (x - 1) * 70, 18, 50, 50)
                End If
                If My.Settings.MusterSchnitt + x <= prg.Schnitt.GetUpperBound(0) Then
                    e.Graphics.DrawImage(prg.Schnitt(My.Settings.MusterSchnitt + x), PanelUnten.Width \ 2 + 55 + (x - 1) * 70, 18, 50, 50)
                End If
            Next
            ' The centre cut image is 70×50 at y = 18, while the frames stay 75×75 from y = 5 as
            ' in the pattern strip.
            e.Graphics.DrawImage(prg.Schnitt(My.Settings.MusterSchnitt), PanelUnten.Width \ 2 - 35, 18, 70, 50)
            e.Graphics.DrawRectangle(Pens.Orange, PanelUnten.Width \ 2 - 38, 5, 75, 75)
            e.Graphics.DrawRectangle(Pens.Yellow, PanelUnten.Width \ 2 - 39, 4, 77, 77)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub DruckenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FormDrucken.ShowDialog()
    End Sub

    Private Sub ButtonDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FormDrucken.ShowDialog()
    End Sub

    Private Sub FontDialog1_Apply(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' The dialog opens with the stored font, and the setting changes only on OK. The colour and
    ''' small-font handlers follow the same pattern.
    ''' </summary>
    Private Sub ButtonSchriftart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        FontDialog1.Font = My.Settings.Font
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            My.Settings.Font = FontDialog1.Font
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub ButtonSchriftfarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ColorDialog1.Color = My.Settings.FontFarbe
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            My.Settings.FontFarbe = ColorDialog1.Color
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Ansicht picks where the card image goes: 0 centred on both axes, 1 at the top (y = 2), 2 at
    ''' the bottom. In a 400×300 box with a 200×120 image, case 0 draws at (98, 88) and case 2 at y
    ''' = 178. The frame is drawn at the centred position in every case, with its height taken from
    ''' BmpBack.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        If Not IsNothing(prg.BmpText) Then
            Select Case prg.Ansicht
                Case 0
                    e.Graphics.DrawImage(prg.BmpText, PictureBox1.Width \ 2 - prg.BmpText.Width \ 2 - 2, PictureBox1.Height \ 2 - prg.BmpText.Height \ 2 - 2)
                    e.Graphics.DrawRectangle(Pens.Black, PictureBox1.Width \ 2 - prg.BmpText.Width \ 2 - 2, PictureBox1.Height \ 2 - prg.BmpText.Height \ 2 - 2, prg.BmpText.Width, prg.BmpBack.Height)
                Case 1
                    e.Graphics.DrawImage(prg.BmpText, PictureBox1.Width \ 2 - prg.BmpText.Width \ 2 - 2, 2)
                    e.Graphics.DrawRectangle(Pens.Black, PictureBox1.Width \ 2 - prg.BmpText.Width \ 2 - 2, PictureBox1.Height \ 2 - prg.BmpText.Height \ 2 - 2, prg.BmpText.Width, prg.BmpBack.Height)
                Case 2
                    e.Graphics.DrawImage(prg.BmpText, PictureBox1.Width \ 2 - prg.BmpText.Width \ 2 - 2, PictureBox1.Height - prg.BmpText.Height - 2)
                    e.Graphics.DrawRectangle(Pens.Black, PictureBox1.Width \ 2 - prg.BmpText.Width \ 2 - 2, PictureBox1.Height \ 2 - prg.BmpText.Height \ 2 - 2, prg.BmpText.Width, prg.BmpBack.Height)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Restarts the timer only while the box has focus, so text set by code does not trigger it.
    ''' Stop followed by Start restarts the interval, so each keystroke postpones the Tick. The
    ''' other text-box handlers below work the same way.
    ''' </summary>
    Private Sub TextBoxFirma_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TextBoxFirma.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    ''' <summary>
    ''' The background dialog is modal. Bitmaps and card are rebuilt after it closes, whatever the
    ''' user chose.
    ''' </summary>
    Private Sub ButtonHintergrund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FormHintergrund.ShowDialog()
        prg.createBitmaps()
        prg.createVisitenkarte()
    End Sub

    Private Sub TextBoxName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TextBoxName.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxZusatz_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TextBoxZusatz.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxStraße_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TextBoxStraße.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxOrt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TextBoxOrt.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxTelefon_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TextBoxTelefon.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxMobil_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TextBoxMobil.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxFax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TextBoxFax.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxMail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TextBoxMail.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxHomepage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TextBoxHomepage.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub ButtonSchriftartKlein_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FontDialog1.Font = My.Settings.FontKlein
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            My.Settings.FontKlein = FontDialog1.Font
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub ButtonSchriftfarbeKlein_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The small text's colour is stored in Textfarbe2, not in FontFarbe.
        ColorDialog1.Color = My.Settings.Textfarbe2
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            My.Settings.Textfarbe2 = ColorDialog1.Color
            prg.createVisitenkarte()
        End If
    End Sub

#End Region

    ' neue Visitenkartengröße
    Private Sub ButtonGröße_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FormGröße.ShowDialog()
    End Sub
    Private Sub ButtonVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The vorschau flag is set before the preview dialog opens, so code running during the
        ' preview can tell it apart from a real print.
        prg.vorschau = True
        FormDrucken.PrintPreviewDialog1.ShowDialog()
    End Sub


    Private Sub ButtonA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Buttons A1–A3 set the upper text alignment to 1–3, and A4–A6 set TextausrichtungUnten to
        ' the same values.
        My.Settings.Textausrichtung = 1
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonA2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Settings.Textausrichtung = 2
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonA3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Settings.Textausrichtung = 3
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonA4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Settings.TextausrichtungUnten = 1
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonA5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Settings.TextausrichtungUnten = 2
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonA6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Settings.TextausrichtungUnten = 3
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonMusterVor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Steps forward only below the upper bound. The next line clamps an index that is already
        ' too large, such as a stale stored value, to the last pattern. Unlike a strip click, this
        ' does not reset the trackbars.
        If My.Settings.MusterBild < prg.Muster.GetUpperBound(0) Then My.Settings.MusterBild += 1
        If My.Settings.MusterBild > prg.Muster.GetUpperBound(0) Then My.Settings.MusterBild = prg.Muster.GetUpperBound(0)
        My.Settings.Musterart = 0
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonMusterZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Mirror of the forward button, with a clamp at 0 for a negative stored index.
        If My.Settings.MusterBild > 0 Then My.Settings.MusterBild -= 1
        If My.Settings.MusterBild < 0 Then My.Settings.MusterBild = 0
        My.Settings.Musterart = 0
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonMusterVor_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Press and hold: MouseDown starts TimerMuster, and MouseUp or MouseLeave stop it. Click
        ' still fires on release, so a hold steps once more after the last tick.
        TimerMuster.Start()
    End Sub

    Private Sub TimerMuster_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The direction comes from whichever button has focus; clicking a button gives it focus.
        ' The tick does not set Musterart, unlike the Click handlers.
        If ButtonMusterVor.Focused Then
            If My.Settings.MusterBild < prg.Muster.GetUpperBound(0) Then My.Settings.MusterBild += 1
            PanelMusterBild.Invalidate()
            prg.createVisitenkarte()
        ElseIf ButtonMusterZurück.Focused Then
            If My.Settings.MusterBild > 0 Then My.Settings.MusterBild -= 1
            PanelMusterBild.Invalidate()
            prg.createVisitenkarte()
        ElseIf ButtonSchnittVor.Focused Then
            If My.Settings.MusterSchnitt < prg.Schnitt.GetUpperBound(0) Then My.Settings.MusterSchnitt += 1
            PanelMusterSchnitt.Invalidate()
            prg.createVisitenkarte()
        ElseIf ButtonSchnittZurück.Focused Then
            If My.Settings.MusterSchnitt > 0 Then My.Settings.MusterSchnitt -= 1
            PanelMusterSchnitt.Invalidate()
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub ButtonMusterVor_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        TimerMuster.Stop()
    End Sub

    Private Sub ButtonMusterVor_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        TimerMuster.Stop()
    End Sub

    Private Sub ButtonMusterZurück_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        TimerMuster.Start()
    End Sub

    Private Sub ButtonMusterZurück_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        TimerMuster.Stop()
    End Sub

    Private Sub ButtonMusterZurück_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        TimerMuster.Stop()
    End Sub

    Private Sub PanelUnten_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        ' The bottom panel is painted by prg.paintGlastitel with an empty title.
        prg.paintGlastitel(e.Graphics, PanelUnten.Size, "")
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The control's value is not read here. The handler only redraws the strip and rebuilds
        ' the card.
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()
    End Sub

    Private Sub TrackBarHelligkeit_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' VB's / gives a fraction, so a trackbar value of 15 stores 1.5, the inverse of the factor
        ' applied in Load.
        My.Settings.MusterHelligkeit = TrackBarHelligkeit.Value / 10
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonSchnittZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Steps the cut index back, with 0 as the floor. A negative stored value is clamped to 0.
        If My.Settings.MusterSchnitt > 0 Then My.Settings.MusterSchnitt -= 1
        If My.Settings.MusterSchnitt < 0 Then My.Settings.MusterSchnitt = 0
        PanelMusterSchnitt.Invalidate()
        prg.createVisitenkarte()
    End Sub

End Class
