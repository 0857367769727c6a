' Event handlers for the main form. Stepping the cut-pattern index, choosing a picture and moving
' the transparency slider each update a setting or the bitmaps, then queue a repaint and call
' prg.createVisitenkarte to rebuild the card. The pattern buttons start TimerMuster on mouse down
' and stop it on mouse up or when the pointer leaves. The menu items open a web page, the help
' file or the update dialog. Saving writes the address and layout settings, then three embedded
' images, as one headerless binary stream in a fixed order, so whatever reads a .Fixbrief file
' must read the same fields, types and order.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nächste Schnittart
    ''' </summary>
    Private Sub ButtonSchnittVor_Click(sender As Object, e As System.EventArgs)
        ' Steps one entry forward only while below the last index of prg.Schnitt. The second line
        ' also pulls back a value already past the end. With five entries (upper bound 4), 3
        ' becomes 4, 4 stays 4, and a stored 7 is clamped to 4.
        If My.Settings.MusterSchnitt < prg.Schnitt.GetUpperBound(0) Then My.Settings.MusterSchnitt += 1
        If My.Settings.MusterSchnitt > prg.Schnitt.GetUpperBound(0) Then My.Settings.MusterSchnitt = prg.Schnitt.GetUpperBound(0)
        ' Invalidate only queues a repaint of the preview panel. The card itself is rebuilt right
        ' away on the next line.
        PanelMusterSchnitt.Invalidate()
        prg.createVisitenkarte()
    End Sub

    ''' <summary>
    ''' Schnittart zurück
    ''' </summary>
    Private Sub ButtonSchnittZurück_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        ' Starting the timer on mouse down lets a held button keep acting through TimerMuster's
        ' ticks. Both mouse up and leaving the button stop it again.
        TimerMuster.Start()
    End Sub

    ''' <summary>
    ''' Schnittart weiter
    ''' </summary>
    Private Sub ButtonSchnittVor_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        TimerMuster.Start()
    End Sub

    ''' <summary>
    ''' Maus verlässt Button schnitt weiter
    ''' </summary>
    Private Sub ButtonSchnittVor_MouseLeave(sender As Object, e As System.EventArgs)
        ' Stopping on leave as well as on mouse up keeps the timer from running on if the button
        ' is released outside it.
        TimerMuster.Stop()
    End Sub

    ''' <summary>
    ''' Maus hoch Schnitt weiter
    ''' </summary>
    Private Sub ButtonSchnittVor_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        TimerMuster.Stop()
    End Sub

    ''' <summary>
    ''' Maus verlässt Button schnitt zurück
    ''' </summary>
    Private Sub ButtonSchnittZurück_MouseLeave(sender As Object, e As System.EventArgs)
        TimerMuster.Stop()
    End Sub

    ''' <summary>
    ''' Maus hoch Schnitt zurück
    ''' </summary>
    Private Sub ButtonSchnittZurück_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        TimerMuster.Stop()
    End Sub

    ''' <summary>
    ''' Bild einfügen
    ''' </summary>
    Private Sub ButtonBild_Click(sender As Object, e As System.EventArgs)
        ' The dialog is modal, so the bitmaps are rebuilt only after it closes. The repaint and
        ' card rebuild follow that rebuild.
        FormBild.ShowDialog()
        prg.createBitmaps()
        PanelMusterSchnitt.Invalidate()
        prg.createVisitenkarte()
    End Sub

    ''' <summary>
    ''' Schriftstücke bestellen
    ''' </summary>
    Private Sub ButtonBestellen_Click(sender As Object, e As System.EventArgs)
        FormBestellen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Transparenz einstellen
    ''' </summary>
    Private Sub TrackBarTransparenz_Scroll(sender As Object, e As System.EventArgs)
        ' The slider value is stored in the setting before the repaint and rebuild are triggered,
        ' so both can use the new value.
        My.Settings.MusterTransparenz = TrackBarTransparenz.Value
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()
    End Sub

    Private Sub TrackBarFarbe_Scroll(sender As Object, e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Homepagebutton
    ''' </summary>
    Private Sub HomepageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HomepageToolStripMenuItem.Click
        Try
            ' Any exception from starting the browser is caught and dropped, so a failed launch
            ' gives the user no message.
            Process.Start("www.vendor-homepage.example")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Hilfe
    ''' </summary>
    Private Sub HilfeToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        ' Opens the help file named by HelpProvider1's HelpNamespace, with this form as the
        ' parent.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    ''' <summary>
    ''' Updaten, wenn möglich
    ''' </summary>
    Private Sub NachUpdatesSuchenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NachUpdatesSuchenToolStripMenuItem.Click
        ' If GetUpdate returns True, the update dialog is shown modally. Otherwise a web page is
        ' opened, with the product name and the stored program version passed as query parameters.
        If prg.GetUpdate() Then
            Dim fu As New FormUpdate
            fu.ShowDialog()
        Else
            Try
                ' Any failure to open the page is ignored, as with the homepage item.
                Process.Start("http://www.vendor-homepage.example/steuerung.aspx?seite=update&programm=" & My.Application.Info.ProductName & "&version=" & My.Settings.Programmversion)
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Übersicht speichern
    ''' </summary>
    Private Sub SpeichernToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim swd As New SaveFileDialog
        ' The filter limits the dialog to files with the .Fixbrief extension.
        swd.Filter = "Briefdatei *.Fixbrief|*.Fixbrief"
        ' The last used folder is offered only if it still exists. Otherwise the dialog falls back
        ' to its own default folder.
        If IO.Directory.Exists(My.Settings.Verzeichnis) Then swd.InitialDirectory = My.Settings.Verzeichnis
        ' The suggested name is the date plus the company, or the personal name if no company is
        ' set. Month and day are not zero-padded, so the third month appears as 3, not 03.
        If Not My.Settings.AdrFirma = "" Then
            swd.FileName = Today.Year & "-" & Today.Month & "-" & Today.Day & " " & My.Settings.AdrFirma
        Else
            swd.FileName = Today.Year & "-" & Today.Month & "-" & Today.Day & " " & My.Settings.AdrName
        End If
        If swd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' The folder is remembered before the write is attempted, so it is kept even if
            ' writing fails.
            My.Settings.Verzeichnis = IO.Path.GetDirectoryName(swd.FileName)
            Try
                ' FileMode.Create empties an existing file first. An error later in the block can
                ' therefore leave a shortened file behind.
                Using myFs As IO.FileStream = New IO.FileStream(swd.FileName, IO.FileMode.Create, IO.FileAccess.Write)
                Dim bw As New IO.BinaryWriter(myFs)
                ' Each value goes through the BinaryWriter overload for its declared type, with no
                ' names, tags or field count. Changing a setting's type, or adding, removing or
                ' reordering a line, changes the file layout for every reader.
                bw.Write(My.Settings.AdrFirma)
                bw.Write(My.Settings.AdrName)
                bw.Write(My.Settings.AdrOrt)
                bw.Write(My.Settings.AdrPosition)
                bw.Write(My.Settings.AdrPostfach)
                bw.Write(My.Settings.AdrStraße)
                bw.Write(My.Settings.Bankleitzahl)
                bw.Write(My.Settings.Bankverbindung)
                bw.Write(My.Settings.Bildgröße)
                bw.Write(My.Settings.Bildpfad)
                bw.Write(My.Settings.Breite)
                ' A font is stored as its name, its size as a Single, and four style flags, not as
                ' a Font object.
                bw.Write(My.Settings.Brieffont.Name)
                bw.Write(My.Settings.Brieffont.Size)
                bw.Write(My.Settings.Brieffont.Bold)
                bw.Write(My.Settings.Brieffont.Italic)
                bw.Write(My.Settings.Brieffont.Underline)
                bw.Write(My.Settings.Brieffont.Strikeout)
                ' Colors are stored as their ARGB value in an Int32.
                bw.Write(My.Settings.BrieffontFarbe.ToArgb)
                bw.Write(My.Settings.Briefdatumstext)
                bw.Write(My.Settings.Brieftext)
                bw.Write(My.Settings.DruckAusgleichX)
                bw.Write(My.Settings.DruckAusgleichY)
                bw.Write(My.Settings.Fax)
                bw.Write(My.Settings.Firma)
                bw.Write(My.Settings.Font.Name)
                bw.Write(My.Settings.Font.Size)
                bw.Write(My.Settings.Font.Bold)
                bw.Write(My.Settings.Font.Italic)
                bw.Write(My.Settings.Font.Underline)
                bw.Write(My.Settings.Font.Strikeout)
                bw.Write(My.Settings.FontAdresse.Name)
                bw.Write(My.Settings.FontAdresse.Size)
                bw.Write(My.Settings.FontAdresse.Bold)
                bw.Write(My.Settings.FontAdresse.Italic)
                bw.Write(My.Settings.FontAdresse.Underline)
                bw.Write(My.Settings.FontAdresse.Strikeout)
                bw.Write(My.Settings.FontAdresseKlein.Name)
                bw.Write(My.Settings.FontAdresseKlein.Size)
                bw.Write(My.Settings.FontAdresseKlein.Bold)
                bw.Write(My.Settings.FontAdresseKlein.Italic)
                bw.Write(My.Settings.FontAdresseKlein.Underline)
                bw.Write(My.Settings.FontAdresseKlein.Strikeout)
                bw.Write(My.Settings.FontKlein.Name)
                bw.Write(My.Settings.FontKlein.Size)
                bw.Write(My.Settings.FontKlein.Bold)
                bw.Write(My.Settings.FontKlein.Italic)
                bw.Write(My.Settings.FontKlein.Underline)
                bw.Write(My.Settings.FontKlein.Strikeout)
                bw.Write(My.Settings.FontAdresseFarbe.ToArgb)
                bw.Write(My.Settings.FontAdresseKleinFarbe.ToArgb)
                bw.Write(My.Settings.Hintergrundfarbe.ToArgb)
                bw.Write(My.Settings.Höhe)
                bw.Write(My.Settings.Homepage)
                bw.Write(My.Settings.Iban)
                bw.Write(My.Settings.Kontonummer)
                bw.Write(My.Settings.LinieOben)
                bw.Write(My.Settings.LinieUnten)
                bw.Write(My.Settings.Mail)
                bw.Write(My.Settings.Mobil)
                bw.Write(My.Settings.MusterBild)
                bw.Write(My.Settings.MusterHelligkeit)
                bw.Write(My.Settings.Musterrand)
                bw.Write(My.Settings.MusterrandAktiv)
                bw.Write(My.Settings.MusterSchnitt)
                bw.Write(My.Settings.MusterTransparenz)
                bw.Write(My.Settings.Name)
                bw.Write(My.Settings.Ort)
                bw.Write(My.Settings.Schnittmarken)
                bw.Write(My.Settings.SeiteRandLinks)
                bw.Write(My.Settings.SeiteRandOben)
                bw.Write(My.Settings.SeiteRandRechts)
                bw.Write(My.Settings.SeiteRandUnten)
                bw.Write(My.Settings.Sonstiges1)
                bw.Write(My.Settings.Steuernummer)
                bw.Write(My.Settings.Straße)
                bw.Write(My.Settings.Swift)
                bw.Write(My.Settings.Telefon)
                bw.Write(My.Settings.Textausrichtung)
                bw.Write(My.Settings.TextausrichtungUnten)
                bw.Write(My.Settings.FontFarbe.ToArgb)
                bw.Write(My.Settings.Textfarbe2.ToArgb)
                bw.Write(My.Settings.UId)
                bw.Write(My.Settings.Zusatz)
                bw.Write(My.Settings.HintergrundFile)
                bw.Write(My.Settings.FontAbsender.Name)
                bw.Write(My.Settings.FontAbsenderKlein.Name)
                bw.Write(My.Settings.FontDatum.Name)
                bw.Write(My.Settings.FontKonto.Name)
                bw.Write(My.Settings.FontName.Name)
                bw.Write(My.Settings.MusterFile)
                bw.Write(My.Settings.Betreff)
                bw.Write(My.Settings.AdrAnrede)
                bw.Write(My.Settings.AdrVorname)
                bw.Write(My.Settings.AdrPLZ)
                bw.Write(My.Settings.AdrKategorie)
                bw.Write(My.Settings.AdrLand)
                bw.Write(My.Settings.Programmversion)
                Dim i As Integer
                ' Thirty-six empty string fields pad this section, so the fields after it stay at
                ' fixed positions.
                For i = 1 To 36
                    bw.Write("")
                Next

                bw.Write(My.Settings.MusterFarbverschiebung)
                ' Enum-like values and ARGB colors in this section are written as Single. A reader
                ' has to convert them back. Opaque colors lie between -16,777,216 and -1 and fit
                ' exactly in a Single. Partly transparent colors have larger magnitudes and can be
                ' rounded.
                bw.Write(CSng(My.Settings.Hintergrundart))
                bw.Write(CSng(My.Settings.HintergrundFarbüberlaufRichtung))
                bw.Write(CSng(My.Settings.HintergrundFarbüberlauf.ToArgb))
                ' The five extra fonts are split across three regions: their names are written
                ' earlier, their sizes and colors here, and their style flags after the Single
                ' padding.
                bw.Write(My.Settings.FontAbsender.Size)
                bw.Write(CSng(My.Settings.FontFarbeAbsender.ToArgb))
                bw.Write(My.Settings.FontAbsenderKlein.Size)
                bw.Write(CSng(My.Settings.FontFarbeAbsenderKlein.ToArgb))
                bw.Write(My.Settings.FontDatum.Size)
                bw.Write(CSng(My.Settings.FontFarbeDatum.ToArgb))
                bw.Write(My.Settings.FontKonto.Size)
                bw.Write(CSng(My.Settings.FontFarbeKonto.ToArgb))
                bw.Write(My.Settings.FontName.Size)
                bw.Write(CSng(My.Settings.FontFarbeName.ToArgb))
                bw.Write(CSng(My.Settings.Musterart))
                bw.Write(CSng(My.Settings.MusterFarbüberlaufrichtung))
                bw.Write(CSng(My.Settings.MusterFarbe.ToArgb))
                bw.Write(CSng(My.Settings.MusterFarbüberlauf.ToArgb))
                bw.Write(My.Settings.SeiteRandText)
                bw.Write(My.Settings.BildPositionLeft)
                bw.Write(My.Settings.BildPositionTop)
                ' d is never assigned, so each pass writes a Single zero, 29 × 4 = 116 bytes of
                ' reserved space.
                For i = 1 To 29
                    Dim d As Single
                    bw.Write(d)
                Next
                bw.Write(My.Settings.FontAbsender.Bold)
                bw.Write(My.Settings.FontAbsender.Italic)
                bw.Write(My.Settings.FontAbsender.Underline)
                bw.Write(My.Settings.FontAbsender.Strikeout)
                bw.Write(My.Settings.FontAbsenderKlein.Bold)
                bw.Write(My.Settings.FontAbsenderKlein.Italic)
                bw.Write(My.Settings.FontAbsenderKlein.Underline)
                bw.Write(My.Settings.FontAbsenderKlein.Strikeout)
                bw.Write(My.Settings.FontDatum.Bold)
                bw.Write(My.Settings.FontDatum.Italic)
                bw.Write(My.Settings.FontDatum.Underline)
                bw.Write(My.Settings.FontDatum.Strikeout)
                bw.Write(My.Settings.FontKonto.Bold)
                bw.Write(My.Settings.FontKonto.Italic)
                bw.Write(My.Settings.FontKonto.Underline)
                bw.Write(My.Settings.FontKonto.Strikeout)
                bw.Write(My.Settings.FontName.Bold)
                bw.Write(My.Settings.FontName.Italic)
                bw.Write(My.Settings.FontName.Underline)
                bw.Write(My.Settings.FontName.Strikeout)
                bw.Write(My.Settings.LinieAbsender)
                bw.Write(My.Settings.BildPositionManuell)
                ' Each pass writes an unassigned Boolean, that is False, one byte each, 28 bytes
                ' in all.
                For i = 1 To 28
                    Dim d As Boolean
                    bw.Write(d)
                Next
                ' Each image is re-encoded as JPEG into memory, so its byte length is known before
                ' anything is written.
                Dim MyArrayBytes As Byte() = Nothing
                If Not IsNothing(prg.Bild) Then
                    Dim MyMemoryStream As New System.IO.MemoryStream()
                    prg.Bild.Save(MyMemoryStream, System.Drawing.Imaging.ImageFormat.Jpeg)
                    MyArrayBytes = MyMemoryStream.ToArray()
                End If
                ' The length prefix lets a reader know how many bytes follow. A missing image is
                ' written as a length of 0 with no data.
                If Not IsNothing(MyArrayBytes) Then
                    bw.Write(MyArrayBytes.Length)
                    bw.Write(MyArrayBytes)
                Else
                    Dim x As Integer = 0
                    bw.Write(x)
                End If

                ' The pattern bitmap uses the same length-prefixed JPEG layout as the picture
                ' before it.
                Dim MyArrayBytes2 As Byte() = Nothing
                If Not IsNothing(prg.bildMuster) Then
                    Dim MyMemoryStream As New System.IO.MemoryStream()
                    prg.bildMuster.Save(MyMemoryStream, System.Drawing.Imaging.ImageFormat.Jpeg)
                    MyArrayBytes2 = MyMemoryStream.ToArray()
                End If
                If Not IsNothing(MyArrayBytes2) Then
                    bw.Write(MyArrayBytes2.Length)
                    bw.Write(MyArrayBytes2)
                Else
                    Dim x As Integer = 0
                    bw.Write(x)
                End If

                ' The background bitmap comes last. It follows the same rule, so the stream ends
                ' after its bytes or after a zero length.
                Dim MyArrayBytes3 As Byte() = Nothing
                If Not IsNothing(prg.bildHintergrund) Then
                    Dim MyMemoryStream As New System.IO.MemoryStream()
                    prg.bildHintergrund.Save(MyMemoryStream, System.Drawing.Imaging.ImageFormat.Jpeg)
                    MyArrayBytes3 = MyMemoryStream.ToArray()
                End If
                If Not IsNothing(MyArrayBytes3) Then
                    bw.Write(MyArrayBytes3.Length)
                    bw.Write(MyArrayBytes3)
                Else
                    Dim x As Integer = 0
                    bw.Write(x)
                End If
                End Using
            Catch ex As Exception
                ' Any exception while writing, including a failed JPEG encode, is reported only by
                ' its message.
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

End Class
