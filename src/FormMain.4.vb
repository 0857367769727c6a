' Loads a saved letter-design file into My.Settings and the shared prg images, then refreshes the
' editor and rebuilds the preview through prg.createVisitenkarte. Several text boxes share one
' timer that delays preview rebuilding until typing pauses. A link downloads numbered pattern
' images, appends them to prg.Muster and selects the newest one. The file reader depends on a
' fixed binary field order, and the image, pattern index and trackbar values it restores must fit
' state that prg already holds.
Imports System.IO

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for a letter file, reads every stored setting in sequence, restores embedded or
    ''' path-based images, and then refreshes the controls and the preview.
    ''' </summary>
    Private Sub LadenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LadenToolStripMenuItem.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = ("Briefdatei *.Fixbrief|*.Fixbrief")
        ' The folder from settings is used as the start folder only if it still exists, so a stale
        ' path does not reach the dialog.
        If System.IO.Directory.Exists(My.Settings.Verzeichnis) Then ofd.InitialDirectory = My.Settings.Verzeichnis
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim stream As FileStream = Nothing
            Try
                ' The current image is disposed and all three images are cleared before reading,
                ' so images from the previous design never mix with the new file's; if reading
                ' fails they stay Nothing.
                If prg.Bild IsNot Nothing Then prg.Bild.Dispose()
                prg.Bild = Nothing
                prg.bildHintergrund = Nothing
                prg.bildMuster = Nothing
                ' BinaryReader has no field markers, so every value must be read in exactly this
                ' order and with these types; one extra or missing read shifts every later field.
                stream = New FileStream(ofd.FileName, FileMode.Open, FileAccess.Read)
                Dim br As New BinaryReader(stream)

                ' ReadString expects a length-prefixed string, so each text field carries its own
                ' length in the file.
                My.Settings.AdrFirma = br.ReadString
                My.Settings.AdrName = br.ReadString
                My.Settings.AdrOrt = br.ReadString
                My.Settings.AdrPosition = br.ReadString
                My.Settings.AdrPostfach = br.ReadString
                My.Settings.AdrStraße = br.ReadString
                My.Settings.Bankleitzahl = br.ReadString
                My.Settings.Bankverbindung = br.ReadString
                My.Settings.Bildgröße = br.ReadSingle
                My.Settings.Bildpfad = br.ReadString
                My.Settings.Breite = br.ReadSingle

                ' Each font block holds a face name, a Single size and four Boolean style flags,
                ' read in that order.
                Dim name As String = br.ReadString
                Dim gr As Single = br.ReadSingle
                Dim fett As Boolean = br.ReadBoolean
                Dim kursiv As Boolean = br.ReadBoolean
                Dim streiche As Boolean = br.ReadBoolean
                Dim unter As Boolean = br.ReadBoolean
                ' The strikeout and underline flags are read only to advance the stream and are
                ' then cleared, so only bold and italic reach the font; for example fett=True and
                ' kursiv=True give Bold + Italic, the value 3.
                streiche = False
                unter = False
                Dim fontst As FontStyle = FontStyle.Regular
                If fett = True Then fontst += FontStyle.Bold
                If kursiv = True Then fontst += FontStyle.Italic
                If unter = True Then fontst += FontStyle.Strikeout
                If streiche = True Then fontst += FontStyle.Underline
                My.Settings.Brieffont = New Font(name, gr, fontst)
                ' Colours are stored as 32-bit ARGB integers and rebuilt with Color.FromArgb.
                Dim ret As Integer = br.ReadInt32
                My.Settings.BrieffontFarbe = Color.FromArgb(ret)
                My.Settings.Briefdatumstext = br.ReadString
                My.Settings.Brieftext = br.ReadString
                My.Settings.DruckAusgleichX = br.ReadSingle
                My.Settings.DruckAusgleichY = br.ReadSingle
                My.Settings.Fax = br.ReadString
                My.Settings.Firma = br.ReadString

                name = br.ReadString
                gr = br.ReadSingle
                fett = br.ReadBoolean
                kursiv = br.ReadBoolean
                streiche = br.ReadBoolean
                unter = br.ReadBoolean
                streiche = False
                unter = False
                fontst = FontStyle.Regular
                If fett = True Then fontst += FontStyle.Bold
                If kursiv = True Then fontst += FontStyle.Italic
                If unter = True Then fontst += FontStyle.Strikeout
                If streiche = True Then fontst += FontStyle.Underline
                My.Settings.Font = New Font(name, gr, fontst)
                fontst = FontStyle.Regular
                name = br.ReadString
                gr = br.ReadSingle
                fett = br.ReadBoolean
                kursiv = br.ReadBoolean
                streiche = br.ReadBoolean
                unter = br.ReadBoolean
                streiche = False
                unter = False
                fontst = FontStyle.Regular
                If fett = True Then fontst += FontStyle.Bold
                If kursiv = True Then fontst += FontStyle.Italic
                If unter = True Then fontst += FontStyle.Strikeout
                If streiche = True Then fontst += FontStyle.Underline
                My.Settings.FontAdresse = New Font(name, gr, fontst)

                name = br.ReadString
                gr = br.ReadSingle
                fett = br.ReadBoolean
                kursiv = br.ReadBoolean
                streiche = br.ReadBoolean
                unter = br.ReadBoolean
                streiche = False
                unter = False
                fontst = FontStyle.Regular
                If fett = True Then fontst += FontStyle.Bold
                If kursiv = True Then fontst += FontStyle.Italic
                If unter = True Then fontst += FontStyle.Strikeout
                If streiche = True Then fontst += FontStyle.Underline
                My.Settings.FontAdresseKlein = New Font(name, gr, fontst)
                fontst = FontStyle.Regular
                name = br.ReadString
                gr = br.ReadSingle
                fett = br.ReadBoolean
                kursiv = br.ReadBoolean
                streiche = br.ReadBoolean
                unter = br.ReadBoolean
                streiche = False
                unter = False
                fontst = FontStyle.Regular
                If fett = True Then fontst += FontStyle.Bold
                If kursiv = True Then fontst += FontStyle.Italic
                If unter = True Then fontst += FontStyle.Strikeout
                If streiche = True Then fontst += FontStyle.Underline
                My.Settings.FontKlein = New Font(name, gr, fontst)
                ret = br.ReadInt32
                My.Settings.FontAdresseFarbe = Color.FromArgb(ret)
                ret = br.ReadInt32
                My.Settings.FontAdresseKleinFarbe = Color.FromArgb(ret)
                ret = br.ReadInt32
                My.Settings.Hintergrundfarbe = Color.FromArgb(ret)

                My.Settings.Höhe = br.ReadSingle
                My.Settings.Homepage = br.ReadString
                My.Settings.Iban = br.ReadString
                My.Settings.Kontonummer = br.ReadString
                My.Settings.LinieOben = br.ReadBoolean
                My.Settings.LinieUnten = br.ReadBoolean
                My.Settings.Mail = br.ReadString
                My.Settings.Mobil = br.ReadString
                My.Settings.MusterBild = br.ReadInt32
                ' A pattern index beyond the images currently in prg.Muster falls back to 0; for
                ' example, a stored 20 with an upper bound of 12 becomes 0, so drawing never
                ' indexes past the array.
                If My.Settings.MusterBild > prg.Muster.GetUpperBound(0) Then My.Settings.MusterBild = 0
                My.Settings.MusterHelligkeit = br.ReadSingle
                My.Settings.Musterrand = br.ReadSingle
                My.Settings.MusterrandAktiv = br.ReadBoolean
                My.Settings.MusterSchnitt = br.ReadInt32
                My.Settings.MusterTransparenz = br.ReadSingle
                My.Settings.Name = br.ReadString
                My.Settings.Ort = br.ReadString
                My.Settings.Schnittmarken = br.ReadBoolean
                My.Settings.SeiteRandLinks = br.ReadSingle
                My.Settings.SeiteRandOben = br.ReadSingle
                My.Settings.SeiteRandRechts = br.ReadSingle
                My.Settings.SeiteRandUnten = br.ReadSingle
                My.Settings.Sonstiges1 = br.ReadString
                My.Settings.Steuernummer = br.ReadString
                My.Settings.Straße = br.ReadString
                My.Settings.Swift = br.ReadString
                My.Settings.Telefon = br.ReadString
                My.Settings.Textausrichtung = br.ReadInt32
                My.Settings.TextausrichtungUnten = br.ReadInt32

                ret = br.ReadInt32
                My.Settings.FontFarbe = Color.FromArgb(ret)


                ret = br.ReadInt32
                My.Settings.Textfarbe2 = Color.FromArgb(ret)

                My.Settings.UId = br.ReadString
                My.Settings.Zusatz = br.ReadString
                My.Settings.HintergrundFile = br.ReadString

                ' These five font face names are only held here; their sizes come later among the
                ' colour fields, and their style flags come after the reserve blocks, where the
                ' fonts are finally built.
                Dim AbsenderFontFarbeName As String = br.ReadString
                Dim AbsenderFontKleinName As String = br.ReadString
                Dim DatumFontName As String = br.ReadString
                Dim KontoFontName As String = br.ReadString
                Dim NameFontName As String = br.ReadString
                My.Settings.MusterFile = br.ReadString

                My.Settings.Betreff = br.ReadString
                ' The literal "Res" marks an unused slot and is turned into an empty string, so it
                ' never shows up as real text.
                If My.Settings.Betreff = "Res" Then My.Settings.Betreff = ""
                My.Settings.AdrAnrede = br.ReadString
                If My.Settings.AdrAnrede = "Res" Then My.Settings.AdrAnrede = ""
                My.Settings.AdrVorname = br.ReadString
                If My.Settings.AdrVorname = "Res" Then My.Settings.AdrVorname = ""
                My.Settings.AdrPLZ = br.ReadString
                If My.Settings.AdrPLZ = "Res" Then My.Settings.AdrPLZ = ""
                My.Settings.AdrKategorie = br.ReadString
                If My.Settings.AdrKategorie = "Res" Then My.Settings.AdrKategorie = ""
                My.Settings.AdrLand = br.ReadString
                If My.Settings.AdrLand = "Res" Then My.Settings.AdrLand = ""
                ' This marker decides the image source: any value other than "Res" means three
                ' embedded image blocks follow at the end of the file, and "Res" means the image
                ' is loaded from Bildpfad instead.
                Dim BildZukunftKennzeichen As String = br.ReadString
                Dim zaehler As Integer
                ' Thirty-six reserved strings are read and discarded to keep the stream aligned
                ' with the fields that follow.
                For zaehler = 1 To 36
                    Dim DummyString As String = br.ReadString
                Next
                My.Settings.MusterFarbverschiebung = br.ReadSingle
                My.Settings.Hintergrundart = br.ReadSingle
                My.Settings.HintergrundFarbüberlaufRichtung = br.ReadSingle
                ' From here on the colour fields are stored as Single and converted to Integer
                ' before Color.FromArgb, so they must be read with ReadSingle and not ReadInt32.
                ret = br.ReadSingle
                My.Settings.HintergrundFarbüberlauf = Color.FromArgb(ret)

                ' Each stored size pairs with a face name read earlier; for example this value
                ' becomes the size of FontAbsender.
                Dim BrieftextHighlightGröße As Single = br.ReadSingle
                ret = br.ReadSingle
                My.Settings.FontFarbeAbsender = Color.FromArgb(ret)
                Dim FontAbsenderGrößeKlein As Single = br.ReadSingle
                ret = br.ReadSingle
                My.Settings.FontFarbeAbsenderKlein = Color.FromArgb(ret)
                Dim FontDatumGröße As Single = br.ReadSingle
                ret = br.ReadSingle
                My.Settings.FontFarbeDatum = Color.FromArgb(ret)
                Dim FontKontoGröße As Single = br.ReadSingle
                ret = br.ReadSingle
                My.Settings.FontFarbeKonto = Color.FromArgb(ret)
                Dim FontNameGröße As Single = br.ReadSingle
                ret = br.ReadSingle
                My.Settings.FontFarbeName = Color.FromArgb(ret)

                My.Settings.Musterart = br.ReadSingle
                My.Settings.MusterFarbüberlaufrichtung = br.ReadSingle

                ret = br.ReadSingle
                My.Settings.MusterFarbe = Color.FromArgb(ret)

                ret = br.ReadSingle
                My.Settings.MusterFarbüberlauf = Color.FromArgb(ret)
                My.Settings.SeiteRandText = br.ReadSingle
                My.Settings.BildPositionLeft = br.ReadSingle
                My.Settings.BildPositionTop = br.ReadSingle
                ' Twenty-nine reserved Single values are skipped for alignment.
                For zaehler = 1 To 29
                    Dim Reserve As Single = br.ReadSingle
                Next

                ' FontAbsender combines the face name read earlier, the size read among the
                ' colours and these flags; as before, only bold and italic take effect.
                Dim FontAbsenderFett As Boolean = br.ReadBoolean
                Dim FontAbsenderKursiv As Boolean = br.ReadBoolean
                Dim FontAbsenderStreiche As Boolean = br.ReadBoolean
                Dim FontAbsenderUnter As Boolean = br.ReadBoolean
                FontAbsenderStreiche = False
                FontAbsenderUnter = False
                fontst = FontStyle.Regular
                If FontAbsenderFett = True Then fontst += FontStyle.Bold
                If FontAbsenderKursiv = True Then fontst += FontStyle.Italic
                If FontAbsenderUnter = True Then fontst += FontStyle.Strikeout
                If FontAbsenderStreiche = True Then fontst += FontStyle.Underline
                My.Settings.FontAbsender = New Font(AbsenderFontFarbeName, BrieftextHighlightGröße, fontst)

                Dim FontAbsenderKleinFett As Boolean = br.ReadBoolean
                Dim FontAbsenderKleinKursiv As Boolean = br.ReadBoolean
                Dim FontAbsenderKleinStreiche As Boolean = br.ReadBoolean
                Dim FontAbsenderKleinUnter As Boolean = br.ReadBoolean
                FontAbsenderKleinStreiche = False
                FontAbsenderKleinUnter = False
                fontst = FontStyle.Regular
                If FontAbsenderKleinFett = True Then fontst += FontStyle.Bold
                If FontAbsenderKleinKursiv = True Then fontst += FontStyle.Italic
                If FontAbsenderKleinUnter = True Then fontst += FontStyle.Strikeout
                If FontAbsenderKleinStreiche = True Then fontst += FontStyle.Underline
                My.Settings.FontAbsenderKlein = New Font(AbsenderFontKleinName, FontAbsenderGrößeKlein, fontst)

                Dim FontDatumFett As Boolean = br.ReadBoolean
                Dim FontDatumKursiv As Boolean = br.ReadBoolean
                Dim FontDatumStreiche As Boolean = br.ReadBoolean
                Dim FontDatumUnter As Boolean = br.ReadBoolean
                FontDatumStreiche = False
                FontDatumUnter = False
                fontst = FontStyle.Regular
                If FontDatumFett = True Then fontst += FontStyle.Bold
                If FontDatumKursiv = True Then fontst += FontStyle.Italic
                If FontDatumUnter = True Then fontst += FontStyle.Strikeout
                If FontDatumStreiche = True Then fontst += FontStyle.Underline
                My.Settings.FontDatum = New Font(DatumFontName, FontDatumGröße, fontst)

                Dim FontKontoFett As Boolean = br.ReadBoolean
                Dim FontKontoKursiv As Boolean = br.ReadBoolean
                Dim FontKontoStreiche As Boolean = br.ReadBoolean
                Dim FontKontoUnter As Boolean = br.ReadBoolean
                FontKontoStreiche = False
                FontKontoUnter = False
                fontst = FontStyle.Regular
                If FontKontoFett = True Then fontst += FontStyle.Bold
                If FontKontoKursiv = True Then fontst += FontStyle.Italic
                If FontKontoUnter = True Then fontst += FontStyle.Strikeout
                If FontKontoStreiche = True Then fontst += FontStyle.Underline
                My.Settings.FontKonto = New Font(KontoFontName, FontKontoGröße, fontst)

                Dim FontNameFett As Boolean = br.ReadBoolean()
                Dim FontNameKursiv As Boolean = br.ReadBoolean
                Dim FontNameStreiche As Boolean = br.ReadBoolean
                Dim FontNameUnter As Boolean = br.ReadBoolean
                FontNameStreiche = False
                FontNameUnter = False
                fontst = FontStyle.Regular
                If FontNameFett = True Then fontst += FontStyle.Bold
                If FontNameKursiv = True Then fontst += FontStyle.Italic
                If FontNameUnter = True Then fontst += FontStyle.Strikeout
                If FontNameStreiche = True Then fontst += FontStyle.Underline
                My.Settings.FontName = New Font(NameFontName, FontNameGröße, fontst)

                My.Settings.LinieAbsender = br.ReadBoolean

                My.Settings.BildPositionManuell = br.ReadBoolean

                ' Twenty-eight reserved Boolean values are skipped, which leaves the stream at the
                ' optional image blocks.
                For zaehler = 1 To 28
                    Dim Reserve As Boolean = br.ReadBoolean
                Next
                ' The image blocks come in a fixed order, main image, then pattern, then
                ' background, and each is an Int32 byte count followed by that many bytes.
                If Not (BildZukunftKennzeichen = "Res") Then
                    Dim laenge As Integer = br.ReadInt32

                    prg.Bild = Nothing
                    ' A count of zero or less means no image was stored, and that slot stays
                    ' Nothing.
                    If laenge > 0 Then
                        Dim Daten() As Byte = br.ReadBytes(laenge)
                        ' ReadBytes can return fewer bytes than requested at the end of the
                        ' stream, so an empty result is skipped instead of being decoded.
                        If Daten.Length > 0 Then
                            ' The MemoryStream is left open because Image.FromStream needs its
                            ' source stream for the whole lifetime of the image.
                            Dim stromA2 As New MemoryStream(Daten)
                            prg.Bild = Image.FromStream(stromA2)
                        End If
                    End If

                    Dim lae As Integer = br.ReadInt32
                    prg.bildMuster = Nothing
                    If lae > 0 Then
                        Dim Daten() As Byte = br.ReadBytes(lae)
                        If Daten.Length > 0 Then
                            Dim stromA2 As New MemoryStream(Daten)
                            prg.bildMuster = Image.FromStream(stromA2)
                        End If
                    End If

                    Dim lae2 As Integer = br.ReadInt32
                    prg.bildHintergrund = Nothing
                    If lae2 > 0 Then
                        Dim Daten() As Byte = br.ReadBytes(lae2)
                        If Daten.Length > 0 Then
                            Dim stromA2 As New MemoryStream(Daten)
                            prg.bildHintergrund = Image.FromStream(stromA2)
                        End If
                    End If

                End If

                ' The file is closed before the optional disk read below, which opens a different
                ' file.
                stream.Close()
                ' For files marked "Res" the main image comes from the saved path, and only if
                ' that file exists; otherwise prg.Bild stays Nothing.
                If BildZukunftKennzeichen = "Res" Then
                    If Not (My.Settings.Bildpfad = "") Then
                        If File.Exists(My.Settings.Bildpfad) Then
                            prg.Bild = Image.FromStream(New MemoryStream(File.ReadAllBytes(My.Settings.Bildpfad)))
                        End If
                    End If
                End If
                ' The trackbars mirror the loaded values, and brightness is scaled by 10, for
                ' example 0.7 becomes 7; a value outside a trackbar's range throws and ends up in
                ' the Catch below.
                TrackBarFarbverschiebung.Value = My.Settings.MusterFarbverschiebung
                TrackBarHelligkeit.Value = My.Settings.MusterHelligkeit * 10
                TrackBarTransparenz.Value = My.Settings.MusterTransparenz
            Catch ex As Exception
                If stream IsNot Nothing Then stream.Close()
                MessageBox.Show(ex.Message)
            End Try

            ' Setting the text raises TextBoxBrief_TextChanged, which writes the same value back
            ' into Brieftext.
            TextBoxBrief.Text = My.Settings.Brieftext
            Refresh()
            PanelMusterBild.Invalidate()
            PanelMusterSchnitt.Invalidate()
            ' The preview is rebuilt last, after the settings, images and panels all reflect the
            ' loaded file.
            prg.createVisitenkarte()
        End If
    End Sub

    ''' <summary>
    ''' Shows the info form modally through its default instance.
    ''' </summary>
    Private Sub InfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InfoToolStripMenuItem.Click
        FormInfo.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fires once per typing pause: stopping the timer first means one Tick leads to only one
    ''' pattern repaint and one preview rebuild.
    ''' </summary>
    Private Sub TimerRefresh_Tick(sender As Object, e As EventArgs) Handles TimerRefresh.Tick
        TimerRefresh.Stop()
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()

    End Sub


    ''' <summary>
    ''' Only edits made while the box has focus restart the timer, so text set from code does not
    ''' trigger a rebuild. Restarting on each keystroke delays the rebuild until the timer's
    ''' interval passes with no input; the bank and tax boxes below use the same pattern.
    ''' </summary>
    Private Sub TextBoxSteuernummer_TextChanged(sender As Object, e As EventArgs) Handles TextBoxSteuernummer.TextChanged
        If TextBoxSteuernummer.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If

    End Sub

    Private Sub TextBoxUID_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUID.TextChanged
        If TextBoxUID.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxSonstiges1_TextChanged(sender As Object, e As EventArgs) Handles TextBoxSonstiges1.TextChanged
        If TextBoxSonstiges1.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxBank_TextChanged(sender As Object, e As EventArgs) Handles TextBoxBank.TextChanged
        If TextBoxBank.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If

    End Sub

    Private Sub TextBoxKontonummer_TextChanged(sender As Object, e As EventArgs) Handles TextBoxKontonummer.TextChanged
        If TextBoxKontonummer.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If

    End Sub

    Private Sub TextBoxBankleitzahl_TextChanged(sender As Object, e As EventArgs) Handles TextBoxBankleitzahl.TextChanged
        If TextBoxBankleitzahl.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If

    End Sub

    Private Sub TextBoxIban_TextChanged(sender As Object, e As EventArgs) Handles TextBoxIban.TextChanged
        If TextBoxIban.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If

    End Sub

    Private Sub TextBoxSwift_TextChanged(sender As Object, e As EventArgs) Handles TextBoxSwift.TextChanged
        If TextBoxSwift.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If

    End Sub

    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles TabPage2.Click

    End Sub

    ''' <summary>
    ''' Stores the chosen tab in settings and shows ButtonBrief on the first tab and ButtonDesign on
    ''' any other tab, so exactly one of the two is visible.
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
    ''' Keeps Brieftext in sync with the editor on every change, including changes made from code.
    ''' </summary>
    Private Sub TextBoxBrief_TextChanged(sender As Object, e As EventArgs) Handles TextBoxBrief.TextChanged
        My.Settings.Brieftext = TextBoxBrief.Text
    End Sub

    ''' <summary>
    ''' Uses the save menu item's handler through PerformClick, so the button and the menu save in
    ''' the same way.
    ''' </summary>
    Private Sub ButtonSpeichernBrief_Click(sender As Object, e As EventArgs) Handles ButtonSpeichernBrief.Click
        SpeichernToolStripMenuItem.PerformClick()

    End Sub

    Private Sub ButtonBriefschreiben_Click(sender As Object, e As EventArgs)
        TabControl1.SelectTab(1)


    End Sub



    ''' <summary>
    ''' Downloads each numbered pattern whose small image is missing, adds it to prg.Muster, selects
    ''' it and updates the preview; a wait cursor is shown for the whole run.
    ''' </summary>
    Private Sub LinkLabelMusterladen_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelMusterladen.LinkClicked
        Cursor = Cursors.WaitCursor
        Dim pfad1 As String = ""
        Dim pfad2 As String = ""
        Try
            Dim pf As String = prg.PfadMuster & "SF_MusterKlein"
            ' Pattern numbers run from 1 to Mustermax; numbers whose small file already exists are
            ' skipped, so an interrupted run can resume.
            For i As Integer = 1 To My.Settings.Mustermax

                ' Indices are zero-padded to four digits; for example i=7 gives
                ' SF_MusterKlein0007.jpg and SF_Muster0007.jpg.
                pfad1 = prg.PfadMuster & "SF_MusterKlein" & i.ToString("0000") & ".jpg"
                pfad2 = prg.PfadMuster & "SF_Muster" & i.ToString("0000") & ".jpg"
                ' Only the small file's existence is checked, so a large file without its small
                ' partner is downloaded again.
                If Not System.IO.File.Exists(pfad1) Then

                    ' The large image is fetched first, then the small one. The arguments give no
                    ' credentials, show the progress UI, use a 500 ms connection timeout,
                    ' overwrite existing files and throw if the user cancels.
                    My.Computer.Network.DownloadFile(
                     "http://downloads.briefmuster.example/download/Grafikpaket/Muster2/SF_Muster" & i.ToString("0000") & ".jpg", pfad2, "", "", True, 500, True, FileIO.UICancelOption.ThrowException)
                    My.Computer.Network.DownloadFile(
                    "http://downloads.briefmuster.example/download/Grafikpaket/Muster2/SF_MusterKlein" & i.ToString("0000") & ".jpg", pfad1, "", "", True, 500, True, FileIO.UICancelOption.ThrowException)
                    Try
                        ' ReDim Preserve sets the array's upper bound to i while keeping the
                        ' earlier entries, and then the small image is loaded into that slot.
                        ReDim Preserve prg.Muster(i)
                        prg.Muster(i) = New Bitmap(pfad1)

                        ' Each successful download becomes the selected pattern, so after the loop
                        ' the highest new index is active.
                        My.Settings.MusterBild = i

                        PanelMusterBild.Refresh()
                        prg.createVisitenkarte()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        ' If the bitmap cannot be loaded, the array shrinks back so that slot i is
                        ' not left as Nothing, and the loop moves on.
                        ReDim Preserve prg.Muster(i - 1)
                    End Try



                End If

            Next
            ' The link is hidden only after the whole loop finishes without a download error.
            LinkLabelMusterladen.Visible = False
        Catch ex As Exception
            ' On a download failure, the pair of files for the current index is deleted so that a
            ' partial file is not counted as present next time; errors during the deletion are
            ' ignored.
            MessageBox.Show(ex.Message, "Fehler beim Download", MessageBoxButtons.OK)
            Try
                If System.IO.File.Exists(pfad1) Then System.IO.File.Delete(pfad1)
                If System.IO.File.Exists(pfad2) Then System.IO.File.Delete(pfad2)
            Catch ex2 As Exception
            End Try

        End Try

        ' Both paths through the outer Try reach this point, so the wait cursor is always reset.
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the default mail handler with a mailto address; if no handler can start, the error is
    ''' silently ignored.
    ''' </summary>
    Private Sub SupportanfrageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupportanfrageToolStripMenuItem.Click
        Try
            Process.Start("mailto:support@briefmuster.example")

        Catch : End Try

    End Sub
End Class
