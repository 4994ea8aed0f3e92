''' <summary>
''' Shows a dialog whose close button is labelled in the language the caller sets in lang before
''' showing it; the button closes the dialog.
''' </summary>
Public Class about

#Region "  ประกาศตัวแปร  "
    ''' <summary>
    ''' 1 Thai, 2 Japanese, 3 English; set before ShowDialog, read when the form loads.
    ''' </summary>
    Public lang As Byte

#End Region

#Region "  Event  "

    Private Sub about_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any lang other than 1, 2 or 3 keeps the button's designer text.
        Select Case lang
            Case 1
                btnClose.Text = "ปิด"
            Case 2
                btnClose.Text = "閉じる"
            Case 3
                btnClose.Text = "Close"
        End Select
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

End Class
