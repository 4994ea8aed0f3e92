Partial Class jouyou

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmb_Stroke As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txt_Detail As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_kun As System.Windows.Forms.Label
    Friend WithEvents lbl_on As System.Windows.Forms.Label
    Friend WithEvents lsv_Detail As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lbl_kanji_found As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl_stroke As System.Windows.Forms.Label
    Friend WithEvents txt_on As System.Windows.Forms.TextBox
    Friend WithEvents cmb_Part As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_kanji As System.Windows.Forms.TextBox
    Friend WithEvents txt_kun As System.Windows.Forms.TextBox
    Friend WithEvents txt_kanji As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbl_pic As System.Windows.Forms.Label
    Friend WithEvents pic_kanji As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(jouyou))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.cmb_Stroke = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbl_pic = New System.Windows.Forms.Label()
        Me.txt_Detail = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_stroke = New System.Windows.Forms.Label()
        Me.lbl_kun = New System.Windows.Forms.Label()
        Me.lbl_on = New System.Windows.Forms.Label()
        Me.lsv_Detail = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.lbl_kanji_found = New System.Windows.Forms.Label()
        Me.txt_on = New System.Windows.Forms.TextBox()
        Me.cmb_Part = New System.Windows.Forms.ComboBox()
        Me.lbl_kanji = New System.Windows.Forms.TextBox()
        Me.txt_kun = New System.Windows.Forms.TextBox()
        Me.txt_kanji = New System.Windows.Forms.TextBox()
        Me.pic_kanji = New System.Windows.Forms.PictureBox()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView1.Alignment = System.Windows.Forms.ListViewAlignment.SnapToGrid
        Me.ListView1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListView1.Font = New System.Drawing.Font("MS Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HoverSelection = True
        Me.ListView1.Location = New System.Drawing.Point(8, 72)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListView1.Size = New System.Drawing.Size(228, 256)
        Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView1.TabIndex = 2
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 43
        '
        'cmb_Stroke
        '
        Me.cmb_Stroke.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Stroke.Font = New System.Drawing.Font("MS Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Stroke.Location = New System.Drawing.Point(64, 8)
        Me.cmb_Stroke.Name = "cmb_Stroke"
        Me.cmb_Stroke.Size = New System.Drawing.Size(64, 24)
        Me.cmb_Stroke.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.GhostWhite
        Me.Label4.Font = New System.Drawing.Font("MS Mincho", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.IndianRed
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 24)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "画数"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label4, "จำนวนเส้นของคันจิ")
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("MS Mincho", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label5.Location = New System.Drawing.Point(8, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 24)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "部首"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label5, "รากศัพท์คันจิ (บุชู)")
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SeaShell
        Me.Label1.Font = New System.Drawing.Font("MS Mincho", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SandyBrown
        Me.Label1.Location = New System.Drawing.Point(144, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 24)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "音読"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label1, "รากศัพท์คันจิ (บุชู)")
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Honeydew
        Me.Label6.Font = New System.Drawing.Font("MS Mincho", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkSeaGreen
        Me.Label6.Location = New System.Drawing.Point(144, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 24)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "訓読"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label6, "รากศัพท์คันจิ (บุชู)")
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label7.Font = New System.Drawing.Font("MS Mincho", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label7.Location = New System.Drawing.Point(296, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 24)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "漢字"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label7, "รากศัพท์คันจิ (บุชู)")
        '
        'lbl_pic
        '
        Me.lbl_pic.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lbl_pic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lbl_pic.ForeColor = System.Drawing.Color.Red
        Me.lbl_pic.Location = New System.Drawing.Point(552, 16)
        Me.lbl_pic.Name = "lbl_pic"
        Me.lbl_pic.Size = New System.Drawing.Size(256, 48)
        Me.lbl_pic.TabIndex = 27
        Me.lbl_pic.Text = "** ถ้าไม่เชื่อมต่ออินเทอร์เนต ภาพจะไม่ขึ้น **"
        Me.lbl_pic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbl_pic, "รากศัพท์คันจิ (บุชู)")
        '
        'txt_Detail
        '
        Me.txt_Detail.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.txt_Detail.Location = New System.Drawing.Point(240, 72)
        Me.txt_Detail.Multiline = True
        Me.txt_Detail.Name = "txt_Detail"
        Me.txt_Detail.Size = New System.Drawing.Size(304, 256)
        Me.txt_Detail.TabIndex = 5
        Me.txt_Detail.Text = ""
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SeaShell
        Me.Label2.Font = New System.Drawing.Font("MS Mincho", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SandyBrown
        Me.Label2.Location = New System.Drawing.Point(248, 192)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 32)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "音"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Honeydew
        Me.Label3.Font = New System.Drawing.Font("MS Mincho", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkSeaGreen
        Me.Label3.Location = New System.Drawing.Point(248, 232)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 32)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "訓"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stroke
        '
        Me.lbl_stroke.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_stroke.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_stroke.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl_stroke.Font = New System.Drawing.Font("MS Mincho", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_stroke.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_stroke.Location = New System.Drawing.Point(360, 80)
        Me.lbl_stroke.Name = "lbl_stroke"
        Me.lbl_stroke.Size = New System.Drawing.Size(176, 104)
        Me.lbl_stroke.TabIndex = 10
        Me.lbl_stroke.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_kun
        '
        Me.lbl_kun.BackColor = System.Drawing.Color.Honeydew
        Me.lbl_kun.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_kun.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl_kun.Font = New System.Drawing.Font("MS Mincho", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_kun.ForeColor = System.Drawing.Color.DarkSeaGreen
        Me.lbl_kun.Location = New System.Drawing.Point(288, 232)
        Me.lbl_kun.Name = "lbl_kun"
        Me.lbl_kun.Size = New System.Drawing.Size(248, 88)
        Me.lbl_kun.TabIndex = 12
        '
        'lbl_on
        '
        Me.lbl_on.BackColor = System.Drawing.Color.SeaShell
        Me.lbl_on.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_on.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl_on.Font = New System.Drawing.Font("MS Mincho", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_on.ForeColor = System.Drawing.Color.SandyBrown
        Me.lbl_on.Location = New System.Drawing.Point(288, 192)
        Me.lbl_on.Name = "lbl_on"
        Me.lbl_on.Size = New System.Drawing.Size(248, 32)
        Me.lbl_on.TabIndex = 11
        Me.lbl_on.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lsv_Detail
        '
        Me.lsv_Detail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsv_Detail.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lsv_Detail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lsv_Detail.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lsv_Detail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lsv_Detail.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.lsv_Detail.FullRowSelect = True
        Me.lsv_Detail.GridLines = True
        Me.lsv_Detail.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lsv_Detail.HoverSelection = True
        Me.lsv_Detail.Location = New System.Drawing.Point(8, 336)
        Me.lsv_Detail.MultiSelect = False
        Me.lsv_Detail.Name = "lsv_Detail"
        Me.lsv_Detail.Size = New System.Drawing.Size(800, 176)
        Me.lsv_Detail.TabIndex = 6
        Me.lsv_Detail.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = ""
        Me.ColumnHeader2.Width = 170
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = ""
        Me.ColumnHeader3.Width = 205
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = ""
        Me.ColumnHeader4.Width = 425
        '
        'lbl_kanji_found
        '
        Me.lbl_kanji_found.Font = New System.Drawing.Font("MS Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_kanji_found.ForeColor = System.Drawing.Color.AliceBlue
        Me.lbl_kanji_found.Location = New System.Drawing.Point(304, 8)
        Me.lbl_kanji_found.Name = "lbl_kanji_found"
        Me.lbl_kanji_found.Size = New System.Drawing.Size(152, 24)
        Me.lbl_kanji_found.TabIndex = 15
        Me.lbl_kanji_found.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_on
        '
        Me.txt_on.Font = New System.Drawing.Font("MS Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_on.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_on.Location = New System.Drawing.Point(208, 8)
        Me.txt_on.Name = "txt_on"
        Me.txt_on.Size = New System.Drawing.Size(72, 23)
        Me.txt_on.TabIndex = 1
        Me.txt_on.Text = ""
        '
        'cmb_Part
        '
        Me.cmb_Part.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Part.Font = New System.Drawing.Font("MS Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Part.ItemHeight = 16
        Me.cmb_Part.Location = New System.Drawing.Point(64, 40)
        Me.cmb_Part.Name = "cmb_Part"
        Me.cmb_Part.Size = New System.Drawing.Size(64, 24)
        Me.cmb_Part.TabIndex = 2
        '
        'lbl_kanji
        '
        Me.lbl_kanji.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_kanji.Cursor = System.Windows.Forms.Cursors.No
        Me.lbl_kanji.Enabled = False
        Me.lbl_kanji.Font = New System.Drawing.Font("MS Gothic", 72.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_kanji.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_kanji.HideSelection = False
        Me.lbl_kanji.Location = New System.Drawing.Point(248, 80)
        Me.lbl_kanji.Multiline = True
        Me.lbl_kanji.Name = "lbl_kanji"
        Me.lbl_kanji.ReadOnly = True
        Me.lbl_kanji.Size = New System.Drawing.Size(104, 104)
        Me.lbl_kanji.TabIndex = 21
        Me.lbl_kanji.Text = ""
        Me.lbl_kanji.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lbl_kanji.WordWrap = False
        '
        'txt_kun
        '
        Me.txt_kun.Font = New System.Drawing.Font("MS Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_kun.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_kun.Location = New System.Drawing.Point(208, 40)
        Me.txt_kun.Name = "txt_kun"
        Me.txt_kun.Size = New System.Drawing.Size(72, 23)
        Me.txt_kun.TabIndex = 3
        Me.txt_kun.Text = ""
        '
        'txt_kanji
        '
        Me.txt_kanji.Font = New System.Drawing.Font("MS Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_kanji.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_kanji.Location = New System.Drawing.Point(352, 40)
        Me.txt_kanji.MaxLength = 1
        Me.txt_kanji.Name = "txt_kanji"
        Me.txt_kanji.Size = New System.Drawing.Size(72, 23)
        Me.txt_kanji.TabIndex = 4
        Me.txt_kanji.Text = ""
        Me.txt_kanji.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pic_kanji
        '
        Me.pic_kanji.BackColor = System.Drawing.Color.White
        Me.pic_kanji.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic_kanji.Location = New System.Drawing.Point(552, 72)
        Me.pic_kanji.Name = "pic_kanji"
        Me.pic_kanji.Size = New System.Drawing.Size(256, 256)
        Me.pic_kanji.TabIndex = 28
        Me.pic_kanji.TabStop = False
        '
        'jouyou
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.DarkKhaki
        Me.ClientSize = New System.Drawing.Size(818, 522)
        Me.Controls.Add(Me.pic_kanji)
        Me.Controls.Add(Me.lbl_pic)
        Me.Controls.Add(Me.txt_kanji)
        Me.Controls.Add(Me.txt_kun)
        Me.Controls.Add(Me.lbl_kanji)
        Me.Controls.Add(Me.txt_on)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl_kanji_found)
        Me.Controls.Add(Me.cmb_Part)
        Me.Controls.Add(Me.lsv_Detail)
        Me.Controls.Add(Me.lbl_kun)
        Me.Controls.Add(Me.lbl_on)
        Me.Controls.Add(Me.lbl_stroke)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmb_Stroke)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.txt_Detail)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "jouyou"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "常用漢字"
        Me.ResumeLayout(False)

    End Sub

End Class
