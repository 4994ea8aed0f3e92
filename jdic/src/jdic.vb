Imports System.Data.OleDb

Partial Public Class jdic
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	''' <summary>
	''' Nothing here opens myConn or sets DBType, language or ConnName, so when the constructor
	''' returns they still hold Nothing or 0.
	''' </summary>
	Public Sub New()
		' MyBase.New must stay first. VB runs the field initializers right after it, so _Font and
		' the DataView and DataSet fields already exist when InitializeComponent runs.
		MyBase.New()
		InitializeComponent()
	End Sub

	''' <summary>
	''' The disposing flag is False on the finalizer path. Only when it is True may other managed
	''' objects such as components be touched.
	''' </summary>
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' MainMenu1 and ToolTip1 are created with components as their container, so disposing
		' components disposes them as well.
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		' The base call comes last, so the form's own handle is released after its components. It
		' must run on both paths.
		MyBase.Dispose(disposing)
	End Sub

	''' <summary>
	''' This is disposed in Dispose only when it is not Nothing, so it may stay Nothing if no
	''' component is added to it.
	''' </summary>
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' Form1_Load disposes the form when the database can't be opened. Mono's Form then still
	''' sets the menu on the destroyed window, which throws; the form is gone, so that is passed over.
	''' </summary>
	Protected Overrides Sub OnCreateControl()
		' Only a NullReferenceException raised on an already disposed form is swallowed; the same
		' exception on a live form, or any other exception, still propagates.
		Try
			MyBase.OnCreateControl()
		Catch ex As NullReferenceException When IsDisposed
		End Try
	End Sub

	Friend WithEvents MenuUser As System.Windows.Forms.MenuItem
	''' <summary>
	''' DataGrid1_Resize widens only columns 1 to 3, so column 4 and columns 5 to 8 of the T style
	''' keep their designer widths whatever the grid size.
	''' </summary>
	Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
	''' <summary>
	''' Its Locale is set to th-TH in InitializeComponent, and DataTables in this DataSet use that
	''' culture for string comparison and sorting.
	''' </summary>
	Friend WithEvents DataSet1 As System.Data.DataSet
	''' <summary>
	''' Two table styles are attached. Mapping J gives kanji, reading, meaning and type, and mapping
	''' T gives Thai, kanji, reading and type. ShowWord reads cells by these positions 0 to 3, so
	''' reordering a style's columns changes what it shows.
	''' </summary>
	Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
	Friend WithEvents MenuQuit As System.Windows.Forms.MenuItem
	Friend WithEvents MenuFont As System.Windows.Forms.MenuItem
	Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
	Friend WithEvents cmbSearch As System.Windows.Forms.ComboBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	''' <summary>
	''' When this is checked, KeyUp does the searching and KeyPress does nothing. When it is
	''' unchecked, only KeyPress searches, and only on Enter.
	''' </summary>
	Friend WithEvents Menu_Imm As System.Windows.Forms.MenuItem
	Friend WithEvents btnlong As System.Windows.Forms.Button
	Friend WithEvents bu As System.Windows.Forms.Button
	Friend WithEvents be As System.Windows.Forms.Button
	Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuOption As System.Windows.Forms.MenuItem
	Friend WithEvents MenuBackground As System.Windows.Forms.MenuItem
	Friend WithEvents MenuHelp As System.Windows.Forms.MenuItem
	''' <summary>
	''' A read-only multiline TextBox, so ShowWord can append numbered lines to it and switch its
	''' ScrollBars.
	''' </summary>
	Friend WithEvents lblMean As System.Windows.Forms.TextBox
	Friend WithEvents lblType As System.Windows.Forms.Label
	Friend WithEvents bo As System.Windows.Forms.Button
	Friend WithEvents lblMean2 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	''' <summary>
	''' This is checked by default, so wildcard returns the text with no % until another option is
	''' picked. All four options share one CheckedChanged handler that reruns the current search.
	''' </summary>
	Friend WithEvents rdo_equal As System.Windows.Forms.RadioButton
	Friend WithEvents pa As System.Windows.Forms.Button
	Friend WithEvents pi As System.Windows.Forms.Button
	Friend WithEvents pu As System.Windows.Forms.Button
	Friend WithEvents pe As System.Windows.Forms.Button
	Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
	Friend WithEvents po As System.Windows.Forms.Button
	Friend WithEvents rdo_all As System.Windows.Forms.RadioButton
	Friend WithEvents lya As System.Windows.Forms.Button
	Friend WithEvents lyu As System.Windows.Forms.Button
	Friend WithEvents lyo As System.Windows.Forms.Button
	Friend WithEvents rdo_last As System.Windows.Forms.RadioButton
	Friend WithEvents ltu As System.Windows.Forms.Button
	Friend WithEvents la As System.Windows.Forms.Button
	Friend WithEvents li As System.Windows.Forms.Button
	Friend WithEvents rdo_first As System.Windows.Forms.RadioButton
	Friend WithEvents lu As System.Windows.Forms.Button
	Friend WithEvents le As System.Windows.Forms.Button
	Friend WithEvents lo As System.Windows.Forms.Button
	Friend WithEvents ro As System.Windows.Forms.Button
	Friend WithEvents wa As System.Windows.Forms.Button
	Friend WithEvents DataGridTextBoxColumn3 As System.Windows.Forms.DataGridTextBoxColumn
	Friend WithEvents MenuJE As System.Windows.Forms.MenuItem
	Friend WithEvents wo As System.Windows.Forms.Button
	Friend WithEvents n As System.Windows.Forms.Button
	Friend WithEvents ga As System.Windows.Forms.Button
	Friend WithEvents gi As System.Windows.Forms.Button
	Friend WithEvents gu As System.Windows.Forms.Button
	Friend WithEvents ge As System.Windows.Forms.Button
	Friend WithEvents go As System.Windows.Forms.Button
	Friend WithEvents za As System.Windows.Forms.Button
	Friend WithEvents ji As System.Windows.Forms.Button
	Friend WithEvents zu As System.Windows.Forms.Button
	Friend WithEvents ze As System.Windows.Forms.Button
	Friend WithEvents zo As System.Windows.Forms.Button
	''' <summary>
	''' MenuJT and MenuJE act as a pair. Each click handler returns at once if its item is already
	''' checked, and otherwise checks itself and unchecks the other.
	''' </summary>
	Friend WithEvents MenuJT As System.Windows.Forms.MenuItem
	Friend WithEvents DataGridTextBoxColumn4 As System.Windows.Forms.DataGridTextBoxColumn
	Friend WithEvents da As System.Windows.Forms.Button
	Friend WithEvents di As System.Windows.Forms.Button
	Friend WithEvents du As System.Windows.Forms.Button
	Friend WithEvents de As System.Windows.Forms.Button
	Friend WithEvents do1 As System.Windows.Forms.Button
	Friend WithEvents ba As System.Windows.Forms.Button
	Friend WithEvents bi As System.Windows.Forms.Button
	Friend WithEvents to1 As System.Windows.Forms.Button
	Friend WithEvents na As System.Windows.Forms.Button
	Friend WithEvents ni As System.Windows.Forms.Button
	Friend WithEvents nu As System.Windows.Forms.Button
	Friend WithEvents MenuDB As System.Windows.Forms.MenuItem
	Friend WithEvents DataGridTableStyle2 As System.Windows.Forms.DataGridTableStyle
	Friend WithEvents ne As System.Windows.Forms.Button
	Friend WithEvents no As System.Windows.Forms.Button
	Friend WithEvents ha As System.Windows.Forms.Button
	Friend WithEvents hi As System.Windows.Forms.Button
	Friend WithEvents hu As System.Windows.Forms.Button
	Friend WithEvents he As System.Windows.Forms.Button
	Friend WithEvents ho As System.Windows.Forms.Button
	Friend WithEvents ma As System.Windows.Forms.Button
	Friend WithEvents mi As System.Windows.Forms.Button
	Friend WithEvents mu As System.Windows.Forms.Button
	Friend WithEvents me1 As System.Windows.Forms.Button
	Friend WithEvents MenuDonate As System.Windows.Forms.MenuItem
	Friend WithEvents mo As System.Windows.Forms.Button
	Friend WithEvents DataGridTextBoxColumn5 As System.Windows.Forms.DataGridTextBoxColumn
	Friend WithEvents ya As System.Windows.Forms.Button
	Friend WithEvents yu As System.Windows.Forms.Button
	Friend WithEvents yo As System.Windows.Forms.Button
	Friend WithEvents ra As System.Windows.Forms.Button
	Friend WithEvents ri As System.Windows.Forms.Button
	Friend WithEvents ru As System.Windows.Forms.Button
	Friend WithEvents re As System.Windows.Forms.Button
	Friend WithEvents sa As System.Windows.Forms.Button
	Friend WithEvents shi As System.Windows.Forms.Button
	Friend WithEvents su As System.Windows.Forms.Button
	Friend WithEvents MenuVKey As System.Windows.Forms.MenuItem
	Friend WithEvents se As System.Windows.Forms.Button
	Friend WithEvents so As System.Windows.Forms.Button
	Friend WithEvents DataGridTextBoxColumn6 As System.Windows.Forms.DataGridTextBoxColumn
	Friend WithEvents ta As System.Windows.Forms.Button
	Friend WithEvents chi As System.Windows.Forms.Button
	Friend WithEvents tsu As System.Windows.Forms.Button
	Friend WithEvents te As System.Windows.Forms.Button
	Friend WithEvents MenuAbout As System.Windows.Forms.MenuItem
	Friend WithEvents MenuThai As System.Windows.Forms.MenuItem
	Friend WithEvents MenuJapan As System.Windows.Forms.MenuItem
	Friend WithEvents MenuEnglish As System.Windows.Forms.MenuItem
	Friend WithEvents lblResult As System.Windows.Forms.Label
	Friend WithEvents btn_PGSearch As System.Windows.Forms.Button
	Friend WithEvents lblSearch As System.Windows.Forms.Label
	Friend WithEvents lblWord As System.Windows.Forms.Label
	Friend WithEvents lblFound As System.Windows.Forms.Label
	Friend WithEvents MenuLanguages As System.Windows.Forms.MenuItem
	Friend WithEvents mnuBG1 As System.Windows.Forms.MenuItem
	Friend WithEvents mnuBG2 As System.Windows.Forms.MenuItem
	Friend WithEvents mnuBG3 As System.Windows.Forms.MenuItem
	Friend WithEvents mnuBG4 As System.Windows.Forms.MenuItem
	''' <summary>
	''' StretchImage is set here and again in ShowWord, so every picture is scaled to fill the 160
	''' by 120 box at 592,368.
	''' </summary>
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents lblQSearch As System.Windows.Forms.Label
	Friend WithEvents ka As System.Windows.Forms.Button
	Friend WithEvents DataGridTextBoxColumn8 As System.Windows.Forms.DataGridTextBoxColumn
	Friend WithEvents txtQSearch As System.Windows.Forms.TextBox
	Friend WithEvents mnu_DetailWord As System.Windows.Forms.MenuItem
	''' <summary>
	''' Only PictureBox1 gets tooltip text. QueryPicture sets it when rows are found and sets it to
	''' empty text when none are.
	''' </summary>
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' This changes only how ShowWord shows readings. Every search path passes the input through
    ''' toHiragana whether or not it is checked.
    ''' </summary>
    Friend WithEvents chk_romaji As System.Windows.Forms.CheckBox
    Friend WithEvents MenuJouyou As System.Windows.Forms.MenuItem
    Friend WithEvents ki As System.Windows.Forms.Button
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' This starts hidden and holds the buttons from a to btnlong, each with one character as its
    ''' Text. Columns are 34 px apart and rows 28 px apart from 8,8, so column k sits at x = 8 +
    ''' 34k. For example, ha in column 5 is at 178, and the last column is at 552.
    ''' </summary>
    Friend WithEvents pnlVKey As System.Windows.Forms.Panel
    Friend WithEvents a As System.Windows.Forms.Button
    ''' <summary>
    ''' Inside ShowWord the local Byte named i hides this button, so i there is always the loop
    ''' counter and never this control.
    ''' </summary>
    Friend WithEvents i As System.Windows.Forms.Button
    Friend WithEvents u As System.Windows.Forms.Button
    ''' <summary>
    ''' In every event handler of this class the parameter e hides this button, so e there is the
    ''' handler's event arguments.
    ''' </summary>
    Friend WithEvents e As System.Windows.Forms.Button
    Friend WithEvents DataGridTextBoxColumn7 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents o As System.Windows.Forms.Button
    Friend WithEvents ko As System.Windows.Forms.Button
    Friend WithEvents ke As System.Windows.Forms.Button
    Friend WithEvents ku As System.Windows.Forms.Button
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
		Me.MenuOption = New System.Windows.Forms.MenuItem
		Me.MenuUser = New System.Windows.Forms.MenuItem
		Me.MenuFont = New System.Windows.Forms.MenuItem
		Me.MenuBackground = New System.Windows.Forms.MenuItem
		Me.mnuBG1 = New System.Windows.Forms.MenuItem
		Me.mnuBG2 = New System.Windows.Forms.MenuItem
		Me.mnuBG3 = New System.Windows.Forms.MenuItem
		Me.mnuBG4 = New System.Windows.Forms.MenuItem
		Me.MenuLanguages = New System.Windows.Forms.MenuItem
		Me.MenuThai = New System.Windows.Forms.MenuItem
		Me.MenuJapan = New System.Windows.Forms.MenuItem
		Me.MenuEnglish = New System.Windows.Forms.MenuItem
		Me.MenuDB = New System.Windows.Forms.MenuItem
		Me.MenuJT = New System.Windows.Forms.MenuItem
		Me.MenuJE = New System.Windows.Forms.MenuItem
		Me.MenuItem1 = New System.Windows.Forms.MenuItem
		Me.MenuJouyou = New System.Windows.Forms.MenuItem
		Me.MenuVKey = New System.Windows.Forms.MenuItem
		Me.Menu_Imm = New System.Windows.Forms.MenuItem
		Me.mnu_DetailWord = New System.Windows.Forms.MenuItem
		Me.MenuItem3 = New System.Windows.Forms.MenuItem
		Me.MenuQuit = New System.Windows.Forms.MenuItem
		Me.MenuHelp = New System.Windows.Forms.MenuItem
		Me.MenuAbout = New System.Windows.Forms.MenuItem
		Me.MenuDonate = New System.Windows.Forms.MenuItem
		Me.DataGrid1 = New System.Windows.Forms.DataGrid
		Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
		Me.DataGridTableStyle2 = New System.Windows.Forms.DataGridTableStyle
		Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn
		Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn
		Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn
		Me.DataGridTextBoxColumn4 = New System.Windows.Forms.DataGridTextBoxColumn
		Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn
		Me.DataGridTextBoxColumn6 = New System.Windows.Forms.DataGridTextBoxColumn
		Me.DataGridTextBoxColumn7 = New System.Windows.Forms.DataGridTextBoxColumn
		Me.DataGridTextBoxColumn8 = New System.Windows.Forms.DataGridTextBoxColumn
		Me.DataSet1 = New System.Data.DataSet
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.lblSearch = New System.Windows.Forms.Label
		Me.cmbSearch = New System.Windows.Forms.ComboBox
		Me.rdo_equal = New System.Windows.Forms.RadioButton
		Me.rdo_first = New System.Windows.Forms.RadioButton
		Me.rdo_last = New System.Windows.Forms.RadioButton
		Me.rdo_all = New System.Windows.Forms.RadioButton
		Me.chk_romaji = New System.Windows.Forms.CheckBox
		Me.lblResult = New System.Windows.Forms.Label
		Me.lblFound = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblWord = New System.Windows.Forms.Label
		Me.lblType = New System.Windows.Forms.Label
		Me.lblMean = New System.Windows.Forms.TextBox
		Me.lblMean2 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.lblQSearch = New System.Windows.Forms.Label
		Me.txtQSearch = New System.Windows.Forms.TextBox
		Me.btn_PGSearch = New System.Windows.Forms.Button
		Me.pnlVKey = New System.Windows.Forms.Panel
		Me.a = New System.Windows.Forms.Button
		Me.i = New System.Windows.Forms.Button
		Me.u = New System.Windows.Forms.Button
		Me.e = New System.Windows.Forms.Button
		Me.o = New System.Windows.Forms.Button
		Me.ka = New System.Windows.Forms.Button
		Me.ki = New System.Windows.Forms.Button
		Me.ku = New System.Windows.Forms.Button
		Me.ke = New System.Windows.Forms.Button
		Me.ko = New System.Windows.Forms.Button
		Me.sa = New System.Windows.Forms.Button
		Me.shi = New System.Windows.Forms.Button
		Me.su = New System.Windows.Forms.Button
		Me.se = New System.Windows.Forms.Button
		Me.so = New System.Windows.Forms.Button
		Me.ta = New System.Windows.Forms.Button
		Me.chi = New System.Windows.Forms.Button
		Me.tsu = New System.Windows.Forms.Button
		Me.te = New System.Windows.Forms.Button
		Me.to1 = New System.Windows.Forms.Button
		Me.na = New System.Windows.Forms.Button
		Me.ni = New System.Windows.Forms.Button
		Me.nu = New System.Windows.Forms.Button
		Me.ne = New System.Windows.Forms.Button
		Me.no = New System.Windows.Forms.Button
		Me.ha = New System.Windows.Forms.Button
		Me.hi = New System.Windows.Forms.Button
		Me.hu = New System.Windows.Forms.Button
		Me.he = New System.Windows.Forms.Button
		Me.ho = New System.Windows.Forms.Button
		Me.ma = New System.Windows.Forms.Button
		Me.mi = New System.Windows.Forms.Button
		Me.mu = New System.Windows.Forms.Button
		Me.me1 = New System.Windows.Forms.Button
		Me.mo = New System.Windows.Forms.Button
		Me.ya = New System.Windows.Forms.Button
		Me.yu = New System.Windows.Forms.Button
		Me.yo = New System.Windows.Forms.Button
		Me.ra = New System.Windows.Forms.Button
		Me.ri = New System.Windows.Forms.Button
		Me.ru = New System.Windows.Forms.Button
		Me.re = New System.Windows.Forms.Button
		Me.ro = New System.Windows.Forms.Button
		Me.wa = New System.Windows.Forms.Button
		Me.wo = New System.Windows.Forms.Button
		Me.n = New System.Windows.Forms.Button
		Me.ga = New System.Windows.Forms.Button
		Me.gi = New System.Windows.Forms.Button
		Me.gu = New System.Windows.Forms.Button
		Me.ge = New System.Windows.Forms.Button
		Me.go = New System.Windows.Forms.Button
		Me.za = New System.Windows.Forms.Button
		Me.ji = New System.Windows.Forms.Button
		Me.zu = New System.Windows.Forms.Button
		Me.ze = New System.Windows.Forms.Button
		Me.zo = New System.Windows.Forms.Button
		Me.da = New System.Windows.Forms.Button
		Me.di = New System.Windows.Forms.Button
		Me.du = New System.Windows.Forms.Button
		Me.de = New System.Windows.Forms.Button
		Me.do1 = New System.Windows.Forms.Button
		Me.ba = New System.Windows.Forms.Button
		Me.bi = New System.Windows.Forms.Button
		Me.bu = New System.Windows.Forms.Button
		Me.be = New System.Windows.Forms.Button
		Me.bo = New System.Windows.Forms.Button
		Me.pa = New System.Windows.Forms.Button
		Me.pi = New System.Windows.Forms.Button
		Me.pu = New System.Windows.Forms.Button
		Me.pe = New System.Windows.Forms.Button
		Me.po = New System.Windows.Forms.Button
		Me.la = New System.Windows.Forms.Button
		Me.li = New System.Windows.Forms.Button
		Me.lu = New System.Windows.Forms.Button
		Me.le = New System.Windows.Forms.Button
		Me.lo = New System.Windows.Forms.Button
		Me.lya = New System.Windows.Forms.Button
		Me.lyu = New System.Windows.Forms.Button
		Me.lyo = New System.Windows.Forms.Button
		Me.ltu = New System.Windows.Forms.Button
		Me.btnlong = New System.Windows.Forms.Button
		CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pnlVKey.SuspendLayout()
		Me.SuspendLayout()
		'
		'MainMenu1
		'
		Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuOption, Me.MenuHelp})
		'
		'MenuOption
		'
		Me.MenuOption.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuUser, Me.MenuFont, Me.MenuBackground, Me.MenuLanguages, Me.MenuDB, Me.MenuItem1, Me.MenuJouyou, Me.MenuVKey, Me.Menu_Imm, Me.mnu_DetailWord, Me.MenuItem3, Me.MenuQuit})
		Me.MenuOption.Text = "Option"
		'
		'MenuUser
		'
		Me.MenuUser.Text = "Add/Remove Word"
		'
		'MenuFont
		'
		Me.MenuFont.Text = "Font Properties"
		'
		'MenuBackground
		'
		Me.MenuBackground.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuBG1, Me.mnuBG2, Me.mnuBG3, Me.mnuBG4})
		Me.MenuBackground.Text = "Background Properties"
		'
		'mnuBG1
		'
		Me.mnuBG1.Text = "1"
		'
		'mnuBG2
		'
		Me.mnuBG2.Text = "2"
		'
		'mnuBG3
		'
		Me.mnuBG3.Text = "3"
		'
		'mnuBG4
		'
		Me.mnuBG4.Text = "4"
		'
		'MenuLanguages
		'
		Me.MenuLanguages.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuThai, Me.MenuJapan, Me.MenuEnglish})
		Me.MenuLanguages.Text = "Languages"
		'
		'MenuThai
		'
		Me.MenuThai.Text = "Thai"
		'
		'MenuJapan
		'
		Me.MenuJapan.Text = "Japanese"
		'
		'MenuEnglish
		'
		Me.MenuEnglish.Text = "English"
		'
		'MenuDB
		'
		Me.MenuDB.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuJT, Me.MenuJE})
		Me.MenuDB.Text = "Database"
		'
		'MenuJT
		'
		Me.MenuJT.Text = "Japanese-Thai"
		'
		'MenuJE
		'
		Me.MenuJE.Text = "Japanese-English"
		'
		'MenuItem1
		'
		Me.MenuItem1.Text = "-"
		'
		'MenuJouyou
		'
		Me.MenuJouyou.Text = "JōyōKanji"
		'
		'MenuVKey
		'
		Me.MenuVKey.Text = "Virtual Keyboard"
		'
		'Menu_Imm
		'
		Me.Menu_Imm.Text = "Immediate Search"
		'
		'mnu_DetailWord
		'
		Me.mnu_DetailWord.Text = "Vocabulary List"
		'
		'MenuItem3
		'
		Me.MenuItem3.Text = "-"
		'
		'MenuQuit
		'
		Me.MenuQuit.Text = "Quit"
		'
		'MenuHelp
		'
		Me.MenuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuAbout, Me.MenuDonate})
		Me.MenuHelp.Text = "Help"
		'
		'MenuAbout
		'
		Me.MenuAbout.Text = "About Dictionary"
		'
		'MenuDonate
		'
		Me.MenuDonate.Text = "Donate"
		'
		'DataGrid1
		'
		Me.DataGrid1.CaptionVisible = False
		Me.DataGrid1.DataMember = ""
		Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
		Me.DataGrid1.Location = New System.Drawing.Point(8, 64)
		Me.DataGrid1.Name = "DataGrid1"
		Me.DataGrid1.ReadOnly = True
		Me.DataGrid1.Size = New System.Drawing.Size(368, 296)
		Me.DataGrid1.TabIndex = 3
		'
		'DataGridTableStyle1
		'
		Me.DataGridTableStyle1.DataGrid = Me.DataGrid1
		Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn2, Me.DataGridTextBoxColumn3, Me.DataGridTextBoxColumn4})
		Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
		Me.DataGridTableStyle1.MappingName = "J"
		Me.DataGridTableStyle1.ReadOnly = True
		'
		'DataGridTextBoxColumn1
		'
		Me.DataGridTextBoxColumn1.Format = ""
		Me.DataGridTextBoxColumn1.HeaderText = "Kanji"
		Me.DataGridTextBoxColumn1.MappingName = "kanji"
		Me.DataGridTextBoxColumn1.Width = 105
		'
		'DataGridTextBoxColumn2
		'
		Me.DataGridTextBoxColumn2.Format = ""
		Me.DataGridTextBoxColumn2.HeaderText = "Reading"
		Me.DataGridTextBoxColumn2.MappingName = "yomikata"
		Me.DataGridTextBoxColumn2.Width = 105
		'
		'DataGridTextBoxColumn3
		'
		Me.DataGridTextBoxColumn3.Format = ""
		Me.DataGridTextBoxColumn3.HeaderText = "Meaning"
		Me.DataGridTextBoxColumn3.MappingName = "thai"
		Me.DataGridTextBoxColumn3.Width = 135
		'
		'DataGridTextBoxColumn4
		'
		Me.DataGridTextBoxColumn4.Format = ""
		Me.DataGridTextBoxColumn4.HeaderText = "Type"
		Me.DataGridTextBoxColumn4.MappingName = "type"
		Me.DataGridTextBoxColumn4.Width = 40
		'
		'DataGridTableStyle2
		'
		Me.DataGridTableStyle2.DataGrid = Me.DataGrid1
		Me.DataGridTableStyle2.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn5, Me.DataGridTextBoxColumn6, Me.DataGridTextBoxColumn7, Me.DataGridTextBoxColumn8})
		Me.DataGridTableStyle2.HeaderForeColor = System.Drawing.SystemColors.ControlText
		Me.DataGridTableStyle2.MappingName = "T"
		Me.DataGridTableStyle2.ReadOnly = True
		'
		'DataGridTextBoxColumn5
		'
		Me.DataGridTextBoxColumn5.Format = ""
		Me.DataGridTextBoxColumn5.HeaderText = "Thai"
		Me.DataGridTextBoxColumn5.MappingName = "thai"
		Me.DataGridTextBoxColumn5.Width = 105
		'
		'DataGridTextBoxColumn6
		'
		Me.DataGridTextBoxColumn6.Format = ""
		Me.DataGridTextBoxColumn6.HeaderText = "Kanji"
		Me.DataGridTextBoxColumn6.MappingName = "kanji"
		Me.DataGridTextBoxColumn6.Width = 105
		'
		'DataGridTextBoxColumn7
		'
		Me.DataGridTextBoxColumn7.Format = ""
		Me.DataGridTextBoxColumn7.HeaderText = "Reading"
		Me.DataGridTextBoxColumn7.MappingName = "yomikata"
		Me.DataGridTextBoxColumn7.Width = 135
		'
		'DataGridTextBoxColumn8
		'
		Me.DataGridTextBoxColumn8.Format = ""
		Me.DataGridTextBoxColumn8.HeaderText = "Type"
		Me.DataGridTextBoxColumn8.MappingName = "type"
		Me.DataGridTextBoxColumn8.Width = 40
		Me.DataGrid1.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1, Me.DataGridTableStyle2})
		'
		'DataSet1
		'
		Me.DataSet1.DataSetName = "NewDataSet"
		Me.DataSet1.Locale = New System.Globalization.CultureInfo("th-TH")
		'
		'lblSearch
		'
		Me.lblSearch.Location = New System.Drawing.Point(8, 8)
		Me.lblSearch.Name = "lblSearch"
		Me.lblSearch.Size = New System.Drawing.Size(64, 24)
		Me.lblSearch.Text = "Search"
		Me.lblSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cmbSearch
		'
		Me.cmbSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular)
		Me.cmbSearch.Location = New System.Drawing.Point(72, 8)
		Me.cmbSearch.Name = "cmbSearch"
		Me.cmbSearch.Size = New System.Drawing.Size(240, 28)
		Me.cmbSearch.TabIndex = 0
		'
		'rdo_equal
		'
		Me.rdo_equal.Checked = True
		Me.rdo_equal.Location = New System.Drawing.Point(320, 8)
		Me.rdo_equal.Name = "rdo_equal"
		Me.rdo_equal.Size = New System.Drawing.Size(56, 24)
		Me.rdo_equal.Text = "abc"
		'
		'rdo_first
		'
		Me.rdo_first.Location = New System.Drawing.Point(376, 8)
		Me.rdo_first.Name = "rdo_first"
		Me.rdo_first.Size = New System.Drawing.Size(56, 24)
		Me.rdo_first.Text = "abc*"
		'
		'rdo_last
		'
		Me.rdo_last.Location = New System.Drawing.Point(432, 8)
		Me.rdo_last.Name = "rdo_last"
		Me.rdo_last.Size = New System.Drawing.Size(56, 24)
		Me.rdo_last.Text = "*abc"
		'
		'rdo_all
		'
		Me.rdo_all.Location = New System.Drawing.Point(488, 8)
		Me.rdo_all.Name = "rdo_all"
		Me.rdo_all.Size = New System.Drawing.Size(64, 24)
		Me.rdo_all.Text = "*abc*"
		'
		'chk_romaji
		'
		Me.chk_romaji.Location = New System.Drawing.Point(560, 8)
		Me.chk_romaji.Name = "chk_romaji"
		Me.chk_romaji.Size = New System.Drawing.Size(88, 24)
		Me.chk_romaji.Text = "Rōmaji"
		'
		'lblResult
		'
		Me.lblResult.Location = New System.Drawing.Point(8, 40)
		Me.lblResult.Name = "lblResult"
		Me.lblResult.Size = New System.Drawing.Size(96, 20)
		Me.lblResult.Text = "Results"
		'
		'lblFound
		'
		Me.lblFound.ForeColor = System.Drawing.Color.DarkBlue
		Me.lblFound.Location = New System.Drawing.Point(104, 40)
		Me.lblFound.Name = "lblFound"
		Me.lblFound.Size = New System.Drawing.Size(72, 20)
		Me.lblFound.Text = "0"
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(384, 40)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(200, 20)
		Me.Label1.Text = "Definition"
		'
		'lblWord
		'
		Me.lblWord.BackColor = System.Drawing.Color.SaddleBrown
		Me.lblWord.Font = New System.Drawing.Font("Microsoft Sans Serif", 18!, System.Drawing.FontStyle.Bold)
		Me.lblWord.ForeColor = System.Drawing.Color.White
		Me.lblWord.Location = New System.Drawing.Point(384, 64)
		Me.lblWord.Name = "lblWord"
		Me.lblWord.Size = New System.Drawing.Size(368, 40)
		Me.lblWord.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblType
		'
		Me.lblType.BackColor = System.Drawing.Color.SaddleBrown
		Me.lblType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
		Me.lblType.ForeColor = System.Drawing.Color.Yellow
		Me.lblType.Location = New System.Drawing.Point(384, 104)
		Me.lblType.Name = "lblType"
		Me.lblType.Size = New System.Drawing.Size(368, 24)
		'
		'lblMean
		'
		Me.lblMean.BackColor = System.Drawing.Color.SaddleBrown
		Me.lblMean.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblMean.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular)
		Me.lblMean.ForeColor = System.Drawing.Color.White
		Me.lblMean.Location = New System.Drawing.Point(384, 128)
		Me.lblMean.Name = "lblMean"
		Me.lblMean.Multiline = True
		Me.lblMean.ReadOnly = True
		Me.lblMean.Size = New System.Drawing.Size(368, 232)
		Me.lblMean.TabStop = False
		'
		'lblMean2
		'
		Me.lblMean2.Location = New System.Drawing.Point(384, 360)
		Me.lblMean2.Name = "lblMean2"
		Me.lblMean2.Size = New System.Drawing.Size(0, 0)
		Me.lblMean2.Visible = False
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(384, 360)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(0, 0)
		Me.Label6.Visible = False
		'
		'PictureBox1
		'
		Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
		Me.PictureBox1.Location = New System.Drawing.Point(592, 368)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(160, 120)
		Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PictureBox1.TabStop = False
		'
		'lblQSearch
		'
		Me.lblQSearch.Location = New System.Drawing.Point(8, 376)
		Me.lblQSearch.Name = "lblQSearch"
		Me.lblQSearch.Size = New System.Drawing.Size(104, 24)
		Me.lblQSearch.Text = "Cross Search"
		Me.lblQSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtQSearch
		'
		Me.txtQSearch.Location = New System.Drawing.Point(112, 376)
		Me.txtQSearch.Name = "txtQSearch"
		Me.txtQSearch.Size = New System.Drawing.Size(200, 24)
		Me.txtQSearch.TabIndex = 1
		'
		'btn_PGSearch
		'
		Me.btn_PGSearch.Location = New System.Drawing.Point(320, 376)
		Me.btn_PGSearch.Name = "btn_PGSearch"
		Me.btn_PGSearch.Size = New System.Drawing.Size(136, 24)
		Me.btn_PGSearch.TabIndex = 2
		Me.btn_PGSearch.Text = "Paragraph Search"
		'
		'pnlVKey
		'
		Me.pnlVKey.Controls.AddRange(New System.Windows.Forms.Control() {Me.a, Me.i, Me.u, Me.e, Me.o, Me.ka, Me.ki, Me.ku, Me.ke, Me.ko, Me.sa, Me.shi, Me.su, Me.se, Me.so, Me.ta, Me.chi, Me.tsu, Me.te, Me.to1, Me.na, Me.ni, Me.nu, Me.ne, Me.no, Me.ha, Me.hi, Me.hu, Me.he, Me.ho, Me.ma, Me.mi, Me.mu, Me.me1, Me.mo, Me.ya, Me.yu, Me.yo, Me.ra, Me.ri, Me.ru, Me.re, Me.ro, Me.wa, Me.wo, Me.n, Me.ga, Me.gi, Me.gu, Me.ge, Me.go, Me.za, Me.ji, Me.zu, Me.ze, Me.zo, Me.da, Me.di, Me.du, Me.de, Me.do1, Me.ba, Me.bi, Me.bu, Me.be, Me.bo, Me.pa, Me.pi, Me.pu, Me.pe, Me.po, Me.la, Me.li, Me.lu, Me.le, Me.lo, Me.lya, Me.lyu, Me.lyo, Me.ltu, Me.btnlong})
		Me.pnlVKey.Location = New System.Drawing.Point(8, 408)
		Me.pnlVKey.Name = "pnlVKey"
		Me.pnlVKey.Size = New System.Drawing.Size(584, 152)
		Me.pnlVKey.Visible = False
		'
		'a
		'
		Me.a.Location = New System.Drawing.Point(8, 8)
		Me.a.Name = "a"
		Me.a.Size = New System.Drawing.Size(32, 26)
		Me.a.Text = "あ"
		'
		'i
		'
		Me.i.Location = New System.Drawing.Point(8, 36)
		Me.i.Name = "i"
		Me.i.Size = New System.Drawing.Size(32, 26)
		Me.i.Text = "い"
		'
		'u
		'
		Me.u.Location = New System.Drawing.Point(8, 64)
		Me.u.Name = "u"
		Me.u.Size = New System.Drawing.Size(32, 26)
		Me.u.Text = "う"
		'
		'e
		'
		Me.e.Location = New System.Drawing.Point(8, 92)
		Me.e.Name = "e"
		Me.e.Size = New System.Drawing.Size(32, 26)
		Me.e.Text = "え"
		'
		'o
		'
		Me.o.Location = New System.Drawing.Point(8, 120)
		Me.o.Name = "o"
		Me.o.Size = New System.Drawing.Size(32, 26)
		Me.o.Text = "お"
		'
		'ka
		'
		Me.ka.Location = New System.Drawing.Point(42, 8)
		Me.ka.Name = "ka"
		Me.ka.Size = New System.Drawing.Size(32, 26)
		Me.ka.Text = "か"
		'
		'ki
		'
		Me.ki.Location = New System.Drawing.Point(42, 36)
		Me.ki.Name = "ki"
		Me.ki.Size = New System.Drawing.Size(32, 26)
		Me.ki.Text = "き"
		'
		'ku
		'
		Me.ku.Location = New System.Drawing.Point(42, 64)
		Me.ku.Name = "ku"
		Me.ku.Size = New System.Drawing.Size(32, 26)
		Me.ku.Text = "く"
		'
		'ke
		'
		Me.ke.Location = New System.Drawing.Point(42, 92)
		Me.ke.Name = "ke"
		Me.ke.Size = New System.Drawing.Size(32, 26)
		Me.ke.Text = "け"
		'
		'ko
		'
		Me.ko.Location = New System.Drawing.Point(42, 120)
		Me.ko.Name = "ko"
		Me.ko.Size = New System.Drawing.Size(32, 26)
		Me.ko.Text = "こ"
		'
		'sa
		'
		Me.sa.Location = New System.Drawing.Point(76, 8)
		Me.sa.Name = "sa"
		Me.sa.Size = New System.Drawing.Size(32, 26)
		Me.sa.Text = "さ"
		'
		'shi
		'
		Me.shi.Location = New System.Drawing.Point(76, 36)
		Me.shi.Name = "shi"
		Me.shi.Size = New System.Drawing.Size(32, 26)
		Me.shi.Text = "し"
		'
		'su
		'
		Me.su.Location = New System.Drawing.Point(76, 64)
		Me.su.Name = "su"
		Me.su.Size = New System.Drawing.Size(32, 26)
		Me.su.Text = "す"
		'
		'se
		'
		Me.se.Location = New System.Drawing.Point(76, 92)
		Me.se.Name = "se"
		Me.se.Size = New System.Drawing.Size(32, 26)
		Me.se.Text = "せ"
		'
		'so
		'
		Me.so.Location = New System.Drawing.Point(76, 120)
		Me.so.Name = "so"
		Me.so.Size = New System.Drawing.Size(32, 26)
		Me.so.Text = "そ"
		'
		'ta
		'
		Me.ta.Location = New System.Drawing.Point(110, 8)
		Me.ta.Name = "ta"
		Me.ta.Size = New System.Drawing.Size(32, 26)
		Me.ta.Text = "た"
		'
		'chi
		'
		Me.chi.Location = New System.Drawing.Point(110, 36)
		Me.chi.Name = "chi"
		Me.chi.Size = New System.Drawing.Size(32, 26)
		Me.chi.Text = "ち"
		'
		'tsu
		'
		Me.tsu.Location = New System.Drawing.Point(110, 64)
		Me.tsu.Name = "tsu"
		Me.tsu.Size = New System.Drawing.Size(32, 26)
		Me.tsu.Text = "つ"
		'
		'te
		'
		Me.te.Location = New System.Drawing.Point(110, 92)
		Me.te.Name = "te"
		Me.te.Size = New System.Drawing.Size(32, 26)
		Me.te.Text = "て"
		'
		'to1
		'
		Me.to1.Location = New System.Drawing.Point(110, 120)
		Me.to1.Name = "to1"
		Me.to1.Size = New System.Drawing.Size(32, 26)
		Me.to1.Text = "と"
		'
		'na
		'
		Me.na.Location = New System.Drawing.Point(144, 8)
		Me.na.Name = "na"
		Me.na.Size = New System.Drawing.Size(32, 26)
		Me.na.Text = "な"
		'
		'ni
		'
		Me.ni.Location = New System.Drawing.Point(144, 36)
		Me.ni.Name = "ni"
		Me.ni.Size = New System.Drawing.Size(32, 26)
		Me.ni.Text = "に"
		'
		'nu
		'
		Me.nu.Location = New System.Drawing.Point(144, 64)
		Me.nu.Name = "nu"
		Me.nu.Size = New System.Drawing.Size(32, 26)
		Me.nu.Text = "ぬ"
		'
		'ne
		'
		Me.ne.Location = New System.Drawing.Point(144, 92)
		Me.ne.Name = "ne"
		Me.ne.Size = New System.Drawing.Size(32, 26)
		Me.ne.Text = "ね"
		'
		'no
		'
		Me.no.Location = New System.Drawing.Point(144, 120)
		Me.no.Name = "no"
		Me.no.Size = New System.Drawing.Size(32, 26)
		Me.no.Text = "の"
		'
		'ha
		'
		Me.ha.Location = New System.Drawing.Point(178, 8)
		Me.ha.Name = "ha"
		Me.ha.Size = New System.Drawing.Size(32, 26)
		Me.ha.Text = "は"
		'
		'hi
		'
		Me.hi.Location = New System.Drawing.Point(178, 36)
		Me.hi.Name = "hi"
		Me.hi.Size = New System.Drawing.Size(32, 26)
		Me.hi.Text = "ひ"
		'
		'hu
		'
		Me.hu.Location = New System.Drawing.Point(178, 64)
		Me.hu.Name = "hu"
		Me.hu.Size = New System.Drawing.Size(32, 26)
		Me.hu.Text = "ふ"
		'
		'he
		'
		Me.he.Location = New System.Drawing.Point(178, 92)
		Me.he.Name = "he"
		Me.he.Size = New System.Drawing.Size(32, 26)
		Me.he.Text = "へ"
		'
		'ho
		'
		Me.ho.Location = New System.Drawing.Point(178, 120)
		Me.ho.Name = "ho"
		Me.ho.Size = New System.Drawing.Size(32, 26)
		Me.ho.Text = "ほ"
		'
		'ma
		'
		Me.ma.Location = New System.Drawing.Point(212, 8)
		Me.ma.Name = "ma"
		Me.ma.Size = New System.Drawing.Size(32, 26)
		Me.ma.Text = "ま"
		'
		'mi
		'
		Me.mi.Location = New System.Drawing.Point(212, 36)
		Me.mi.Name = "mi"
		Me.mi.Size = New System.Drawing.Size(32, 26)
		Me.mi.Text = "み"
		'
		'mu
		'
		Me.mu.Location = New System.Drawing.Point(212, 64)
		Me.mu.Name = "mu"
		Me.mu.Size = New System.Drawing.Size(32, 26)
		Me.mu.Text = "む"
		'
		'me1
		'
		Me.me1.Location = New System.Drawing.Point(212, 92)
		Me.me1.Name = "me1"
		Me.me1.Size = New System.Drawing.Size(32, 26)
		Me.me1.Text = "め"
		'
		'mo
		'
		Me.mo.Location = New System.Drawing.Point(212, 120)
		Me.mo.Name = "mo"
		Me.mo.Size = New System.Drawing.Size(32, 26)
		Me.mo.Text = "も"
		'
		'ya
		'
		Me.ya.Location = New System.Drawing.Point(246, 8)
		Me.ya.Name = "ya"
		Me.ya.Size = New System.Drawing.Size(32, 26)
		Me.ya.Text = "や"
		'
		'yu
		'
		Me.yu.Location = New System.Drawing.Point(246, 36)
		Me.yu.Name = "yu"
		Me.yu.Size = New System.Drawing.Size(32, 26)
		Me.yu.Text = "ゆ"
		'
		'yo
		'
		Me.yo.Location = New System.Drawing.Point(246, 64)
		Me.yo.Name = "yo"
		Me.yo.Size = New System.Drawing.Size(32, 26)
		Me.yo.Text = "よ"
		'
		'ra
		'
		Me.ra.Location = New System.Drawing.Point(280, 8)
		Me.ra.Name = "ra"
		Me.ra.Size = New System.Drawing.Size(32, 26)
		Me.ra.Text = "ら"
		'
		'ri
		'
		Me.ri.Location = New System.Drawing.Point(280, 36)
		Me.ri.Name = "ri"
		Me.ri.Size = New System.Drawing.Size(32, 26)
		Me.ri.Text = "り"
		'
		'ru
		'
		Me.ru.Location = New System.Drawing.Point(280, 64)
		Me.ru.Name = "ru"
		Me.ru.Size = New System.Drawing.Size(32, 26)
		Me.ru.Text = "る"
		'
		're
		'
		Me.re.Location = New System.Drawing.Point(280, 92)
		Me.re.Name = "re"
		Me.re.Size = New System.Drawing.Size(32, 26)
		Me.re.Text = "れ"
		'
		'ro
		'
		Me.ro.Location = New System.Drawing.Point(280, 120)
		Me.ro.Name = "ro"
		Me.ro.Size = New System.Drawing.Size(32, 26)
		Me.ro.Text = "ろ"
		'
		'wa
		'
		Me.wa.Location = New System.Drawing.Point(314, 8)
		Me.wa.Name = "wa"
		Me.wa.Size = New System.Drawing.Size(32, 26)
		Me.wa.Text = "わ"
		'
		'wo
		'
		Me.wo.Location = New System.Drawing.Point(314, 36)
		Me.wo.Name = "wo"
		Me.wo.Size = New System.Drawing.Size(32, 26)
		Me.wo.Text = "を"
		'
		'n
		'
		Me.n.Location = New System.Drawing.Point(314, 64)
		Me.n.Name = "n"
		Me.n.Size = New System.Drawing.Size(32, 26)
		Me.n.Text = "ん"
		'
		'ga
		'
		Me.ga.Location = New System.Drawing.Point(348, 8)
		Me.ga.Name = "ga"
		Me.ga.Size = New System.Drawing.Size(32, 26)
		Me.ga.Text = "が"
		'
		'gi
		'
		Me.gi.Location = New System.Drawing.Point(348, 36)
		Me.gi.Name = "gi"
		Me.gi.Size = New System.Drawing.Size(32, 26)
		Me.gi.Text = "ぎ"
		'
		'gu
		'
		Me.gu.Location = New System.Drawing.Point(348, 64)
		Me.gu.Name = "gu"
		Me.gu.Size = New System.Drawing.Size(32, 26)
		Me.gu.Text = "ぐ"
		'
		'ge
		'
		Me.ge.Location = New System.Drawing.Point(348, 92)
		Me.ge.Name = "ge"
		Me.ge.Size = New System.Drawing.Size(32, 26)
		Me.ge.Text = "げ"
		'
		'go
		'
		Me.go.Location = New System.Drawing.Point(348, 120)
		Me.go.Name = "go"
		Me.go.Size = New System.Drawing.Size(32, 26)
		Me.go.Text = "ご"
		'
		'za
		'
		Me.za.Location = New System.Drawing.Point(382, 8)
		Me.za.Name = "za"
		Me.za.Size = New System.Drawing.Size(32, 26)
		Me.za.Text = "ざ"
		'
		'ji
		'
		Me.ji.Location = New System.Drawing.Point(382, 36)
		Me.ji.Name = "ji"
		Me.ji.Size = New System.Drawing.Size(32, 26)
		Me.ji.Text = "じ"
		'
		'zu
		'
		Me.zu.Location = New System.Drawing.Point(382, 64)
		Me.zu.Name = "zu"
		Me.zu.Size = New System.Drawing.Size(32, 26)
		Me.zu.Text = "ず"
		'
		'ze
		'
		Me.ze.Location = New System.Drawing.Point(382, 92)
		Me.ze.Name = "ze"
		Me.ze.Size = New System.Drawing.Size(32, 26)
		Me.ze.Text = "ぜ"
		'
		'zo
		'
		Me.zo.Location = New System.Drawing.Point(382, 120)
		Me.zo.Name = "zo"
		Me.zo.Size = New System.Drawing.Size(32, 26)
		Me.zo.Text = "ぞ"
		'
		'da
		'
		Me.da.Location = New System.Drawing.Point(416, 8)
		Me.da.Name = "da"
		Me.da.Size = New System.Drawing.Size(32, 26)
		Me.da.Text = "だ"
		'
		'di
		'
		Me.di.Location = New System.Drawing.Point(416, 36)
		Me.di.Name = "di"
		Me.di.Size = New System.Drawing.Size(32, 26)
		Me.di.Text = "ぢ"
		'
		'du
		'
		Me.du.Location = New System.Drawing.Point(416, 64)
		Me.du.Name = "du"
		Me.du.Size = New System.Drawing.Size(32, 26)
		Me.du.Text = "づ"
		'
		'de
		'
		Me.de.Location = New System.Drawing.Point(416, 92)
		Me.de.Name = "de"
		Me.de.Size = New System.Drawing.Size(32, 26)
		Me.de.Text = "で"
		'
		'do1
		'
		Me.do1.Location = New System.Drawing.Point(416, 120)
		Me.do1.Name = "do1"
		Me.do1.Size = New System.Drawing.Size(32, 26)
		Me.do1.Text = "ど"
		'
		'ba
		'
		Me.ba.Location = New System.Drawing.Point(450, 8)
		Me.ba.Name = "ba"
		Me.ba.Size = New System.Drawing.Size(32, 26)
		Me.ba.Text = "ば"
		'
		'bi
		'
		Me.bi.Location = New System.Drawing.Point(450, 36)
		Me.bi.Name = "bi"
		Me.bi.Size = New System.Drawing.Size(32, 26)
		Me.bi.Text = "び"
		'
		'bu
		'
		Me.bu.Location = New System.Drawing.Point(450, 64)
		Me.bu.Name = "bu"
		Me.bu.Size = New System.Drawing.Size(32, 26)
		Me.bu.Text = "ぶ"
		'
		'be
		'
		Me.be.Location = New System.Drawing.Point(450, 92)
		Me.be.Name = "be"
		Me.be.Size = New System.Drawing.Size(32, 26)
		Me.be.Text = "べ"
		'
		'bo
		'
		Me.bo.Location = New System.Drawing.Point(450, 120)
		Me.bo.Name = "bo"
		Me.bo.Size = New System.Drawing.Size(32, 26)
		Me.bo.Text = "ぼ"
		'
		'pa
		'
		Me.pa.Location = New System.Drawing.Point(484, 8)
		Me.pa.Name = "pa"
		Me.pa.Size = New System.Drawing.Size(32, 26)
		Me.pa.Text = "ぱ"
		'
		'pi
		'
		Me.pi.Location = New System.Drawing.Point(484, 36)
		Me.pi.Name = "pi"
		Me.pi.Size = New System.Drawing.Size(32, 26)
		Me.pi.Text = "ぴ"
		'
		'pu
		'
		Me.pu.Location = New System.Drawing.Point(484, 64)
		Me.pu.Name = "pu"
		Me.pu.Size = New System.Drawing.Size(32, 26)
		Me.pu.Text = "ぷ"
		'
		'pe
		'
		Me.pe.Location = New System.Drawing.Point(484, 92)
		Me.pe.Name = "pe"
		Me.pe.Size = New System.Drawing.Size(32, 26)
		Me.pe.Text = "ぺ"
		'
		'po
		'
		Me.po.Location = New System.Drawing.Point(484, 120)
		Me.po.Name = "po"
		Me.po.Size = New System.Drawing.Size(32, 26)
		Me.po.Text = "ぽ"
		'
		'la
		'
		Me.la.Location = New System.Drawing.Point(518, 8)
		Me.la.Name = "la"
		Me.la.Size = New System.Drawing.Size(32, 26)
		Me.la.Text = "ぁ"
		'
		'li
		'
		Me.li.Location = New System.Drawing.Point(518, 36)
		Me.li.Name = "li"
		Me.li.Size = New System.Drawing.Size(32, 26)
		Me.li.Text = "ぃ"
		'
		'lu
		'
		Me.lu.Location = New System.Drawing.Point(518, 64)
		Me.lu.Name = "lu"
		Me.lu.Size = New System.Drawing.Size(32, 26)
		Me.lu.Text = "ぅ"
		'
		'le
		'
		Me.le.Location = New System.Drawing.Point(518, 92)
		Me.le.Name = "le"
		Me.le.Size = New System.Drawing.Size(32, 26)
		Me.le.Text = "ぇ"
		'
		'lo
		'
		Me.lo.Location = New System.Drawing.Point(518, 120)
		Me.lo.Name = "lo"
		Me.lo.Size = New System.Drawing.Size(32, 26)
		Me.lo.Text = "ぉ"
		'
		'lya
		'
		Me.lya.Location = New System.Drawing.Point(552, 8)
		Me.lya.Name = "lya"
		Me.lya.Size = New System.Drawing.Size(32, 26)
		Me.lya.Text = "ゃ"
		'
		'lyu
		'
		Me.lyu.Location = New System.Drawing.Point(552, 36)
		Me.lyu.Name = "lyu"
		Me.lyu.Size = New System.Drawing.Size(32, 26)
		Me.lyu.Text = "ゅ"
		'
		'lyo
		'
		Me.lyo.Location = New System.Drawing.Point(552, 64)
		Me.lyo.Name = "lyo"
		Me.lyo.Size = New System.Drawing.Size(32, 26)
		Me.lyo.Text = "ょ"
		'
		'ltu
		'
		Me.ltu.Location = New System.Drawing.Point(552, 92)
		Me.ltu.Name = "ltu"
		Me.ltu.Size = New System.Drawing.Size(32, 26)
		Me.ltu.Text = "っ"
		'
		'btnlong
		'
		Me.btnlong.Location = New System.Drawing.Point(552, 120)
		Me.btnlong.Name = "btnlong"
		Me.btnlong.Size = New System.Drawing.Size(32, 26)
		Me.btnlong.Text = "ー"
		'
		'jdic
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(760, 568)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.pnlVKey, Me.DataGrid1, Me.lblSearch, Me.cmbSearch, Me.rdo_equal, Me.rdo_first, Me.rdo_last, Me.rdo_all, Me.chk_romaji, Me.lblResult, Me.lblFound, Me.Label1, Me.lblWord, Me.lblType, Me.lblMean, Me.lblMean2, Me.Label6, Me.PictureBox1, Me.lblQSearch, Me.txtQSearch, Me.btn_PGSearch})
		Me.Menu = Me.MainMenu1
		Me.Name = "jdic"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Japanese-Thai/Thai-Japanese Dictionary (version 1.95)"
		CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pnlVKey.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region

	''' <summary>
	''' A field initializer is read once per form instance. A later change to the system menu font
	''' is not picked up unless the field is reassigned.
	''' </summary>
	Private _Font As Font = SystemInformation.MenuFont

	''' <summary>
	''' openConn closes this and replaces it with a new connection to the chosen file. The Cross
	''' Search and Paragraph Search paths close it while their dialog runs and open it again
	''' afterwards. QueryPicture and both database menu handlers need it open when they run.
	''' </summary>
	Private myConn As OleDbConnection
	''' <summary>
	''' QueryPicture and the menu handlers share this field. Each of them assigns a new command
	''' before executing, so it holds only the most recent command.
	''' </summary>
	Private myCmd As OleDbCommand
	''' <summary>
	''' Being a Byte, this holds only 0 to 255, and it starts at 0 until set.
	''' </summary>
	Private language As Byte

	''' <summary>
	''' Windows Forms needs a single-threaded apartment for OLE-based features such as the
	''' clipboard, drag and drop and common dialogs. Without this attribute those can fail at run
	''' time.
	''' </summary>
	<STAThread()> _
	Public Shared Sub Main()
		' Here jdic means this form class, not the namespace of the same name. Run blocks until
		' this form closes, and then Main returns and the process ends.
		Application.Run(New jdic)
	End Sub

	''' <summary>
	''' This starts True for each new form.
	''' </summary>
	Private chkJap As Boolean = True
	''' <summary>
	''' As a class-level Const with no modifier this is Private and fixed at compile time, so
	''' changing it needs a rebuild.
	''' </summary>
	Const version As String = "1.95"

	''' <summary>
	''' A new DataView has no Table. dvJ and dvT return no rows until a table is assigned.
	''' They add no rows, as the grid is read-only: Mono's DataGrid, entered while it shows no
	''' rows, would otherwise edit a new row it does not draw.
	''' </summary>
	Private dvJ As New DataView With {.AllowNew = False}
	''' <summary>
	''' MenuJT_Click and MenuJE_Click clear both views' tables inside a Try that ignores failures,
	''' so a view whose Table was never assigned does not stop the reload.
	''' </summary>
	Private dvT As New DataView With {.AllowNew = False}
	''' <summary>
	''' This is separate from the designer's DataSet1, so filling one does not fill the other.
	''' </summary>
	Private DS As New DataSet
	''' <summary>
	''' This starts at 0 until assigned.
	''' </summary>
	Private DBType As Byte
	''' <summary>
	''' DBName and ConnName stay Nothing until assigned, so string calls on them before that throw
	''' NullReferenceException.
	''' </summary>
	Private DBName As String
	''' <summary>
	''' SetDBName builds this from Application.StartupPath and DBName. txtQSearch_KeyPress hands it
	''' to Qsearch as that form's ConnName, and openConn opens a new connection with it.
	''' </summary>
	Private ConnName As String

End Class
