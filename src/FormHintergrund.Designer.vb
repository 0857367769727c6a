<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormHintergrund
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
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.PictureBoxHintergrund = New System.Windows.Forms.PictureBox()
        Me.PictureBoxFarbüberlauf = New System.Windows.Forms.PictureBox()
        Me.TextBoxFile = New System.Windows.Forms.TextBox()
        Me.ButtonDurchsuchen = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ComboBoxFarbverlauf = New System.Windows.Forms.ComboBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.PictureBoxHintergrund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxFarbüberlauf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonOk
        '
        Me.ButtonOk.Location = New System.Drawing.Point(284, 154)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOk.TabIndex = 0
        Me.ButtonOk.Text = "Ok"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(21, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(104, 17)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Kein Hintergrund"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(21, 47)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(104, 17)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Hintergrundfarbe"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(21, 70)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(84, 17)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Farbüberlauf"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(21, 93)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(65, 17)
        Me.RadioButton4.TabIndex = 4
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Bilddatei"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'PictureBoxHintergrund
        '
        Me.PictureBoxHintergrund.BackColor = System.Drawing.Color.White
        Me.PictureBoxHintergrund.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxHintergrund.Location = New System.Drawing.Point(150, 47)
        Me.PictureBoxHintergrund.Name = "PictureBoxHintergrund"
        Me.PictureBoxHintergrund.Size = New System.Drawing.Size(17, 17)
        Me.PictureBoxHintergrund.TabIndex = 5
        Me.PictureBoxHintergrund.TabStop = False
        '
        'PictureBoxFarbüberlauf
        '
        Me.PictureBoxFarbüberlauf.BackColor = System.Drawing.Color.White
        Me.PictureBoxFarbüberlauf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxFarbüberlauf.Location = New System.Drawing.Point(150, 70)
        Me.PictureBoxFarbüberlauf.Name = "PictureBoxFarbüberlauf"
        Me.PictureBoxFarbüberlauf.Size = New System.Drawing.Size(17, 17)
        Me.PictureBoxFarbüberlauf.TabIndex = 6
        Me.PictureBoxFarbüberlauf.TabStop = False
        '
        'TextBoxFile
        '
        Me.TextBoxFile.Location = New System.Drawing.Point(150, 93)
        Me.TextBoxFile.Name = "TextBoxFile"
        Me.TextBoxFile.Size = New System.Drawing.Size(209, 20)
        Me.TextBoxFile.TabIndex = 7
        '
        'ButtonDurchsuchen
        '
        Me.ButtonDurchsuchen.Location = New System.Drawing.Point(150, 119)
        Me.ButtonDurchsuchen.Name = "ButtonDurchsuchen"
        Me.ButtonDurchsuchen.Size = New System.Drawing.Size(209, 23)
        Me.ButtonDurchsuchen.TabIndex = 8
        Me.ButtonDurchsuchen.Text = "Durchsuchen"
        Me.ButtonDurchsuchen.UseVisualStyleBackColor = True
        '
        'ComboBoxFarbverlauf
        '
        Me.ComboBoxFarbverlauf.FormattingEnabled = True
        Me.ComboBoxFarbverlauf.Items.AddRange(New Object() {"Horizontal", "Vertikal", "Diagonal 1", "Diagonal 2"})
        Me.ComboBoxFarbverlauf.Location = New System.Drawing.Point(179, 66)
        Me.ComboBoxFarbverlauf.Name = "ComboBoxFarbverlauf"
        Me.ComboBoxFarbverlauf.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxFarbverlauf.TabIndex = 17
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "jpg"
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "Jpeg-File|*.jpg|Bitmat|*.bmp|Tiff-File|*.tif"
        '
        'FormHintergrund
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(371, 189)
        Me.Controls.Add(Me.ComboBoxFarbverlauf)
        Me.Controls.Add(Me.ButtonDurchsuchen)
        Me.Controls.Add(Me.TextBoxFile)
        Me.Controls.Add(Me.PictureBoxFarbüberlauf)
        Me.Controls.Add(Me.PictureBoxHintergrund)
        Me.Controls.Add(Me.RadioButton4)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.ButtonOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormHintergrund"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hintergrund"
        CType(Me.PictureBoxHintergrund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxFarbüberlauf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBoxHintergrund As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxFarbüberlauf As System.Windows.Forms.PictureBox
    Friend WithEvents TextBoxFile As System.Windows.Forms.TextBox
    Friend WithEvents ButtonDurchsuchen As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ComboBoxFarbverlauf As System.Windows.Forms.ComboBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
