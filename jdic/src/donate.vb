''' <summary>
''' Responds to two clicks: the picture passes the donation web address to Process.Start, and the
''' close button closes this form.
''' </summary>
Public Class donate

#Region "  ประกาศตัวแปร  "
    Public lang As Byte

#End Region

#Region "  Event  "

    Private Sub pic_paypal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_paypal.Click
        Process.Start("http://www.jdic.example/donate.html")
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

#End Region

End Class
