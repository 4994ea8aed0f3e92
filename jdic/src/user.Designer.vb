<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class user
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
    Friend WithEvents lblFind As System.Windows.Forms.Label
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents lstWords As System.Windows.Forms.ListBox
    Friend WithEvents lblKanji As System.Windows.Forms.Label
    Friend WithEvents txtKanji As System.Windows.Forms.TextBox
    Friend WithEvents lblYomikata As System.Windows.Forms.Label
    Friend WithEvents txtYomikata As System.Windows.Forms.TextBox
    Friend WithEvents lblMeaning As System.Windows.Forms.Label
    Friend WithEvents txtMeaning As System.Windows.Forms.TextBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFind = New System.Windows.Forms.Label
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.btnFind = New System.Windows.Forms.Button
        Me.lstWords = New System.Windows.Forms.ListBox
        Me.lblKanji = New System.Windows.Forms.Label
        Me.txtKanji = New System.Windows.Forms.TextBox
        Me.lblYomikata = New System.Windows.Forms.Label
        Me.txtYomikata = New System.Windows.Forms.TextBox
        Me.lblMeaning = New System.Windows.Forms.Label
        Me.txtMeaning = New System.Windows.Forms.TextBox
        Me.lblType = New System.Windows.Forms.Label
        Me.txtType = New System.Windows.Forms.TextBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblFind
        '
        Me.lblFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblFind.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblFind.Location = New System.Drawing.Point(16, 16)
        Me.lblFind.Name = "lblFind"
        Me.lblFind.Size = New System.Drawing.Size(88, 26)
        Me.lblFind.TabIndex = 0
        Me.lblFind.Text = "Find"
        Me.lblFind.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFind
        '
        Me.txtFind.Font = New System.Drawing.Font("MS PGothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFind.Location = New System.Drawing.Point(112, 16)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(320, 26)
        Me.txtFind.TabIndex = 1
        '
        'btnFind
        '
        Me.btnFind.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.btnFind.ForeColor = System.Drawing.Color.Blue
        Me.btnFind.Location = New System.Drawing.Point(448, 14)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(96, 30)
        Me.btnFind.TabIndex = 2
        Me.btnFind.Text = "Find"
        '
        'lstWords
        '
        Me.lstWords.Font = New System.Drawing.Font("MS PGothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lstWords.IntegralHeight = False
        Me.lstWords.Location = New System.Drawing.Point(16, 52)
        Me.lstWords.Name = "lstWords"
        Me.lstWords.Size = New System.Drawing.Size(528, 148)
        Me.lstWords.TabIndex = 3
        '
        'lblKanji
        '
        Me.lblKanji.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblKanji.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblKanji.Location = New System.Drawing.Point(16, 212)
        Me.lblKanji.Name = "lblKanji"
        Me.lblKanji.Size = New System.Drawing.Size(88, 26)
        Me.lblKanji.TabIndex = 4
        Me.lblKanji.Text = "Kanji"
        Me.lblKanji.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKanji
        '
        Me.txtKanji.Font = New System.Drawing.Font("MS PGothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKanji.Location = New System.Drawing.Point(112, 212)
        Me.txtKanji.Name = "txtKanji"
        Me.txtKanji.Size = New System.Drawing.Size(432, 26)
        Me.txtKanji.TabIndex = 5
        '
        'lblYomikata
        '
        Me.lblYomikata.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblYomikata.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblYomikata.Location = New System.Drawing.Point(16, 246)
        Me.lblYomikata.Name = "lblYomikata"
        Me.lblYomikata.Size = New System.Drawing.Size(88, 26)
        Me.lblYomikata.TabIndex = 6
        Me.lblYomikata.Text = "Reading"
        Me.lblYomikata.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtYomikata
        '
        Me.txtYomikata.Font = New System.Drawing.Font("MS PGothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYomikata.Location = New System.Drawing.Point(112, 246)
        Me.txtYomikata.Name = "txtYomikata"
        Me.txtYomikata.Size = New System.Drawing.Size(432, 26)
        Me.txtYomikata.TabIndex = 7
        '
        'lblMeaning
        '
        Me.lblMeaning.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblMeaning.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblMeaning.Location = New System.Drawing.Point(16, 280)
        Me.lblMeaning.Name = "lblMeaning"
        Me.lblMeaning.Size = New System.Drawing.Size(88, 26)
        Me.lblMeaning.TabIndex = 8
        Me.lblMeaning.Text = "Thai"
        Me.lblMeaning.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMeaning
        '
        Me.txtMeaning.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtMeaning.Location = New System.Drawing.Point(112, 280)
        Me.txtMeaning.Name = "txtMeaning"
        Me.txtMeaning.Size = New System.Drawing.Size(432, 26)
        Me.txtMeaning.TabIndex = 9
        '
        'lblType
        '
        Me.lblType.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblType.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblType.Location = New System.Drawing.Point(16, 314)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(88, 26)
        Me.lblType.TabIndex = 10
        Me.lblType.Text = "Type"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtType
        '
        Me.txtType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtType.Location = New System.Drawing.Point(112, 314)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(432, 26)
        Me.txtType.TabIndex = 11
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.btnAdd.ForeColor = System.Drawing.Color.Blue
        Me.btnAdd.Location = New System.Drawing.Point(112, 352)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(96, 30)
        Me.btnAdd.TabIndex = 12
        Me.btnAdd.Text = "Add"
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Blue
        Me.btnSave.Location = New System.Drawing.Point(216, 352)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(96, 30)
        Me.btnSave.TabIndex = 13
        Me.btnSave.Text = "Save"
        '
        'btnRemove
        '
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.btnRemove.ForeColor = System.Drawing.Color.Blue
        Me.btnRemove.Location = New System.Drawing.Point(320, 352)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(96, 30)
        Me.btnRemove.TabIndex = 14
        Me.btnRemove.Text = "Remove"
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Red
        Me.btnClose.Location = New System.Drawing.Point(448, 352)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 30)
        Me.btnClose.TabIndex = 15
        Me.btnClose.Text = "Close"
        '
        'user
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(560, 394)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtType)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.txtMeaning)
        Me.Controls.Add(Me.lblMeaning)
        Me.Controls.Add(Me.txtYomikata)
        Me.Controls.Add(Me.lblYomikata)
        Me.Controls.Add(Me.txtKanji)
        Me.Controls.Add(Me.lblKanji)
        Me.Controls.Add(Me.lstWords)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.txtFind)
        Me.Controls.Add(Me.lblFind)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "user"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add/Remove Word"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
