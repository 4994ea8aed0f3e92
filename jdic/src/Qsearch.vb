' Searches a dictionary database for a term and lists every match in a rich text box, with the
' term highlighted red. The caller sets ConnName, DBType and the term (through QueryText) before
' the form loads. Loading opens the connection and runs process_Query once. That method fills one
' or two DataSets, closes the connection, shows the row count and appends numbered rows. At 300
' rows or more, a QSearch_Thread progress window runs on a second thread; every append is wrapped
' in SyncLock on that object, and getValue passes it the running count.
Imports System.Data.OleDb
Imports System.Threading
Imports JpClass.ConjClass
Imports JpClass.JpDateClass
Imports JpClass.AiroClass
Imports JpClass.JdicConst
Public Class Qsearch

    Private sql As String
    Private myConn As OleDb.OleDbConnection
    Private myCmd1 As OleDb.OleDbCommand
    Dim total As Integer
    Dim bQThread As System.Threading.Thread
    Public ConnName As String
    Public DBType As Byte '1 = JT,2= JTE,3=TE
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "My Previous Code"
    ''' <summary>
    ''' Lang 1, 2 and 3 give three languages for the button, title and labels; any other value
    ''' leaves the designer's texts in place.
    ''' </summary>
    Public Sub setLang(ByVal lang As Byte)

        Select Case lang
            Case 1
                btnClose.Text = "ย้อนกลับ"
                Me.Text = "ค้นหาแบบไขว้"

                Label1.Text = "คำค้น"
                Label2.Text = "ค้นพบ"
            Case 2
                btnClose.Text = "戻る"
                Me.Text = "クロース検索"

                Label1.Text = "探している単語"
                Label2.Text = "結果"
            Case 3
                btnClose.Text = "Back"
                Me.Text = "Cross Search"

                Label1.Text = "Search Term"
                Label2.Text = "Result"
        End Select

    End Sub
    Public Sub QueryText(ByVal str As String)
        sql = str
    End Sub
    ''' <summary>
    ''' OleDb binds parameters by position, not by name, so the three values fill the three ?
    ''' placeholders in order. Each value wraps the term in %, so LIKE matches it anywhere, e.g.
    ''' "ka" becomes "%ka%".
    ''' </summary>
    Private Sub AddSearchParams(ByVal cmd As OleDb.OleDbCommand, ByVal word As String)
        For n As Integer = 1 To 3
            cmd.Parameters.AddWithValue("@p" & n, "%" & word & "%")
        Next
    End Sub
    ''' <summary>
    ''' The term set by QueryText is moved into lblWord on the first line, because sql is then
    ''' overwritten by each SELECT statement.
    ''' </summary>
    Public Sub process_Query()
        Me.lblWord.Text = sql
        Dim i As Integer
        Dim rFound As Long = 0

        Dim oleDsCmd As OleDb.OleDbDataAdapter
        Dim oleDR As DataRow
        Dim oleDS1, oleDS2 As New DataSet

        i = 0
        ' Each row comes back as a single column, J1, built from reading, kanji in brackets and
        ' the Thai text, with chr(13) between them.
        sql = "SELECT yomikata & ' 【 ' & kanji & ' 】' & chr(13) & thai & chr(13) as J1 FROM [J] WHERE (yomikata Like ?) OR (kanji LIKE ?) OR (thai LIKE ?) ORDER BY yomikata"
        oleDsCmd = New OleDb.OleDbDataAdapter(sql, myConn)
        AddSearchParams(oleDsCmd.SelectCommand, Me.lblWord.Text)
        oleDsCmd.Fill(oleDS1)
        If DBType = 1 Then
            sql = "SELECT thai & chr(13) & yomikata & ' 【 ' & kanji & ' 】' & chr(13) as T1 FROM [T] WHERE (yomikata Like ?) OR (kanji LIKE ?) OR (thai LIKE ?) ORDER BY thai"
            oleDsCmd = New OleDb.OleDbDataAdapter(sql, myConn)
            AddSearchParams(oleDsCmd.SelectCommand, Me.lblWord.Text)
            oleDsCmd.Fill(oleDS2)
        End If
        ' The connection is closed once both fills are done, so a second call would need Load's
        ' Open again.
        myConn.Close()
        '
        '   Put Total count.
        '
        If DBType = 1 Then
            ' Only DBType 1 queries table T, so only then does oleDS2 hold a table to count.
            total = oleDS1.Tables(0).Rows.Count + oleDS2.Tables(0).Rows.Count
        Else
            total = oleDS1.Tables(0).Rows.Count
        End If
        ' For example, 1234 shows as "1,234" and 0 shows as "0".
        Me.lblCount.Text = Format(total, "###,##0")
        ' Mono's RichTextBox breaks no line on a lone chr(13), so each row's chr(13) is appended as
        ' CR LF.
        ' Under 300 rows the list is filled directly. At 300 or more a progress thread runs while
        ' it fills.
        If total < 300 Then
            If DBType = 1 Then
                Me.rtbQSearch.AppendText("------- Japanese Thai Database -------" & vbCrLf)
            Else
                Me.rtbQSearch.AppendText("------- Japanese English Database -------" & vbCrLf)
            End If
            For Each oleDR In oleDS1.Tables(0).Rows
                rFound += 1
                Me.rtbQSearch.AppendText(Replace(rFound & ". " & oleDR("J1"), vbCr, vbCrLf))
                ' Find, which ignores case as the query's LIKE does, finds the next occurrence of
                ' the term; it is selected (Mono's Find selects nothing), so the following line
                ' turns it red.
                i = Me.rtbQSearch.Find(Me.lblWord.Text, i + Me.lblWord.Text.Length, RichTextBoxFinds.None)
                ' i starts at 0, so with a two-letter term the first search begins at offset 2; a
                ' hit at 40 makes the next search start at 42.
                If i >= 0 Then Me.rtbQSearch.Select(i, Me.lblWord.Text.Length)
                Me.rtbQSearch.SelectionColor = Color.Red
            Next
            If DBType = 1 Then
                Me.rtbQSearch.AppendText(vbCrLf & "------- Thai Japanese Database -------" & vbCrLf)
                For Each oleDR In oleDS2.Tables(0).Rows
                    rFound += 1
                    Me.rtbQSearch.AppendText(Replace(rFound & ". " & oleDR("T1"), vbCr, vbCrLf))
                    i = Me.rtbQSearch.Find(Me.lblWord.Text, i + Me.lblWord.Text.Length, RichTextBoxFinds.None)
                    If i >= 0 Then Me.rtbQSearch.Select(i, Me.lblWord.Text.Length)
                    Me.rtbQSearch.SelectionColor = Color.Red
                Next
            End If
        Else
            Try
                Dim thr As QSearch_Thread
                Dim del As ThreadStart
                ' rFound is still 0 here, so the window starts at "0 of total". Since total is at
                ' least 300, its tot > 100 loop always runs.
                thr = New QSearch_Thread(CInt(rFound), total)
                del = New ThreadStart(AddressOf thr.Process)
                bQThread = New System.Threading.Thread(del)
                bQThread.Start()
                SyncLock thr
                    If DBType = 1 Then
                        Me.rtbQSearch.AppendText("------- Japanese Thai Database -------" & vbCrLf)
                    Else
                        Me.rtbQSearch.AppendText("------- Japanese English Database -------" & vbCrLf)
                    End If
                End SyncLock
                For Each oleDR In oleDS1.Tables(0).Rows
                    rFound += 1
                    SyncLock thr
                        Me.rtbQSearch.AppendText(Replace(rFound & ". " & oleDR("J1"), vbCr, vbCrLf))
                        i = Me.rtbQSearch.Find(Me.lblWord.Text, i + Me.lblWord.Text.Length, RichTextBoxFinds.None)
                        If i >= 0 Then Me.rtbQSearch.Select(i, Me.lblWord.Text.Length)
                        Me.rtbQSearch.SelectionColor = Color.Red
                    End SyncLock
                    ' The count is passed outside the lock. Once it equals total, Process leaves
                    ' its loop and closes the window.
                    thr.getValue(CInt(rFound))
                Next
                If DBType = 1 Then
                    SyncLock thr
                        Me.rtbQSearch.AppendText(vbCrLf & "------- Thai Japanese Database -------" & vbCrLf)
                    End SyncLock
                    For Each oleDR In oleDS2.Tables(0).Rows
                        rFound += 1
                        SyncLock thr
                            Me.rtbQSearch.AppendText(Replace(rFound & ". " & oleDR("T1"), vbCr, vbCrLf))
                            i = Me.rtbQSearch.Find(Me.lblWord.Text, i + Me.lblWord.Text.Length, RichTextBoxFinds.None)
                            If i >= 0 Then Me.rtbQSearch.Select(i, Me.lblWord.Text.Length)
                            Me.rtbQSearch.SelectionColor = Color.Red
                        End SyncLock
                        thr.getValue(CInt(rFound))
                    Next
                End If
                ' A short pause follows, then Abort; Process's Finally block still closes the
                ' progress window.
                Threading.Thread.Sleep(10)

                bQThread.Abort()
            Catch ex As Exception
                ' Any failure while filling is shown to the user instead of propagating out of
                ' Load.
                MsgBox(ex.Message)
            End Try

        End If


    End Sub

    Private Sub Qsearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' ConnName must already hold a valid OleDb connection string, since Open runs before any
        ' search.
        myConn = New OleDb.OleDbConnection(ConnName)
        myConn.Open()
        process_Query()
    End Sub
#End Region

    ''' <summary>
    ''' Closing the form ends the search view; the connection was already closed by process_Query.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


End Class
