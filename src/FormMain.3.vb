' Saves the current letter layout, kept in My.Settings, and up to three images into a binary
' .Fixbrief file the user picks. A save dialog suggests a name built from today's date and the
' company, or the recipient name if the company is empty, and remembers the chosen folder. A
' BinaryWriter then writes every field in a fixed order with no names or tags, so anything that
' reads such a file must follow the same order and types. Fonts are split into name, size and
' style flags, and colours into ARGB integers. Reserve blocks of empty strings, zero Singles and
' False Booleans sit between groups, and each image goes last as an Int32 length followed by its
' JPEG bytes.
Imports System.Net.Mail
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Data.OleDb

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    Private Sub SpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernToolStripMenuItem.Click
        Dim SaveFileDialog1 As New System.Windows.Forms.SaveFileDialog
        ' The filter allows only the .Fixbrief extension, so the dialog adds it when the user
        ' types a bare name.
        SaveFileDialog1.Filter = "Briefdatei *.Fixbrief|*.Fixbrief"

        'Verzeichnis
        If (System.IO.Directory.Exists(My.Settings.Verzeichnis) = True) Then
            ' The remembered folder is used only while it still exists; otherwise the dialog opens
            ' in its default location.
            SaveFileDialog1.InitialDirectory = My.Settings.Verzeichnis
        End If

        ' Vorschlag Dateinamen
        If (My.Settings.AdrFirma <> "") Then
            ' Year, month and day are joined without zero padding, so single-digit months and days
            ' appear as one digit and names do not always sort by date.
            SaveFileDialog1.FileName = Today.Year & "-" & Today.Month & "-" & Today.Day & " " & My.Settings.AdrFirma
        Else
            ' With no company set, the suggested name falls back to the recipient's name.
            SaveFileDialog1.FileName = Today.Year & "-" & Today.Month & "-" & Today.Day & " " & My.Settings.AdrName
        End If

        ' Nachfragen
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Stores the chosen folder so the next save dialog starts there.
            My.Settings.Verzeichnis = System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName)

            Dim FileStrom As FileStream = Nothing
            Dim BinariesSchreiben As BinaryWriter

            ' Any exception while writing is shown only as a message box, and the stream is still
            ' closed in Finally.
            Try
                ' FileMode.Create empties an existing file of the same name before writing, so a
                ' failure partway leaves a shortened file behind.
                FileStrom = New FileStream(SaveFileDialog1.FileName, FileMode.Create, FileAccess.Write)
                BinariesSchreiben = New BinaryWriter(FileStrom)
                ' Each Write overload is picked by the setting's declared type, which fixes that
                ' field's byte width. Changing a setting's type or inserting a line anywhere
                ' shifts every later field in the file.
                BinariesSchreiben.Write(My.Settings.AdrFirma)
                BinariesSchreiben.Write(My.Settings.AdrName)
                BinariesSchreiben.Write(My.Settings.AdrOrt)
                BinariesSchreiben.Write(My.Settings.AdrPosition)
                BinariesSchreiben.Write(My.Settings.AdrPostfach)
                BinariesSchreiben.Write(My.Settings.AdrStraße)
                BinariesSchreiben.Write(My.Settings.Bankleitzahl)
                BinariesSchreiben.Write(My.Settings.Bankverbindung)
                BinariesSchreiben.Write(My.Settings.Bildgröße)
                BinariesSchreiben.Write(My.Settings.Bildpfad)
                BinariesSchreiben.Write(My.Settings.Breite)

                ' BinaryWriter cannot write a Font directly, so it is stored as its name, its
                ' Single size and four Boolean style flags. Unit, character set and other Font
                ' properties are not kept.
                BinariesSchreiben.Write(My.Settings.Brieffont.Name)
                BinariesSchreiben.Write(My.Settings.Brieffont.Size)
                BinariesSchreiben.Write(My.Settings.Brieffont.Bold)
                BinariesSchreiben.Write(My.Settings.Brieffont.Italic)
                BinariesSchreiben.Write(My.Settings.Brieffont.Underline)
                BinariesSchreiben.Write(My.Settings.Brieffont.Strikeout)

                ' ToArgb yields one Int32 that includes alpha, so transparency survives but the
                ' colour's name does not.
                BinariesSchreiben.Write(My.Settings.BrieffontFarbe.ToArgb)


                BinariesSchreiben.Write(My.Settings.Briefdatumstext)
                BinariesSchreiben.Write(My.Settings.Brieftext)
                BinariesSchreiben.Write(My.Settings.DruckAusgleichX)
                BinariesSchreiben.Write(My.Settings.DruckAusgleichY)
                BinariesSchreiben.Write(My.Settings.Fax)
                BinariesSchreiben.Write(My.Settings.Firma)

                ' The same six-field font pattern repeats for Font, FontAdresse, FontAdresseKlein
                ' and FontKlein in this order.
                BinariesSchreiben.Write(My.Settings.Font.Name)
                BinariesSchreiben.Write(My.Settings.Font.Size)
                BinariesSchreiben.Write(My.Settings.Font.Bold)
                BinariesSchreiben.Write(My.Settings.Font.Italic)
                BinariesSchreiben.Write(My.Settings.Font.Underline)
                BinariesSchreiben.Write(My.Settings.Font.Strikeout)


                BinariesSchreiben.Write(My.Settings.FontAdresse.Name)
                BinariesSchreiben.Write(My.Settings.FontAdresse.Size)
                BinariesSchreiben.Write(My.Settings.FontAdresse.Bold)
                BinariesSchreiben.Write(My.Settings.FontAdresse.Italic)
                BinariesSchreiben.Write(My.Settings.FontAdresse.Underline)
                BinariesSchreiben.Write(My.Settings.FontAdresse.Strikeout)

                BinariesSchreiben.Write(My.Settings.FontAdresseKlein.Name)
                BinariesSchreiben.Write(My.Settings.FontAdresseKlein.Size)
                BinariesSchreiben.Write(My.Settings.FontAdresseKlein.Bold)
                BinariesSchreiben.Write(My.Settings.FontAdresseKlein.Italic)
                BinariesSchreiben.Write(My.Settings.FontAdresseKlein.Underline)
                BinariesSchreiben.Write(My.Settings.FontAdresseKlein.Strikeout)

                BinariesSchreiben.Write(My.Settings.FontKlein.Name)
                BinariesSchreiben.Write(My.Settings.FontKlein.Size)
                BinariesSchreiben.Write(My.Settings.FontKlein.Bold)
                BinariesSchreiben.Write(My.Settings.FontKlein.Italic)
                BinariesSchreiben.Write(My.Settings.FontKlein.Underline)
                BinariesSchreiben.Write(My.Settings.FontKlein.Strikeout)

                ' The colours for the two address fonts follow after all four font blocks, not
                ' beside their fonts.
                BinariesSchreiben.Write(My.Settings.FontAdresseFarbe.ToArgb)
                BinariesSchreiben.Write(My.Settings.FontAdresseKleinFarbe.ToArgb)

                BinariesSchreiben.Write(My.Settings.Hintergrundfarbe.ToArgb)

                BinariesSchreiben.Write(My.Settings.Höhe)
                BinariesSchreiben.Write(My.Settings.Homepage)
                BinariesSchreiben.Write(My.Settings.Iban)
                BinariesSchreiben.Write(My.Settings.Kontonummer)

                'Brieffuß
                BinariesSchreiben.Write(My.Settings.LinieOben)
                BinariesSchreiben.Write(My.Settings.LinieUnten)


                BinariesSchreiben.Write(My.Settings.Mail)
                BinariesSchreiben.Write(My.Settings.Mobil)
                BinariesSchreiben.Write(My.Settings.MusterBild)
                BinariesSchreiben.Write(My.Settings.MusterHelligkeit)
                BinariesSchreiben.Write(My.Settings.Musterrand)
                BinariesSchreiben.Write(My.Settings.MusterrandAktiv)
                BinariesSchreiben.Write(My.Settings.MusterSchnitt)
                BinariesSchreiben.Write(My.Settings.MusterTransparenz)

                BinariesSchreiben.Write(My.Settings.Name)
                BinariesSchreiben.Write(My.Settings.Ort)

                'Brieffuß
                BinariesSchreiben.Write(My.Settings.Schnittmarken)

                'Seite
                BinariesSchreiben.Write(My.Settings.SeiteRandLinks)
                BinariesSchreiben.Write(My.Settings.SeiteRandOben)
                BinariesSchreiben.Write(My.Settings.SeiteRandRechts)
                BinariesSchreiben.Write(My.Settings.SeiteRandUnten)
                BinariesSchreiben.Write(My.Settings.Sonstiges1)
                BinariesSchreiben.Write(My.Settings.Steuernummer)

                'Brieffuß
                BinariesSchreiben.Write(My.Settings.Straße)
                BinariesSchreiben.Write(My.Settings.Swift)
                BinariesSchreiben.Write(My.Settings.Telefon)

                'Textausrichtung
                BinariesSchreiben.Write(My.Settings.Textausrichtung)
                BinariesSchreiben.Write(My.Settings.TextausrichtungUnten)

                BinariesSchreiben.Write(My.Settings.FontFarbe.ToArgb)
                BinariesSchreiben.Write(My.Settings.Textfarbe2.ToArgb)

                'Brieffuß
                BinariesSchreiben.Write(My.Settings.UId)
                BinariesSchreiben.Write(My.Settings.Zusatz)

                'ungenutzt
                BinariesSchreiben.Write(My.Settings.HintergrundFile)

                ' Only the names of these five fonts are written here. Their sizes and colours
                ' follow after the reserve block further down, and their style flags come after
                ' the second reserve block.
                BinariesSchreiben.Write(My.Settings.FontAbsender.Name)
                BinariesSchreiben.Write(My.Settings.FontAbsenderKlein.Name)
                BinariesSchreiben.Write(My.Settings.FontDatum.Name)
                BinariesSchreiben.Write(My.Settings.FontKonto.Name)
                BinariesSchreiben.Write(My.Settings.FontName.Name)

                BinariesSchreiben.Write(My.Settings.MusterFile)
                BinariesSchreiben.Write(My.Settings.Betreff)

                'neu ab Version 1.2.1.142
                BinariesSchreiben.Write(My.Settings.AdrAnrede)
                BinariesSchreiben.Write(My.Settings.AdrVorname)
                BinariesSchreiben.Write(My.Settings.AdrPLZ)
                BinariesSchreiben.Write(My.Settings.AdrKategorie)  'Private oder Firma
                BinariesSchreiben.Write(My.Settings.AdrLand)

                'neu 22.06.13
                BinariesSchreiben.Write(My.Settings.Programmversion)

                ' The same counter is reused by all three reserve loops.
                Dim i As Integer

                '35 Dateninhalte in Reserve
                For i = 1 To 35 + 1
                    BinariesSchreiben.Write("")
                Next


                ' The colour-shift value is written with the overload that matches its own setting
                ' type.
                BinariesSchreiben.Write(My.Settings.MusterFarbverschiebung)

                'Daten für Hintergrund überarbeitet
                BinariesSchreiben.Write(CSng(My.Settings.Hintergrundart))
                BinariesSchreiben.Write(CSng(My.Settings.HintergrundFarbüberlaufRichtung))
                BinariesSchreiben.Write(CSng(My.Settings.HintergrundFarbüberlauf.ToArgb))

                'ab 20.06.2013
                BinariesSchreiben.Write(My.Settings.FontAbsender.Size)
                BinariesSchreiben.Write(CSng(My.Settings.FontFarbeAbsender.ToArgb))
                BinariesSchreiben.Write(My.Settings.FontAbsenderKlein.Size)
                BinariesSchreiben.Write(CSng(My.Settings.FontFarbeAbsenderKlein.ToArgb))
                BinariesSchreiben.Write(My.Settings.FontDatum.Size)
                BinariesSchreiben.Write(CSng(My.Settings.FontFarbeDatum.ToArgb))
                BinariesSchreiben.Write(My.Settings.FontKonto.Size)
                BinariesSchreiben.Write(CSng(My.Settings.FontFarbeKonto.ToArgb))
                BinariesSchreiben.Write(My.Settings.FontName.Size)
                BinariesSchreiben.Write(CSng(My.Settings.FontFarbeName.ToArgb))

                ' The pattern kind, gradient direction and two pattern colours use the same Single
                ' encoding as the background fields.
                BinariesSchreiben.Write(CSng(My.Settings.Musterart))
                BinariesSchreiben.Write(CSng(My.Settings.MusterFarbüberlaufrichtung))
                BinariesSchreiben.Write(CSng(My.Settings.MusterFarbe.ToArgb))
                BinariesSchreiben.Write(CSng(My.Settings.MusterFarbüberlauf.ToArgb))
                BinariesSchreiben.Write(My.Settings.SeiteRandText)
                BinariesSchreiben.Write(My.Settings.BildPositionLeft)
                BinariesSchreiben.Write(My.Settings.BildPositionTop)

                'Doppelt in Reserve falls  wieder mhal Datentyp geädert wird
                'Für weitere einfügen von Daten
                Dim KondensatorA As Single
                For i = 1 To 29
                    BinariesSchreiben.Write(KondensatorA)
                Next

                'Ab 31.08.2013
                BinariesSchreiben.Write(My.Settings.FontAbsender.Bold)
                BinariesSchreiben.Write(My.Settings.FontAbsender.Italic)
                BinariesSchreiben.Write(My.Settings.FontAbsender.Underline)
                BinariesSchreiben.Write(My.Settings.FontAbsender.Strikeout)
                BinariesSchreiben.Write(My.Settings.FontAbsenderKlein.Bold)
                BinariesSchreiben.Write(My.Settings.FontAbsenderKlein.Italic)
                BinariesSchreiben.Write(My.Settings.FontAbsenderKlein.Underline)
                BinariesSchreiben.Write(My.Settings.FontAbsenderKlein.Strikeout)

                BinariesSchreiben.Write(My.Settings.FontDatum.Bold)
                BinariesSchreiben.Write(My.Settings.FontDatum.Italic)
                BinariesSchreiben.Write(My.Settings.FontDatum.Underline)
                BinariesSchreiben.Write(My.Settings.FontDatum.Strikeout)
                BinariesSchreiben.Write(My.Settings.FontKonto.Bold)
                BinariesSchreiben.Write(My.Settings.FontKonto.Italic)
                BinariesSchreiben.Write(My.Settings.FontKonto.Underline)
                BinariesSchreiben.Write(My.Settings.FontKonto.Strikeout)
                BinariesSchreiben.Write(My.Settings.FontName.Bold)
                BinariesSchreiben.Write(My.Settings.FontName.Italic)
                BinariesSchreiben.Write(My.Settings.FontName.Underline)
                BinariesSchreiben.Write(My.Settings.FontName.Strikeout)
                BinariesSchreiben.Write(My.Settings.LinieAbsender)
                BinariesSchreiben.Write(My.Settings.BildPositionManuell)

                'Für weitere einfügen von Daten
                Dim KondensatorB As Boolean
                For i = 1 To 28
                    BinariesSchreiben.Write(KondensatorB)
                Next

                'Bild schreiben
                Dim bytes() As Byte
                bytes = Nothing
                Dim ms As MemoryStream

                ' The image is encoded again as JPEG whatever its source format, so the stored
                ' copy is lossy and loses any transparency.
                If Not IsNothing(prg.Bild) Then
                    ms = New System.IO.MemoryStream
                    prg.Bild.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)

                    ' ToArray copies the encoded bytes so their count is known before they are
                    ' written.
                    bytes = ms.ToArray()
                End If

                ' The Int32 length comes before the raw bytes so the field's end can be found. For
                ' example, a 20,000-byte JPEG takes 4 + 20,000 bytes, while no image takes only
                ' the 4-byte zero.
                If Not IsNothing(bytes) Then
                    BinariesSchreiben.Write(bytes.Length)
                    BinariesSchreiben.Write(bytes)
                Else
                    ' A zero length with no bytes after it marks a missing image, so the next
                    ' image still starts right after these 4 bytes.
                    Dim BilddatenlängeNull As Integer = 0
                    BinariesSchreiben.Write(BilddatenlängeNull)
                End If

                '2. Bild schreiben
                Dim bytes2() As Byte
                bytes2 = Nothing
                Dim ms2 As MemoryStream

                If Not IsNothing(prg.bildMuster) Then
                    ms2 = New System.IO.MemoryStream
                    prg.bildMuster.Save(ms2, System.Drawing.Imaging.ImageFormat.Jpeg)
                    bytes2 = ms2.ToArray()
                End If

                If Not IsNothing(bytes2) Then
                    BinariesSchreiben.Write(bytes2.Length)
                    BinariesSchreiben.Write(bytes2)
                Else
                    Dim BilddatenlängeNull As Integer = 0
                    BinariesSchreiben.Write(BilddatenlängeNull)
                End If

                '3. Bild schreiben
                Dim bytes3() As Byte
                bytes3 = Nothing
                Dim ms3 As MemoryStream

                If Not IsNothing(prg.bildHintergrund) Then
                    ms3 = New System.IO.MemoryStream
                    prg.bildHintergrund.Save(ms3, System.Drawing.Imaging.ImageFormat.Jpeg)
                    bytes3 = ms3.ToArray()
                End If

                If Not IsNothing(bytes3) Then
                    BinariesSchreiben.Write(bytes3.Length)
                    BinariesSchreiben.Write(bytes3)
                Else
                    Dim BilddatenlängeNull As Integer = 0
                    BinariesSchreiben.Write(BilddatenlängeNull)
                End If



            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                ' FileStrom stays Nothing if the FileStream constructor threw, so the check avoids
                ' a second exception here. Closing the stream flushes its buffered bytes to disk.
                If FileStrom IsNot Nothing Then
                    FileStrom.Close()
                End If
            End Try
        End If

    End Sub

End Class
