' Loads a saved letter design from a binary file into My.Settings and the shared prg images, then
' redraws the preview. The file is read strictly in sequence, so the order of reads must match the
' order in which the file was written. The remaining handlers keep the form in step with the
' settings. Text boxes share a restartable timer, so a burst of typing leads to a single call to
' prg.createVisitenkarte. Missing pattern images are downloaded into prg.PfadMuster and appended
' to prg.Muster, and the tab choice decides which of two buttons is visible.
Imports System.IO

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every Read call advances the stream by the size of its type. Inserting, removing or
    ''' reordering a single read shifts every later field and corrupts the rest of the load.
    ''' </summary>
    Private Sub LadenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim openFileDialog1 As New OpenFileDialog
        ' Only files with the Fixbrief extension are offered in the dialog.
        openFileDialog1.Filter = "Briefdatei *.Fixbrief|*.Fixbrief"

        ' The stored folder is used as the starting folder only when it still exists; otherwise
        ' the dialog picks its own.
        If Directory.Exists(My.Settings.Verzeichnis) Then
            openFileDialog1.InitialDirectory = My.Settings.Verzeichnis
        End If

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim fsread As FileStream = Nothing
            Try
                ' All three images are cleared before reading, so nothing from the previous design
                ' survives. If the read fails, they stay cleared.
                prg.Bild = Nothing
                prg.bildHintergrund = Nothing
                prg.bildMuster = Nothing

                ' FileMode.Open throws when the file has vanished; the Catch below reports it.
                fsread = New FileStream(openFileDialog1.FileName, FileMode.Open, FileAccess.Read)
                Dim binread As New BinaryReader(fsread)

                ' ReadString reads a length-prefixed string. ReadSingle reads 4 bytes, and
                ' ReadBoolean reads 1 byte.
                My.Settings.AdrFirma = binread.ReadString
                My.Settings.AdrName = binread.ReadString
                My.Settings.AdrOrt = binread.ReadString
                My.Settings.AdrPosition = binread.ReadString
                My.Settings.AdrPostfach = binread.ReadString
                My.Settings.AdrStraße = binread.ReadString
                My.Settings.Bankleitzahl = binread.ReadString
                My.Settings.Bankverbindung = binread.ReadString
                My.Settings.Bildgröße = binread.ReadSingle
                My.Settings.Bildpfad = binread.ReadString
                My.Settings.Breite = binread.ReadSingle

                ' A font record is a family string, a Single size and four Booleans. Only the
                ' first two Booleans (bold, italic) reach the style, because the third and fourth
                ' are forced to False after being read.
                Dim impFontFamilieBrief As String
                impFontFamilieBrief = binread.ReadString
                Dim impFontSizeBrief As Single
                impFontSizeBrief = binread.ReadSingle
                Dim impb1 As Boolean
                Dim impb2 As Boolean
                Dim impb3 As Boolean
                Dim impb4 As Boolean
                impb1 = binread.ReadBoolean
                impb2 = binread.ReadBoolean
                impb3 = binread.ReadBoolean
                impb4 = binread.ReadBoolean
                impb3 = False
                impb4 = False
                Dim impfs As FontStyle
                impfs = FontStyle.Regular
                ' FontStyle values are bit flags: Regular 0, Bold 1, Italic 2. Adding each flag at
                ' most once to Regular equals combining them, so bold plus italic gives 3.
                If impb1 Then impfs += FontStyle.Bold
                If impb2 Then impfs += FontStyle.Italic
                If impb4 Then impfs += FontStyle.Underline
                If impb3 Then impfs += FontStyle.Strikeout
                ' This first size is not raised to a minimum. A stored size of zero or less makes
                ' the Font constructor throw, and the load ends in the Catch.
                My.Settings.Brieffont = New Font(impFontFamilieBrief, impFontSizeBrief, impfs)

                Dim impc As Integer
                ' Colors are stored as 32-bit ARGB integers. For example, -16777216 (alpha 255,
                ' RGB 0) becomes opaque black.
                impc = binread.ReadInt32
                My.Settings.BrieffontFarbe = Color.FromArgb(impc)


                My.Settings.Briefdatumstext = binread.ReadString
                My.Settings.Brieftext = binread.ReadString
                My.Settings.DruckAusgleichX = binread.ReadSingle
                My.Settings.DruckAusgleichY = binread.ReadSingle
                My.Settings.Fax = binread.ReadString
                My.Settings.Firma = binread.ReadString
                ' The variables are reused for the next font record. A size below 1 is replaced by
                ' 8, so a stored 0 becomes 8 pt.
                impFontFamilieBrief = binread.ReadString
                impFontSizeBrief = binread.ReadSingle
                If impFontSizeBrief < 1 Then impFontSizeBrief = 8
                impb1 = binread.ReadBoolean
                impb2 = binread.ReadBoolean
                impb3 = binread.ReadBoolean
                impb4 = binread.ReadBoolean
                impb3 = False
                impb4 = False
                impfs = FontStyle.Regular
                If impb1 Then impfs += FontStyle.Bold
                If impb2 Then impfs += FontStyle.Italic
                If impb4 Then impfs += FontStyle.Underline
                If impb3 Then impfs += FontStyle.Strikeout
                My.Settings.Font = New Font(impFontFamilieBrief, impFontSizeBrief, impfs)
                impfs = FontStyle.Regular

                impFontFamilieBrief = binread.ReadString
                impFontSizeBrief = binread.ReadSingle
                If impFontSizeBrief < 1 Then impFontSizeBrief = 8
                impb1 = binread.ReadBoolean
                impb2 = binread.ReadBoolean
                impb3 = binread.ReadBoolean
                impb4 = binread.ReadBoolean
                impb3 = False
                impb4 = False
                impfs = FontStyle.Regular
                If impb1 Then impfs += FontStyle.Bold
                If impb2 Then impfs += FontStyle.Italic
                If impb4 Then impfs += FontStyle.Underline
                If impb3 Then impfs += FontStyle.Strikeout
                My.Settings.FontAdresse = New Font(impFontFamilieBrief, impFontSizeBrief, impfs)

                impFontFamilieBrief = binread.ReadString
                impFontSizeBrief = binread.ReadSingle
                If impFontSizeBrief < 1 Then impFontSizeBrief = 8
                impb1 = binread.ReadBoolean
                impb2 = binread.ReadBoolean
                impb3 = binread.ReadBoolean
                impb4 = binread.ReadBoolean
                impb3 = False
                impb4 = False
                impfs = FontStyle.Regular
                If impb1 Then impfs += FontStyle.Bold
                If impb2 Then impfs += FontStyle.Italic
                If impb4 Then impfs += FontStyle.Underline
                If impb3 Then impfs += FontStyle.Strikeout
                My.Settings.FontAdresseKlein = New Font(impFontFamilieBrief, impFontSizeBrief, impfs)

                impfs = FontStyle.Regular

                impFontFamilieBrief = binread.ReadString
                impFontSizeBrief = binread.ReadSingle
                If impFontSizeBrief < 1 Then impFontSizeBrief = 8
                impb1 = binread.ReadBoolean
                impb2 = binread.ReadBoolean
                impb3 = binread.ReadBoolean
                impb4 = binread.ReadBoolean
                impb3 = False
                impb4 = False
                impfs = FontStyle.Regular
                If impb1 Then impfs += FontStyle.Bold
                If impb2 Then impfs += FontStyle.Italic
                If impb4 Then impfs += FontStyle.Underline
                If impb3 Then impfs += FontStyle.Strikeout
                My.Settings.FontKlein = New Font(impFontFamilieBrief, impFontSizeBrief, impfs)


                ' Three colors follow in a fixed order: address, small address, background.
                impc = binread.ReadInt32
                My.Settings.FontAdresseFarbe = Color.FromArgb(impc)

                impc = binread.ReadInt32
                My.Settings.FontAdresseKleinFarbe = Color.FromArgb(impc)

                impc = binread.ReadInt32
                My.Settings.Hintergrundfarbe = Color.FromArgb(impc)

                My.Settings.Höhe = binread.ReadSingle
                My.Settings.Homepage = binread.ReadString
                My.Settings.Iban = binread.ReadString
                My.Settings.Kontonummer = binread.ReadString
                My.Settings.LinieOben = binread.ReadBoolean
                My.Settings.LinieUnten = binread.ReadBoolean
                My.Settings.Mail = binread.ReadString
                My.Settings.Mobil = binread.ReadString

                ' A pattern index above the upper bound of prg.Muster falls back to 0. For
                ' example, a stored 12 with patterns up to index 10 gives 0.
                My.Settings.MusterBild = binread.ReadInt32
                If My.Settings.MusterBild > prg.Muster.GetUpperBound(0) Then My.Settings.MusterBild = 0
                My.Settings.MusterHelligkeit = binread.ReadSingle
                My.Settings.Musterrand = binread.ReadSingle
                My.Settings.MusterrandAktiv = binread.ReadBoolean
                My.Settings.MusterSchnitt = binread.ReadInt32
                My.Settings.MusterTransparenz = binread.ReadSingle
                My.Settings.Name = binread.ReadString
                My.Settings.Ort = binread.ReadString
                My.Settings.Schnittmarken = binread.ReadBoolean
                My.Settings.SeiteRandLinks = binread.ReadSingle
                My.Settings.SeiteRandOben = binread.ReadSingle
                My.Settings.SeiteRandRechts = binread.ReadSingle
                My.Settings.SeiteRandUnten = binread.ReadSingle
                My.Settings.Sonstiges1 = binread.ReadString
                My.Settings.Steuernummer = binread.ReadString
                My.Settings.Straße = binread.ReadString
                My.Settings.Swift = binread.ReadString
                My.Settings.Telefon = binread.ReadString
                My.Settings.Textausrichtung = binread.ReadInt32
                My.Settings.TextausrichtungUnten = binread.ReadInt32

                ' A stored 0 means "not set" and keeps the current color. A fully transparent
                ' black can therefore never be loaded here.
                impc = binread.ReadInt32
                If impc <> 0 Then My.Settings.FontFarbe = Color.FromArgb(impc)


                impc = binread.ReadInt32
                If impc <> 0 Then My.Settings.Textfarbe2 = Color.FromArgb(impc)

                My.Settings.UId = binread.ReadString
                My.Settings.Zusatz = binread.ReadString
                My.Settings.HintergrundFile = binread.ReadString

                ' Five font family names come here. Their sizes and colors follow after the
                ' skipped blocks, and their styles come even later, so these fonts are only built
                ' near the end.
                Dim impFontFamilieAbsender As String = binread.ReadString
                Dim impFontSizeAbsender As Single

                Dim impFontFamilieAbsenderKlein As String = binread.ReadString
                Dim impFontSizeAbsenderKlein As Single

                Dim impFontFamilieDatum As String = binread.ReadString
                Dim impFontSizeDatum As Single

                Dim impFontFamilieKonto As String = binread.ReadString
                Dim impFontSizeKonto As Single

                Dim impFontFamilieName As String = binread.ReadString 'Schriftart
                Dim impFontSizeName As Single 'Schriftgröße

                My.Settings.MusterFile = binread.ReadString
                My.Settings.Betreff = binread.ReadString
                ' The literal "Res" is stored in place of a value and is turned into an empty
                ' string on load. The same rule applies to the five address fields below.
                If My.Settings.Betreff = "Res" Then My.Settings.Betreff = ""

                My.Settings.AdrAnrede = binread.ReadString
                If My.Settings.AdrAnrede = "Res" Then My.Settings.AdrAnrede = ""

                My.Settings.AdrVorname = binread.ReadString
                If My.Settings.AdrVorname = "Res" Then My.Settings.AdrVorname = ""

                My.Settings.AdrPLZ = binread.ReadString
                If My.Settings.AdrPLZ = "Res" Then My.Settings.AdrPLZ = ""

                My.Settings.AdrKategorie = binread.ReadString
                If My.Settings.AdrKategorie = "Res" Then My.Settings.AdrKategorie = ""

                My.Settings.AdrLand = binread.ReadString
                If My.Settings.AdrLand = "Res" Then My.Settings.AdrLand = ""

                Dim impBilddatei As String

                ' This string decides whether image blocks follow at the end. "Res" means no
                ' blocks, and the picture is taken from Bildpfad.
                impBilddatei = binread.ReadString

                ' 36 strings are read and discarded to step over a fixed block. The count must
                ' match the writer exactly.
                For pz = 1 To 36
                    binread.ReadString()
                Next


                My.Settings.MusterFarbverschiebung = binread.ReadSingle
                My.Settings.Hintergrundart = binread.ReadSingle
                My.Settings.HintergrundFarbüberlaufRichtung = binread.ReadSingle

                ' These colors are stored as Single and converted with CInt, which rounds to the
                ' nearest integer. Every opaque color lies between -16777216 and -1, and Single
                ' holds those values exactly.
                impc = CInt(binread.ReadSingle)
                My.Settings.HintergrundFarbüberlauf = Color.FromArgb(impc)

                ' This size pairs with the sender family name read earlier; the font itself is
                ' built after the style flags.
                impFontSizeAbsender = binread.ReadSingle

                impc = CInt(binread.ReadSingle)
                If impc <> 0 Then My.Settings.FontFarbeAbsender = Color.FromArgb(impc)

                impFontSizeAbsenderKlein = binread.ReadSingle

                impc = CInt(binread.ReadSingle)
                If impc <> 0 Then My.Settings.FontFarbeAbsenderKlein = Color.FromArgb(impc)

                impFontSizeDatum = binread.ReadSingle

                impc = CInt(binread.ReadSingle)
                If impc <> 0 Then My.Settings.FontFarbeDatum = Color.FromArgb(impc)

                impFontSizeKonto = binread.ReadSingle

                impc = CInt(binread.ReadSingle)
                If impc <> 0 Then My.Settings.FontFarbeKonto = Color.FromArgb(impc)


                impFontSizeName = binread.ReadSingle

                impc = CInt(binread.ReadSingle)
                If impc <> 0 Then My.Settings.FontFarbeName = Color.FromArgb(impc)


                ' Musterart and the gradient direction are stored as Single and assigned directly.
                My.Settings.Musterart = binread.ReadSingle

                My.Settings.MusterFarbüberlaufrichtung = binread.ReadSingle

                impc = CInt(binread.ReadSingle)
                If impc <> 0 Then My.Settings.MusterFarbe = Color.FromArgb(impc)


                impc = CInt(binread.ReadSingle)
                If impc <> 0 Then My.Settings.MusterFarbüberlauf = Color.FromArgb(impc)


                My.Settings.SeiteRandText = binread.ReadSingle
                My.Settings.BildPositionLeft = binread.ReadSingle
                My.Settings.BildPositionTop = binread.ReadSingle

                ' 29 Singles are read and discarded to keep the stream aligned with the writer.
                For pz = 1 To 29
                    binread.ReadSingle()
                Next

                impb1 = binread.ReadBoolean
                impb2 = binread.ReadBoolean
                impb3 = binread.ReadBoolean
                impb4 = binread.ReadBoolean
                impb3 = False
                impb4 = False
                impfs = FontStyle.Regular
                If impb1 Then impfs += FontStyle.Bold
                If impb2 Then impfs += FontStyle.Italic
                If impb4 Then impfs += FontStyle.Underline
                If impb3 Then impfs += FontStyle.Strikeout
                ' The font is replaced only for a positive size; a size of 0 or less keeps the
                ' current setting. The same rule holds for the four fonts below.
                If impFontSizeAbsender > 0 Then My.Settings.FontAbsender = New Font(impFontFamilieAbsender, impFontSizeAbsender, impfs)

                impb1 = binread.ReadBoolean
                impb2 = binread.ReadBoolean
                impb3 = binread.ReadBoolean
                impb4 = binread.ReadBoolean
                impb3 = False
                impb4 = False
                impfs = FontStyle.Regular
                If impb1 Then impfs += FontStyle.Bold
                If impb2 Then impfs += FontStyle.Italic
                If impb4 Then impfs += FontStyle.Underline
                If impb3 Then impfs += FontStyle.Strikeout
                If impFontSizeAbsenderKlein > 0 Then My.Settings.FontAbsenderKlein = New Font(impFontFamilieAbsenderKlein, impFontSizeAbsenderKlein, impfs)

                impb1 = binread.ReadBoolean
                impb2 = binread.ReadBoolean
                impb3 = binread.ReadBoolean
                impb4 = binread.ReadBoolean
                impb3 = False
                impb4 = False
                impfs = FontStyle.Regular
                If impb1 Then impfs += FontStyle.Bold
                If impb2 Then impfs += FontStyle.Italic
                If impb4 Then impfs += FontStyle.Underline
                If impb3 Then impfs += FontStyle.Strikeout
                If impFontSizeDatum > 0 Then My.Settings.FontDatum = New Font(impFontFamilieDatum, impFontSizeDatum, impfs)


                impb1 = binread.ReadBoolean
                impb2 = binread.ReadBoolean
                impb3 = binread.ReadBoolean
                impb4 = binread.ReadBoolean
                impb3 = False
                impb4 = False
                impfs = FontStyle.Regular
                If impb1 Then impfs += FontStyle.Bold
                If impb2 Then impfs += FontStyle.Italic
                If impb4 Then impfs += FontStyle.Underline
                If impb3 Then impfs += FontStyle.Strikeout
                If impFontSizeKonto > 0 Then My.Settings.FontKonto = New Font(impFontFamilieKonto, impFontSizeKonto, impfs)

                impb1 = binread.ReadBoolean
                impb2 = binread.ReadBoolean
                impb3 = binread.ReadBoolean
                impb4 = binread.ReadBoolean
                impb3 = False
                impb4 = False
                impfs = FontStyle.Regular
                If impb1 Then impfs += FontStyle.Bold
                If impb2 Then impfs += FontStyle.Italic
                If impb4 Then impfs += FontStyle.Underline
                If impb3 Then impfs += FontStyle.Strikeout
                If impFontSizeName > 0 Then My.Settings.FontName = New Font(impFontFamilieName, impFontSizeName, impfs)

                ' Two flags follow, then 28 Booleans that are skipped to reach the image section.
                My.Settings.LinieAbsender = binread.ReadBoolean
                My.Settings.BildPositionManuell = binread.ReadBoolean

                For hk = 1 To 28
                    binread.ReadBoolean()
                Next

                ' When images are embedded, three blocks follow in order: picture, pattern,
                ' background. Each is an Int32 length followed by that many bytes, and a length of
                ' 0 or less leaves that image as Nothing.
                If impBilddatei <> "Res" Then

                    Dim memStream As MemoryStream
                    Dim byteArray As Byte()

                    'Bild laden
                    Dim capa As Integer
                    capa = binread.ReadInt32()
                    prg.Bild = Nothing
                    If capa > 0 Then
                        ' ReadBytes returns fewer bytes at the end of the stream. An empty result
                        ' is skipped, but a truncated one still goes to FromStream and can throw.
                        byteArray = binread.ReadBytes(capa)
                        If byteArray.Length > 0 Then
                            memStream = New MemoryStream(byteArray)
                            ' The MemoryStream is not closed, because an Image created from a
                            ' stream needs that stream for as long as the image is used.
                            prg.Bild = Image.FromStream(memStream)
                        End If
                    End If

                    'Musterbild laden
                    capa = binread.ReadInt32()
                    prg.bildMuster = Nothing
                    If capa > 0 Then
                        byteArray = binread.ReadBytes(capa)
                        If byteArray.Length > 0 Then
                            memStream = New MemoryStream(byteArray)
                            prg.bildMuster = Image.FromStream(memStream)
                        End If
                    End If


                    'Hintergrundbild laden
                    capa = binread.ReadInt32()
                    prg.bildHintergrund = Nothing
                    If capa > 0 Then
                        byteArray = binread.ReadBytes(capa)
                        If byteArray.Length > 0 Then
                            memStream = New MemoryStream(byteArray)
                            prg.bildHintergrund = Image.FromStream(memStream)
                        End If
                    End If

                End If

                ' The file is closed before the picture is loaded from disk. In the "Res" case,
                ' the picture is reloaded from Bildpfad only if that file exists, and otherwise
                ' stays empty.
                fsread.Close()
                If impBilddatei = "Res" Then
                    If My.Settings.Bildpfad <> "" Then
                        If File.Exists(My.Settings.Bildpfad) Then
                            prg.Bild = Image.FromFile(My.Settings.Bildpfad)
                        End If
                    End If
                End If


                ' The track bars are synchronized to the loaded values. Brightness is scaled by
                ' 10, so 0.5 becomes 5. A value outside a bar's range throws and is reported by
                ' the Catch.
                TrackBarFarbverschiebung.Value = CInt(My.Settings.MusterFarbverschiebung)
                TrackBarHelligkeit.Value = CInt(My.Settings.MusterHelligkeit * 10)
                TrackBarTransparenz.Value = CInt(My.Settings.MusterTransparenz)

            Catch ex As Exception
                ' Any read error, including end of stream on a short file, closes the file and shows
                ' the message. Settings already assigned before the error stay in place.
                If fsread IsNot Nothing Then fsread.Close()
                MessageBox.Show(ex.Message)
            End Try

            ' This runs after the Try even when reading failed, so the form shows whatever
            ' settings were loaded up to the error.
            TextBoxBrief.Text = My.Settings.Brieftext

            Me.Refresh()
            PanelMusterBild.Invalidate()
            PanelMusterSchnitt.Invalidate()
            ' The preview is rebuilt last, after all settings and images are in place.
            prg.createVisitenkarte()
        End If
    End Sub

    Private Sub InfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InfoToolStripMenuItem.Click
        FormInfo.ShowDialog()
    End Sub


    ''' <summary>
    ''' The timer is stopped first so each expiry redraws only once. The handlers below restart it
    ''' while the user types.
    ''' </summary>
    Private Sub TimerRefresh_Tick(sender As Object, e As EventArgs) Handles TimerRefresh.Tick
        TimerRefresh.Stop()
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()
    End Sub

    ''' <summary>
    ''' The check on Focused means only typing by the user schedules a redraw, not text set while
    ''' the box lacks focus. Stopping and restarting resets the interval, so a redraw happens once,
    ''' after the last keystroke in a burst.
    ''' </summary>
    Private Sub TextBoxSteuernummer_TextChanged(sender As Object, e As EventArgs) Handles TextBoxSteuernummer.TextChanged
        If TextBoxSteuernummer.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    ''' <summary>
    ''' This uses the same delayed redraw as the tax number box.
    ''' </summary>
    Private Sub TextBoxUID_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUID.TextChanged
        If TextBoxUID.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    ''' <summary>
    ''' This uses the same delayed redraw as the tax number box.
    ''' </summary>
    Private Sub TextBoxSonstiges1_TextChanged(sender As Object, e As EventArgs) Handles TextBoxSonstiges1.TextChanged
        If TextBoxSonstiges1.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    ''' <summary>
    ''' This uses the same delayed redraw as the tax number box.
    ''' </summary>
    Private Sub TextBoxBank_TextChanged(sender As Object, e As EventArgs) Handles TextBoxBank.TextChanged
        If TextBoxBank.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    ''' <summary>
    ''' This uses the same delayed redraw as the tax number box.
    ''' </summary>
    Private Sub TextBoxKontonummer_TextChanged(sender As Object, e As EventArgs) Handles TextBoxKontonummer.TextChanged
        If TextBoxKontonummer.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    ''' <summary>
    ''' This uses the same delayed redraw as the tax number box.
    ''' </summary>
    Private Sub TextBoxBankleitzahl_TextChanged(sender As Object, e As EventArgs) Handles TextBoxBankleitzahl.TextChanged
        If TextBoxBankleitzahl.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    ''' <summary>
    ''' This uses the same delayed redraw as the tax number box.
    ''' </summary>
    Private Sub TextBoxIban_TextChanged(sender As Object, e As EventArgs) Handles TextBoxIban.TextChanged
        If TextBoxIban.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    ''' <summary>
    ''' This uses the same delayed redraw as the tax number box.
    ''' </summary>
    Private Sub TextBoxSwift_TextChanged(sender As Object, e As EventArgs) Handles TextBoxSwift.TextChanged
        If TextBoxSwift.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles TabPage2.Click

    End Sub

    ''' <summary>
    ''' The chosen tab is stored in the settings. Exactly one of the two buttons is visible:
    ''' ButtonBrief on tab 0, ButtonDesign on any other tab.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        My.Settings.TabSelect = TabControl1.SelectedIndex
        If My.Settings.TabSelect = 0 Then
            ButtonDesign.Visible = False
            ButtonBrief.Visible = True
        Else
            ButtonDesign.Visible = True
            ButtonBrief.Visible = False
        End If
    End Sub


    Private Sub TextBoxBrief_SystemColorsChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Every edit is copied into the setting at once, so saving picks up the current text.
    ''' </summary>
    Private Sub TextBoxBrief_TextChanged(sender As Object, e As EventArgs)
        My.Settings.Brieftext = TextBoxBrief.Text
    End Sub

    Private Sub ButtonSpeichernBrief_Click(sender As Object, e As EventArgs) Handles ButtonSpeichernBrief.Click
        ' PerformClick runs the menu item's save handler, so the button and the menu share one
        ' save path.
        SpeichernToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonBriefschreiben_Click(sender As Object, e As EventArgs)
        ' This switches to the second tab (index 1).
        TabControl1.SelectTab(1)
    End Sub


    ''' <summary>
    ''' Goes through pattern numbers 1 to Mustermax and fetches any pattern whose small image is
    ''' missing, with the wait cursor shown throughout. A download error jumps to the outer Catch
    ''' and stops the loop, so later numbers are not fetched and the link stays visible for another
    ''' attempt.
    ''' </summary>
    Private Sub LinkLabelMusterladen_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelMusterladen.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim i As Integer
        Dim dateiname As String = ""
        Dim dateinameGroß As String = ""

        Try
            Dim temp As String = prg.PfadMuster + "SF_MusterKlein"
            For i = 1 To My.Settings.Mustermax
                ' File names carry a four-digit number, so i = 7 gives SF_MusterKlein0007.jpg and
                ' SF_Muster0007.jpg.
                dateiname = prg.PfadMuster + "SF_MusterKlein" + i.ToString("0000") + ".jpg"
                dateinameGroß = prg.PfadMuster + "SF_Muster" + i.ToString("0000") + ".jpg"

                ' Only a missing small file triggers a download. Numbers already on disk are
                ' skipped, so a repeated run resumes where the last one stopped.
                If Not File.Exists(dateiname) Then
                    ' The arguments show the progress UI, allow a 500 ms connection timeout,
                    ' overwrite an existing file, and throw if the user cancels.
                    My.Computer.Network.DownloadFile("http://downloads.letterhead.example/download/Grafikpaket/Muster2/SF_Muster" + i.ToString("0000") + ".jpg", dateinameGroß, "", "", True, 500, True, FileIO.UICancelOption.ThrowException)
                    My.Computer.Network.DownloadFile("http://downloads.letterhead.example/download/Grafikpaket/Muster2/SF_MusterKlein" + i.ToString("0000") + ".jpg", dateiname, "", "", True, 500, True, FileIO.UICancelOption.ThrowException)
                    My.Computer.Network.DownloadFile("http://downloads.letterhead.example/download/Grafikpaket/Muster2/SF_Muster" + i.ToString("0000") + ".jpg", dateinameGroß, "", "", True, 500, True, FileIO.UICancelOption.ThrowException)

                    Try
                        ' ReDim Preserve grows the array to upper bound i and keeps earlier
                        ' entries. The small image becomes pattern i.
                        ReDim Preserve prg.Muster(i)
                        prg.Muster(i) = New Bitmap(dateiname)

                        ' The newest pattern becomes the selected one, so the user sees each
                        ' download arrive.
                        My.Settings.MusterBild = i


                        ' Refresh paints immediately rather than queuing a paint. This lets the
                        ' panel update while the loop still holds the UI thread.
                        PanelMusterBild.Refresh()

                        prg.createVisitenkarte()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        ' If loading the image fails, the array is shrunk back so its upper bound
                        ' again matches the last usable pattern.
                        ReDim Preserve prg.Muster(i - 1)
                    End Try
                End If
            Next
            ' The link is hidden only after the whole loop has finished without a download error.
            LinkLabelMusterladen.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fehler beim Download", MessageBoxButtons.OK)
            Try
                ' Only the files of the current number are deleted, since they may be partial.
                ' Errors while deleting are ignored.
                If File.Exists(dateiname) Then File.Delete(dateiname)
                If File.Exists(dateinameGroß) Then File.Delete(dateinameGroß)
            Catch ex3 As Exception
            End Try
        End Try
        ' The cursor is reset after either outcome, because both Catch blocks fall through to
        ' here.
        Me.Cursor = Cursors.Default
    End Sub

    ' Supportanfrage
    '------------------------------------------------------------------------------------------------------

    Private Sub SupportanfrageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupportanfrageToolStripMenuItem.Click
        ' The mailto address is passed to the shell, which opens the default mail program. If no
        ' program handles it, the exception is swallowed and nothing happens.
        Dim mailadr As String

        mailadr = "mailto:info@letterhead.example"
        Try
            System.Diagnostics.Process.Start(mailadr)
        Catch
        End Try

    End Sub


    ''' <summary>
    ''' The dialog opens with the current letter font. Only OK stores the new font and rebuilds the
    ''' preview, and Cancel leaves everything unchanged.
    ''' </summary>
    Private Sub ButtonSchriftartBrief_Click(sender As Object, e As EventArgs)
        FontDialog1.Font = My.Settings.Brieffont
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            My.Settings.Brieffont = FontDialog1.Font
            prg.createVisitenkarte()
        End If
    End Sub

End Class
