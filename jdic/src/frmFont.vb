Public Class frmFont

#Region "  Event  "

    ''' <summary>
    ''' Clicking a sample label opens the font dialog on that label's font and colour; OK shows
    ''' the choice on the label, which the main window reads back after the dialog closes.
    ''' </summary>
    Private Sub lbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblKanji.Click, lblMean.Click, lblType.Click
        Dim lbl As Label = CType(sender, Label)
        FontDialog1.Font = lbl.Font
        FontDialog1.Color = lbl.ForeColor
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lbl.Font = FontDialog1.Font
            lbl.ForeColor = FontDialog1.Color
        End If
    End Sub

#End Region

End Class
