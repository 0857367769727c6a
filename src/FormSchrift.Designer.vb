<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSchrift
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBoxMuster = New System.Windows.Forms.PictureBox()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.ComboBoxStil = New System.Windows.Forms.ComboBox()
        Me.ComboBoxGröße = New System.Windows.Forms.ComboBox()
        Me.CheckBoxUnterstrichen = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSchatten = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFarbverlauf = New System.Windows.Forms.CheckBox()
        Me.NumericUpDownSchatten = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PanelFarbeExtra = New System.Windows.Forms.Panel()
        Me.ComboBoxFarbverlauf = New System.Windows.Forms.ComboBox()
        Me.ComboBoxSchatten = New System.Windows.Forms.ComboBox()
        Me.PictureBoxFarbverlauf = New System.Windows.Forms.PictureBox()
        Me.PictureBoxSchatten = New System.Windows.Forms.PictureBox()
        Me.PictureBoxFarbe = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxSchriftwahl = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ListBoxFont = New System.Windows.Forms.ListBox()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        CType(Me.PictureBoxMuster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSchatten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.PanelFarbeExtra.SuspendLayout()
        CType(Me.PictureBoxFarbverlauf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSchatten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxFarbe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBoxMuster
        '
        Me.PictureBoxMuster.BackColor = System.Drawing.Color.White
        Me.PictureBoxMuster.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxMuster.Location = New System.Drawing.Point(18, 23)
        Me.PictureBoxMuster.Name = "PictureBoxMuster"
        Me.PictureBoxMuster.Size = New System.Drawing.Size(167, 133)
        Me.PictureBoxMuster.TabIndex = 0
        Me.PictureBoxMuster.TabStop = False
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Location = New System.Drawing.Point(518, 499)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 28)
        Me.ButtonOk.TabIndex = 1
        Me.ButtonOk.Text = "Ok"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ComboBoxStil
        '
        Me.ComboBoxStil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.ComboBoxStil.FormattingEnabled = True
        Me.ComboBoxStil.Items.AddRange(New Object() {"Standard", "Fett", "Kursiv", "FettKursiv"})
        Me.ComboBoxStil.Location = New System.Drawing.Point(389, 117)
        Me.ComboBoxStil.Name = "ComboBoxStil"
        Me.ComboBoxStil.Size = New System.Drawing.Size(148, 183)
        Me.ComboBoxStil.TabIndex = 4
        '
        'ComboBoxGröße
        '
        Me.ComboBoxGröße.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.ComboBoxGröße.FormatString = "N0"
        Me.ComboBoxGröße.FormattingEnabled = True
        Me.ComboBoxGröße.Items.AddRange(New Object() {"6", "7", "8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "28", "32", "48", "72"})
        Me.ComboBoxGröße.Location = New System.Drawing.Point(543, 117)
        Me.ComboBoxGröße.Name = "ComboBoxGröße"
        Me.ComboBoxGröße.Size = New System.Drawing.Size(50, 183)
        Me.ComboBoxGröße.TabIndex = 5
        '
        'CheckBoxUnterstrichen
        '
        Me.CheckBoxUnterstrichen.AutoSize = True
        Me.CheckBoxUnterstrichen.Location = New System.Drawing.Point(13, 81)
        Me.CheckBoxUnterstrichen.Name = "CheckBoxUnterstrichen"
        Me.CheckBoxUnterstrichen.Size = New System.Drawing.Size(89, 17)
        Me.CheckBoxUnterstrichen.TabIndex = 6
        Me.CheckBoxUnterstrichen.Text = "Unterstrichen"
        Me.CheckBoxUnterstrichen.UseVisualStyleBackColor = True
        '
        'CheckBoxSchatten
        '
        Me.CheckBoxSchatten.AutoSize = True
        Me.CheckBoxSchatten.Location = New System.Drawing.Point(13, 48)
        Me.CheckBoxSchatten.Name = "CheckBoxSchatten"
        Me.CheckBoxSchatten.Size = New System.Drawing.Size(69, 17)
        Me.CheckBoxSchatten.TabIndex = 8
        Me.CheckBoxSchatten.Text = "Schatten"
        Me.CheckBoxSchatten.UseVisualStyleBackColor = True
        '
        'CheckBoxFarbverlauf
        '
        Me.CheckBoxFarbverlauf.AutoSize = True
        Me.CheckBoxFarbverlauf.Location = New System.Drawing.Point(13, 14)
        Me.CheckBoxFarbverlauf.Name = "CheckBoxFarbverlauf"
        Me.CheckBoxFarbverlauf.Size = New System.Drawing.Size(79, 17)
        Me.CheckBoxFarbverlauf.TabIndex = 9
        Me.CheckBoxFarbverlauf.Text = "Farbverlauf"
        Me.CheckBoxFarbverlauf.UseVisualStyleBackColor = True
        '
        'NumericUpDownSchatten
        '
        Me.NumericUpDownSchatten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDownSchatten.DecimalPlaces = 2
        Me.NumericUpDownSchatten.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownSchatten.Location = New System.Drawing.Point(288, 45)
        Me.NumericUpDownSchatten.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownSchatten.Name = "NumericUpDownSchatten"
        Me.NumericUpDownSchatten.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownSchatten.TabIndex = 10
        Me.NumericUpDownSchatten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PanelFarbeExtra)
        Me.GroupBox1.Controls.Add(Me.PictureBoxFarbe)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 315)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(365, 172)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Einstellungen"
        '
        'PanelFarbeExtra
        '
        Me.PanelFarbeExtra.Controls.Add(Me.CheckBoxFarbverlauf)
        Me.PanelFarbeExtra.Controls.Add(Me.ComboBoxFarbverlauf)
        Me.PanelFarbeExtra.Controls.Add(Me.CheckBoxSchatten)
        Me.PanelFarbeExtra.Controls.Add(Me.NumericUpDownSchatten)
        Me.PanelFarbeExtra.Controls.Add(Me.ComboBoxSchatten)
        Me.PanelFarbeExtra.Controls.Add(Me.CheckBoxUnterstrichen)
        Me.PanelFarbeExtra.Controls.Add(Me.PictureBoxFarbverlauf)
        Me.PanelFarbeExtra.Controls.Add(Me.PictureBoxSchatten)
        Me.PanelFarbeExtra.Location = New System.Drawing.Point(6, 58)
        Me.PanelFarbeExtra.Name = "PanelFarbeExtra"
        Me.PanelFarbeExtra.Size = New System.Drawing.Size(353, 108)
        Me.PanelFarbeExtra.TabIndex = 14
        Me.PanelFarbeExtra.Visible = False
        '
        'ComboBoxFarbverlauf
        '
        Me.ComboBoxFarbverlauf.FormattingEnabled = True
        Me.ComboBoxFarbverlauf.Items.AddRange(New Object() {"Horizontal", "Vertikal", "Diagonal 1", "Diagonal 2"})
        Me.ComboBoxFarbverlauf.Location = New System.Drawing.Point(165, 10)
        Me.ComboBoxFarbverlauf.Name = "ComboBoxFarbverlauf"
        Me.ComboBoxFarbverlauf.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxFarbverlauf.TabIndex = 16
        '
        'ComboBoxSchatten
        '
        Me.ComboBoxSchatten.FormattingEnabled = True
        Me.ComboBoxSchatten.Items.AddRange(New Object() {"links oben", "oben", "rechts oben", "rechts", "rechts unten", "unten", "links unten", "links"})
        Me.ComboBoxSchatten.Location = New System.Drawing.Point(165, 45)
        Me.ComboBoxSchatten.Name = "ComboBoxSchatten"
        Me.ComboBoxSchatten.Size = New System.Drawing.Size(117, 21)
        Me.ComboBoxSchatten.TabIndex = 15
        '
        'PictureBoxFarbverlauf
        '
        Me.PictureBoxFarbverlauf.BackColor = System.Drawing.Color.Black
        Me.PictureBoxFarbverlauf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxFarbverlauf.Location = New System.Drawing.Point(130, 11)
        Me.PictureBoxFarbverlauf.Name = "PictureBoxFarbverlauf"
        Me.PictureBoxFarbverlauf.Size = New System.Drawing.Size(20, 20)
        Me.PictureBoxFarbverlauf.TabIndex = 11
        Me.PictureBoxFarbverlauf.TabStop = False
        '
        'PictureBoxSchatten
        '
        Me.PictureBoxSchatten.BackColor = System.Drawing.Color.White
        Me.PictureBoxSchatten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxSchatten.Location = New System.Drawing.Point(130, 45)
        Me.PictureBoxSchatten.Name = "PictureBoxSchatten"
        Me.PictureBoxSchatten.Size = New System.Drawing.Size(20, 20)
        Me.PictureBoxSchatten.TabIndex = 12
        Me.PictureBoxSchatten.TabStop = False
        '
        'PictureBoxFarbe
        '
        Me.PictureBoxFarbe.BackColor = System.Drawing.Color.White
        Me.PictureBoxFarbe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxFarbe.Location = New System.Drawing.Point(136, 32)
        Me.PictureBoxFarbe.Name = "PictureBoxFarbe"
        Me.PictureBoxFarbe.Size = New System.Drawing.Size(20, 20)
        Me.PictureBoxFarbe.TabIndex = 14
        Me.PictureBoxFarbe.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Farbe"
        '
        'ColorDialog1
        '
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PictureBoxMuster)
        Me.GroupBox2.Location = New System.Drawing.Point(389, 315)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(204, 172)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Beispiel"
        '
        'ComboBoxSchriftwahl
        '
        Me.ComboBoxSchriftwahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.ComboBoxSchriftwahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxSchriftwahl.FormattingEnabled = True
        Me.ComboBoxSchriftwahl.Items.AddRange(New Object() {"Schriftart für Firmenbezeichnung", "Eigener Name", "Eigene Adresse", "Eigene Adresse über dem Adressfeld", "Empfänger Firma oder Name", "Empfänger Anschrift", "Datum", "Brieftext", "Kontodaten unten"})
        Me.ComboBoxSchriftwahl.Location = New System.Drawing.Point(18, 15)
        Me.ComboBoxSchriftwahl.Name = "ComboBoxSchriftwahl"
        Me.ComboBoxSchriftwahl.Size = New System.Drawing.Size(575, 104)
        Me.ComboBoxSchriftwahl.TabIndex = 13
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(389, 499)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(123, 28)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "Übernehmen"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ListBoxFont
        '
        Me.ListBoxFont.FormattingEnabled = True
        Me.ListBoxFont.Location = New System.Drawing.Point(18, 140)
        Me.ListBoxFont.Name = "ListBoxFont"
        Me.ListBoxFont.Size = New System.Drawing.Size(364, 160)
        Me.ListBoxFont.TabIndex = 15
        '
        'FontDialog1
        '
        Me.FontDialog1.Color = System.Drawing.SystemColors.ControlText
        '
        'FormSchrift
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(612, 546)
        Me.Controls.Add(Me.ListBoxFont)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ComboBoxGröße)
        Me.Controls.Add(Me.ComboBoxStil)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.ComboBoxSchriftwahl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSchrift"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Schrifteinstellungen"
        CType(Me.PictureBoxMuster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSchatten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelFarbeExtra.ResumeLayout(False)
        Me.PanelFarbeExtra.PerformLayout()
        CType(Me.PictureBoxFarbverlauf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSchatten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxFarbe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBoxMuster As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ComboBoxStil As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxGröße As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxUnterstrichen As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSchatten As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFarbverlauf As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownSchatten As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBoxFarbverlauf As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBoxSchatten As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBoxFarbe As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxSchatten As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBoxFarbverlauf As System.Windows.Forms.ComboBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxSchriftwahl As System.Windows.Forms.ComboBox
    Friend WithEvents PanelFarbeExtra As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListBoxFont As System.Windows.Forms.ListBox
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
End Class
