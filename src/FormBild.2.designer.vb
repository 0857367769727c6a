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
        Me.ButtonDurchsuchen.Location = New System.Drawing.Point(18, 46)
        Me.ButtonDurchsuchen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonDurchsuchen.Name = "ButtonDurchsuchen"
        Me.ButtonDurchsuchen.Size = New System.Drawing.Size(256, 35)
        Me.ButtonDurchsuchen.TabIndex = 0
        Me.ButtonDurchsuchen.Text = "Durchsuchen"
        Me.ButtonDurchsuchen.UseVisualStyleBackColor = True
        '
        'PictureBoxVorschau
        '
        Me.PictureBoxVorschau.BackColor = System.Drawing.Color.White
        Me.PictureBoxVorschau.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBoxVorschau.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxVorschau.Location = New System.Drawing.Point(315, 46)
        Me.PictureBoxVorschau.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBoxVorschau.Name = "PictureBoxVorschau"
        Me.PictureBoxVorschau.Size = New System.Drawing.Size(420, 279)
        Me.PictureBoxVorschau.TabIndex = 2
        Me.PictureBoxVorschau.TabStop = False
        '
        'ButtonOk
        '
        Me.ButtonOk.Location = New System.Drawing.Point(624, 352)
        Me.ButtonOk.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(112, 35)
        Me.ButtonOk.TabIndex = 3
        Me.ButtonOk.Text = "Ok"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'NumericUpDownGröße
        '
        Me.NumericUpDownGröße.DecimalPlaces = 2
        Me.NumericUpDownGröße.Location = New System.Drawing.Point(118, 152)
        Me.NumericUpDownGröße.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDownGröße.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.NumericUpDownGröße.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownGröße.Name = "NumericUpDownGröße"
        Me.NumericUpDownGröße.Size = New System.Drawing.Size(81, 26)
        Me.NumericUpDownGröße.TabIndex = 6
        Me.NumericUpDownGröße.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(207, 155)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 20)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "mm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 155)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 20)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Breite"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "jpg"
        Me.OpenFileDialog1.Filter = "Jpeg-File|*.jpg|Bitmat|*.bmp|Tiff-File|*.tif|PNG|*.png|GIF|*.gif"
        '
        'ButtonÜbernehmen
        '
        Me.ButtonÜbernehmen.Location = New System.Drawing.Point(315, 352)
        Me.ButtonÜbernehmen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonÜbernehmen.Name = "ButtonÜbernehmen"
        Me.ButtonÜbernehmen.Size = New System.Drawing.Size(300, 35)
        Me.ButtonÜbernehmen.TabIndex = 9
        Me.ButtonÜbernehmen.Text = "Übernehmen"
        Me.ButtonÜbernehmen.UseVisualStyleBackColor = True
        '
        'ButtonLöschen
        '
        Me.ButtonLöschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonLöschen.Location = New System.Drawing.Point(16, 352)
        Me.ButtonLöschen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonLöschen.Name = "ButtonLöschen"
        Me.ButtonLöschen.Size = New System.Drawing.Size(256, 35)
        Me.ButtonLöschen.TabIndex = 10
        Me.ButtonLöschen.Text = " Löschen"
        Me.ButtonLöschen.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 257)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 20)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Links"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(207, 257)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 20)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "mm"
        '
        'NumericUpDownPosLeft
        '
        Me.NumericUpDownPosLeft.DecimalPlaces = 2
        Me.NumericUpDownPosLeft.Location = New System.Drawing.Point(118, 254)
        Me.NumericUpDownPosLeft.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDownPosLeft.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NumericUpDownPosLeft.Name = "NumericUpDownPosLeft"
        Me.NumericUpDownPosLeft.Size = New System.Drawing.Size(81, 26)
        Me.NumericUpDownPosLeft.TabIndex = 12
        Me.NumericUpDownPosLeft.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 297)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Oben"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(206, 297)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 20)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "mm"
        '
        'NumericUpDownPosTop
        '
        Me.NumericUpDownPosTop.DecimalPlaces = 2
        Me.NumericUpDownPosTop.Location = New System.Drawing.Point(117, 294)
        Me.NumericUpDownPosTop.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDownPosTop.Maximum = New Decimal(New Integer() {290, 0, 0, 0})
        Me.NumericUpDownPosTop.Name = "NumericUpDownPosTop"
        Me.NumericUpDownPosTop.Size = New System.Drawing.Size(81, 26)
        Me.NumericUpDownPosTop.TabIndex = 15
        Me.NumericUpDownPosTop.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'CheckBoxPositionManuell
        '
        Me.CheckBoxPositionManuell.AutoSize = True
        Me.CheckBoxPositionManuell.Checked = My.MySettings.Default.BildPositionManuell
        Me.CheckBoxPositionManuell.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "BildPositionManuell", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxPositionManuell.Location = New System.Drawing.Point(18, 212)
        Me.CheckBoxPositionManuell.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckBoxPositionManuell.Name = "CheckBoxPositionManuell"
        Me.CheckBoxPositionManuell.Size = New System.Drawing.Size(159, 24)
        Me.CheckBoxPositionManuell.TabIndex = 11
        Me.CheckBoxPositionManuell.Text = "Manuelle Position"
        Me.CheckBoxPositionManuell.UseVisualStyleBackColor = True
        '
        'CheckBoxTranparent
        '
        Me.CheckBoxTranparent.AutoSize = True
        Me.CheckBoxTranparent.Checked = My.MySettings.Default.BildTransparent
        Me.CheckBoxTranparent.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "BildTransparent", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxTranparent.Location = New System.Drawing.Point(18, 111)
        Me.CheckBoxTranparent.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckBoxTranparent.Name = "CheckBoxTranparent"
        Me.CheckBoxTranparent.Size = New System.Drawing.Size(121, 24)
        Me.CheckBoxTranparent.TabIndex = 4
        Me.CheckBoxTranparent.Text = "Transparent"
        Me.CheckBoxTranparent.UseVisualStyleBackColor = True
        Me.CheckBoxTranparent.Visible = False
        '
        'FormBild
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 412)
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
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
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
End Class
