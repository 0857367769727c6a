' Drives the main form on its own thread to check the sender entry, text alignment, view switching
' and letter templates. Each test compares settings, and pixel copies of the preview, before and
' after an action. Every step goes through Ui, which invokes on the form's thread. All tests share
' one running program and its settings, so a later test sees whatever an earlier one left behind.
Imports SelviNo

''' <summary>Jobs 2, 7, 10 und 11: Absender, Ausrichtung, Ansicht, Brieftext und Vorlagen.</summary>
Public Class BriefTest

    ''' <summary>
    ''' Hauptform starts the program only on its first call, so every test class here works on the
    ''' same running main form.
    ''' </summary>
    Private ReadOnly f As FormMain = Hauptform()

    Public Sub New()
        ' xUnit builds a new instance for each test, so every test begins on the first tab,
        ' whatever tab the previous test selected.
        Ui(Sub() f.TabControl1.SelectTab(0))
    End Sub

    <Fact>
    Public Sub TippenImAbsenderZeichnetNachDerPauseNeu()
        Dim vorher = Vorschau()
        Ui(Sub()
               f.TextBoxFirma.Focus()
               f.TextBoxFirma.Text = "Neue Firma GmbH"
           End Sub)
        Assert.Equal("Neue Firma GmbH", Einstellungen.Firma)
        ' Typing only starts TimerRefresh, and the setting is already written. The preview is
        ' redrawn when the timer runs and switches itself off, which the next step waits for.
        Assert.True(Ui(Function() f.TimerRefresh.Enabled))
        WartenBis(Function() Not f.TimerRefresh.Enabled)
        Assert.False(Gleich(vorher, Vorschau()))
    End Sub

    <Fact>
    Public Sub AusrichtungVerschiebtDieTextblöcke()
        Ui(Sub() f.ToolStripButtonLinks1.PerformClick())
        Dim links = Vorschau()
        Ui(Sub() f.ToolStripButtonRechts1.PerformClick())
        ' The right button of the first bar stores 2 for the upper text block. The buttons of the
        ' second bar set the lower block's alignment separately, and centred there is 3.
        Assert.Equal(2, Einstellungen.Textausrichtung)
        Assert.False(Gleich(links, Vorschau()))
        Ui(Sub() f.ToolStripButtonZentriert2.PerformClick())
        Assert.Equal(3, Einstellungen.TextausrichtungUnten)
    End Sub

    <Fact>
    Public Sub AnsichtObenVergrößertDieVorschau()
        ' Height of the preview in view 0, the reference for both checks below.
        Dim ganz = Vorschau().Height
        ' Wie ein Mausklick in die offene Liste: die Auswahl ändert sich, solange die Liste offen ist.
        Dim wählen = Sub(ansicht As Integer) Ui(Sub()
                                                    f.ToolStripComboBox1.DroppedDown = True
                                                    f.ToolStripComboBox1.SelectedIndex = ansicht
                                                    f.ToolStripComboBox1.DroppedDown = False
                                                End Sub)
        wählen(1)
        Assert.Equal(1, ModuleInit.prg.Ansicht)
        Assert.True(Vorschau().Height > ganz)
        wählen(0)
        Assert.Equal(0, ModuleInit.prg.Ansicht)
        ' Returning to view 0 must restore exactly the original height, not just any smaller one.
        Assert.Equal(ganz, Vorschau().Height)
    End Sub

    <Fact>
    Public Sub VorlageLadenÄndernSpeichernUndLöschen()
        Ui(Sub() f.ButtonBrief.PerformClick())
        Assert.Equal(1, Ui(Function() f.TabControl1.SelectedIndex))
        ' Index 1 of the template list loads Vorlage2 into the letter text box and shows the save
        ' button.
        Ui(Sub() f.ComboBoxVorlage.SelectedIndex = 1)
        Assert.Equal(Einstellungen.Vorlage2, Ui(Function() f.TextBoxBrief.Text))
        Assert.True(Ui(Function() f.ButtonVorlageSpeichern.Visible))
        Ui(Sub()
               f.TextBoxBrief.Text = "Hallo #Vorname, neue Vorlage"
               ' Saving copies the edited text both into the selected template and into the
               ' current letter text.
               f.ButtonVorlageSpeichern.PerformClick()
           End Sub)
        Assert.Equal("Hallo #Vorname, neue Vorlage", Einstellungen.Vorlage2)
        Assert.Equal("Hallo #Vorname, neue Vorlage", Einstellungen.Brieftext)
        ' ButtonLöschen empties both the letter text and the subject.
        Ui(Sub() f.ButtonLöschen.PerformClick())
        Assert.Equal("", Einstellungen.Brieftext)
        Assert.Equal("", Einstellungen.Betreff)
        Ui(Sub() f.ButtonDesign.PerformClick())
        Assert.Equal(0, Ui(Function() f.TabControl1.SelectedIndex))
    End Sub

End Class
