''' <summary>
''' Shows the "Adressen" table of the main form's shared data set in a grid. Double-clicking a data
''' row copies that row's fields into the main form's text boxes and combo boxes, then closes this
''' form. Database nulls are displayed using the cell style's null value.
''' </summary>
Public Class FormAdressen

    Private Sub FormAdressen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.DataSource = FormMain.DataSetAdressen
        ' Binding the grid to this table fixes the column order that the double-click handler
        ' relies on.
        DataGridView1.DataMember = "Adressen"

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick


    End Sub
    Private Sub dataGridView1_CellFormatting(ByVal sender As Object,
    ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        Dim strVal As String = TryCast(e.Value, String)
        ' A DBNull cell is shown as the style's NullValue, and setting FormattingApplied keeps the
        ' grid from formatting it further.
        If IsDBNull(e.Value) Then
            e.Value = e.CellStyle.NullValue
            e.FormattingApplied = True
        End If

    End Sub

    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        ' Double-clicking a header gives RowIndex -1, which has no row to read.
        If e.RowIndex < 0 Then Exit Sub
        ' Cells are read by position: 0 goes to the salutation combo box, 1 to 9 to the text boxes
        ' and 10 to the category combo box. Reordering the table's columns changes this mapping.
        ' Convert.ToString turns null or DBNull into an empty string.
        FormMain.TextBoxAbsFirma.Text = Convert.ToString(Me.DataGridView1.Rows(e.RowIndex).Cells(1).Value)
        FormMain.TextBoxAbsVorname.Text = Convert.ToString(Me.DataGridView1.Rows(e.RowIndex).Cells(2).Value)
        FormMain.TextBoxAbsName.Text = Convert.ToString(Me.DataGridView1.Rows(e.RowIndex).Cells(3).Value)
        FormMain.TextBoxAbsPos.Text = Convert.ToString(Me.DataGridView1.Rows(e.RowIndex).Cells(4).Value)
        FormMain.TextBoxAbsPostfach.Text = Convert.ToString(Me.DataGridView1.Rows(e.RowIndex).Cells(5).Value)
        FormMain.TextBoxAbsStraße.Text = Convert.ToString(Me.DataGridView1.Rows(e.RowIndex).Cells(6).Value)
        FormMain.TextBoxAbsLand.Text = Convert.ToString(Me.DataGridView1.Rows(e.RowIndex).Cells(7).Value)
        FormMain.TextBoxAbsPLZ.Text = Convert.ToString(Me.DataGridView1.Rows(e.RowIndex).Cells(8).Value)
        FormMain.TextBoxAbsOrt.Text = Convert.ToString(Me.DataGridView1.Rows(e.RowIndex).Cells(9).Value)
        FormMain.ComboBoxAnrede.Text = Convert.ToString(Me.DataGridView1.Rows(e.RowIndex).Cells(0).Value)
        FormMain.ComboBoxKategorie.Text = Convert.ToString(Me.DataGridView1.Rows(e.RowIndex).Cells(10).Value)
        Me.Close()
    End Sub

    Private Sub DataGridView1_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDoubleClick

    End Sub
End Class
