' Event handlers of the main form that turn user choices into values in My.Settings and then ask
' prg to rebuild the card image with createVisitenkarte. When the background or picture dialogs
' close, prg.createBitmaps runs first. PictureBox1 paints prg.BmpText at a position chosen by
' prg.Ansicht. The address text boxes share TimerRefresh, so edits are batched until typing
' pauses. The four pattern and cut step buttons share TimerMuster: pressing one starts repeated
' steps, and releasing it or leaving it stops them. Every step keeps MusterBild and MusterSchnitt
' inside the bounds of prg.Muster and prg.Schnitt.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelUnten As System.Windows.Forms.Panel
    ''' <summary>
    ''' Redrawn whenever My.Settings.MusterSchnitt changes, by either the step buttons or the
    ''' picture dialog.
    ''' </summary>
    Friend WithEvents PanelMusterSchnitt As System.Windows.Forms.Panel
    Friend WithEvents TextBoxHomepage As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMail As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFax As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMobil As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTelefon As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxOrt As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxStraße As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxZusatz As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxName As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFirma As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Redrawn whenever a pattern setting changes: index, brightness or transparency.
    ''' </summary>
    Friend WithEvents PanelMusterBild As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ButtonMusterVor As System.Windows.Forms.Button
    Friend WithEvents ButtonMusterZurück As System.Windows.Forms.Button
    ''' <summary>
    ''' Shared by all four step buttons; its Tick works out which one is held from keyboard focus,
    ''' not from the event sender.
    ''' </summary>
    Friend WithEvents TimerMuster As System.Windows.Forms.Timer
    Friend WithEvents TrackBarHelligkeit As System.Windows.Forms.TrackBar
    Friend WithEvents ButtonSchnittVor As System.Windows.Forms.Button
    Friend WithEvents ButtonSchnittZurück As System.Windows.Forms.Button
    Friend WithEvents TrackBarTransparenz As System.Windows.Forms.TrackBar

    Private Sub ButtonSchriftart_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The dialog starts from the stored font, so cancelling leaves the setting untouched and
        ' skips the rebuild.
        FontDialog1.Font = My.Settings.Font
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            My.Settings.Font = FontDialog1.Font
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub ButtonSchriftfarbe_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The stored colour seeds the dialog; only OK writes it back and rebuilds the card.
        ColorDialog1.Color = My.Settings.FontFarbe
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            My.Settings.FontFarbe = ColorDialog1.Color
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        ' Nothing is drawn until prg has produced BmpText, so the box stays empty before the first
        ' rebuild.
        If Not IsNothing(prg.BmpText) Then
            Select Case prg.Ansicht
                Case 0
                    ' Centred with integer division and a 2-pixel pull toward the top left. With a
                    ' 400x300 box and a 200x100 bitmap, x = 200 - 100 - 2 = 98 and y = 150 - 50 -
                    ' 2 = 98. Ansicht values other than 0, 1 or 2 draw nothing.
                    e.Graphics.DrawImage(prg.BmpText, PictureBox1.Width \ 2 - prg.BmpText.Width \ 2 - 2, PictureBox1.Height \ 2 - prg.BmpText.Height \ 2 - 2)
                    ' The frame is drawn at the same position as the bitmap for every Ansicht value.
                    e.Graphics.DrawRectangle(Pens.Black, PictureBox1.Width \ 2 - prg.BmpText.Width \ 2 - 2, PictureBox1.Height \ 2 - prg.BmpText.Height \ 2 - 2, prg.BmpText.Width, prg.BmpBack.Height)
                Case 1
                    ' Ansicht 1 keeps the horizontal centring but pins the bitmap 2 pixels below
                    ' the top edge.
                    e.Graphics.DrawImage(prg.BmpText, PictureBox1.Width \ 2 - prg.BmpText.Width \ 2 - 2, 2)
                    e.Graphics.DrawRectangle(Pens.Black, PictureBox1.Width \ 2 - prg.BmpText.Width \ 2 - 2, 2, prg.BmpText.Width, prg.BmpBack.Height)
                Case 2
                    ' Ansicht 2 sits the bitmap on the bottom. With a 300-pixel box and a
                    ' 100-pixel bitmap, y = 300 - 100 - 2 = 198.
                    e.Graphics.DrawImage(prg.BmpText, PictureBox1.Width \ 2 - prg.BmpText.Width \ 2 - 2, PictureBox1.Height - prg.BmpText.Height - 2)
                    e.Graphics.DrawRectangle(Pens.Black, PictureBox1.Width \ 2 - prg.BmpText.Width \ 2 - 2, PictureBox1.Height - prg.BmpText.Height - 2, prg.BmpText.Width, prg.BmpBack.Height)
            End Select


        End If

    End Sub

    Private Sub TextBoxFirma_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFirma.TextChanged
        ' Only edits made while the box has focus count, so text assigned in code to an unfocused
        ' box does not start the timer. Stop then Start restarts the interval, so its Tick comes
        ' only after typing pauses for a full interval.
        If TextBoxFirma.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub ButtonHintergrund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Runs modally. After it closes, the bitmaps are rebuilt and then the card, whatever
        ' button closed the dialog.
        FormHintergrund.ShowDialog()
        prg.createBitmaps()
        prg.createVisitenkarte()
    End Sub

    Private Sub TextBoxName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxName.TextChanged
        ' Same debounce as the other text boxes: keystrokes in the focused box keep pushing the
        ' refresh back.
        If TextBoxName.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If

    End Sub

    Private Sub TextBoxZusatz_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxZusatz.TextChanged
        If TextBoxZusatz.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxStraße_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxStraße.TextChanged
        If TextBoxStraße.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxOrt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxOrt.TextChanged
        If TextBoxOrt.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxTelefon_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTelefon.TextChanged
        If TextBoxTelefon.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxMobil_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxMobil.TextChanged
        If TextBoxMobil.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxFax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFax.TextChanged
        If TextBoxFax.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxMail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxMail.TextChanged
        If TextBoxMail.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxHomepage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxHomepage.TextChanged
        If TextBoxHomepage.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub ButtonSchriftartKlein_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Same pattern as the main font button, but for the FontKlein setting.
        FontDialog1.Font = My.Settings.FontKlein
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            My.Settings.FontKlein = FontDialog1.Font
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub ButtonSchriftfarbeKlein_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Edits Textfarbe2, the second text colour, with the same cancel-safe pattern.
        ColorDialog1.Color = My.Settings.Textfarbe2
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            My.Settings.Textfarbe2 = ColorDialog1.Color
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub ButtonGröße_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' No rebuild follows this dialog here.
        FormGröße.ShowDialog()
    End Sub


    Private Sub ButtonVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The flag is set before the preview opens and is not reset in this handler.
        prg.vorschau = True
        FormDrucken.PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub ButtonA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Buttons A1 to A3 store 1, 2 or 3 in Textausrichtung; A4 to A6 store the same values in
        ' TextausrichtungUnten. Each one rebuilds the card at once.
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

    Private Sub ButtonMusterVor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMusterVor.Click
        ' Steps forward only while below the last index of prg.Muster.
        If My.Settings.MusterBild < prg.Muster.GetUpperBound(0) Then
            My.Settings.MusterBild += 1
        End If
        ' Pulls back a stored index that already lies past the array. For example, a saved 12 with
        ' an upper bound of 9 becomes 9.
        If My.Settings.MusterBild > prg.Muster.GetUpperBound(0) Then
            My.Settings.MusterBild = prg.Muster.GetUpperBound(0)
        End If
        ' Every click step resets Musterart to 0, so the picked pattern picture is what gets used.
        My.Settings.Musterart = 0
        ' The panel is repainted before the card is rebuilt, so the panel preview reflects the new
        ' index.
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonMusterZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMusterZurück.Click
        ' Mirror of the forward step: moves back only while above 0, then raises any negative
        ' stored value to 0.
        If My.Settings.MusterBild > 0 Then
            My.Settings.MusterBild -= 1
        End If
        If My.Settings.MusterBild < 0 Then
            My.Settings.MusterBild = 0
        End If
        My.Settings.Musterart = 0
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonMusterVor_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMusterVor.MouseDown
        ' Holding the button repeats steps through TimerMuster. The normal Click still adds its
        ' own single step on release.
        TimerMuster.Start()
    End Sub

    Private Sub TimerMuster_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMuster.Tick
        ' A pressed button takes focus, so checking Focused in this order finds the held button.
        ' If none of the four has focus, the tick does nothing.
        If ButtonMusterVor.Focused Then
            ' Tick steps are bounded like the click steps but do not clamp values already out of
            ' range and do not touch Musterart.
            If My.Settings.MusterBild < prg.Muster.GetUpperBound(0) Then
                My.Settings.MusterBild += 1
            End If
            PanelMusterBild.Invalidate()
            prg.createVisitenkarte()
        ElseIf ButtonMusterZurück.Focused Then
            If My.Settings.MusterBild > 0 Then
                My.Settings.MusterBild -= 1
            End If
            PanelMusterBild.Invalidate()
            prg.createVisitenkarte()
        ElseIf ButtonSchnittVor.Focused Then
            ' Cut steps use the bounds of prg.Schnitt and repaint PanelMusterSchnitt instead of
            ' the pattern panel.
            If My.Settings.MusterSchnitt < prg.Schnitt.GetUpperBound(0) Then
                My.Settings.MusterSchnitt += 1
            End If
            PanelMusterSchnitt.Invalidate()
            prg.createVisitenkarte()
        ElseIf ButtonSchnittZurück.Focused Then
            If My.Settings.MusterSchnitt > 0 Then
                My.Settings.MusterSchnitt -= 1
            End If
            PanelMusterSchnitt.Invalidate()
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub ButtonMusterVor_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMusterVor.MouseLeave
        ' Leaving the button and releasing it both stop the repeat, so dragging off a held button
        ' ends stepping.
        TimerMuster.Stop()
    End Sub

    Private Sub ButtonMusterVor_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMusterVor.MouseUp
        TimerMuster.Stop()
    End Sub

    Private Sub ButtonMusterZurück_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMusterZurück.MouseDown
        TimerMuster.Start()
    End Sub

    Private Sub ButtonMusterZurück_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMusterZurück.MouseLeave
        TimerMuster.Stop()
    End Sub

    Private Sub ButtonMusterZurück_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMusterZurück.MouseUp
        TimerMuster.Stop()
    End Sub

    Private Sub PanelUnten_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelUnten.Paint
        ' The bottom panel is painted by prg.paintGlastitel over its full size with an empty text.
        prg.paintGlastitel(e.Graphics, PanelUnten.Size, "")
    End Sub

    ''' <summary>
    ''' Reads no value; it only repaints the pattern panel and rebuilds the card.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()
    End Sub

    Private Sub TrackBarHelligkeit_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarHelligkeit.Scroll
        ' The track bar position is scaled down by ten using floating division. For example,
        ' position 7 stores 0.7.
        My.Settings.MusterHelligkeit = TrackBarHelligkeit.Value / 10
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonSchnittZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSchnittZurück.Click
        ' Same bounded back step as the pattern buttons, applied to MusterSchnitt.
        If My.Settings.MusterSchnitt > 0 Then
            My.Settings.MusterSchnitt -= 1
        End If
        If My.Settings.MusterSchnitt < 0 Then
            My.Settings.MusterSchnitt = 0
        End If
        PanelMusterSchnitt.Invalidate()
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonSchnittVor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSchnittVor.Click
        ' Forward step bounded by the last index of prg.Schnitt, with the same second clamp for a
        ' stored value above it.
        If My.Settings.MusterSchnitt < prg.Schnitt.GetUpperBound(0) Then
            My.Settings.MusterSchnitt += 1
        End If
        If My.Settings.MusterSchnitt > prg.Schnitt.GetUpperBound(0) Then
            My.Settings.MusterSchnitt = prg.Schnitt.GetUpperBound(0)
        End If
        PanelMusterSchnitt.Invalidate()
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonSchnittZurück_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSchnittZurück.MouseDown
        ' The cut buttons reuse TimerMuster, and the Tick handler tells them apart from the
        ' pattern buttons by focus.
        TimerMuster.Start()
    End Sub

    Private Sub ButtonSchnittVor_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSchnittVor.MouseDown
        TimerMuster.Start()
    End Sub

    Private Sub ButtonSchnittVor_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSchnittVor.MouseLeave
        TimerMuster.Stop()
    End Sub

    Private Sub ButtonSchnittVor_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSchnittVor.MouseUp
        TimerMuster.Stop()
    End Sub

    Private Sub ButtonSchnittZurück_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSchnittZurück.MouseLeave
        TimerMuster.Stop()
    End Sub

    Private Sub ButtonSchnittZurück_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSchnittZurück.MouseUp
        TimerMuster.Stop()
    End Sub

    Private Sub ButtonBild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' After the picture dialog closes, the bitmaps are rebuilt before the cut panel is
        ' repainted and the card is regenerated.
        FormBild.ShowDialog()
        prg.createBitmaps()
        PanelMusterSchnitt.Invalidate()
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonBestellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FormBestellen.ShowDialog()
    End Sub

    Private Sub TrackBarTransparenz_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarTransparenz.Scroll
        ' The raw track bar position is stored unscaled, unlike brightness.
        My.Settings.MusterTransparenz = TrackBarTransparenz.Value
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()
    End Sub

    Private Sub TrackBarFarbe_Scroll(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub HomepageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomepageToolStripMenuItem.Click
        Try
            ' Any exception from launching the address is caught and dropped, so a failed launch
            ' leaves the form running with no message.
            Process.Start("www.vendor.example")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub HilfeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem1.Click
        ' Help opens from whatever file or address is set in HelpProvider1.HelpNamespace.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub NachUpdatesSuchenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NachUpdatesSuchenToolStripMenuItem.Click
        ' When prg.GetUpdate returns True, the update dialog opens. Otherwise a web page is
        ' launched with the product name and stored program version as query values, and launch
        ' failures are ignored.
        If prg.GetUpdate Then
            Dim f As New FormUpdate
            f.ShowDialog()
        Else
            Try
                Process.Start("http://www.vendor.example/steuerung.aspx?seite=update&programm=" & My.Application.Info.ProductName _
            & "&version=" & My.Settings.Programmversion)
            Catch ex As Exception

            End Try
        End If
    End Sub


End Class
