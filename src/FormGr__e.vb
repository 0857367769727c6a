''' <summary>
''' Lets the user edit six margin values kept in My.Settings: loads them into the numeric controls
''' when the form opens and writes them back when either button is clicked. My.Settings is the state
''' shared with the rest of the program, so the settings are always written before prg is called.
''' The OK button then calls prg.createBitmaps before prg.createVisitenkarte, while the apply button
''' calls only prg.createVisitenkarte.
''' </summary>
Public Class FormGröße

    ''' <summary>
    ''' If a stored value lies outside a control's Minimum to Maximum range, assigning it to Value
    ''' throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub FormGröße_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Übernehme die Werte aus dem Speicher
        Me.NumericUpDownRand.Value = My.Settings.Musterrand
        Me.NumericUpDownRandLinks.Value = My.Settings.SeiteRandLinks
        Me.NumericUpDownRandRechts.Value = My.Settings.SeiteRandRechts
        Me.NumericUpDownRandOben.Value = My.Settings.SeiteRandOben
        Me.NumericUpDownRandUnten.Value = My.Settings.SeiteRandUnten
        Me.NumericUpDownText.Value = My.Settings.SeiteRandText
    End Sub
    Private Sub ButtonOk_Click(sender As Object, e As EventArgs) Handles ButtonOk.Click
        '1. Speichere Einstellungen
        My.Settings.Musterrand = Me.NumericUpDownRand.Value
        My.Settings.SeiteRandLinks = Me.NumericUpDownRandLinks.Value
        My.Settings.SeiteRandRechts = Me.NumericUpDownRandRechts.Value
        My.Settings.SeiteRandOben = Me.NumericUpDownRandOben.Value
        My.Settings.SeiteRandUnten = Me.NumericUpDownRandUnten.Value
        My.Settings.SeiteRandText = Me.NumericUpDownText.Value

        '2. Koordinaten neu berechnen und Übernehmen
        prg.createBitmaps()
        ' Comes after createBitmaps, which is the only call this handler makes that the apply
        ' handler below does not.
        prg.createVisitenkarte()
    End Sub
    ''' <summary>
    ''' Makes the same six writes as ButtonOk_Click, so a change to the saved values belongs in both
    ''' handlers.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles ButtonÜbernehmen.Click
        '1. Speichere Einstellungen
        My.Settings.Musterrand = Me.NumericUpDownRand.Value
        My.Settings.SeiteRandLinks = Me.NumericUpDownRandLinks.Value
        My.Settings.SeiteRandRechts = Me.NumericUpDownRandRechts.Value
        My.Settings.SeiteRandOben = Me.NumericUpDownRandOben.Value
        My.Settings.SeiteRandUnten = Me.NumericUpDownRandUnten.Value
        My.Settings.SeiteRandText = Me.NumericUpDownText.Value

        '2. Koordinaten neu berechnen und Übernehmen
        prg.createVisitenkarte()
    End Sub

    Private Sub CheckBoxLinieAbsender_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxLinieAbsender.CheckedChanged

    End Sub
End Class
