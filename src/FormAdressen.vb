''' <summary>
''' Shows the "Adressen" table of FormMain's address DataSet in a grid and lets the user pick one
''' row by double-clicking it. The pick copies that row's cells into FormMain's text boxes and combo
''' boxes, then closes this form. The copy reads cells by position 0 to 10, so the column order of
''' the table must stay as it is.
''' </summary>
Public Class FormAdressen
    Private Sub FormAdressen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid binds to FormMain's DataSet itself, so any edit made in the grid changes that
        ' shared DataSet.
        DataGridView1.DataSource = FormMain.DataSetAdressen
        DataGridView1.DataMember = "Adressen"

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub dataGridView1_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        ' DBNull-Objekt explizit in NULL-Verweis konvertieren
        Dim cellValue As String = TryCast(e.Value, String)

        ' A DBNull cell shows the column style's NullValue instead. FormattingApplied tells the
        ' grid that no further conversion is needed.
        If IsDBNull(e.Value) Then
            e.Value = e.CellStyle.NullValue
            e.FormattingApplied = True
        End If
    End Sub


    Private Sub DataGridView1_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick

        ' A double-click on the column header gives RowIndex -1, and Rows(-1) would throw.
        If e.RowIndex < 0 Then Exit Sub

        ' Convert.ToString turns a DBNull cell into an empty string, so empty fields clear the
        ' target box. Cell 0 goes to ComboBoxAnrede and cell 10 to ComboBoxKategorie, further
        ' down.
        FormMain.TextBoxAbsFirma.Text = Convert.ToString(DataGridView1.Rows(e.RowIndex).Cells(1).Value)
        FormMain.TextBoxAbsVorname.Text = Convert.ToString(DataGridView1.Rows(e.RowIndex).Cells(2).Value)
        FormMain.TextBoxAbsName.Text = Convert.ToString(DataGridView1.Rows(e.RowIndex).Cells(3).Value)
        FormMain.TextBoxAbsPos.Text = Convert.ToString(DataGridView1.Rows(e.RowIndex).Cells(4).Value)
        FormMain.TextBoxAbsPostfach.Text = Convert.ToString(DataGridView1.Rows(e.RowIndex).Cells(5).Value)
        FormMain.TextBoxAbsStraße.Text = Convert.ToString(DataGridView1.Rows(e.RowIndex).Cells(6).Value)
        FormMain.TextBoxAbsLand.Text = Convert.ToString(DataGridView1.Rows(e.RowIndex).Cells(7).Value)
        FormMain.TextBoxAbsPLZ.Text = Convert.ToString(DataGridView1.Rows(e.RowIndex).Cells(8).Value)
        FormMain.TextBoxAbsOrt.Text = Convert.ToString(DataGridView1.Rows(e.RowIndex).Cells(9).Value)
        FormMain.ComboBoxAnrede.Text = Convert.ToString(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
        FormMain.ComboBoxKategorie.Text = Convert.ToString(DataGridView1.Rows(e.RowIndex).Cells(10).Value)
        ' Closing here ends the selection with the double-click, so a second pick needs the form
        ' opened again.
        Me.Close()

    End Sub

    Private Sub DataGridView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDoubleClick

    End Sub
End Class
