Partial Class FormMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ButtonDrucken As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonKartengröße As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonSchriftGross As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonHintergrund As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonBild As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonLinks1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonZentriert1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonRechts1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonLinks2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonZentriert2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonRechts2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ButtonLaden As System.Windows.Forms.Button
    Friend WithEvents ButtonDesign As System.Windows.Forms.Button
    Friend WithEvents ButtonBrief As System.Windows.Forms.Button
    Friend WithEvents ButtonLöschen As System.Windows.Forms.Button
    Friend WithEvents PanelDatenbank As System.Windows.Forms.Panel
    Friend WithEvents ButtonAdresseVerwenden As System.Windows.Forms.Button
    Friend WithEvents ButtonAdresseHinzufügen As System.Windows.Forms.Button
    Friend WithEvents ButtonAdresseLöschen As System.Windows.Forms.Button
    Friend WithEvents TextBoxAbsPLZ As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxAbsVorname As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxAnrede As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxKategorie As System.Windows.Forms.ComboBox
    Friend WithEvents AdressenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AdressenLadenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdressenSpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelTitelAbsender As System.Windows.Forms.Panel
    Friend WithEvents PanelTitelEinstellungen As System.Windows.Forms.Panel
    Friend WithEvents PanelTitelEmpfänger As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PanelBriefRechts As System.Windows.Forms.Panel
    Friend WithEvents TextBoxBrief As System.Windows.Forms.TextBox
    Friend WithEvents PanelTitelBrief As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBetreff As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDatum As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TextBoxAbsLand As System.Windows.Forms.TextBox
    Friend WithEvents BestellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
