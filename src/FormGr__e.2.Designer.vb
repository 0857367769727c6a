<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGröße
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NumericUpDownRand = New System.Windows.Forms.NumericUpDown()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBoxLinieAbsender = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFaltmarken = New System.Windows.Forms.CheckBox()
        Me.CheckBoxLinieOben = New System.Windows.Forms.CheckBox()
        Me.CheckBoxLinieUnten = New System.Windows.Forms.CheckBox()
        Me.ButtonÜbernehmen = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NumericUpDownText = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NumericUpDownRandUnten = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NumericUpDownRandOben = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDownRandRechts = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDownRandLinks = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBoxMusterrand = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxAnrede = New System.Windows.Forms.CheckBox()
        CType(Me.NumericUpDownRand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDownText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRandUnten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRandOben, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRandRechts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRandLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Location = New System.Drawing.Point(360, 583)
        Me.ButtonOk.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(114, 43)
        Me.ButtonOk.TabIndex = 0
        Me.ButtonOk.Text = "Ok"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(354, 250)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 20)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "mm"
        '
        'NumericUpDownRand
        '
        Me.NumericUpDownRand.DecimalPlaces = 2
        Me.NumericUpDownRand.Location = New System.Drawing.Point(254, 244)
        Me.NumericUpDownRand.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDownRand.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.NumericUpDownRand.Name = "NumericUpDownRand"
        Me.NumericUpDownRand.Size = New System.Drawing.Size(92, 26)
        Me.NumericUpDownRand.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.NumericUpDownRand, "Bestimmt den Abstand zwischen Rand und Text")
        Me.NumericUpDownRand.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'CheckBoxLinieAbsender
        '
        Me.CheckBoxLinieAbsender.AutoSize = True
        Me.CheckBoxLinieAbsender.Checked = My.MySettings.Default.LinieAbsender
        Me.CheckBoxLinieAbsender.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxLinieAbsender.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "LinieAbsender", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxLinieAbsender.Location = New System.Drawing.Point(62, 146)
        Me.CheckBoxLinieAbsender.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckBoxLinieAbsender.Name = "CheckBoxLinieAbsender"
        Me.CheckBoxLinieAbsender.Size = New System.Drawing.Size(266, 24)
        Me.CheckBoxLinieAbsender.TabIndex = 15
        Me.CheckBoxLinieAbsender.Text = "Linie mit Absender im Adressfeld"
        Me.ToolTip1.SetToolTip(Me.CheckBoxLinieAbsender, "Zeichnet eine Linie mit Ihrer Adresse im Adressfeld")
        Me.CheckBoxLinieAbsender.UseVisualStyleBackColor = True
        '
        'CheckBoxFaltmarken
        '
        Me.CheckBoxFaltmarken.AutoSize = True
        Me.CheckBoxFaltmarken.Checked = My.MySettings.Default.Schnittmarken
        Me.CheckBoxFaltmarken.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxFaltmarken.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "Schnittmarken", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxFaltmarken.Location = New System.Drawing.Point(62, 111)
        Me.CheckBoxFaltmarken.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckBoxFaltmarken.Name = "CheckBoxFaltmarken"
        Me.CheckBoxFaltmarken.Size = New System.Drawing.Size(115, 24)
        Me.CheckBoxFaltmarken.TabIndex = 14
        Me.CheckBoxFaltmarken.Text = "Faltmarken"
        Me.ToolTip1.SetToolTip(Me.CheckBoxFaltmarken, "Zeichnet links drei Falt- und Loch arken")
        Me.CheckBoxFaltmarken.UseVisualStyleBackColor = True
        '
        'CheckBoxLinieOben
        '
        Me.CheckBoxLinieOben.AutoSize = True
        Me.CheckBoxLinieOben.Checked = My.MySettings.Default.LinieOben
        Me.CheckBoxLinieOben.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxLinieOben.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "LinieOben", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxLinieOben.Location = New System.Drawing.Point(62, 40)
        Me.CheckBoxLinieOben.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckBoxLinieOben.Name = "CheckBoxLinieOben"
        Me.CheckBoxLinieOben.Size = New System.Drawing.Size(108, 24)
        Me.CheckBoxLinieOben.TabIndex = 12
        Me.CheckBoxLinieOben.Text = "Linie oben"
        Me.ToolTip1.SetToolTip(Me.CheckBoxLinieOben, "Zeichnet im oberen Bereich eine Linie")
        Me.CheckBoxLinieOben.UseVisualStyleBackColor = True
        '
        'CheckBoxLinieUnten
        '
        Me.CheckBoxLinieUnten.AutoSize = True
        Me.CheckBoxLinieUnten.Checked = My.MySettings.Default.LinieUnten
        Me.CheckBoxLinieUnten.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxLinieUnten.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "LinieUnten", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxLinieUnten.Location = New System.Drawing.Point(62, 75)
        Me.CheckBoxLinieUnten.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckBoxLinieUnten.Name = "CheckBoxLinieUnten"
        Me.CheckBoxLinieUnten.Size = New System.Drawing.Size(113, 24)
        Me.CheckBoxLinieUnten.TabIndex = 13
        Me.CheckBoxLinieUnten.Text = "Linie unten"
        Me.ToolTip1.SetToolTip(Me.CheckBoxLinieUnten, "Zeichnet im unteren Bereich eine Linie")
        Me.CheckBoxLinieUnten.UseVisualStyleBackColor = True
        '
        'ButtonÜbernehmen
        '
        Me.ButtonÜbernehmen.Location = New System.Drawing.Point(186, 583)
        Me.ButtonÜbernehmen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonÜbernehmen.Name = "ButtonÜbernehmen"
        Me.ButtonÜbernehmen.Size = New System.Drawing.Size(162, 43)
        Me.ButtonÜbernehmen.TabIndex = 15
        Me.ButtonÜbernehmen.Text = "Übernehmen"
        Me.ButtonÜbernehmen.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownText)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownRandUnten)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownRandOben)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownRandRechts)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownRandLinks)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CheckBoxMusterrand)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownRand)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 26)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(456, 302)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ränder"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(354, 207)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 20)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "mm"
        '
        'NumericUpDownText
        '
        Me.NumericUpDownText.DecimalPlaces = 2
        Me.NumericUpDownText.Location = New System.Drawing.Point(254, 204)
        Me.NumericUpDownText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDownText.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownText.Name = "NumericUpDownText"
        Me.NumericUpDownText.Size = New System.Drawing.Size(92, 26)
        Me.NumericUpDownText.TabIndex = 27
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(58, 207)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 20)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "Brieftextrand"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(354, 167)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 20)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "mm"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(354, 127)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 20)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "mm"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(354, 87)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 20)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "mm"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(354, 47)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 20)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "mm"
        '
        'NumericUpDownRandUnten
        '
        Me.NumericUpDownRandUnten.DecimalPlaces = 2
        Me.NumericUpDownRandUnten.Location = New System.Drawing.Point(254, 164)
        Me.NumericUpDownRandUnten.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDownRandUnten.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownRandUnten.Name = "NumericUpDownRandUnten"
        Me.NumericUpDownRandUnten.Size = New System.Drawing.Size(92, 26)
        Me.NumericUpDownRandUnten.TabIndex = 22
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(58, 167)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 20)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Unten"
        '
        'NumericUpDownRandOben
        '
        Me.NumericUpDownRandOben.DecimalPlaces = 2
        Me.NumericUpDownRandOben.Location = New System.Drawing.Point(254, 124)
        Me.NumericUpDownRandOben.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDownRandOben.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownRandOben.Name = "NumericUpDownRandOben"
        Me.NumericUpDownRandOben.Size = New System.Drawing.Size(92, 26)
        Me.NumericUpDownRandOben.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(58, 127)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 20)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Oben"
        '
        'NumericUpDownRandRechts
        '
        Me.NumericUpDownRandRechts.DecimalPlaces = 2
        Me.NumericUpDownRandRechts.Location = New System.Drawing.Point(254, 84)
        Me.NumericUpDownRandRechts.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDownRandRechts.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownRandRechts.Name = "NumericUpDownRandRechts"
        Me.NumericUpDownRandRechts.Size = New System.Drawing.Size(92, 26)
        Me.NumericUpDownRandRechts.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(58, 87)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 20)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Rechts"
        '
        'NumericUpDownRandLinks
        '
        Me.NumericUpDownRandLinks.DecimalPlaces = 2
        Me.NumericUpDownRandLinks.Location = New System.Drawing.Point(254, 44)
        Me.NumericUpDownRandLinks.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDownRandLinks.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownRandLinks.Name = "NumericUpDownRandLinks"
        Me.NumericUpDownRandLinks.Size = New System.Drawing.Size(92, 26)
        Me.NumericUpDownRandLinks.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(58, 47)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 20)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Links"
        '
        'CheckBoxMusterrand
        '
        Me.CheckBoxMusterrand.AutoSize = True
        Me.CheckBoxMusterrand.Checked = My.MySettings.Default.MusterrandAktiv
        Me.CheckBoxMusterrand.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "MusterrandAktiv", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxMusterrand.Location = New System.Drawing.Point(64, 248)
        Me.CheckBoxMusterrand.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckBoxMusterrand.Name = "CheckBoxMusterrand"
        Me.CheckBoxMusterrand.Size = New System.Drawing.Size(116, 24)
        Me.CheckBoxMusterrand.TabIndex = 14
        Me.CheckBoxMusterrand.Text = "Musterrand"
        Me.CheckBoxMusterrand.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBoxAnrede)
        Me.GroupBox2.Controls.Add(Me.CheckBoxLinieAbsender)
        Me.GroupBox2.Controls.Add(Me.CheckBoxFaltmarken)
        Me.GroupBox2.Controls.Add(Me.CheckBoxLinieOben)
        Me.GroupBox2.Controls.Add(Me.CheckBoxLinieUnten)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 338)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(459, 230)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Linien und Anrede"
        '
        'CheckBoxAnrede
        '
        Me.CheckBoxAnrede.AutoSize = True
        Me.CheckBoxAnrede.Checked = My.MySettings.Default.AnredeAnzeigen
        Me.CheckBoxAnrede.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAnrede.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AnredeAnzeigen", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxAnrede.Location = New System.Drawing.Point(62, 180)
        Me.CheckBoxAnrede.Name = "CheckBoxAnrede"
        Me.CheckBoxAnrede.Size = New System.Drawing.Size(148, 24)
        Me.CheckBoxAnrede.TabIndex = 16
        Me.CheckBoxAnrede.Text = "Anrede drucken"
        Me.CheckBoxAnrede.UseVisualStyleBackColor = True
        '
        'FormGröße
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(495, 650)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ButtonÜbernehmen)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormGröße"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Einstellungen"
        CType(Me.NumericUpDownRand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDownText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRandUnten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRandOben, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRandRechts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRandLinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CheckBoxAnrede As System.Windows.Forms.CheckBox
End Class
