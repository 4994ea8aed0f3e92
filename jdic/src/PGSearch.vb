' Splits the text in txt_Jap into dictionary words and writes their entries into txt_Thai. On
' load, table J is read once into a DataSet, and every later lookup filters the DataView DvJ over
' that in-memory copy, so the connection is open only during loading. A run calls chkword, which
' walks the input left to right, using Count to grow the longest prefix that some kanji value
' begins with and Word to fetch exact entries. Count and Word each overwrite DvJ.RowFilter, so the
' view always reflects whichever ran last.
Imports System.Data.OleDb

Public Class PGSearch

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private myConn As OleDbConnection
    Private myCmd As OleDbCommand
    Private DS As New DataSet
    Private DvJ As New DataView
    ''' <summary>
    ''' Set when the last piece written was a single unmatched character, so the next found entry
    ''' starts on a new line instead of running on.
    ''' </summary>
    Private NotFound As Boolean


    Private Sub PGSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the index raises SelectedIndexChanged, which resizes the fonts before the
        ' database is opened.
        cmb_font.SelectedIndex = 0
        Try
            myConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Jet OLEDB:Database Password=<password>; Data Source=" & Application.StartupPath & "\jdic.mdb")
            myConn.Open()
            ' The connection can be closed right after the fill because the view works only on the
            ' filled DataSet.
            LoadDataView()
            myConn.Close()
            change_font_size(cmb_font.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "Please check file or re-install software again.", "Database File Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myConn.Close()
        Finally
        End Try
    End Sub
    Private Sub btn_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Start.Click
        txt_Thai.Text = ""
        btn_Start.Enabled = False
        ' The wait cursor and the disabled button cover the whole scan; the output box is
        ' refreshed after each piece, so results appear while it runs.
        Cursor.Current = Cursors.WaitCursor
        chkword()
        Cursor.Current = Cursors.Default
        btn_Start.Enabled = True
    End Sub
    Private Sub chkword()
        Dim index As Integer
        Dim wordlen As Integer
        Dim strInPut As String
        Dim strFound As String
        strInPut = txt_Jap.Text.Trim
        index = 0
        wordlen = 1
        Do While index < strInPut.Length
            Try
                ' Greedy growth. For input "abc", where entries start with "a" and "ab" but none
                ' with "abc", wordlen goes 1→2→3 and stops, then drops back to 2, so "ab" is
                ' looked up. At the end of the input, Exit While stops the growth before Substring
                ' could run past the end.
                While (Count(strInPut.Substring(index, wordlen)) > 0)
                    wordlen = wordlen + 1
                    If strInPut.Length < index + wordlen Then Exit While
                End While
                If wordlen > 1 Then
                    wordlen = wordlen - 1
                    strFound = Word(strInPut.Substring(index, wordlen))
                    ' Word returns its argument unchanged when there is no exact match. In that
                    ' case only one character is written and the scan moves on by one, with no
                    ' shorter match tried.
                    If strFound = strInPut.Substring(index, wordlen) Then
                        wordlen = 1
                        txt_Thai.Text &= strInPut.Substring(index, wordlen)
                        NotFound = True
                    Else
                        If NotFound = True Then
                            txt_Thai.Text &= vbCrLf & strFound
                        Else
                            txt_Thai.Text &= strFound
                        End If
                        NotFound = False
                    End If
                Else
                    wordlen = 1
                    txt_Thai.Text &= strInPut.Substring(index, wordlen)
                    NotFound = True
                End If
                index = index + wordlen
                wordlen = 1
                txt_Thai.Refresh()
            Catch ex As Exception
                ' Any exception ends the scan after writing the lookup of the piece one character
                ' shorter than the current one.
                txt_Thai.Text &= Word(strInPut.Substring(index, wordlen - 1))
                Exit Do
            End Try
        Loop
    End Sub
    Private Function Count(ByVal str As String) As Integer
        ' The trailing % makes this a prefix match; the text's own *, %, [ and ] are put in
        ' brackets, so they match as themselves. Each call replaces the filter that Word sets.
        DvJ.RowFilter = "(kanji like '" & System.Text.RegularExpressions.Regex.Replace(str.Replace("'", "''"), "[*%\[\]]", "[$0]") & "%')"
        Return DvJ.Count
    End Function
    Private Function Word(ByVal str As String) As String
        Dim Thairow As DataRow
        Dim i As Integer
        Dim TWord As String = ""
        ' The value is compared with =, so only quotes need doubling. Unlike in Count, wildcard
        ' characters have no meaning here.
        DvJ.RowFilter = "(kanji = '" & str.Replace("'", "''") & "')"
        ' With no exact match, the input itself is returned, and chkword takes that as the
        ' not-found signal.
        If DvJ.Count = 0 Then
            TWord = str
        ElseIf DvJ.Count = 1 Then
            Dim row As DataRow = DvJ.Item(0).Row
            If row.ItemArray(0) = row.ItemArray(1) Then
                ' One line per row: the first column, the second in brackets only when it differs
                ' from the first, then the third, each ending in a line break.
                TWord = TWord & row.ItemArray(0) & "  " & row.ItemArray(2) & vbCrLf
            Else
                TWord = TWord & row.ItemArray(0) & " [" & row.ItemArray(1) & " ] " & row.ItemArray(2) & vbCrLf
            End If
            row = Nothing
        Else
            For i = 0 To DvJ.Count - 1
                Thairow = DvJ.Item(i).Row
                If Thairow.ItemArray(0) = Thairow.ItemArray(1) Then
                    TWord = TWord & Thairow.ItemArray(0) & "  " & Thairow.ItemArray(2) & vbCrLf
                Else
                    TWord = TWord & Thairow.ItemArray(0) & " [" & Thairow.ItemArray(1) & " ] " & Thairow.ItemArray(2) & vbCrLf
                End If
                Thairow = Nothing
            Next
        End If
        Return TWord
    End Function

    Private Sub LoadDataView()
        Dim da As OleDbDataAdapter
        Dim strCom As String
        strCom = "SELECT * FROM J"
        da = New OleDbDataAdapter(strCom, myConn)
        da.Fill(DS, "J")
        DvJ.Table = DS.Tables("J")
        DvJ.Table.TableName = "J"
    End Sub

    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Jap.Text = ""
        txt_Thai.Text = ""
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub btn_font_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With FontDialog1
            .Font = txt_Thai.Font
            .ShowColor = False
            .ShowEffects = False
            .MaxSize = 18
            .MinSize = 10
            If .ShowDialog() = DialogResult.OK Then txt_Thai.Font = .Font
        End With
    End Sub

    Private Sub cmb_font_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_font.SelectedIndexChanged
        ' The combo text must convert to a number. The new fonts keep each box's family but reset
        ' the style to regular.
        change_font_size(CSng(cmb_font.Text))
    End Sub
    Private Sub change_font_size(ByVal size As Single)
        txt_Thai.Font = New Font(txt_Thai.Font.Name, size, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txt_Jap.Font = New Font(txt_Jap.Font.Name, size, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
