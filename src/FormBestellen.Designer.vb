<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBestellen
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelBestellen = New System.Windows.Forms.Label()
        Me.ButtonBestellen = New System.Windows.Forms.Button()
        Me.GroupBoxFreischalten = New System.Windows.Forms.GroupBox()
        Me.LabelRechnungsnummer = New System.Windows.Forms.Label()
        Me.TextBoxRechnungsnummer = New System.Windows.Forms.TextBox()
        Me.LabelCode = New System.Windows.Forms.Label()
        Me.TextBoxCode = New System.Windows.Forms.TextBox()
        Me.LabelKey = New System.Windows.Forms.Label()
        Me.TextBoxKey = New System.Windows.Forms.TextBox()
        Me.ButtonFreischalten = New System.Windows.Forms.Button()
        Me.ButtonAbbruch = New System.Windows.Forms.Button()
        Me.GroupBoxFreischalten.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelBestellen
        '
        Me.LabelBestellen.Location = New System.Drawing.Point(12, 9)
        Me.LabelBestellen.Name = "LabelBestellen"
        Me.LabelBestellen.Size = New System.Drawing.Size(300, 40)
        Me.LabelBestellen.TabIndex = 0
        Me.LabelBestellen.Text = "Bestellen Sie die Vollversion. Mit der Rechnung erhalten Sie Ihren Freischaltcode."
        '
        'ButtonBestellen
        '
        Me.ButtonBestellen.Location = New System.Drawing.Point(318, 12)
        Me.ButtonBestellen.Name = "ButtonBestellen"
        Me.ButtonBestellen.Size = New System.Drawing.Size(110, 30)
        Me.ButtonBestellen.TabIndex = 1
        Me.ButtonBestellen.Text = "Bestellen"
        Me.ButtonBestellen.UseVisualStyleBackColor = True
        '
        'GroupBoxFreischalten
        '
        Me.GroupBoxFreischalten.Controls.Add(Me.LabelRechnungsnummer)
        Me.GroupBoxFreischalten.Controls.Add(Me.TextBoxRechnungsnummer)
        Me.GroupBoxFreischalten.Controls.Add(Me.LabelCode)
        Me.GroupBoxFreischalten.Controls.Add(Me.TextBoxCode)
        Me.GroupBoxFreischalten.Controls.Add(Me.LabelKey)
        Me.GroupBoxFreischalten.Controls.Add(Me.TextBoxKey)
        Me.GroupBoxFreischalten.Controls.Add(Me.ButtonFreischalten)
        Me.GroupBoxFreischalten.Location = New System.Drawing.Point(12, 56)
        Me.GroupBoxFreischalten.Name = "GroupBoxFreischalten"
        Me.GroupBoxFreischalten.Size = New System.Drawing.Size(416, 135)
        Me.GroupBoxFreischalten.TabIndex = 2
        Me.GroupBoxFreischalten.TabStop = False
        Me.GroupBoxFreischalten.Text = "Freischalten"
        '
        'LabelRechnungsnummer
        '
        Me.LabelRechnungsnummer.Location = New System.Drawing.Point(10, 25)
        Me.LabelRechnungsnummer.Name = "LabelRechnungsnummer"
        Me.LabelRechnungsnummer.Size = New System.Drawing.Size(120, 20)
        Me.LabelRechnungsnummer.TabIndex = 0
        Me.LabelRechnungsnummer.Text = "Rechnungsnummer:"
        '
        'TextBoxRechnungsnummer
        '
        Me.TextBoxRechnungsnummer.Location = New System.Drawing.Point(136, 22)
        Me.TextBoxRechnungsnummer.Name = "TextBoxRechnungsnummer"
        Me.TextBoxRechnungsnummer.Size = New System.Drawing.Size(270, 20)
        Me.TextBoxRechnungsnummer.TabIndex = 1
        '
        'LabelCode
        '
        Me.LabelCode.Location = New System.Drawing.Point(10, 51)
        Me.LabelCode.Name = "LabelCode"
        Me.LabelCode.Size = New System.Drawing.Size(120, 20)
        Me.LabelCode.TabIndex = 2
        Me.LabelCode.Text = "Code:"
        '
        'TextBoxCode
        '
        Me.TextBoxCode.Location = New System.Drawing.Point(136, 48)
        Me.TextBoxCode.Name = "TextBoxCode"
        Me.TextBoxCode.Size = New System.Drawing.Size(270, 20)
        Me.TextBoxCode.TabIndex = 3
        '
        'LabelKey
        '
        Me.LabelKey.Location = New System.Drawing.Point(10, 77)
        Me.LabelKey.Name = "LabelKey"
        Me.LabelKey.Size = New System.Drawing.Size(120, 20)
        Me.LabelKey.TabIndex = 4
        Me.LabelKey.Text = "Freischaltcode:"
        '
        'TextBoxKey
        '
        Me.TextBoxKey.Location = New System.Drawing.Point(136, 74)
        Me.TextBoxKey.Name = "TextBoxKey"
        Me.TextBoxKey.Size = New System.Drawing.Size(270, 20)
        Me.TextBoxKey.TabIndex = 5
        '
        'ButtonFreischalten
        '
        Me.ButtonFreischalten.Location = New System.Drawing.Point(296, 100)
        Me.ButtonFreischalten.Name = "ButtonFreischalten"
        Me.ButtonFreischalten.Size = New System.Drawing.Size(110, 27)
        Me.ButtonFreischalten.TabIndex = 6
        Me.ButtonFreischalten.Text = "Freischalten"
        Me.ButtonFreischalten.UseVisualStyleBackColor = True
        '
        'ButtonAbbruch
        '
        Me.ButtonAbbruch.Location = New System.Drawing.Point(318, 199)
        Me.ButtonAbbruch.Name = "ButtonAbbruch"
        Me.ButtonAbbruch.Size = New System.Drawing.Size(110, 27)
        Me.ButtonAbbruch.TabIndex = 3
        Me.ButtonAbbruch.Text = "Schließen"
        Me.ButtonAbbruch.UseVisualStyleBackColor = True
        '
        'FormBestellen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 238)
        Me.Controls.Add(Me.LabelBestellen)
        Me.Controls.Add(Me.ButtonBestellen)
        Me.Controls.Add(Me.GroupBoxFreischalten)
        Me.Controls.Add(Me.ButtonAbbruch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBestellen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bestellen und Freischalten"
        Me.GroupBoxFreischalten.ResumeLayout(False)
        Me.GroupBoxFreischalten.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelBestellen As System.Windows.Forms.Label
    Friend WithEvents ButtonBestellen As System.Windows.Forms.Button
    Friend WithEvents GroupBoxFreischalten As System.Windows.Forms.GroupBox
    Friend WithEvents LabelRechnungsnummer As System.Windows.Forms.Label
    Friend WithEvents TextBoxRechnungsnummer As System.Windows.Forms.TextBox
    Friend WithEvents LabelCode As System.Windows.Forms.Label
    Friend WithEvents TextBoxCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelKey As System.Windows.Forms.Label
    Friend WithEvents TextBoxKey As System.Windows.Forms.TextBox
    Friend WithEvents ButtonFreischalten As System.Windows.Forms.Button
    Friend WithEvents ButtonAbbruch As System.Windows.Forms.Button
End Class
