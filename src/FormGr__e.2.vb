''' <summary>
''' Copies six values between My.Settings and the form's NumericUpDown controls: loading fills each
''' control from its setting, and both button handlers write all six back before calling into prg,
''' OK with prg.createBitmaps and then prg.createVisitenkarte, the apply button with
''' prg.createVisitenkarte only.
''' </summary>
Public Class FormGröße

    ''' <summary>
    ''' Setting Value outside a control's Minimum to Maximum range throws
    ''' ArgumentOutOfRangeException, so each stored setting must fit its control's range.
    ''' </summary>
    Private Sub FormGröße_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NumericUpDownRand.Value = My.Settings.Musterrand
        NumericUpDownRandLinks.Value = My.Settings.SeiteRandLinks
        NumericUpDownRandRechts.Value = My.Settings.SeiteRandRechts
        NumericUpDownRandOben.Value = My.Settings.SeiteRandOben
        NumericUpDownRandUnten.Value = My.Settings.SeiteRandUnten
        NumericUpDownText.Value = My.Settings.SeiteRandText
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        My.Settings.Musterrand = NumericUpDownRand.Value
        My.Settings.SeiteRandLinks = NumericUpDownRandLinks.Value
        My.Settings.SeiteRandRechts = NumericUpDownRandRechts.Value
        My.Settings.SeiteRandOben = NumericUpDownRandOben.Value
        My.Settings.SeiteRandUnten = NumericUpDownRandUnten.Value
        My.Settings.SeiteRandText = NumericUpDownText.Value
        ' Runs after all six settings are written, so both calls see the new values.
        prg.createBitmaps()
        prg.createVisitenkarte()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonÜbernehmen.Click
        My.Settings.Musterrand = NumericUpDownRand.Value
        My.Settings.SeiteRandLinks = NumericUpDownRandLinks.Value
        My.Settings.SeiteRandRechts = NumericUpDownRandRechts.Value
        My.Settings.SeiteRandOben = NumericUpDownRandOben.Value
        My.Settings.SeiteRandUnten = NumericUpDownRandUnten.Value
        My.Settings.SeiteRandText = NumericUpDownText.Value
        ' Same writes as the OK handler, but prg.createBitmaps is not called.
        prg.createVisitenkarte()
    End Sub

    Private Sub CheckBoxLinieAbsender_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxLinieAbsender.CheckedChanged
    End Sub

    Private Sub CheckBoxAnrede_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAnrede.CheckedChanged
    End Sub

End Class
