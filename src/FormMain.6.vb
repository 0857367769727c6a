' Loads a saved design file chosen by the user into My.Settings and the shared prg image fields,
' then updates the form's controls and previews. One click handler reads the file strictly in
' sequence with a BinaryReader, so every read must match the field order and type the file was
' written with; fields that are not kept are still read so the position stays aligned. Fonts are
' rebuilt from a name, a size and four style flags, colours from packed ARGB values, and up to
' three pictures from length-prefixed byte blocks. After reading, the trackbars are set from the
' new settings, the panels are invalidated and prg.createVisitenkarte is called.
Imports System.IO
Imports System.Math

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is read unless the dialog returns OK; cancelling leaves all settings untouched.
    ''' </summary>
    Private Sub DesignLadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesignLadenToolStripMenuItem.Click
        Dim odlg As New OpenFileDialog
        odlg.Filter = "Designdatei *.sfdesign|*.sfdesign"
        Dim vn As Integer
        Dim far As Integer
        ' Declared outside the Try so the Catch block can close the reader when any read fails.
        Dim br As BinaryReader = Nothing
        Dim kopie As Boolean
        ' The dialog starts in the stored folder only if that folder still exists; otherwise it
        ' keeps its default start folder.
        If Directory.Exists(My.Settings.Verzeichnis) = True Then
            odlg.InitialDirectory = My.Settings.Verzeichnis
        End If
        If odlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'Design laden
            Try
                Dim fsDatei As FileStream
                fsDatei = New FileStream(odlg.FileName, FileMode.Open, FileAccess.Read)
                br = New BinaryReader(fsDatei)
                Dim Zeile As String
                ' The first six length-prefixed strings, the last marked as the version, are read
                ' and discarded. They only move the stream forward, and their values are not
                ' checked before the rest of the file is read.
                Zeile = br.ReadString()
                Zeile = br.ReadString()
                Zeile = br.ReadString()
                Zeile = br.ReadString()
                Zeile = br.ReadString()
                Zeile = br.ReadString() 'version
                My.Settings.Bankleitzahl = br.ReadString()
                My.Settings.Bankverbindung = br.ReadString()
                My.Settings.Bildgröße = br.ReadSingle()
                My.Settings.Bildpfad = br.ReadString()
                My.Settings.Breite = br.ReadSingle()
                Dim fN As String
                Dim fG As Single
                ' Scratch variables reused for each font record, read in the order name, size,
                ' then the bold, italic, underline and strikeout flags.
                Dim fB, fI, fU, fS As Boolean
                fN = br.ReadString()
                fG = br.ReadSingle()
                fB = br.ReadBoolean()
                fI = br.ReadBoolean()
                fU = br.ReadBoolean()
                fS = br.ReadBoolean()
                ' The stored underline and strikeout flags are read only to keep the stream
                ' aligned and are then cleared, so this font and the next four get at most bold
                ' and italic.
                fU = False : fS = False
                ' Styles are combined by adding enum values; Bold=1, Italic=2, Underline=4 and
                ' Strikeout=8 are distinct bits, so adding matches a bitwise OR, e.g. bold plus
                ' italic gives 3.
                Dim fst As FontStyle = FontStyle.Regular
                If fB = True Then fst += FontStyle.Bold
                If fI = True Then fst += FontStyle.Italic
                If fS = True Then fst += FontStyle.Strikeout
                If fU = True Then fst += FontStyle.Underline
                My.Settings.Brieffont = New Font(fN, fG, fst)
                Dim far2 As Integer
                ' Colours are stored as one 32-bit packed ARGB integer and unpacked by
                ' Color.FromArgb.
                far2 = br.ReadInt32()
                My.Settings.BrieffontFarbe = Color.FromArgb(far2)
                ' Letter text and sender are read and discarded, so the letter text shown at the
                ' end comes from the existing setting, not from this file.
                Zeile = br.ReadString() 'Brieftext
                Zeile = br.ReadString() 'Absender
                My.Settings.DruckAusgleichX = br.ReadSingle()
                My.Settings.DruckAusgleichY = br.ReadSingle()
                My.Settings.Fax = br.ReadString()
                My.Settings.Firma = br.ReadString()
                fN = br.ReadString()
                fG = br.ReadSingle()
                fB = br.ReadBoolean()
                fI = br.ReadBoolean()
                fU = br.ReadBoolean()
                fS = br.ReadBoolean()
                fU = False : fS = False
                fst = FontStyle.Regular
                If fB = True Then fst += FontStyle.Bold
                If fI = True Then fst += FontStyle.Italic
                If fS = True Then fst += FontStyle.Strikeout
                If fU = True Then fst += FontStyle.Underline
                My.Settings.Font = New Font(fN, fG, fst)
                fst = FontStyle.Regular
                fN = br.ReadString()
                fG = br.ReadSingle()
                fB = br.ReadBoolean()
                fI = br.ReadBoolean()
                fU = br.ReadBoolean()
                fS = br.ReadBoolean()
                fU = False : fS = False
                fst = FontStyle.Regular
                If fB = True Then fst += FontStyle.Bold
                If fI = True Then fst += FontStyle.Italic
                If fS = True Then fst += FontStyle.Strikeout
                If fU = True Then fst += FontStyle.Underline
                My.Settings.FontAdresse = New Font(fN, fG, fst)

                fN = br.ReadString()
                fG = br.ReadSingle()
                fB = br.ReadBoolean()
                fI = br.ReadBoolean()
                fU = br.ReadBoolean()
                fS = br.ReadBoolean()
                fU = False : fS = False
                fst = FontStyle.Regular
                If fB = True Then fst += FontStyle.Bold
                If fI = True Then fst += FontStyle.Italic
                If fS = True Then fst += FontStyle.Strikeout
                If fU = True Then fst += FontStyle.Underline
                My.Settings.FontAdresseKlein = New Font(fN, fG, fst)
                fst = FontStyle.Regular
                fN = br.ReadString()
                fG = br.ReadSingle()
                fB = br.ReadBoolean()
                fI = br.ReadBoolean()
                fU = br.ReadBoolean()
                fS = br.ReadBoolean()
                fU = False : fS = False
                fst = FontStyle.Regular
                If fB = True Then fst += FontStyle.Bold
                If fI = True Then fst += FontStyle.Italic
                If fS = True Then fst += FontStyle.Strikeout
                If fU = True Then fst += FontStyle.Underline
                My.Settings.FontKlein = New Font(fN, fG, fst)

                far2 = br.ReadInt32()
                My.Settings.FontAdresseFarbe = Color.FromArgb(far2)
                far2 = br.ReadInt32()
                My.Settings.FontAdresseKleinFarbe = Color.FromArgb(far2)
                far2 = br.ReadInt32()
                My.Settings.Hintergrundfarbe = Color.FromArgb(far2)
                My.Settings.Höhe = br.ReadSingle()
                My.Settings.Homepage = br.ReadString()
                My.Settings.Iban = br.ReadString()
                My.Settings.Kontonummer = br.ReadString()
                My.Settings.LinieOben = br.ReadBoolean()
                My.Settings.LinieUnten = br.ReadBoolean()
                My.Settings.Mail = br.ReadString()
                My.Settings.Mobil = br.ReadString()
                My.Settings.MusterBild = br.ReadInt32()
                ' Only values above the upper bound of prg.Muster are reset; with an upper bound
                ' of 9, a stored 12 becomes 0, so the stored index does not exceed the array.
                If My.Settings.MusterBild > prg.Muster.GetUpperBound(0) Then
                    My.Settings.MusterBild = 0
                End If
                My.Settings.MusterHelligkeit = br.ReadSingle()
                My.Settings.Musterrand = br.ReadSingle()
                My.Settings.MusterrandAktiv = br.ReadBoolean()
                My.Settings.MusterSchnitt = br.ReadInt32()
                My.Settings.MusterTransparenz = br.ReadSingle()
                My.Settings.Name = br.ReadString()
                My.Settings.Ort = br.ReadString()
                My.Settings.Schnittmarken = br.ReadBoolean()
                My.Settings.SeiteRandLinks = br.ReadSingle()
                My.Settings.SeiteRandOben = br.ReadSingle()
                My.Settings.SeiteRandRechts = br.ReadSingle()
                My.Settings.SeiteRandUnten = br.ReadSingle()
                My.Settings.Sonstiges1 = br.ReadString()
                My.Settings.Steuernummer = br.ReadString()
                My.Settings.Straße = br.ReadString()
                My.Settings.Swift = br.ReadString()
                My.Settings.Telefon = br.ReadString()
                My.Settings.Textausrichtung = br.ReadInt32()
                My.Settings.TextausrichtungUnten = br.ReadInt32()
                far2 = br.ReadInt32()
                My.Settings.FontFarbe = Color.FromArgb(far2)
                far2 = br.ReadInt32()
                My.Settings.Textfarbe2 = Color.FromArgb(far2)
                My.Settings.UId = br.ReadString()
                My.Settings.Zusatz = br.ReadString()
                My.Settings.HintergrundFile = br.ReadString()

                ' Names of the five fonts built later as FontAbsender, FontAbsenderKlein,
                ' FontDatum, FontKonto and FontName; their sizes and styles come much further on
                ' in the file, so the names are held until then.
                Dim sf, sfak, sfda, sfko, sfname As String
                sf = br.ReadString()
                sfak = br.ReadString()
                sfda = br.ReadString()
                sfko = br.ReadString()
                sfname = br.ReadString()
                My.Settings.MusterFile = br.ReadString()

                ' Six more strings are skipped; the seventh is the marker that decides after
                ' reading whether the embedded picture is replaced by the file at Bildpfad.
                Dim bildOrt As String
                Zeile = br.ReadString()
                Zeile = br.ReadString()
                Zeile = br.ReadString()
                Zeile = br.ReadString()
                Zeile = br.ReadString()
                Zeile = br.ReadString()
                bildOrt = br.ReadString()

                ' Reads and discards 36 strings, since repeat runs from 1 through 36 before
                ' reaching 37.
                Dim repeat As Integer
                Dim repeatS As String
                repeat = 1
                Do Until repeat = 37
                    repeatS = br.ReadString()
                    repeat += 1
                Loop
                My.Settings.MusterFarbverschiebung = br.ReadSingle()
                My.Settings.Hintergrundart = br.ReadSingle()
                My.Settings.HintergrundFarbüberlaufRichtung = br.ReadSingle()
                ' This colour is stored as a Single; assigning it to the Integer far converts it
                ' before Color.FromArgb treats it as packed ARGB. The same holds for the following
                ' colours read with ReadSingle.
                far = br.ReadSingle()
                My.Settings.HintergrundFarbüberlauf = Color.FromArgb(far)

                ' Sizes of the five fonts whose names were read earlier, each followed in the file
                ' by that font's colour.
                Dim sfG, sfakG, sfdaG, sfkoG, sfnameG As Single
                sfG = br.ReadSingle()
                far = br.ReadSingle()
                My.Settings.FontFarbeAbsender = Color.FromArgb(far)
                sfakG = br.ReadSingle()
                far = br.ReadSingle()
                My.Settings.FontFarbeAbsenderKlein = Color.FromArgb(far)
                sfdaG = br.ReadSingle()
                far = br.ReadSingle()
                My.Settings.FontFarbeDatum = Color.FromArgb(far)
                sfkoG = br.ReadSingle()
                far = br.ReadSingle()
                My.Settings.FontFarbeKonto = Color.FromArgb(far)
                sfnameG = br.ReadSingle()
                far = br.ReadSingle()
                My.Settings.FontFarbeName = Color.FromArgb(far)
                My.Settings.Musterart = br.ReadSingle()
                My.Settings.MusterFarbüberlaufrichtung = br.ReadSingle()
                far = br.ReadSingle()
                My.Settings.MusterFarbe = Color.FromArgb(far)
                far = br.ReadSingle()
                My.Settings.MusterFarbüberlauf = Color.FromArgb(far)

                My.Settings.SeiteRandText = br.ReadSingle()
                My.Settings.BildPositionLeft = br.ReadSingle()
                My.Settings.BildPositionTop = br.ReadSingle()
                ' Skips 29 Singles, since repeat2 runs from 1 through 29.
                Dim repeat2 As Integer
                Dim d1 As Single
                repeat2 = 1
                Do Until repeat2 = 30
                    d1 = br.ReadSingle()
                    repeat2 += 1
                Loop
                ' Style flags for the five held fonts, in the same order as their names and sizes;
                ' each font is built only once its flags are known, and underline and strikeout
                ' are cleared as before.
                fB = br.ReadBoolean
                fI = br.ReadBoolean
                fU = br.ReadBoolean
                fS = br.ReadBoolean
                fU = False : fS = False
                fst = FontStyle.Regular
                If fB = True Then fst += FontStyle.Bold
                If fI = True Then fst += FontStyle.Italic
                If fS = True Then fst += FontStyle.Strikeout
                If fU = True Then fst += FontStyle.Underline
                My.Settings.FontAbsender = New Font(sf, sfG, fst)

                fB = br.ReadBoolean
                fI = br.ReadBoolean
                fU = br.ReadBoolean
                fS = br.ReadBoolean
                fU = False : fS = False
                fst = FontStyle.Regular
                If fB = True Then fst += FontStyle.Bold
                If fI = True Then fst += FontStyle.Italic
                If fS = True Then fst += FontStyle.Strikeout
                If fU = True Then fst += FontStyle.Underline
                My.Settings.FontAbsenderKlein = New Font(sfak, sfakG, fst)

                fB = br.ReadBoolean
                fI = br.ReadBoolean
                fU = br.ReadBoolean
                fS = br.ReadBoolean
                fU = False : fS = False
                fst = FontStyle.Regular
                If fB = True Then fst += FontStyle.Bold
                If fI = True Then fst += FontStyle.Italic
                If fS = True Then fst += FontStyle.Strikeout
                If fU = True Then fst += FontStyle.Underline
                ' FontDatum is assigned again further down from its own font record, and that
                ' later value is the one that remains.
                My.Settings.FontDatum = New Font(sfda, sfdaG, fst)

                fB = br.ReadBoolean
                fI = br.ReadBoolean
                fU = br.ReadBoolean
                fS = br.ReadBoolean
                fU = False : fS = False
                fst = FontStyle.Regular
                If fB = True Then fst += FontStyle.Bold
                If fI = True Then fst += FontStyle.Italic
                If fS = True Then fst += FontStyle.Strikeout
                If fU = True Then fst += FontStyle.Underline
                My.Settings.FontKonto = New Font(sfko, sfkoG, fst)

                fB = br.ReadBoolean
                fI = br.ReadBoolean
                fU = br.ReadBoolean
                fS = br.ReadBoolean
                fU = False : fS = False
                fst = FontStyle.Regular
                If fB = True Then fst += FontStyle.Bold
                If fI = True Then fst += FontStyle.Italic
                If fS = True Then fst += FontStyle.Strikeout
                If fU = True Then fst += FontStyle.Underline
                My.Settings.FontName = New Font(sfname, sfnameG, fst)

                My.Settings.LinieAbsender = br.ReadBoolean
                My.Settings.BildPositionManuell = br.ReadBoolean
                ' Reads 28 booleans, since repeat3 runs from 1 through 28; kopie ends holding only
                ' the last one read.
                Dim repeat3 As Integer
                kopie = False
                repeat3 = 1
                Do Until repeat3 = 29
                    kopie = br.ReadBoolean
                    repeat3 += 1
                Loop
                ' From here on the underline and strikeout flags are applied as stored, unlike in
                ' the earlier font records.
                fst = FontStyle.Regular
                fN = br.ReadString()
                fG = br.ReadSingle()
                fB = br.ReadBoolean()
                fI = br.ReadBoolean()
                fU = br.ReadBoolean()
                fS = br.ReadBoolean()
                If fB = True Then fst += FontStyle.Bold
                If fI = True Then fst += FontStyle.Italic
                If fS = True Then fst += FontStyle.Strikeout
                If fU = True Then fst += FontStyle.Underline

                My.Settings.FontArtikel = New Font(fN, fG, fst)
                fst = FontStyle.Regular
                fN = br.ReadString()
                fG = br.ReadSingle()
                fB = br.ReadBoolean()
                fI = br.ReadBoolean()
                fU = br.ReadBoolean()
                fS = br.ReadBoolean()
                If fB = True Then fst += FontStyle.Bold
                If fI = True Then fst += FontStyle.Italic
                If fS = True Then fst += FontStyle.Strikeout
                If fU = True Then fst += FontStyle.Underline
                My.Settings.FontArtikelüberschrift = New Font(fN, fG, fst)
                fst = FontStyle.Regular
                fN = br.ReadString()
                fG = br.ReadSingle()
                fB = br.ReadBoolean()
                fI = br.ReadBoolean()
                fU = br.ReadBoolean()
                fS = br.ReadBoolean()
                If fB = True Then fst += FontStyle.Bold
                If fI = True Then fst += FontStyle.Italic
                If fS = True Then fst += FontStyle.Strikeout
                If fU = True Then fst += FontStyle.Underline

                ' Overwrites the FontDatum built earlier from the held name and size.
                My.Settings.FontDatum = New Font(fN, fG, fst)
                fst = FontStyle.Regular
                fN = br.ReadString()
                fG = br.ReadSingle()
                fB = br.ReadBoolean()
                fI = br.ReadBoolean()
                fU = br.ReadBoolean()
                fS = br.ReadBoolean()
                If fB = True Then fst += FontStyle.Bold
                If fI = True Then fst += FontStyle.Italic
                If fS = True Then fst += FontStyle.Strikeout
                If fU = True Then fst += FontStyle.Underline

                My.Settings.FontRechnung = New Font(fN, fG, fst)
                Dim far1 As Integer
                far1 = br.ReadInt32()
                ' FontFarbe was already set from the earlier colour block; this read replaces it.
                My.Settings.FontFarbe = Color.FromArgb(far1)
                far1 = br.ReadInt32()
                My.Settings.FontFarbeArtikel = Color.FromArgb(far1)
                far1 = br.ReadInt32()
                My.Settings.FontFarbeArtikelüberschrift = Color.FromArgb(far1)
                far1 = br.ReadInt32()
                My.Settings.FontFarbeRechnung = Color.FromArgb(far1)
                'eingefügte Bilder
                vn = br.ReadInt32()
                ' A 32-bit length has just been read; a length of zero or less means no picture
                ' bytes follow. The previous picture is disposed before being replaced, and
                ' prg.Bild stays Nothing when the file holds none.
                If prg.Bild IsNot Nothing Then prg.Bild.Dispose()
                prg.Bild = Nothing
                If vn > 0 Then
                    ' ReadBytes returns fewer bytes than asked for when the stream ends early, and
                    ' an empty array at the very end, which the next check skips.
                    Dim imageData As Byte() = br.ReadBytes(vn)
                    If imageData.Length > 0 Then
                        ' The MemoryStream is left open because Image.FromStream needs its source
                        ' stream to stay open for as long as the image is used.
                        Dim ms As MemoryStream = New MemoryStream(imageData)
                        prg.Bild = Image.FromStream(ms)
                    End If
                End If
                far = br.ReadInt32()
                ' Same length-prefixed layout for the pattern picture; the field is cleared first
                ' so a design without one leaves it Nothing.
                prg.bildMuster = Nothing
                If far > 0 Then
                    Dim imageData As Byte() = br.ReadBytes(far)
                    If imageData.Length > 0 Then
                        Dim ms As MemoryStream = New MemoryStream(imageData)
                        prg.bildMuster = Image.FromStream(ms)
                    End If
                End If
                far = br.ReadInt32()
                ' Same layout for the background picture, which is the last block read from the
                ' file.
                prg.bildHintergrund = Nothing
                If far > 0 Then
                    Dim imageData As Byte() = br.ReadBytes(far)
                    If imageData.Length > 0 Then
                        Dim ms As MemoryStream = New MemoryStream(imageData)
                        prg.bildHintergrund = Image.FromStream(ms)
                    End If
                End If

                ' All pictures were decoded from in-memory copies, so closing the file stream here
                ' does not affect them.
                fsDatei.Close()
                ' When the marker is "Res" and Bildpfad names an existing file, that file replaces
                ' the embedded picture. Reading its bytes first and decoding from memory keeps the
                ' image from holding the file itself open.
                If bildOrt = "Res" Then
                    If Not My.Settings.Bildpfad = "" Then
                        If File.Exists(My.Settings.Bildpfad) = True Then
                            If prg.Bild IsNot Nothing Then prg.Bild.Dispose()
                            prg.Bild = Image.FromStream(New MemoryStream(File.ReadAllBytes(My.Settings.Bildpfad)))
                        End If
                    End If
                End If

                ' TrackBar.Value throws if the value lies outside Minimum..Maximum, which lands in
                ' the Catch after all settings are already applied. Brightness is scaled by 10, so
                ' 0.5 becomes 5, while the other two Singles are converted to Integer as they are.
                Me.TrackBarFarbverschiebung.Value = My.Settings.MusterFarbverschiebung
                Me.TrackBarHelligkeit.Value = My.Settings.MusterHelligkeit * 10
                Me.TrackBarTransparenz.Value = My.Settings.MusterTransparenz
            Catch ex As Exception
                ' Settings assigned before a failing read keep their new values, because nothing
                ' is rolled back; only the reader is closed and the message shown.
                If br IsNot Nothing Then br.Close()
                MessageBox.Show(ex.Message)
            End Try
            ' Runs whether or not loading succeeded, so the text box and previews show whatever
            ' the settings hold now.
            Me.TextBoxBrief.Text = My.Settings.Brieftext
            Me.Refresh()


            Me.PanelMusterBild.Invalidate()
            Me.PanelMusterSchnitt.Invalidate()
            ' Called last, after settings, pictures and trackbars are in place.
            prg.createVisitenkarte()

        End If
    End Sub
End Class
