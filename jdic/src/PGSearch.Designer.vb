Partial Class PGSearch
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txt_Jap As System.Windows.Forms.TextBox
    Friend WithEvents txt_Thai As System.Windows.Forms.TextBox
    Friend WithEvents btn_Start As System.Windows.Forms.Button
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents cmb_font As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PGSearch))
        Me.txt_Jap = New System.Windows.Forms.TextBox
        Me.txt_Thai = New System.Windows.Forms.TextBox
        Me.btn_Start = New System.Windows.Forms.Button
        Me.btn_Clear = New System.Windows.Forms.Button
        Me.btn_Close = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.cmb_font = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txt_Jap
        '
        Me.txt_Jap.Location = New System.Drawing.Point(8, 40)
        Me.txt_Jap.Multiline = True
        Me.txt_Jap.Name = "txt_Jap"
        Me.txt_Jap.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Jap.Size = New System.Drawing.Size(304, 320)
        Me.txt_Jap.TabIndex = 0
        Me.txt_Jap.Text = ""
        '
        'txt_Thai
        '
        Me.txt_Thai.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(222, Byte))
        Me.txt_Thai.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Thai.Location = New System.Drawing.Point(320, 40)
        Me.txt_Thai.Multiline = True
        Me.txt_Thai.Name = "txt_Thai"
        Me.txt_Thai.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Thai.Size = New System.Drawing.Size(304, 320)
        Me.txt_Thai.TabIndex = 1
        Me.txt_Thai.Text = ""
        '
        'btn_Start
        '
        Me.btn_Start.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Start.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Start.Location = New System.Drawing.Point(224, 376)
        Me.btn_Start.Name = "btn_Start"
        Me.btn_Start.Size = New System.Drawing.Size(48, 23)
        Me.btn_Start.TabIndex = 2
        Me.btn_Start.Text = "Start"
        '
        'btn_Clear
        '
        Me.btn_Clear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Clear.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Clear.Location = New System.Drawing.Point(288, 376)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(48, 23)
        Me.btn_Clear.TabIndex = 3
        Me.btn_Clear.Text = "Clear"
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Close.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Close.Location = New System.Drawing.Point(352, 376)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(48, 23)
        Me.btn_Close.TabIndex = 4
        Me.btn_Close.Text = "Close"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 21)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Paragraph"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(222, Byte))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Location = New System.Drawing.Point(320, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 21)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Result"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FontDialog1
        '
        Me.FontDialog1.MaxSize = 20
        Me.FontDialog1.MinSize = 8
        '
        'cmb_font
        '
        Me.cmb_font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_font.Items.AddRange(New Object() {"10", "12", "14", "16", "18", "20"})
        Me.cmb_font.Location = New System.Drawing.Point(568, 16)
        Me.cmb_font.Name = "cmb_font"
        Me.cmb_font.Size = New System.Drawing.Size(56, 21)
        Me.cmb_font.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(222, Byte))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label3.Location = New System.Drawing.Point(504, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 21)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Font Size"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PGSearch
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(632, 413)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmb_font)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Clear)
        Me.Controls.Add(Me.btn_Start)
        Me.Controls.Add(Me.txt_Thai)
        Me.Controls.Add(Me.txt_Jap)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PGSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Paragraph Search [Support Only Japanese - Thai Dictionary] (BETA)"
        Me.ResumeLayout(False)

    End Sub

End Class
