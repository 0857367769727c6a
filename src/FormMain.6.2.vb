' Part of the main form: it releases the designer's components, writes the current design to a
' binary .sfdesign file, opens or downloads a tutorial video, and opens the update dialog. The
' save handler reads everything from My.Settings plus three images held by prg and writes them in
' one fixed order with no field names or tags. Any code that reads such a file back must consume
' the values in exactly the same sequence and with the same types. The video handler looks for the
' file in two local folders before it offers a download, and it plays the file it finds through
' the shell.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Data.OleDb

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container exists only when the designer added components, so it is disposed only
        ' when it is non-null and only on an explicit Dispose (disposing = True), not when called
        ' from a finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form must always be disposed, whatever the component state, so that the window
        ' handle and its child controls are released.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Writes the design as a positional stream. BinaryWriter stores strings with a length prefix,
    ''' Single as 4 bytes, Integer as 4 bytes and Boolean as 1 byte. Inserting, removing or
    ''' reordering any Write call shifts every later value for a reader.
    ''' </summary>
    Private Sub DesignSpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesignSpeichernToolStripMenuItem.Click
        Dim dlg As SaveFileDialog = New SaveFileDialog()
        dlg.Filter = "Designdatei *.sfdesign|*.sfdesign"

        ' The last used folder is suggested only if it still exists, and otherwise the dialog
        ' picks its own start folder.
        If IO.Directory.Exists(My.Settings.Verzeichnis) Then dlg.InitialDirectory = My.Settings.Verzeichnis
        ' The file name defaults to the Firma setting, and to Name when Firma is an empty string.
        If My.Settings.Firma <> "" Then
            dlg.FileName = My.Settings.Firma
        Else
            dlg.FileName = My.Settings.Name
        End If
        ' Both locals keep their default values (False and 0) and exist only to write typed filler
        ' values further down.
        Dim leerBoolean As Boolean
        Dim leerSingle As Single
        If dlg.ShowDialog() = DialogResult.OK Then
            ' The folder is remembered as soon as the user confirms, before writing begins, so it
            ' is kept even if the write fails.
            My.Settings.Verzeichnis = IO.Path.GetDirectoryName(dlg.FileName)
            Try
                ' FileMode.Create replaces an existing file with the same name. The Using block
                ' closes the stream, and with it the unflushed writer data, on every path,
                ' including an exception.
                Using fs As New IO.FileStream(dlg.FileName, IO.FileMode.Create, IO.FileAccess.Write)
                Dim binaryWriter As New IO.BinaryWriter(fs)

                binaryWriter.Write(My.Settings.AdrFirma)
                binaryWriter.Write(My.Settings.AdrName)
                binaryWriter.Write(My.Settings.AdrOrt)
                binaryWriter.Write(My.Settings.AdrPosition)
                binaryWriter.Write(My.Settings.AdrPostfach)
                binaryWriter.Write(My.Settings.AdrStraße)
                binaryWriter.Write(My.Settings.Bankleitzahl)
                binaryWriter.Write(My.Settings.Bankverbindung)

                binaryWriter.Write(My.Settings.Bildgröße)
                binaryWriter.Write(My.Settings.Bildpfad)
                binaryWriter.Write(My.Settings.Breite)

                ' A font is stored as its name, then the Single size, then four Boolean style
                ' flags. A reader can rebuild it from these six values in this order.
                binaryWriter.Write(My.Settings.Brieffont.Name)
                binaryWriter.Write(My.Settings.Brieffont.Size)
                binaryWriter.Write(My.Settings.Brieffont.Bold)
                binaryWriter.Write(My.Settings.Brieffont.Italic)
                binaryWriter.Write(My.Settings.Brieffont.Underline)
                binaryWriter.Write(My.Settings.Brieffont.Strikeout)

                ' Colours are stored as a 32-bit ARGB integer, so alpha is kept along with red,
                ' green and blue.
                binaryWriter.Write(My.Settings.BrieffontFarbe.ToArgb())

                binaryWriter.Write(My.Settings.Briefdatumstext)
                binaryWriter.Write(My.Settings.Brieftext)
                binaryWriter.Write(My.Settings.DruckAusgleichX)
                binaryWriter.Write(My.Settings.DruckAusgleichY)
                binaryWriter.Write(My.Settings.Fax)
                binaryWriter.Write(My.Settings.Firma)

                binaryWriter.Write(My.Settings.Font.Name)
                binaryWriter.Write(My.Settings.Font.Size)
                binaryWriter.Write(My.Settings.Font.Bold)
                binaryWriter.Write(My.Settings.Font.Italic)
                binaryWriter.Write(My.Settings.Font.Underline)
                binaryWriter.Write(My.Settings.Font.Strikeout)

                binaryWriter.Write(My.Settings.FontAdresse.Name)
                binaryWriter.Write(My.Settings.FontAdresse.Size)
                binaryWriter.Write(My.Settings.FontAdresse.Bold)
                binaryWriter.Write(My.Settings.FontAdresse.Italic)
                binaryWriter.Write(My.Settings.FontAdresse.Underline)
                binaryWriter.Write(My.Settings.FontAdresse.Strikeout)

                binaryWriter.Write(My.Settings.FontAdresseKlein.Name)
                binaryWriter.Write(My.Settings.FontAdresseKlein.Size)
                binaryWriter.Write(My.Settings.FontAdresseKlein.Bold)
                binaryWriter.Write(My.Settings.FontAdresseKlein.Italic)
                binaryWriter.Write(My.Settings.FontAdresseKlein.Underline)
                binaryWriter.Write(My.Settings.FontAdresseKlein.Strikeout)

                binaryWriter.Write(My.Settings.FontKlein.Name)
                binaryWriter.Write(My.Settings.FontKlein.Size)
                binaryWriter.Write(My.Settings.FontKlein.Bold)
                binaryWriter.Write(My.Settings.FontKlein.Italic)
                binaryWriter.Write(My.Settings.FontKlein.Underline)
                binaryWriter.Write(My.Settings.FontKlein.Strikeout)

                binaryWriter.Write(My.Settings.FontAdresseFarbe.ToArgb())
                binaryWriter.Write(My.Settings.FontAdresseKleinFarbe.ToArgb())
                binaryWriter.Write(My.Settings.Hintergrundfarbe.ToArgb())
                binaryWriter.Write(My.Settings.Höhe)
                binaryWriter.Write(My.Settings.Homepage)
                binaryWriter.Write(My.Settings.Iban)
                binaryWriter.Write(My.Settings.Kontonummer)
                binaryWriter.Write(My.Settings.LinieOben)
                binaryWriter.Write(My.Settings.LinieUnten)
                binaryWriter.Write(My.Settings.Mail)
                binaryWriter.Write(My.Settings.Mobil)
                binaryWriter.Write(My.Settings.MusterBild)
                binaryWriter.Write(My.Settings.MusterHelligkeit)
                binaryWriter.Write(My.Settings.Musterrand)
                binaryWriter.Write(My.Settings.MusterrandAktiv)
                binaryWriter.Write(My.Settings.MusterSchnitt)
                binaryWriter.Write(My.Settings.MusterTransparenz)
                binaryWriter.Write(My.Settings.Name)
                binaryWriter.Write(My.Settings.Ort)
                binaryWriter.Write(My.Settings.Schnittmarken)
                binaryWriter.Write(My.Settings.SeiteRandLinks)
                binaryWriter.Write(My.Settings.SeiteRandOben)
                binaryWriter.Write(My.Settings.SeiteRandRechts)
                binaryWriter.Write(My.Settings.SeiteRandUnten)
                binaryWriter.Write(My.Settings.Sonstiges1)
                binaryWriter.Write(My.Settings.Steuernummer)
                binaryWriter.Write(My.Settings.Straße)
                binaryWriter.Write(My.Settings.Swift)
                binaryWriter.Write(My.Settings.Telefon)
                binaryWriter.Write(My.Settings.Textausrichtung)
                binaryWriter.Write(My.Settings.TextausrichtungUnten)
                binaryWriter.Write(My.Settings.FontFarbe.ToArgb())
                binaryWriter.Write(My.Settings.Textfarbe2.ToArgb())
                binaryWriter.Write(My.Settings.UId)
                binaryWriter.Write(My.Settings.Zusatz)
                binaryWriter.Write(My.Settings.HintergrundFile)
                ' For these five fonts only the name is written here. Their size and style flags
                ' follow much later in the stream, in the Single and Boolean sections.
                binaryWriter.Write(My.Settings.FontAbsender.Name)
                binaryWriter.Write(My.Settings.FontAbsenderKlein.Name)
                binaryWriter.Write(My.Settings.FontDatum.Name)
                binaryWriter.Write(My.Settings.FontKonto.Name)
                binaryWriter.Write(My.Settings.FontName.Name)
                binaryWriter.Write(My.Settings.MusterFile)
                binaryWriter.Write(My.Settings.Betreff)
                binaryWriter.Write(My.Settings.AdrAnrede)
                binaryWriter.Write(My.Settings.AdrVorname)
                binaryWriter.Write(My.Settings.AdrPLZ)
                binaryWriter.Write(My.Settings.AdrKategorie)
                binaryWriter.Write(My.Settings.AdrLand)

                ' The program version is stored in the file, so a reader can tell which program
                ' wrote the design.
                binaryWriter.Write(My.Settings.Programmversion)

                ' Writes 36 empty strings as filler slots. Each takes one byte, a zero length
                ' prefix, so the block adds 36 bytes and keeps the positions of the following
                ' Single section fixed.
                For i = 1 To 36
                    binaryWriter.Write("")
                Next
                binaryWriter.Write(My.Settings.MusterFarbverschiebung)
                ' From here the values are written as 4-byte Single via CSng, including enum-like
                ' settings and ARGB colours. The reader must therefore take these slots as Single
                ' and convert them back, not as Integer.
                binaryWriter.Write(CSng(My.Settings.Hintergrundart))
                binaryWriter.Write(CSng(My.Settings.HintergrundFarbüberlaufRichtung))
                binaryWriter.Write(CSng(My.Settings.HintergrundFarbüberlauf.ToArgb()))
                binaryWriter.Write(My.Settings.FontAbsender.Size)
                binaryWriter.Write(CSng(My.Settings.FontFarbeAbsender.ToArgb()))
                binaryWriter.Write(My.Settings.FontAbsenderKlein.Size)
                binaryWriter.Write(CSng(My.Settings.FontFarbeAbsenderKlein.ToArgb()))
                binaryWriter.Write(My.Settings.FontDatum.Size)
                binaryWriter.Write(CSng(My.Settings.FontFarbeDatum.ToArgb()))
                binaryWriter.Write(My.Settings.FontKonto.Size)
                binaryWriter.Write(CSng(My.Settings.FontFarbeKonto.ToArgb()))
                binaryWriter.Write(My.Settings.FontName.Size)
                binaryWriter.Write(CSng(My.Settings.FontFarbeName.ToArgb()))

                binaryWriter.Write(CSng(My.Settings.Musterart))
                binaryWriter.Write(CSng(My.Settings.MusterFarbüberlaufrichtung))
                binaryWriter.Write(CSng(My.Settings.MusterFarbe.ToArgb()))
                binaryWriter.Write(CSng(My.Settings.MusterFarbüberlauf.ToArgb()))
                binaryWriter.Write(My.Settings.SeiteRandText)
                binaryWriter.Write(My.Settings.BildPositionLeft)
                binaryWriter.Write(My.Settings.BildPositionTop)

                ' Writes 29 Singles of value 0 (116 bytes) as filler, so the Boolean section that
                ' follows starts at a stable offset after the values above.
                For i = 1 To 29
                    binaryWriter.Write(leerSingle)
                Next

                ' The style flags of the five fonts whose names and sizes were stored separately
                ' follow here, four Booleans per font, in the same font order as their names
                ' above.
                binaryWriter.Write(My.Settings.FontAbsender.Bold)
                binaryWriter.Write(My.Settings.FontAbsender.Italic)
                binaryWriter.Write(My.Settings.FontAbsender.Underline)
                binaryWriter.Write(My.Settings.FontAbsender.Strikeout)

                binaryWriter.Write(My.Settings.FontAbsenderKlein.Bold)
                binaryWriter.Write(My.Settings.FontAbsenderKlein.Italic)
                binaryWriter.Write(My.Settings.FontAbsenderKlein.Underline)
                binaryWriter.Write(My.Settings.FontAbsenderKlein.Strikeout)

                binaryWriter.Write(My.Settings.FontDatum.Bold)
                binaryWriter.Write(My.Settings.FontDatum.Italic)

                binaryWriter.Write(My.Settings.FontDatum.Underline)
                binaryWriter.Write(My.Settings.FontDatum.Strikeout)
                binaryWriter.Write(My.Settings.FontKonto.Bold)

                binaryWriter.Write(My.Settings.FontKonto.Italic)
                binaryWriter.Write(My.Settings.FontKonto.Underline)
                binaryWriter.Write(My.Settings.FontKonto.Strikeout)
                binaryWriter.Write(My.Settings.FontName.Bold)

                binaryWriter.Write(My.Settings.FontName.Italic)

                binaryWriter.Write(My.Settings.FontName.Underline)
                binaryWriter.Write(My.Settings.FontName.Strikeout)
                binaryWriter.Write(My.Settings.LinieAbsender)
                binaryWriter.Write(My.Settings.BildPositionManuell)

                ' Writes 28 False Booleans (28 bytes) as filler before the full font blocks that
                ' follow.
                For i = 1 To 28
                    binaryWriter.Write(leerBoolean)
                Next

                binaryWriter.Write(My.Settings.FontArtikel.Name)
                binaryWriter.Write(My.Settings.FontArtikel.Size)
                binaryWriter.Write(My.Settings.FontArtikel.Bold)
                binaryWriter.Write(My.Settings.FontArtikel.Italic)
                binaryWriter.Write(My.Settings.FontArtikel.Underline)
                binaryWriter.Write(My.Settings.FontArtikel.Strikeout)

                binaryWriter.Write(My.Settings.FontArtikelüberschrift.Name)
                binaryWriter.Write(My.Settings.FontArtikelüberschrift.Size)
                binaryWriter.Write(My.Settings.FontArtikelüberschrift.Bold)
                binaryWriter.Write(My.Settings.FontArtikelüberschrift.Italic)
                binaryWriter.Write(My.Settings.FontArtikelüberschrift.Underline)
                binaryWriter.Write(My.Settings.FontArtikelüberschrift.Strikeout)

                ' The FontDatum font is written here again as a complete six-value block, in
                ' addition to its name, size and flags stored earlier. A reader must consume this
                ' block too, to stay aligned.
                binaryWriter.Write(My.Settings.FontDatum.Name)
                binaryWriter.Write(My.Settings.FontDatum.Size)
                binaryWriter.Write(My.Settings.FontDatum.Bold)
                binaryWriter.Write(My.Settings.FontDatum.Italic)
                binaryWriter.Write(My.Settings.FontDatum.Underline)
                binaryWriter.Write(My.Settings.FontDatum.Strikeout)

                binaryWriter.Write(My.Settings.FontRechnung.Name)
                binaryWriter.Write(My.Settings.FontRechnung.Size)
                binaryWriter.Write(My.Settings.FontRechnung.Bold)
                binaryWriter.Write(My.Settings.FontRechnung.Italic)
                binaryWriter.Write(My.Settings.FontRechnung.Underline)
                binaryWriter.Write(My.Settings.FontRechnung.Strikeout)

                ' These four colours are written as plain Integer ARGB values again, unlike the
                ' CSng slots above.
                binaryWriter.Write(My.Settings.FontFarbe.ToArgb())
                binaryWriter.Write(My.Settings.FontFarbeArtikel.ToArgb())
                binaryWriter.Write(My.Settings.FontFarbeArtikelüberschrift.ToArgb())
                binaryWriter.Write(My.Settings.FontFarbeRechnung.ToArgb())

                ' Each of the three images is stored as an Int32 byte count followed by that many
                ' JPEG bytes. For example, a 5,000-byte JPEG produces 5000 and then 5,000 bytes. A
                ' missing image produces only a count of 0, which a reader must take as no image.
                Dim byteImage As Byte()
                byteImage = Nothing
                If Not IsNothing(prg.Bild) Then
                    Dim streamData As New IO.MemoryStream
                    ' Re-encoding as JPEG means the stored image is a lossy copy, whatever the
                    ' original image format was.
                    prg.Bild.Save(streamData, System.Drawing.Imaging.ImageFormat.Jpeg)
                    byteImage = streamData.ToArray
                End If
                If Not IsNothing(byteImage) Then
                    binaryWriter.Write(byteImage.Length)
                    binaryWriter.Write(byteImage)
                Else
                    Dim t As Integer
                    t = 0
                    binaryWriter.Write(t)
                End If

                Dim bytebildMuster As Byte()
                bytebildMuster = Nothing
                ' Same length-prefixed layout as the first image, for the pattern image.
                If Not IsNothing(prg.bildMuster) Then
                    Dim streamData As New IO.MemoryStream
                    prg.bildMuster.Save(streamData, System.Drawing.Imaging.ImageFormat.Jpeg)
                    bytebildMuster = streamData.ToArray
                End If
                If Not IsNothing(bytebildMuster) Then
                    binaryWriter.Write(bytebildMuster.Length)
                    binaryWriter.Write(bytebildMuster)
                Else
                    Dim t As Integer
                    t = 0
                    binaryWriter.Write(t)
                End If

                Dim bytebildHintergrund As Byte()
                bytebildHintergrund = Nothing
                ' Same length-prefixed layout for the background image, the last item in the file.
                If Not IsNothing(prg.bildHintergrund) Then
                    Dim streamData As New IO.MemoryStream
                    prg.bildHintergrund.Save(streamData, System.Drawing.Imaging.ImageFormat.Jpeg)
                    bytebildHintergrund = streamData.ToArray
                End If
                If Not IsNothing(bytebildHintergrund) Then
                    binaryWriter.Write(bytebildHintergrund.Length)
                    binaryWriter.Write(bytebildHintergrund)
                Else
                    Dim t As Integer
                    t = 0
                    binaryWriter.Write(t)
                End If
                End Using


            Catch ex As Exception
                ' Any IO or encoding error only shows its message. The file may already have been
                ' created or truncated by then and may contain only part of the data.
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Opens the tutorial video named after Programmname. It first looks next to the executable,
    ''' then in a per-version folder under the common application data directory, and downloads it
    ''' into that folder only if the user agrees.
    ''' </summary>
    Private Sub ToolStripMenuItemLernvideo_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemLernvideo.Click
        If IO.File.Exists(My.Application.Info.DirectoryPath & "\" & My.Settings.Programmname & ".wmv") Then

            Try
                ' Process.Start opens the .wmv with whatever program the system associates with
                ' it. Any failure to launch is ignored silently.
                Process.Start(My.Application.Info.DirectoryPath & "\" & My.Settings.Programmname & ".wmv")
            Catch
            End Try
        Else
            ' The folder name is Programmname followed by the version text up to the first dot.
            ' For example, version "6.2.1" gives InStr = 2, so Left takes 1 character and the
            ' folder ends in "6". This lets all minor versions share one download.
            Dim pr As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\SYDENOR\" & My.Settings.Programmname & Left(My.Settings.Programmversion, InStr(My.Settings.Programmversion, ".") - 1) & "\" & My.Settings.Programmname & ".wmv"

            If IO.File.Exists(pr) Then
                Try
                    Process.Start(pr)
                Catch
                End Try
            Else
                ' The download starts only on an explicit Yes, because it may take several
                ' minutes.
                If MessageBox.Show("Das Video muss erst vom Internet geladen werden. Das kann mehrere Minuten dauern. Wollen Sie dies?", "Lernvideo laden", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Try

                        ' The empty user name and password mean no credentials are sent. The two
                        ' True arguments show a progress dialog and overwrite an existing file.
                        ' The 500 is the connection timeout in milliseconds. ThrowException turns
                        ' a user cancel into an exception, which the Catch below handles.
                        My.Computer.Network.DownloadFile("http://www.lernvideos.example/download/Cast/" & My.Settings.Programmname & ".wmv", pr, _
                                                         "", "", True, 500, True, FileIO.UICancelOption.ThrowException)
                        ' The launch is inside the same Try, so if starting the player fails, the
                        ' freshly downloaded file is deleted as well.
                        Process.Start(pr)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Fehler beim Download", MessageBoxButtons.OK)
                        ' Removes a partial or unwanted file after a failed or cancelled download.
                        ' Otherwise the next click would find the file in the folder and try to
                        ' play it instead of downloading again.
                        If IO.File.Exists(pr) Then
                            IO.File.Delete(pr)
                        End If
                    End Try

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the update form modally, so the main form stays blocked until it is closed.
    ''' </summary>
    Private Sub ButtonUpdate_Click(sender As System.Object, e As System.EventArgs) Handles ButtonUpdate.Click
        Dim f As New FormUpdate
        f.ShowDialog()
    End Sub

End Class
