Partial Class frm_Wait
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl_msg As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frm_Wait))
        Me.lbl_msg = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl_msg
        '
        Me.lbl_msg.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.lbl_msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_msg.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbl_msg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lbl_msg.ForeColor = System.Drawing.Color.Blue
        Me.lbl_msg.Image = CType(resources.GetObject("lbl_msg.Image"), System.Drawing.Image)
        Me.lbl_msg.Location = New System.Drawing.Point(24, 8)
        Me.lbl_msg.Name = "lbl_msg"
        Me.lbl_msg.Size = New System.Drawing.Size(248, 22)
        Me.lbl_msg.TabIndex = 0
        Me.lbl_msg.Text = "Label1"
        Me.lbl_msg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_Wait
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(304, 40)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_msg)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Wait"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Processing Data"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
