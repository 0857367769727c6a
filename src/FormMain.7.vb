' Handles three main-window actions: exporting the current letter design to a binary file, opening
' a tutorial video and showing the update dialog. The export reads values from My.Settings and
' three images held by prg, then writes them through one BinaryWriter in a fixed sequence of
' strings, numbers, Booleans and length-prefixed JPEG blocks, so the order of the writes is the
' file format. The video action tries a file next to the executable, then a copy under the common
' application data folder, and offers a download into that second location only when both are
' missing. The update action just opens FormUpdate modally.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports the whole design to one file, with no header or field names, so any reader has to
    ''' consume every value in exactly this order and with exactly these types.
    ''' </summary>
    Private Sub DesignSpeichernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesignSpeichernToolStripMenuItem.Click
        Dim save As New SaveFileDialog()
        save.Filter = "Designdatei *.sfdesign|*.sfdesign"
        ' The remembered folder is used only while it still exists; otherwise the dialog opens in
        ' its own default folder.
        If IO.Directory.Exists(My.Settings.Verzeichnis) Then
            save.InitialDirectory = My.Settings.Verzeichnis
        End If
        ' Suggests the company name as file name and falls back to the personal name when no
        ' company is set.
        If My.Settings.Firma <> "" Then
            save.FileName = My.Settings.Firma
        Else
            save.FileName = My.Settings.Name
        End If

        ' Cancelling writes nothing and leaves the remembered folder unchanged.
        If save.ShowDialog() = DialogResult.OK Then
            ' The folder is stored before writing, so it is remembered even if the write below
            ' fails.
            My.Settings.Verzeichnis = IO.Path.GetDirectoryName(save.FileName)
            Try
                ' FileMode.Create truncates an existing file, so an overwritten design is replaced
                ' completely rather than merged.
                Using f As New IO.FileStream(save.FileName, IO.FileMode.Create, IO.FileAccess.Write)
                Dim w As New IO.BinaryWriter(f)
                ' BinaryWriter writes each String with a length prefix, each Integer and Single as
                ' four bytes and each Boolean as one byte, so the record boundaries depend on each
                ' setting's declared type.
                w.Write(My.Settings.AdrFirma)
                w.Write(My.Settings.AdrName)
                w.Write(My.Settings.AdrOrt)
                w.Write(My.Settings.AdrPosition)
                w.Write(My.Settings.AdrPostfach)
                w.Write(My.Settings.AdrStraße)
                w.Write(My.Settings.Bankleitzahl)
                w.Write(My.Settings.Bankverbindung)
                w.Write(My.Settings.Bildgröße)
                w.Write(My.Settings.Bildpfad)
                w.Write(My.Settings.Breite)
                ' A font is stored as six separate fields (name, Single size, then the four style
                ' flags) rather than as one serialized object.
                w.Write(My.Settings.Brieffont.Name)
                w.Write(My.Settings.Brieffont.Size)
                w.Write(My.Settings.Brieffont.Bold)
                w.Write(My.Settings.Brieffont.Italic)
                w.Write(My.Settings.Brieffont.Underline)
                w.Write(My.Settings.Brieffont.Strikeout)
                ' Colors are stored as their 32-bit ARGB Integer value.
                w.Write(My.Settings.BrieffontFarbe.ToArgb)
                w.Write(My.Settings.Briefdatumstext)
                w.Write(My.Settings.Brieftext)
                w.Write(My.Settings.DruckAusgleichX)
                w.Write(My.Settings.DruckAusgleichY)
                w.Write(My.Settings.Fax)
                w.Write(My.Settings.Firma)
                w.Write(My.Settings.Font.Name)
                w.Write(My.Settings.Font.Size)
                w.Write(My.Settings.Font.Bold)
                w.Write(My.Settings.Font.Italic)
                w.Write(My.Settings.Font.Underline)
                w.Write(My.Settings.Font.Strikeout)
                w.Write(My.Settings.FontAdresse.Name)
                w.Write(My.Settings.FontAdresse.Size)
                w.Write(My.Settings.FontAdresse.Bold)
                w.Write(My.Settings.FontAdresse.Italic)
                w.Write(My.Settings.FontAdresse.Underline)
                w.Write(My.Settings.FontAdresse.Strikeout)
                w.Write(My.Settings.FontAdresseKlein.Name)
                w.Write(My.Settings.FontAdresseKlein.Size)
                w.Write(My.Settings.FontAdresseKlein.Bold)
                w.Write(My.Settings.FontAdresseKlein.Italic)
                w.Write(My.Settings.FontAdresseKlein.Underline)
                w.Write(My.Settings.FontAdresseKlein.Strikeout)
                w.Write(My.Settings.FontKlein.Name)
                w.Write(My.Settings.FontKlein.Size)
                w.Write(My.Settings.FontKlein.Bold)
                w.Write(My.Settings.FontKlein.Italic)
                w.Write(My.Settings.FontKlein.Underline)
                w.Write(My.Settings.FontKlein.Strikeout)
                w.Write(My.Settings.FontAdresseFarbe.ToArgb)
                w.Write(My.Settings.FontAdresseKleinFarbe.ToArgb)
                w.Write(My.Settings.Hintergrundfarbe.ToArgb)
                w.Write(My.Settings.Höhe)
                w.Write(My.Settings.Homepage)
                w.Write(My.Settings.Iban)
                w.Write(My.Settings.Kontonummer)
                w.Write(My.Settings.LinieOben)
                w.Write(My.Settings.LinieUnten)
                w.Write(My.Settings.Mail)
                w.Write(My.Settings.Mobil)
                w.Write(My.Settings.MusterBild)
                w.Write(My.Settings.MusterHelligkeit)
                w.Write(My.Settings.Musterrand)
                w.Write(My.Settings.MusterrandAktiv)
                w.Write(My.Settings.MusterSchnitt)
                w.Write(My.Settings.MusterTransparenz)
                w.Write(My.Settings.Name)
                w.Write(My.Settings.Ort)
                w.Write(My.Settings.Schnittmarken)
                w.Write(My.Settings.SeiteRandLinks)
                w.Write(My.Settings.SeiteRandOben)
                w.Write(My.Settings.SeiteRandRechts)
                w.Write(My.Settings.SeiteRandUnten)
                w.Write(My.Settings.Sonstiges1)
                w.Write(My.Settings.Steuernummer)
                w.Write(My.Settings.Straße)
                w.Write(My.Settings.Swift)
                w.Write(My.Settings.Telefon)
                w.Write(My.Settings.Textausrichtung)
                w.Write(My.Settings.TextausrichtungUnten)
                w.Write(My.Settings.FontFarbe.ToArgb)
                w.Write(My.Settings.Textfarbe2.ToArgb)
                w.Write(My.Settings.UId)
                w.Write(My.Settings.Zusatz)
                w.Write(My.Settings.HintergrundFile)
                w.Write(My.Settings.FontAbsender.Name)
                w.Write(My.Settings.FontAbsenderKlein.Name)
                w.Write(My.Settings.FontDatum.Name)
                w.Write(My.Settings.FontKonto.Name)
                w.Write(My.Settings.FontName.Name)
                w.Write(My.Settings.MusterFile)
                w.Write(My.Settings.Betreff)
                w.Write(My.Settings.AdrAnrede)
                w.Write(My.Settings.AdrVorname)
                w.Write(My.Settings.AdrPLZ)
                w.Write(My.Settings.AdrKategorie)
                w.Write(My.Settings.AdrLand)
                w.Write(My.Settings.Programmversion)
                ' These 36 empty strings fill reserved string slots, keeping every field after
                ' them at a fixed position in the sequence.
                For k = 1 To 36
                    w.Write("")
                Next
                w.Write(My.Settings.MusterFarbverschiebung)
                ' From here on the block holds only four-byte Singles: enum-like values, font
                ' sizes and ARGB colors are converted, so an opaque black color (ARGB -16777216)
                ' is written as -16777216.0F.
                w.Write(CType(My.Settings.Hintergrundart, Single))
                w.Write(CType(My.Settings.HintergrundFarbüberlaufRichtung, Single))
                w.Write(CType(My.Settings.HintergrundFarbüberlauf.ToArgb, Single))
                w.Write(CType(My.Settings.FontAbsender.Size, Single))
                w.Write(CType(My.Settings.FontFarbeAbsender.ToArgb, Single))
                w.Write(CType(My.Settings.FontAbsenderKlein.Size, Single))
                w.Write(CType(My.Settings.FontFarbeAbsenderKlein.ToArgb, Single))
                w.Write(CType(My.Settings.FontDatum.Size, Single))
                w.Write(CType(My.Settings.FontFarbeDatum.ToArgb, Single))
                w.Write(CType(My.Settings.FontKonto.Size, Single))
                w.Write(CType(My.Settings.FontFarbeKonto.ToArgb, Single))
                w.Write(CType(My.Settings.FontName.Size, Single))
                w.Write(CType(My.Settings.FontFarbeName.ToArgb, Single))
                w.Write(CType(My.Settings.Musterart, Single))
                w.Write(CType(My.Settings.MusterFarbüberlaufrichtung, Single))
                w.Write(CType(My.Settings.MusterFarbe.ToArgb, Single))
                w.Write(CType(My.Settings.MusterFarbüberlauf.ToArgb, Single))
                w.Write(My.Settings.SeiteRandText)
                w.Write(My.Settings.BildPositionLeft)
                w.Write(My.Settings.BildPositionTop)
                ' Pads the Single block with 29 zeros so the Boolean block below starts after a
                ' fixed number of values.
                For k = 1 To 29
                    w.Write(0.0F)
                Next
                ' The style flags of these five fonts are written here, while their names sit in
                ' the string block and their sizes in the Single block, so a reader has to gather
                ' each of these fonts from three sections.
                w.Write(My.Settings.FontAbsender.Bold)
                w.Write(My.Settings.FontAbsender.Italic)
                w.Write(My.Settings.FontAbsender.Underline)
                w.Write(My.Settings.FontAbsender.Strikeout)
                w.Write(My.Settings.FontAbsenderKlein.Bold)
                w.Write(My.Settings.FontAbsenderKlein.Italic)
                w.Write(My.Settings.FontAbsenderKlein.Underline)
                w.Write(My.Settings.FontAbsenderKlein.Strikeout)
                w.Write(My.Settings.FontDatum.Bold)
                w.Write(My.Settings.FontDatum.Italic)
                w.Write(My.Settings.FontDatum.Underline)
                w.Write(My.Settings.FontDatum.Strikeout)
                w.Write(My.Settings.FontKonto.Bold)
                w.Write(My.Settings.FontKonto.Italic)
                w.Write(My.Settings.FontKonto.Underline)
                w.Write(My.Settings.FontKonto.Strikeout)
                w.Write(My.Settings.FontName.Bold)
                w.Write(My.Settings.FontName.Italic)
                w.Write(My.Settings.FontName.Underline)
                w.Write(My.Settings.FontName.Strikeout)
                w.Write(My.Settings.LinieAbsender)
                w.Write(My.Settings.BildPositionManuell)
                ' Pads the Boolean block with 28 False values, mirroring the padding of the two
                ' blocks above.
                For k = 1 To 28
                    w.Write(False)
                Next
                ' After the padding the fonts again follow the complete six-field layout of name,
                ' size and four style flags.
                w.Write(My.Settings.FontArtikel.Name)
                w.Write(My.Settings.FontArtikel.Size)
                w.Write(My.Settings.FontArtikel.Bold)
                w.Write(My.Settings.FontArtikel.Italic)
                w.Write(My.Settings.FontArtikel.Underline)
                w.Write(My.Settings.FontArtikel.Strikeout)
                w.Write(My.Settings.FontArtikelüberschrift.Name)
                w.Write(My.Settings.FontArtikelüberschrift.Size)
                w.Write(My.Settings.FontArtikelüberschrift.Bold)
                w.Write(My.Settings.FontArtikelüberschrift.Italic)
                w.Write(My.Settings.FontArtikelüberschrift.Underline)
                w.Write(My.Settings.FontArtikelüberschrift.Strikeout)
                ' FontDatum is written a second time here as a full record, although its name,
                ' size and styles also appear in the earlier blocks.
                w.Write(My.Settings.FontDatum.Name)
                w.Write(My.Settings.FontDatum.Size)
                w.Write(My.Settings.FontDatum.Bold)
                w.Write(My.Settings.FontDatum.Italic)
                w.Write(My.Settings.FontDatum.Underline)
                w.Write(My.Settings.FontDatum.Strikeout)
                w.Write(My.Settings.FontRechnung.Name)
                w.Write(My.Settings.FontRechnung.Size)
                w.Write(My.Settings.FontRechnung.Bold)
                w.Write(My.Settings.FontRechnung.Italic)
                w.Write(My.Settings.FontRechnung.Underline)
                w.Write(My.Settings.FontRechnung.Strikeout)
                ' FontFarbe also appears earlier in the file; it is repeated here as part of this
                ' color group.
                w.Write(My.Settings.FontFarbe.ToArgb)
                w.Write(My.Settings.FontFarbeArtikel.ToArgb)
                w.Write(My.Settings.FontFarbeArtikelüberschrift.ToArgb)
                w.Write(My.Settings.FontFarbeRechnung.ToArgb)


                ' Each image is re-encoded as JPEG into memory first, because its byte length has
                ' to be known before the bytes are written.
                Dim buffer() As Byte = Nothing
                If Not IsNothing(prg.Bild) Then
                    Dim m As New IO.MemoryStream()
                    prg.Bild.Save(m, Imaging.ImageFormat.Jpeg)
                    buffer = m.ToArray()
                End If

                ' An Int32 length comes before the JPEG bytes; a length of 0 marks a missing
                ' image, so a reader knows whether any bytes follow.
                If Not IsNothing(buffer) Then
                    w.Write(buffer.Length)
                    w.Write(buffer)
                Else
                    Dim Nulli As Integer = 0
                    w.Write(Nulli)
                End If
                ' The pattern image uses the same length-then-bytes layout, and it must come after
                ' the first image block.
                Dim bufferMuster() As Byte = Nothing
                If Not IsNothing(prg.bildMuster) Then
                    Dim m As New IO.MemoryStream()
                    prg.bildMuster.Save(m, Imaging.ImageFormat.Jpeg)
                    bufferMuster = m.ToArray()
                End If

                If Not IsNothing(bufferMuster) Then
                    w.Write(bufferMuster.Length)
                    w.Write(bufferMuster)
                Else
                    Dim Nulli As Integer = 0
                    w.Write(Nulli)
                End If

                ' The background image is the last block, so the file ends right after its bytes
                ' or after its zero length.
                Dim bufferHintergrund() As Byte = Nothing
                If Not IsNothing(prg.bildHintergrund) Then
                    Dim m As New IO.MemoryStream()
                    prg.bildHintergrund.Save(m, Imaging.ImageFormat.Jpeg)
                    bufferHintergrund = m.ToArray()
                End If

                If Not IsNothing(bufferHintergrund) Then
                    w.Write(bufferHintergrund.Length)
                    w.Write(bufferHintergrund)
                Else
                    Dim Nulli As Integer = 0
                    w.Write(Nulli)
                End If
                End Using
            Catch ex As Exception
                ' Any failure while opening, encoding or writing is only shown as a message; the
                ' file can already contain the fields written before the failure.
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the tutorial video named after the program, first from local copies and otherwise from
    ''' a download the user agrees to.
    ''' </summary>
    Private Sub ToolStripMenuItemLernvideo_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemLernvideo.Click
        ' The first candidate is a .wmv file with the program's name in the application's own
        ' folder.
        If IO.File.Exists(My.Application.Info.DirectoryPath & "\" & My.Settings.Programmname & ".wmv") Then
            Try
                Process.Start(My.Application.Info.DirectoryPath & "\" & My.Settings.Programmname & ".wmv")
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            ' The second candidate lies under the common application data folder shared by all
            ' users of the machine.
            Dim dr = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            ' The folder name joins the program name and the version text before its first dot;
            ' for Programmversion "3.1.0", InStr returns 2 and Left takes one character, giving
            ' the program name followed by 3.
            Dim Pfad = dr & "\SYDENOR\" & My.Settings.Programmname & Strings.Left(My.Settings.Programmversion, InStr(My.Settings.Programmversion, ".") - 1) & "\" & My.Settings.Programmname & ".wmv"
            If IO.File.Exists(Pfad) Then
                Try
                    Process.Start(Pfad)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                ' Downloading only starts after the user answers Yes; No leaves the method without
                ' any further action.
                If MessageBox.Show("Das Video muss erst vom Internet geladen werden. Das kann mehrere Minuten dauern. Wollen Sie dies?", "Lernvideo laden", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Try
                        ' The arguments turn on the progress UI, set a 500 ms connection timeout,
                        ' allow overwriting and make a user cancel throw, so cancelling ends up in
                        ' the Catch below.
                        My.Computer.Network.DownloadFile("http://downloads.example/download/Cast/" & My.Settings.Programmname & ".wmv", Pfad, "", "", True, 500, True, FileIO.UICancelOption.ThrowException)

                        ' The video is opened straight from the download location, where the
                        ' second lookup above will find it on later clicks.
                        Process.Start(Pfad)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Fehler beim Download", MessageBoxButtons.OK)
                        ' Removes a partly downloaded or cancelled file so that the next click
                        ' does not find it through File.Exists and try to play a broken video.
                        If IO.File.Exists(Pfad) Then
                            IO.File.Delete(Pfad)
                        End If
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the update form modally, blocking the main window until it is closed.
    ''' </summary>
    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        Dim fo As New FormUpdate
        fo.ShowDialog()
    End Sub
End Class
