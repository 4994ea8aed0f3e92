Public Class frmPic

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' A 200x150 picture gives a 206x174 window; fs.Image must be set.
    ''' </summary>
    Public Sub setPic(ByVal fs As PictureBox)
        Me.PictureBox1.Image = fs.Image
        Me.PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
        Me.Width = fs.Image.Size.Width + 6
        Me.Height = fs.Image.Size.Height + 24
    End Sub

End Class
