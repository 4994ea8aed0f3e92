<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class donate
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
    Friend WithEvents txt_donate As System.Windows.Forms.TextBox
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pic_paypal As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(donate))
        Me.txt_donate = New System.Windows.Forms.TextBox
        Me.btn_Close = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.pic_paypal = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'txt_donate
        '
        Me.txt_donate.BackColor = System.Drawing.Color.White
        Me.txt_donate.Enabled = False
        Me.txt_donate.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_donate.Location = New System.Drawing.Point(16, 16)
        Me.txt_donate.Multiline = True
        Me.txt_donate.Name = "txt_donate"
        Me.txt_donate.ReadOnly = True
        Me.txt_donate.Size = New System.Drawing.Size(560, 184)
        Me.txt_donate.TabIndex = 0
        Me.txt_donate.Text = "โปรแกรมพจนานุกรมญี่ปุ่น-ไทย ผู้พัฒนาได้ทำการแจกจ่ายให้ผู้ใช้ทุก ๆ คนสามารถใช้งานได" & _
            "้โดยไม่เสียค่าใช้จ่ายใดๆ แต่ถ้าผู้ใช้งานท่านใดต้องการสนับสนุนผู้พัฒนาโปรแกรม ท่" & _
            "านสามารถบริจาคเงินผ่านบัญชีด้านล่างได้" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ชื่อบัญชี นายสมชาย" & _
            " ใจดี" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ธนาคาร กรุงศรีอยุ" & _
            "ธยา สาขาราชเทวี" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "หมายเลขบัญชี 000-0-0000" & _
            "00" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "สำหรับท่านที่ช่วยบริจาค กรุณาแจ้งผ่านทางอีเมล์ donate@jdic.exam" & _
            "ple ด้วยครับ"
        '
        'btn_Close
        '
        Me.btn_Close.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.btn_Close.ForeColor = System.Drawing.Color.Blue
        Me.btn_Close.Location = New System.Drawing.Point(504, 216)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(72, 32)
        Me.btn_Close.TabIndex = 1
        Me.btn_Close.Text = "Close"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(16, 216)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(376, 32)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "สำหรับท่านที่ต้องการบริจาคผ่านระบบ Paypal (บัตรเครดิต)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_paypal
        '
        Me.pic_paypal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pic_paypal.Image = CType(resources.GetObject("pic_paypal.Image"), System.Drawing.Image)
        Me.pic_paypal.Location = New System.Drawing.Point(408, 216)
        Me.pic_paypal.Name = "pic_paypal"
        Me.pic_paypal.Size = New System.Drawing.Size(62, 31)
        Me.pic_paypal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic_paypal.TabIndex = 3
        Me.pic_paypal.TabStop = False
        '
        'donate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(592, 258)
        Me.Controls.Add(Me.pic_paypal)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.txt_donate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "donate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "donate"
        Me.ResumeLayout(False)

    End Sub

End Class
