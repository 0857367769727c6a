' Main window: it loads the address table from an XML file on start, checks the licence to choose
' between full and shareware mode, and lets the user pick a pattern and a cut shape from two
' strips of thumbnails. FormMain_Load runs init, reads the addresses, copies saved settings into
' the controls, computes pixels per millimetre, and has prg build the bitmaps and the card before
' the start-count, update and payment checks. Both strips share anzahlmusterbuttons: each Paint
' handler recomputes it from the panel width, and both MouseDown handlers use the last computed
' value, so hit-testing depends on an earlier paint. adressenLesenFehlgeschlagen carries a failed
' read from FormMain_Load to FormClosing.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents FreischaltenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdressenBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DataSetAdressen As SelviNo.DataSetAdressen
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents AdressenBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents FirmaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NachnameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VornameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Position As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Postfach As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Straße As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Land As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Postleitzahl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Anrede As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kategorie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ComboBoxVorlage As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonVorlageSpeichern As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents DesignToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesignLadenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesignSpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemLernvideo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    ''' <summary>
    ''' Set to True in FormMain_Load when ReadXml throws; FormClosing tests it before calling
    ''' WriteXml.
    ''' </summary>
    Private adressenLesenFehlgeschlagen As Boolean = False
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DruckenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LabelHelligkeit As System.Windows.Forms.Label
    Friend WithEvents LabelTransparenz As System.Windows.Forms.Label

    Private components As System.ComponentModel.IContainer
    ' Zahl der kleinen Musterknöpfe je Seite, aus der Breite der Musterleisten berechnet.
    Private anzahlmusterbuttons As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The designer container is disposed only on an explicit Dispose (disposing True); the base
    ''' class then releases the form and its controls.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "init und abschluss und Programmdurchlaufzähler"
    ''' <summary>
    ''' Both settings stores are saved before any dialog is shown. An exception at any step skips
    ''' every later step, including the address write, and is only shown in a message box; the form
    ''' still closes because e.Cancel is never set.
    ''' </summary>
    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            My.Settings.Save()
            setting.save()

            ' Shown on every close for as long as DialogMeinung stays False.
            If My.Settings.DialogMeinung = False Then
                Dim dia As New FrmMeinung
                dia.ShowDialog()
            End If

            ' In shareware mode this dialog appears on every close.
            If prg.vollversion = False Then
                Dim dia As New FormWerbung
                dia.ShowDialog()
            End If


            ' This overwrites the address file with the full current data set, unless reading it failed at startup
            ' and no address file was loaded or saved since.
            If Not adressenLesenFehlgeschlagen Then DataSetAdressen.WriteXml(My.Settings.DateiAdressen)


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: the scale values prg.mmX and prg.mmY, the trackbars and the letter text
    ''' are all set before prg.createBitmaps and prg.createVisitenkarte run, and the licence result
    ''' decides the later start-count check.
    ''' </summary>
    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        init()

        Try
            ' A missing file or a failed read starts with whatever was loaded, possibly nothing.
            ' On closing, that state is written back to the same file only if reading did not fail.
            If System.IO.File.Exists(My.Settings.DateiAdressen) Then DataSetAdressen.ReadXml(My.Settings.DateiAdressen)
        Catch ex As Exception
            adressenLesenFehlgeschlagen = True
            MessageBox.Show(ex.Message)
        End Try

        TabControl1.SelectTab(My.Settings.TabSelect)
        ' The toolbar combo box always starts on its first entry.
        ToolStripComboBox1.SelectedIndex = 0

        'Sollte bei der Einrichtung des Programms aufgetreten sein (!?)
        If My.Settings.MusterBild > prg.Muster.GetUpperBound(0) Then My.Settings.MusterBild = 0

        ' The title is the product name, two spaces, "V " and the stored version string, e.g.
        ' "Name  V 2.1".
        Text = My.Application.Info.ProductName & "  V " & My.Settings.Programmversion

        ' Full mode needs a non-empty invoice number that prg.Lizenz accepts together with key and
        ' code. If the check fails, the order and unlock menus stay visible.
        prg.vollversion = False
        'Lizenz überprüfen
        If setting.Rechnungsnummer <> "" Then
            If prg.Lizenz(setting.Rechnungsnummer, setting.Key, setting.Code) Then
                prg.vollversion = True
                'Menüs bei Vollversion unsichtbar
                ButtonBestellen.Visible = False
                BestellenToolStripMenuItem.Visible = False
                FreischaltenToolStripMenuItem.Visible = False
            End If
        End If

        If prg.vollversion = False Then Text = Text & " (Sharewareversion: es erscheint ein Hinweis auf dem Ausdruck)"

        TabControl1.SelectTab(My.Settings.TabSelect)


        Dim hiergr As Graphics = Me.CreateGraphics
        ' Dividing dots per inch by 25.4 gives pixels per millimetre: at 96 dpi, 96 / 25.4 ≈ 3.78.
        prg.mmX = hiergr.DpiX / 25.4F
        prg.mmY = hiergr.DpiY / 25.4F
        hiergr.Dispose()

        ' Brightness is stored at one tenth of the trackbar scale. A setting of 1 shows as 10,
        ' matching the reset in PanelMusterBild_MouseDown.
        TrackBarHelligkeit.Value = My.Settings.MusterHelligkeit * 10
        TrackBarTransparenz.Value = My.Settings.MusterTransparenz
        TrackBarFarbverschiebung.Value = My.Settings.MusterFarbverschiebung

        TextBoxBrief.Text = My.Settings.Brieftext

        prg.createBitmaps()
        prg.createVisitenkarte()


        If prg.vollversion Then
            ' Only full-mode starts are counted. Once the count exceeds 15, the invoice number,
            ' read with CDbl, must lie between 1029000 and 1040000. Otherwise the message and the
            ' order dialog are shown and End stops the program at once, without FormClosing, so
            ' the addresses are not written back.
            My.Settings.Programmstart += 1

            If My.Settings.Programmstart > 15 Then
                If CDbl(setting.Rechnungsnummer) < 1029000 Or CDbl(setting.Rechnungsnummer) > 1040000 Then
                    MsgBox("Sie haben vermutlich einen illegalen Freischaltecode benutzt. Ihre Daten mit Ihrer IP-Adresse wurden zu SYDENOR-Software gesendet. Wir geben Ihnen 8 Tage Zeit um eine legale Bestellung bei uns aufzugeben, ansonsten leiten wir nach einer Überprüfung der Daten die Informationen der Polizei und unserem Anwalt weiter. Sollten Sie sich für eine legale Bestellung entscheiden, geben Sie bei der Bestellung unter Bemerkung den Code Leg586418468 mit an. Weitere Fragen an info@sf-software.example.")
                    FormBestellen.ShowDialog()
                    End 'Programm beenden
                End If
            End If
        End If

        ' The video is offered only while the start counter is still 0, i.e. once. Any error from
        ' the video menu click is ignored, and the counter then rises on every start.
        If My.Settings.ProgrammStartAnzahl = 0 Then
            Try
                If MessageBox.Show("Wollen Sie sich ein Video über dieses Programm ansehen?", "Lernvideo", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    ToolStripMenuItemLernvideo.PerformClick()
                End If
            Catch ex As Exception
            End Try
        End If
        My.Settings.ProgrammStartAnzahl += 1


        prg.GetUpdate()

        ' Val compares the versions as numbers: Val("2.1") = 2.1 beats Val("2.05") = 2.05. The
        ' update dialog is shown only while UpdateZähler is below 3, so at most three times in
        ' total. The update button, by contrast, appears on every start while a newer version is
        ' recorded.
        If Val(My.Settings.UpdateVorhanden) > Val(My.Settings.Programmversion) Then
            If My.Settings.UpdateZähler < 3 Then
                Dim dia = New FormUpdate
                dia.ShowDialog()
                My.Settings.UpdateZähler += 1
            End If
        End If

        If Val(My.Settings.UpdateVorhanden) > Val(My.Settings.Programmversion) Then
            ButtonUpdate.Visible = True
        End If

        ' In full mode an unpaid flag is checked again after a second prg.GetUpdate. If it is
        ' still set, the program ends immediately after the message.
        If prg.vollversion And My.Settings.NichtGezahlt Then
            prg.GetUpdate()
            If My.Settings.NichtGezahlt Then
                MessageBox.Show("Sie haben bisher noch nicht Ihre Rechnung bezahlt. Geben Sie uns nach der Überweisung Bescheid, dass wir das Programm entsperren können.")
                End
            End If
        End If

    End Sub


#End Region

#Region "Kästchen und Buttons zum ändern des Musters"
    ''' <summary>
    ''' The hit-test mirrors the geometry in PanelMusterBild_Paint, using the centre of PanelUnten.
    ''' With a width of 800 (centre 400), x between 300 and 350 selects MusterBild-1, 230 to 280
    ''' selects MusterBild-2, and 455 to 505 selects MusterBild+1. Clicks in the gaps, on the large
    ''' centre image or outside y 17 to 68 leave tmp at -1.
    ''' </summary>
    Private Sub PanelMusterBild_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelMusterBild.MouseDown
        Dim tmp As Integer = -1
        If e.Y > 17 And e.Y < 68 Then
            For m = 1 To anzahlmusterbuttons
                If e.X > PanelUnten.Width \ 2 - 100 - (m - 1) * 70 And e.X < PanelUnten.Width \ 2 - 100 + 50 - (m - 1) * 70 Then
                    tmp = My.Settings.MusterBild - m
                End If
            Next
            For m = 1 To anzahlmusterbuttons
                If e.X > PanelUnten.Width \ 2 + 55 + (m - 1) * 70 And e.X < PanelUnten.Width \ 2 + 55 + 50 + (m - 1) * 70 Then
                    tmp = My.Settings.MusterBild + m
                End If
            Next
        End If

        ' A new index is accepted only if it lies within prg.Muster and differs from the current
        ' one. Choosing a pattern resets colour shift, transparency and brightness to 1
        ' (brightness trackbar to 10) and Musterart to 0, then repaints the strip and rebuilds the
        ' card.
        If tmp >= 0 And tmp <= prg.Muster.GetUpperBound(0) And My.Settings.MusterBild <> tmp Then
            My.Settings.MusterFarbverschiebung = 1
            TrackBarFarbverschiebung.Value = 1
            My.Settings.MusterTransparenz = 1
            TrackBarTransparenz.Value = 1
            My.Settings.MusterHelligkeit = 1
            TrackBarHelligkeit.Value = 10
            My.Settings.MusterBild = tmp
            My.Settings.Musterart = 0
            PanelMusterBild.Invalidate()
            prg.createVisitenkarte()
        End If
    End Sub


    Private Sub PanelMusterBild_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelMusterBild.Paint
        ' Any drawing exception is swallowed, so the strip may stay partly drawn.
        Try
            Dim Rec_gr As New Rectangle
            Rec_gr.Width = PanelMusterBild.Width - 150
            Rec_gr.Height = PanelMusterBild.Height

            Dim pinsel_gr As New System.Drawing.Drawing2D.LinearGradientBrush(Rec_gr, Color.FromArgb(150, 150, 150), Color.FromArgb(200, 200, 200), Drawing2D.LinearGradientMode.Vertical)
            pinsel_gr.SetBlendTriangularShape(0.2F)
            pinsel_gr.Dispose()

            e.Graphics.PageUnit = GraphicsUnit.Pixel

            ' Thumbnails per side: with a panel 850 wide, Rec_gr.Width is 700, and (350 - 110) \
            ' 70 = 3. Panels narrower than 370 give 0 or less, and no thumbnails are drawn or
            ' clickable.
            anzahlmusterbuttons = (Rec_gr.Width \ 2 - 80 - 30) \ 70

            'Muster als kleiner Button in der Übersicht
            For m = 1 To anzahlmusterbuttons
                ' Neighbours are drawn 50×50 at y 18, matching the y range tested in MouseDown.
                ' Indices past either end of prg.Muster are skipped.
                If My.Settings.MusterBild - m >= 0 Then e.Graphics.DrawImage(prg.Muster(My.Settings.MusterBild - m), PanelUnten.Width \ 2 - 100 - (m - 1) * 70, 18, 50, 50)
                If My.Settings.MusterBild + m <= prg.Muster.GetUpperBound(0) Then e.Graphics.DrawImage(prg.Muster(My.Settings.MusterBild + m), PanelUnten.Width \ 2 + 55 + (m - 1) * 70, 18, 50, 50)
            Next
            ' The current pattern is drawn larger (70×70) in the middle, framed by an orange and a
            ' yellow rectangle.
            e.Graphics.DrawImage(prg.Muster(My.Settings.MusterBild), PanelUnten.Width \ 2 - 43, 8, 70, 70)
            e.Graphics.DrawRectangle(Pens.Orange, PanelUnten.Width \ 2 - 46, 5, 75, 75)
            e.Graphics.DrawRectangle(Pens.Yellow, PanelUnten.Width \ 2 - 47, 4, 77, 77)

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Same hit-test geometry as the pattern strip, applied to prg.Schnitt and MusterSchnitt.
    ''' </summary>
    Private Sub PanelMusterSchnitt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelMusterSchnitt.MouseDown
        Dim tmp As Integer = -1
        If e.Y > 17 And e.Y < 68 Then
            For m = 1 To anzahlmusterbuttons
                If e.X > PanelUnten.Width \ 2 - 100 - (m - 1) * 70 And e.X < PanelUnten.Width \ 2 - 100 + 50 - (m - 1) * 70 Then
                    tmp = My.Settings.MusterSchnitt - m
                End If
            Next
            For m = 1 To anzahlmusterbuttons
                If e.X > PanelUnten.Width \ 2 + 55 + (m - 1) * 70 And e.X < PanelUnten.Width \ 2 + 55 + 50 + (m - 1) * 70 Then
                    tmp = My.Settings.MusterSchnitt + m
                End If
            Next
        End If

        ' Unlike a pattern change, a cut change keeps brightness, transparency and colour shift.
        ' Clicking the current index is not excluded, so it still repaints and rebuilds the card.
        If tmp >= 0 And tmp <= prg.Schnitt.GetUpperBound(0) Then
            My.Settings.MusterSchnitt = tmp
            PanelMusterSchnitt.Invalidate()
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub PanelMusterSchnitt_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelMusterSchnitt.Paint
        Try
            Dim Rec_gr As New Rectangle
            Rec_gr.Width = PanelMusterSchnitt.Width - 150
            Rec_gr.Height = PanelMusterSchnitt.Height

            Dim pinsel_gr As New System.Drawing.Drawing2D.LinearGradientBrush(Rec_gr, Color.FromArgb(100, 100, 100), Color.FromArgb(200, 200, 200), Drawing2D.LinearGradientMode.Vertical)
            pinsel_gr.SetBlendTriangularShape(0.2F)
            pinsel_gr.Dispose()

            e.Graphics.PageUnit = GraphicsUnit.Pixel

            ' This writes the same shared field as PanelMusterBild_Paint, so the count comes from
            ' whichever strip painted last.
            anzahlmusterbuttons = (Rec_gr.Width \ 2 - 80 - 30) \ 70


            'Schnitt als kleiner Button in der Übersicht
            For m = 1 To anzahlmusterbuttons
                If My.Settings.MusterSchnitt - m >= 0 Then e.Graphics.DrawImage(prg.Schnitt(My.Settings.MusterSchnitt - m), PanelUnten.Width \ 2 - 100 - (m - 1) * 70, 18, 50, 50)
                If My.Settings.MusterSchnitt + m <= prg.Schnitt.GetUpperBound(0) Then e.Graphics.DrawImage(prg.Schnitt(My.Settings.MusterSchnitt + m), PanelUnten.Width \ 2 + 55 + (m - 1) * 70, 18, 50, 50)
            Next


            ' The current cut is drawn 70×50 at y 18, while the current pattern is drawn 70×70 at
            ' y 8.
            e.Graphics.DrawImage(prg.Schnitt(My.Settings.MusterSchnitt), PanelUnten.Width \ 2 - 35, 18, 70, 50)
            e.Graphics.DrawRectangle(Pens.Orange, PanelUnten.Width \ 2 - 38, 5, 75, 75)
            e.Graphics.DrawRectangle(Pens.Yellow, PanelUnten.Width \ 2 - 39, 4, 77, 77)

        Catch ex As Exception

        End Try
    End Sub

#End Region


    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the print dialog modally; ButtonDrucken_Click does the same.
    ''' </summary>
    Private Sub DruckenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckenToolStripMenuItem.Click
        FormDrucken.ShowDialog()
    End Sub

    Private Sub ButtonDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FormDrucken.ShowDialog()
    End Sub

    Private Sub FontDialog1_Apply(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


End Class
