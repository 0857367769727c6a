''' <summary>
''' Dialog form with a panel painted in a vertical yellow-to-orange gradient, where one button
''' simply closes the form and the other first tries to open a web address and then closes it
''' whether or not that worked.
''' </summary>
Public Class FormWerbung

    Private Sub FormWerbung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ButtonAbbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAbbruch.Click
        Me.Close()
    End Sub

    Private Sub ButtonInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInfo.Click
        Try
            Process.Start("www.sf-software.de")
        Catch ex As Exception

        End Try
        Me.Close()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        ' The gradient is drawn across the clip rectangle, so its top-to-bottom span matches
        ' whatever area is being repainted.
        e.Graphics.FillRectangle(New Drawing2D.LinearGradientBrush(e.ClipRectangle, Color.LightYellow, Color.Orange, Drawing2D.LinearGradientMode.Vertical), e.ClipRectangle)
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
