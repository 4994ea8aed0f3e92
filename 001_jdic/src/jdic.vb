Imports System.Data.OleDb

Partial Public Class jdic
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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

	Friend WithEvents MenuUser As System.Windows.Forms.MenuItem
	Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
	Friend WithEvents DataSet1 As System.Data.DataSet
	Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
	Friend WithEvents MenuQuit As System.Windows.Forms.MenuItem
	Friend WithEvents MenuFont As System.Windows.Forms.MenuItem
	Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
	Friend WithEvents cmbSearch As System.Windows.Forms.ComboBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Menu_Imm As System.Windows.Forms.MenuItem
	Friend WithEvents btnlong As System.Windows.Forms.Button
	Friend WithEvents bu As System.Windows.Forms.Button
	Friend WithEvents be As System.Windows.Forms.Button
	Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuOption As System.Windows.Forms.MenuItem
	Friend WithEvents MenuBackground As System.Windows.Forms.MenuItem
	Friend WithEvents MenuHelp As System.Windows.Forms.MenuItem
	Friend WithEvents lblMean As System.Windows.Forms.TextBox
	Friend WithEvents lblType As System.Windows.Forms.Label
	Friend WithEvents bo As System.Windows.Forms.Button
	Friend WithEvents lblMean2 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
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
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents lblQSearch As System.Windows.Forms.Label
	Friend WithEvents ka As System.Windows.Forms.Button
	Friend WithEvents DataGridTextBoxColumn8 As System.Windows.Forms.DataGridTextBoxColumn
	Friend WithEvents txtQSearch As System.Windows.Forms.TextBox
	Friend WithEvents mnu_DetailWord As System.Windows.Forms.MenuItem
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chk_romaji As System.Windows.Forms.CheckBox
    Friend WithEvents MenuJouyou As System.Windows.Forms.MenuItem
    Friend WithEvents ki As System.Windows.Forms.Button
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents pnlVKey As System.Windows.Forms.Panel
    Friend WithEvents a As System.Windows.Forms.Button
    Friend WithEvents i As System.Windows.Forms.Button
    Friend WithEvents u As System.Windows.Forms.Button
    Friend WithEvents e As System.Windows.Forms.Button
    Friend WithEvents DataGridTextBoxColumn7 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents o As System.Windows.Forms.Button
    Friend WithEvents ko As System.Windows.Forms.Button
    Friend WithEvents ke As System.Windows.Forms.Button
    Friend WithEvents ku As System.Windows.Forms.Button
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
#End Region

	''' <summary>
	''' A field initializer is read once per form instance. A later change to the system menu font
	''' is not picked up unless the field is reassigned.
	''' </summary>
	Private _Font As Font = SystemInformation.MenuFont

	Private myConn As OleDbConnection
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
	''' </summary>
	Private dvJ As New DataView
	Private dvT As New DataView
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
	Private ConnName As String

End Class
