''' <summary>
''' Borderless topmost popup with a wait cursor and no control box.
''' </summary>
Public Class frm_Wait

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

End Class
