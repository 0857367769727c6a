' Loads a design file chosen by the user and applies it to the application settings: fonts,
' colors, layout values and three embedded images. Afterwards it redraws the form. A BinaryReader
' walks a fixed sequential layout. Every field must be read in the order the writer produced,
' including placeholder values that are read and thrown away. Some fonts are assembled from a
' name, a size and style flags that sit in separate parts of the file. Any exception is shown in a
' message box, and the redraw at the end still runs.
Imports System.Drawing.Printing
Imports System.IO

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region " Events "
#Region " Customize-Tab "
#Region " Design-Laden"

    ''' <summary>
    ''' Runs only when the user confirms the dialog. Each value read goes straight into My.Settings
    ''' or an image field of prg, so there is no separate validation pass before values take effect.
    ''' </summary>
    Private Sub DesignLadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesignLadenToolStripMenuItem.Click
        Dim X As New OpenFileDialog
        Dim Schrift As Font
        Dim Stil As FontStyle
        Dim Größe As Single
        Dim Name As String
        ' The filter only restricts the extension. The content is parsed blindly, so a file with a
        ' different layout fails partway through or yields mismatched values.
        X.Filter = "Designdatei *.sfdesign|*.sfdesign"

        ' The saved directory is used as the start folder only while it still exists; otherwise
        ' the dialog uses its own default.
        If System.IO.Directory.Exists(My.Settings.Verzeichnis) = True Then X.InitialDirectory = My.Settings.Verzeichnis
        If X.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim B As FileStream = Nothing
            Try
                ' B is declared outside the Try so that the Finally block can close it even when
                ' opening or a later read throws.
                B = New FileStream(X.FileName, FileMode.Open, FileAccess.Read)
                ' ReadString expects the length-prefixed strings that BinaryWriter.Write(String)
                ' produces. The reader itself is never closed; closing B releases the file.
                Dim R As New BinaryReader(B)

                Dim int As Integer
                Dim bit As Boolean
                Dim txt As String
                Dim s As String

                ' The first six strings are read and discarded. They still occupy slots in the
                ' layout and must be consumed so that the following fields line up.
                s = R.ReadString
                s = R.ReadString
                s = R.ReadString
                s = R.ReadString
                s = R.ReadString
                s = R.ReadString
                My.Settings.Bankleitzahl = R.ReadString
                My.Settings.Bankverbindung = R.ReadString
                My.Settings.Bildgröße = R.ReadSingle
                My.Settings.Bildpfad = R.ReadString
                My.Settings.Breite = R.ReadSingle
                ' Each font record is stored as name, size, then four booleans in the order L, U,
                ' A, I. Reads must follow that order exactly.
                Name = R.ReadString
                Größe = R.ReadSingle
                Dim DocL As Boolean = R.ReadBoolean
                Dim DocU As Boolean = R.ReadBoolean
                Dim DocA As Boolean = R.ReadBoolean
                Dim DocI As Boolean = R.ReadBoolean

                DocA = False
                DocI = False
                Stil = Drawing.FontStyle.Regular
                ' FontStyle members are distinct bit flags, so adding each one at most once equals
                ' a bitwise Or. For example, L and U both true give Bold (1) plus Italic (2),
                ' which is 3.
                If DocL = True Then Stil = Stil + Drawing.FontStyle.Bold
                If DocU = True Then Stil = Stil + Drawing.FontStyle.Italic
                If DocI = True Then Stil = Stil + Drawing.FontStyle.Strikeout
                If DocA = True Then Stil = Stil + Drawing.FontStyle.Underline

                ' The Font constructor throws when the size is not greater than zero, and the
                ' Catch below then ends the whole load.
                My.Settings.Brieffont = New Font(Name, Größe, Stil)
                int = R.ReadInt32
                ' Colors are stored as packed 32-bit ARGB integers. For example, -16777216 yields
                ' alpha 255 with red, green and blue 0, which is opaque black.
                My.Settings.BrieffontFarbe = color.FromArgb(Int)
                ' Two more strings are discarded to keep their positions in the layout.
                s = R.ReadString
                s = R.ReadString
                My.Settings.DruckAusgleichX = R.ReadSingle
                My.Settings.DruckAusgleichY = R.ReadSingle
                My.Settings.Fax = R.ReadString
                My.Settings.Firma = R.ReadString
                Name = R.ReadString
                Größe = R.ReadSingle
                DocL = R.ReadBoolean
                DocU = R.ReadBoolean
                DocA = R.ReadBoolean
                DocI = R.ReadBoolean

                DocA = False
                DocI = False
                Stil = Drawing.FontStyle.Regular
                If DocL = True Then Stil = Stil + Drawing.FontStyle.Bold
                If DocU = True Then Stil = Stil + Drawing.FontStyle.Italic
                If DocI = True Then Stil = Stil + Drawing.FontStyle.Strikeout
                If DocA = True Then Stil = Stil + Drawing.FontStyle.Underline

                My.Settings.Font = New Font(Name, Größe, Stil)
                Stil = Drawing.FontStyle.Regular
                Name = R.ReadString
                Größe = R.ReadSingle
                DocL = R.ReadBoolean
                DocU = R.ReadBoolean
                DocA = R.ReadBoolean
                DocI = R.ReadBoolean

                DocA = False
                DocI = False
                Stil = Drawing.FontStyle.Regular
                If DocL = True Then Stil = Stil + Drawing.FontStyle.Bold
                If DocU = True Then Stil = Stil + Drawing.FontStyle.Italic
                If DocI = True Then Stil = Stil + Drawing.FontStyle.Strikeout
                If DocA = True Then Stil = Stil + Drawing.FontStyle.Underline


                My.Settings.FontAdresse = New Font(Name, Größe, Stil)
                Name = R.ReadString
                Größe = R.ReadSingle
                DocL = R.ReadBoolean
                DocU = R.ReadBoolean
                DocA = R.ReadBoolean
                DocI = R.ReadBoolean

                DocA = False
                DocI = False
                Stil = Drawing.FontStyle.Regular
                If DocL = True Then Stil = Stil + Drawing.FontStyle.Bold
                If DocU = True Then Stil = Stil + Drawing.FontStyle.Italic
                If DocI = True Then Stil = Stil + Drawing.FontStyle.Strikeout
                If DocA = True Then Stil = Stil + Drawing.FontStyle.Underline

                My.Settings.FontAdresseKlein = New Font(Name, Größe, Stil)

                Stil = Drawing.FontStyle.Regular
                Name = R.ReadString
                Größe = R.ReadSingle
                DocL = R.ReadBoolean
                DocU = R.ReadBoolean
                DocA = R.ReadBoolean
                DocI = R.ReadBoolean

                DocA = False
                DocI = False
                Stil = Drawing.FontStyle.Regular
                If DocL = True Then Stil = Stil + Drawing.FontStyle.Bold
                If DocU = True Then Stil = Stil + Drawing.FontStyle.Italic
                If DocI = True Then Stil = Stil + Drawing.FontStyle.Strikeout
                If DocA = True Then Stil = Stil + Drawing.FontStyle.Underline

                My.Settings.FontKlein = New Font(Name, Größe, Stil)


                ' Three colors follow in a row, each in the same packed ARGB form.
                int = R.ReadInt32
                My.Settings.FontAdresseFarbe = color.FromArgb(Int)
                int = R.ReadInt32
                My.Settings.FontAdresseKleinFarbe = color.FromArgb(Int)
                int = R.ReadInt32
                My.Settings.Hintergrundfarbe = color.FromArgb(Int)

                My.Settings.Höhe = R.ReadSingle
                My.Settings.Homepage = R.ReadString
                My.Settings.Iban = R.ReadString
                My.Settings.Kontonummer = R.ReadString
                My.Settings.LinieOben = R.ReadBoolean
                My.Settings.LinieUnten = R.ReadBoolean
                My.Settings.Mail = R.ReadString
                My.Settings.Mobil = R.ReadString
                My.Settings.MusterBild = R.ReadInt32
                ' The stored index is checked against prg.Muster. If that array's upper bound is 9
                ' and the file holds 12, the index becomes 0. Only values above the bound are
                ' reset.
                If My.Settings.MusterBild > prg.Muster.GetUpperBound(0) Then My.Settings.MusterBild = 0
                My.Settings.MusterHelligkeit = R.ReadSingle
                My.Settings.Musterrand = R.ReadSingle
                My.Settings.MusterrandAktiv = R.ReadBoolean

                My.Settings.MusterSchnitt = R.ReadInt32
                My.Settings.MusterTransparenz = R.ReadSingle
                My.Settings.Name = R.ReadString
                My.Settings.Ort = R.ReadString
                My.Settings.Schnittmarken = R.ReadBoolean
                My.Settings.SeiteRandLinks = R.ReadSingle
                My.Settings.SeiteRandOben = R.ReadSingle
                My.Settings.SeiteRandRechts = R.ReadSingle
                My.Settings.SeiteRandUnten = R.ReadSingle
                My.Settings.Sonstiges1 = R.ReadString
                My.Settings.Steuernummer = R.ReadString
                My.Settings.Straße = R.ReadString
                My.Settings.Swift = R.ReadString
                My.Settings.Telefon = R.ReadString

                My.Settings.Textausrichtung = R.ReadInt32
                My.Settings.TextausrichtungUnten = R.ReadInt32


                ' FontFarbe is assigned again from a later field near the end, so after a complete
                ' load the value read here does not remain.
                int = R.ReadInt32
                My.Settings.FontFarbe = Drawing.Color.FromArgb(int)
                int = R.ReadInt32
                My.Settings.Textfarbe2 = Drawing.Color.FromArgb(int)
                My.Settings.UId = R.ReadString
                My.Settings.Zusatz = R.ReadString
                My.Settings.HintergrundFile = R.ReadString

                ' Only the names of these five panel fonts are read here. Their sizes come after
                ' the skipped block further on, and their style flags after that, so each Font is
                ' built only once all three parts are available.
                Dim PanelAbsender As String = R.ReadString
                Dim FontGrößePanelAbsender As Single
                Dim PanelAbsenderKlein As String = R.ReadString

                Dim FontGrößePanelAbsenderKlein As Single
                Dim PanelFont2 As String = R.ReadString
                Dim FontGrößePanelFont2 As Single
                Dim PanelKonto As String = R.ReadString
                Dim FontGrößePanelKonto As Single
                Dim PanelName As String = R.ReadString

                Dim FontGrößePanelName As Single

                My.Settings.MusterFile = R.ReadString
                ' Six strings are discarded before the image-type marker.
                s = R.ReadString
                s = R.ReadString
                s = R.ReadString
                s = R.ReadString
                s = R.ReadString
                s = R.ReadString

                ' Bildart is compared with "Res" after the stream is closed, to decide whether the
                ' picture is reloaded from Bildpfad.
                Dim Bildart As String = R.ReadString

                ' 36 strings are consumed without being used, keeping the stream aligned for the
                ' numeric fields that follow.
                For i As Integer = 1 To 36
                    txt = R.ReadString
                Next

                My.Settings.MusterFarbverschiebung = R.ReadSingle
                My.Settings.Hintergrundart = R.ReadSingle
                My.Settings.HintergrundFarbüberlaufRichtung = R.ReadSingle         ' Int
                ' From here on, colors are stored as Single values. Assigning one to the Integer
                ' variable converts it before it is decoded as ARGB.
                int = R.ReadSingle
                My.Settings.HintergrundFarbüberlauf = Drawing.Color.FromArgb(Int) 'Color
                ' Size and color alternate for each of the five panel fonts, in the same order in
                ' which their names were read.
                FontGrößePanelAbsender = R.ReadSingle
                int = R.ReadSingle

                My.Settings.FontFarbeAbsender = Drawing.Color.FromArgb(int)
                FontGrößePanelAbsenderKlein = R.ReadSingle
                int = R.ReadSingle
                My.Settings.FontFarbeAbsenderKlein = Drawing.Color.FromArgb(int)
                FontGrößePanelFont2 = R.ReadSingle
                int = R.ReadSingle

                My.Settings.FontFarbeDatum = Drawing.Color.FromArgb(int)
                FontGrößePanelKonto = R.ReadSingle
                int = R.ReadSingle
                My.Settings.FontFarbeKonto = Drawing.Color.FromArgb(int)
                FontGrößePanelName = R.ReadSingle
                int = R.ReadSingle
                My.Settings.FontFarbeName = Drawing.Color.FromArgb(int)

                ' The pattern type and its gradient direction are stored as Single values, like
                ' the background settings above.
                My.Settings.Musterart = R.ReadSingle
                My.Settings.MusterFarbüberlaufrichtung = R.ReadSingle
                int = R.ReadSingle
                My.Settings.MusterFarbe = Drawing.Color.FromArgb(int)
                int = R.ReadSingle
                My.Settings.MusterFarbüberlauf = Drawing.Color.FromArgb(int)

                My.Settings.SeiteRandText = R.ReadSingle

                My.Settings.BildPositionLeft = R.ReadSingle
                My.Settings.BildPositionTop = R.ReadSingle
                Dim Zähler As Integer
                Dim Wert As Single
                ' 29 Single values are read and discarded.
                For Zähler = 1 To 29
                    Wert = R.ReadSingle
                Next

                DocL = R.ReadBoolean
                DocU = R.ReadBoolean
                DocA = R.ReadBoolean
                DocI = R.ReadBoolean
                DocA = False
                DocI = False
                Stil = Drawing.FontStyle.Regular
                If DocL = True Then Stil = Stil + Drawing.FontStyle.Bold
                If DocU = True Then Stil = Stil + Drawing.FontStyle.Italic
                If DocI = True Then Stil = Stil + Drawing.FontStyle.Strikeout
                If DocA = True Then Stil = Stil + Drawing.FontStyle.Underline

                My.Settings.FontAbsender = New Font(PanelAbsender, FontGrößePanelAbsender, Stil)
                DocL = R.ReadBoolean
                DocU = R.ReadBoolean
                DocA = R.ReadBoolean
                DocI = R.ReadBoolean
                DocA = False
                DocI = False
                Stil = Drawing.FontStyle.Regular
                If DocL = True Then Stil = Stil + Drawing.FontStyle.Bold
                If DocU = True Then Stil = Stil + Drawing.FontStyle.Italic
                If DocI = True Then Stil = Stil + Drawing.FontStyle.Strikeout
                If DocA = True Then Stil = Stil + Drawing.FontStyle.Underline

                My.Settings.FontAbsenderKlein = New Font(PanelAbsenderKlein, FontGrößePanelAbsenderKlein, Stil)
                DocL = R.ReadBoolean
                DocU = R.ReadBoolean
                DocA = R.ReadBoolean
                DocI = R.ReadBoolean
                DocA = False
                DocI = False
                Stil = Drawing.FontStyle.Regular
                If DocL = True Then Stil = Stil + Drawing.FontStyle.Bold
                If DocU = True Then Stil = Stil + Drawing.FontStyle.Italic
                If DocI = True Then Stil = Stil + Drawing.FontStyle.Strikeout
                If DocA = True Then Stil = Stil + Drawing.FontStyle.Underline

                ' FontDatum is assigned again by a later record below, so after a complete load
                ' that later font is the one kept.
                My.Settings.FontDatum = New Font(PanelFont2, FontGrößePanelFont2, Stil)
                DocL = R.ReadBoolean
                DocU = R.ReadBoolean
                DocA = R.ReadBoolean
                DocI = R.ReadBoolean
                DocA = False
                DocI = False
                Stil = Drawing.FontStyle.Regular
                If DocL = True Then Stil = Stil + Drawing.FontStyle.Bold
                If DocU = True Then Stil = Stil + Drawing.FontStyle.Italic
                If DocI = True Then Stil = Stil + Drawing.FontStyle.Strikeout
                If DocA = True Then Stil = Stil + Drawing.FontStyle.Underline

                My.Settings.FontKonto = New Font(PanelKonto, FontGrößePanelKonto, Stil)
                DocL = R.ReadBoolean
                DocU = R.ReadBoolean
                DocA = R.ReadBoolean
                DocI = R.ReadBoolean
                DocA = False
                DocI = False
                Stil = Drawing.FontStyle.Regular
                If DocL = True Then Stil = Stil + Drawing.FontStyle.Bold
                If DocU = True Then Stil = Stil + Drawing.FontStyle.Italic
                If DocI = True Then Stil = Stil + Drawing.FontStyle.Strikeout
                If DocA = True Then Stil = Stil + Drawing.FontStyle.Underline

                My.Settings.FontName = New Font(PanelName, FontGrößePanelName, Stil)

                My.Settings.LinieAbsender = R.ReadBoolean
                My.Settings.BildPositionManuell = R.ReadBoolean
                Dim Leer As Boolean = False
                ' 28 booleans are read and discarded.
                For Zähler = 1 To 28
                    Leer = R.ReadBoolean
                Next

                ' In these last four font records all four flags are applied, so underline and
                ' strikeout take effect here, unlike in the earlier fonts.
                Stil = Drawing.FontStyle.Regular
                txt = R.ReadString
                Größe = R.ReadSingle
                DocL = R.ReadBoolean
                DocU = R.ReadBoolean
                DocA = R.ReadBoolean
                DocI = R.ReadBoolean
                If DocL = True Then Stil = Stil + Drawing.FontStyle.Bold
                If DocU = True Then Stil = Stil + Drawing.FontStyle.Italic
                If DocI = True Then Stil = Stil + Drawing.FontStyle.Strikeout
                If DocA = True Then Stil = Stil + Drawing.FontStyle.Underline
                My.Settings.FontArtikel = New Font(txt, Größe, Stil)
                Stil = Drawing.FontStyle.Regular
                txt = R.ReadString
                Größe = R.ReadSingle
                DocL = R.ReadBoolean
                DocU = R.ReadBoolean
                DocA = R.ReadBoolean
                DocI = R.ReadBoolean
                If DocL = True Then Stil = Stil + Drawing.FontStyle.Bold
                If DocU = True Then Stil = Stil + Drawing.FontStyle.Italic
                If DocI = True Then Stil = Stil + Drawing.FontStyle.Strikeout
                If DocA = True Then Stil = Stil + Drawing.FontStyle.Underline
                My.Settings.FontArtikelüberschrift = New Font(txt, Größe, Stil)
                Stil = Drawing.FontStyle.Regular
                txt = R.ReadString
                Größe = R.ReadSingle
                DocL = R.ReadBoolean
                DocU = R.ReadBoolean
                DocA = R.ReadBoolean
                DocI = R.ReadBoolean
                If DocL = True Then Stil = Stil + Drawing.FontStyle.Bold
                If DocU = True Then Stil = Stil + Drawing.FontStyle.Italic
                If DocI = True Then Stil = Stil + Drawing.FontStyle.Strikeout
                If DocA = True Then Stil = Stil + Drawing.FontStyle.Underline
                My.Settings.FontDatum = New Font(txt, Größe, Stil)
                Stil = Drawing.FontStyle.Regular
                txt = R.ReadString
                Größe = R.ReadSingle
                DocL = R.ReadBoolean
                DocU = R.ReadBoolean
                DocA = R.ReadBoolean
                DocI = R.ReadBoolean
                If DocL = True Then Stil = Stil + Drawing.FontStyle.Bold
                If DocU = True Then Stil = Stil + Drawing.FontStyle.Italic
                If DocI = True Then Stil = Stil + Drawing.FontStyle.Strikeout
                If DocA = True Then Stil = Stil + Drawing.FontStyle.Underline
                My.Settings.FontRechnung = New Font(txt, Größe, Stil)
                ' Four closing colors are read. FontFarbe set here replaces the one read earlier.
                int = R.ReadInt32
                My.Settings.FontFarbe = Drawing.Color.FromArgb(int)
                int = R.ReadInt32
                My.Settings.FontFarbeArtikel = Drawing.Color.FromArgb(int)
                int = R.ReadInt32
                My.Settings.FontFarbeArtikelüberschrift = Drawing.Color.FromArgb(int)
                int = R.ReadInt32
                My.Settings.FontFarbeRechnung = Drawing.Color.FromArgb(int)

                Dim strLen As Int32
                ' Each embedded image is a 32-bit length followed by that many bytes. A length of
                ' zero or less means there is no image and no bytes follow.
                strLen = R.ReadInt32() 'Länge des byte-arrays auslesen
                ' The field is cleared first so that an image from an earlier design does not
                ' survive when this file contains none.
                prg.Bild = Nothing
                If strLen > 0 Then
                    Dim imageBytes() As Byte
                    imageBytes = R.ReadBytes(strLen) 'Byte-Array auslesen
                    ' ReadBytes returns fewer bytes than requested at the end of the stream, and
                    ' an empty array when none remain. An empty array is treated as no image.
                    If imageBytes.Length > 0 Then
                        ' The MemoryStream is left open because an Image created by FromStream
                        ' needs its source stream for as long as the image is in use.
                        Dim ms As New System.IO.MemoryStream(imageBytes) 'daraus ein Stream machen
                        prg.Bild = Drawing.Image.FromStream(ms)
                    End If
                End If
                ' The second and third blocks use the same length-prefixed form for the pattern
                ' image and the background image.
                strLen = R.ReadInt32
                prg.bildMuster = Nothing
                If strLen > 0 Then
                    Dim imageBytes() As Byte
                    imageBytes = R.ReadBytes(strLen)
                    If imageBytes.Length > 0 Then
                        Dim ms As New System.IO.MemoryStream(imageBytes)
                        prg.bildMuster = Drawing.Image.FromStream(ms)
                    End If
                End If

                strLen = R.ReadInt32
                prg.bildHintergrund = Nothing
                If strLen > 0 Then
                    Dim imageBytes() As Byte
                    imageBytes = R.ReadBytes(strLen)
                    If imageBytes.Length > 0 Then
                        Dim ms As New System.IO.MemoryStream(imageBytes)
                        prg.bildHintergrund = Drawing.Image.FromStream(ms)
                    End If
                End If

                ' Closing here releases the file before any image is loaded from disk. The Finally
                ' block closes B again on every path, and closing an already closed FileStream has
                ' no further effect.
                B.Close()

                'beim aufrufen des Designs, soll auch wieder das entsprechende Bild geladen werden
                If Bildart = "Res" Then

                    ' When the marker is "Res" and Bildpfad names an existing file, the picture on
                    ' disk replaces the one embedded in the design; otherwise the embedded image
                    ' stays.
                    If My.Settings.Bildpfad <> "" Then
                        If System.IO.File.Exists(My.Settings.Bildpfad) = True Then
                            prg.Bild = Bitmap.FromFile(My.Settings.Bildpfad)
                        End If
                    End If
                End If

                ' TrackBar.Value throws when the value lies outside Minimum to Maximum, and the
                ' Catch below handles that. The Single settings are converted to Integer on
                ' assignment.
                TrackBarFarbverschiebung.Value = My.Settings.MusterFarbverschiebung
                ' Brightness is scaled by ten for the track bar, so a stored 0.5 becomes 5.
                TrackBarHelligkeit.Value = My.Settings.MusterHelligkeit * 10
                TrackBarTransparenz.Value = My.Settings.MusterTransparenz
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                If B IsNot Nothing Then B.Close()
            End Try

            ' The steps below run after both success and failure. Brieftext is not read from the
            ' file, so the text box shows the value already held in the settings.
            TextBoxBrief.Text = My.Settings.Brieftext
            Me.Refresh()
            PanelMusterBild.Invalidate()
            PanelMusterSchnitt.Invalidate()
            ' Called last, so it runs after the settings and images above have been replaced.
            prg.createVisitenkarte()
        End If
    End Sub

#End Region
#End Region
#End Region
End Class
