<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBild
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
        Me.ButtonDurchsuchen = New System.Windows.Forms.Button()
        Me.PictureBoxVorschau = New System.Windows.Forms.PictureBox()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.NumericUpDownGröße = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ButtonÜbernehmen = New System.Windows.Forms.Button()
        Me.ButtonLöschen = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NumericUpDownPosLeft = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NumericUpDownPosTop = New System.Windows.Forms.NumericUpDown()
        Me.CheckBoxPositionManuell = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTranparent = New System.Windows.Forms.CheckBox()
        CType(Me.PictureBoxVorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownGröße, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPosLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPosTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonDurchsuchen
        '
        Me.ButtonDurchsuchen.Location = New System.Drawing.Point(12, 30)
        Me.ButtonDurchsuchen.Name = "ButtonDurchsuchen"
        Me.ButtonDurchsuchen.Size = New System.Drawing.Size(171, 23)
        Me.ButtonDurchsuchen.TabIndex = 0
        Me.ButtonDurchsuchen.Text = "Durchsuchen"
        Me.ButtonDurchsuchen.UseVisualStyleBackColor = True
        '
        'PictureBoxVorschau
        '
        Me.PictureBoxVorschau.BackColor = System.Drawing.Color.White
        Me.PictureBoxVorschau.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBoxVorschau.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxVorschau.Location = New System.Drawing.Point(210, 30)
        Me.PictureBoxVorschau.Name = "PictureBoxVorschau"
        Me.PictureBoxVorschau.Size = New System.Drawing.Size(281, 182)
        Me.PictureBoxVorschau.TabIndex = 2
        Me.PictureBoxVorschau.TabStop = False
        '
        'ButtonOk
        '
        Me.ButtonOk.Location = New System.Drawing.Point(416, 229)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOk.TabIndex = 3
        Me.ButtonOk.Text = "Ok"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'NumericUpDownGröße
        '
        Me.NumericUpDownGröße.DecimalPlaces = 2
        Me.NumericUpDownGröße.Location = New System.Drawing.Point(79, 99)
        Me.NumericUpDownGröße.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.NumericUpDownGröße.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownGröße.Name = "NumericUpDownGröße"
        Me.NumericUpDownGröße.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDownGröße.TabIndex = 6
        Me.NumericUpDownGröße.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(138, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "mm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Breite"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "jpg"
        Me.OpenFileDialog1.Filter = "Jpeg-File|*.jpg|Bitmat|*.bmp|Tiff-File|*.tif"
        '
        'ButtonÜbernehmen
        '
        Me.ButtonÜbernehmen.Location = New System.Drawing.Point(210, 229)
        Me.ButtonÜbernehmen.Name = "ButtonÜbernehmen"
        Me.ButtonÜbernehmen.Size = New System.Drawing.Size(200, 23)
        Me.ButtonÜbernehmen.TabIndex = 9
        Me.ButtonÜbernehmen.Text = "Übernehmen"
        Me.ButtonÜbernehmen.UseVisualStyleBackColor = True
        '
        'ButtonLöschen
        '
        Me.ButtonLöschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonLöschen.Location = New System.Drawing.Point(11, 229)
        Me.ButtonLöschen.Name = "ButtonLöschen"
        Me.ButtonLöschen.Size = New System.Drawing.Size(171, 23)
        Me.ButtonLöschen.TabIndex = 10
        Me.ButtonLöschen.Text = " Löschen"
        Me.ButtonLöschen.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 167)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Links"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(138, 167)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "mm"
        '
        'NumericUpDownPosLeft
        '
        Me.NumericUpDownPosLeft.DecimalPlaces = 2
        Me.NumericUpDownPosLeft.Location = New System.Drawing.Point(79, 165)
        Me.NumericUpDownPosLeft.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NumericUpDownPosLeft.Name = "NumericUpDownPosLeft"
        Me.NumericUpDownPosLeft.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDownPosLeft.TabIndex = 12
        Me.NumericUpDownPosLeft.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 193)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Oben"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(137, 193)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "mm"
        '
        'NumericUpDownPosTop
        '
        Me.NumericUpDownPosTop.DecimalPlaces = 2
        Me.NumericUpDownPosTop.Location = New System.Drawing.Point(78, 191)
        Me.NumericUpDownPosTop.Maximum = New Decimal(New Integer() {290, 0, 0, 0})
        Me.NumericUpDownPosTop.Name = "NumericUpDownPosTop"
        Me.NumericUpDownPosTop.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDownPosTop.TabIndex = 15
        Me.NumericUpDownPosTop.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'CheckBoxPositionManuell
        '
        Me.CheckBoxPositionManuell.AutoSize = True
        Me.CheckBoxPositionManuell.Checked = My.MySettings.Default.BildPositionManuell
        Me.CheckBoxPositionManuell.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "BildPositionManuell", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxPositionManuell.Location = New System.Drawing.Point(12, 138)
        Me.CheckBoxPositionManuell.Name = "CheckBoxPositionManuell"
        Me.CheckBoxPositionManuell.Size = New System.Drawing.Size(109, 17)
        Me.CheckBoxPositionManuell.TabIndex = 11
        Me.CheckBoxPositionManuell.Text = "Manuelle Position"
        Me.CheckBoxPositionManuell.UseVisualStyleBackColor = True
        '
        'CheckBoxTranparent
        '
        Me.CheckBoxTranparent.AutoSize = True
        Me.CheckBoxTranparent.Checked = My.MySettings.Default.BildTransparent
        Me.CheckBoxTranparent.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "BildTransparent", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxTranparent.Location = New System.Drawing.Point(12, 72)
        Me.CheckBoxTranparent.Name = "CheckBoxTranparent"
        Me.CheckBoxTranparent.Size = New System.Drawing.Size(83, 17)
        Me.CheckBoxTranparent.TabIndex = 4
        Me.CheckBoxTranparent.Text = "Transparent"
        Me.CheckBoxTranparent.UseVisualStyleBackColor = True
        Me.CheckBoxTranparent.Visible = False
        '
        'FormBild
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(503, 268)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.NumericUpDownPosTop)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.NumericUpDownPosLeft)
        Me.Controls.Add(Me.CheckBoxPositionManuell)
        Me.Controls.Add(Me.ButtonLöschen)
        Me.Controls.Add(Me.ButtonÜbernehmen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NumericUpDownGröße)
        Me.Controls.Add(Me.CheckBoxTranparent)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.PictureBoxVorschau)
        Me.Controls.Add(Me.ButtonDurchsuchen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBild"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bild laden"
        CType(Me.PictureBoxVorschau, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownGröße, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPosLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPosTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonDurchsuchen As System.Windows.Forms.Button
    Friend WithEvents PictureBoxVorschau As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents CheckBoxTranparent As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownGröße As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ButtonÜbernehmen As System.Windows.Forms.Button
    Friend WithEvents ButtonLöschen As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownPosLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBoxPositionManuell As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownPosTop As System.Windows.Forms.NumericUpDown

End Class
