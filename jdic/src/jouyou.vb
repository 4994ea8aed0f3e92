' A Windows Forms lookup for jōyō kanji. The main dictionary database on myConn lists kanji
' filtered by part, stroke count and readings, and shows one kanji's details and example words
' when it is clicked. Its picture comes either from a separate Jet database on JoyoConn or from a
' web download. lbl_pic.Visible does two jobs: it shows the offline notice, and it records whether
' the picture database opened. The rest of the form reads that flag. The caller must set ConnName,
' and should set lang and chk_romaji, before the form loads, because Load opens myConn and sets
' the label text from them.
Imports System.Data.OleDb
Imports System.IO
Imports System.Net


Public Class jouyou
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Connection to the picture database. It is opened only in Load, and only when the file
    ''' exists; lbl_pic being hidden means it is open.
    ''' </summary>
    Private JoyoConn As OleDbConnection
    ''' <summary>
    ''' Connection to the main dictionary, opened from ConnName in Load and used by every list,
    ''' detail and example query.
    ''' </summary>
    Private myConn As OleDbConnection

    Private JoyoCmd As OleDbCommand
    Private myCmd As OleDbCommand

    ''' <summary>
    ''' When True, example readings pass through JapanClass.Romaji.toRomaji before they are shown in
    ''' lsv_Detail.
    ''' </summary>
    Public chk_romaji As Boolean
    ''' <summary>
    ''' Selects the notice text and window title for values 1 to 3; any other value leaves both as
    ''' designed.
    ''' </summary>
    Public lang As Byte

    Private sql As String
    Private URL As String

    ''' <summary>
    ''' Must be assigned before the form loads, since Load opens myConn with it and every query
    ''' depends on that connection.
    ''' </summary>
    Public ConnName As String

    Private JoyoDBName As String = "\jouyou.mdb"
    ''' <summary>
    ''' Built from Application.StartupPath when the form is constructed, so it points at the same
    ''' file that Load checks with File.Exists.
    ''' </summary>
    Private JoyoConnName As String = "Provider=Microsoft.Jet.OLEDB.4.0; Jet OLEDB:Database Password=YOUR_DB_PASSWORD; Data Source=" & Application.StartupPath & JoyoDBName

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub jouyou_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' A missing file or a failed Open leaves lbl_pic visible. show_Jouyou then goes
            ' straight to the web picture, and Closed skips closing JoyoConn.
            If (File.Exists(Application.StartupPath & JoyoDBName)) Then
                JoyoConn = New OleDbConnection(JoyoConnName)
                Try
                    JoyoConn.Open()
                    lbl_pic.Visible = False
                Catch ex As Exception
                    lbl_pic.Visible = True
                End Try
            Else
                lbl_pic.Visible = True
            End If

            ' Runs after the picture check because it only sets lbl_pic's font and text; whether
            ' the label shows was decided above.
            Load_Lang()

            myConn = New OleDbConnection(ConnName)
            myConn.Open()

            'Set Stroke
            Dim myrow As DataRow
            ' Each distinct stroke count becomes text such as "7 画". ShowKanji splits that on the
            ' space and parses the first token, so this "number space suffix" shape must be kept.
            ' "All" fails IsNumeric and adds no stroke filter.
            sql = "SELECT jouyou.stroke & ' 画' FROM [jouyou] GROUP BY jouyou.stroke ORDER BY jouyou.stroke"
            Dim myDataSet As New DataSet
            Dim myDataAdapter As New OleDbDataAdapter(sql, myConn)
            myDataAdapter.Fill(myDataSet)
            cmb_Stroke.Items.Add("All")
            For Each myrow In myDataSet.Tables(0).Rows
                cmb_Stroke.Items.Add(myrow(0))
            Next

            'Set Part
            Dim DataSet As New DataSet
            ' Parts are added unchanged. ShowKanji filters by part only when the combo text is 1
            ' or 2 characters long, so the 3-character "All" disables that filter.
            sql = "SELECT jouyou.part FROM [jouyou] GROUP BY jouyou.part"
            Dim DataAdapter As New OleDbDataAdapter(sql, myConn)
            DataAdapter.Fill(DataSet)
            cmb_Part.Items.Add("All")
            For Each myrow In DataSet.Tables(0).Rows
                cmb_Part.Items.Add(myrow(0))
            Next

        Catch ex As Exception
            MsgBox("ไม่พบฐานข้อมูลโจโยคันจิ กรุณาดาวน์โหลดข้อมูลใหม่")
        End Try

    End Sub 'JMPLoad

    Private Sub jouyou_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        myConn.Close()
        ' JoyoConn is closed only when lbl_pic is hidden, that is, only when Load opened it.
        If lbl_pic.Visible = False Then JoyoConn.Close()

    End Sub
    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click
        ' The item text is passed to a Char parameter, so only its first character reaches the
        ' detail lookup.
        show_Jouyou(ListView1.SelectedItems.Item(0).Text)
    End Sub 'lsv_Jouyou_Click

    Private Sub lsv_Detail_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv_Detail.MouseHover
        Try
            Dim ttip As String = ""
            With lsv_Detail.SelectedItems
                ' The tooltip joins the kanji, reading and meaning columns of the first selected
                ' example. With nothing selected, Item(0) throws and the tooltip stays as it was.
                ttip = .Item(0).Text & vbCrLf & .Item(0).SubItems(1).Text & vbCrLf & .Item(0).SubItems(2).Text
            End With

            ToolTip1.SetToolTip(lsv_Detail, ttip)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txt_kanji_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_kanji.KeyPress
        ' Character 13 is Enter; only Enter starts a search, not each keystroke.
        If (Asc(e.KeyChar) = 13) Then
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' This overload takes a Char, so only the first character typed is looked up.
            ShowKanji(txt_kanji.Text)
            Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub cmb_Stroke_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Stroke.SelectedIndexChanged
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ShowKanji()
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmb_Part_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Part.SelectedIndexChanged
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ShowKanji()
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub txt_kun_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_kun.KeyPress
        If (Asc(e.KeyChar) = 13) Then
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ShowKanji()
            Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub txt_on_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_on.KeyPress
        If (Asc(e.KeyChar) = 13) Then
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ShowKanji()
            Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' An exact match on one kanji. A hit is listed through show_jouyoukanji; a miss shows a
    ''' message and leaves the list unchanged.
    ''' </summary>
    Private Sub ShowKanji(ByVal kanji As Char)
        Dim sql1 As String = "SELECT jouyou.kanji FROM [jouyou] "
        Dim sql2 As String = "WHERE jouyou.kanji = ? "
        Dim myDataSet As New DataSet
        Dim myDataAdapter As New OleDbDataAdapter(sql1 & sql2, myConn)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("@kanji", CStr(kanji))

        Try

            myDataAdapter.Fill(myDataSet)
            If myDataSet.Tables(0).Rows.Count > 0 Then
                show_jouyoukanji(myDataSet)
            Else
                MsgBox("คันจิที่ค้นหาไม่ใช่โจโยคันจิ")
            End If

        Catch ex As Exception
            MsgBox("ไม่พบฐานข้อมูลโจโยคันจิ กรุณาดาวน์โหลดข้อมูลใหม่")
        End Try
    End Sub

    ''' <summary>
    ''' Builds one WHERE clause from whichever filters are active, joins them with AND, and binds
    ''' the values to positional ? markers. With no filters it lists every kanji.
    ''' </summary>
    Private Sub ShowKanji()

        '#################### Open Reader #######################
        Dim onyomi As String = txt_on.Text.Trim.Replace("%", "").Replace("・", "").Replace(",", "").Replace("-", "")
        Dim kunyomi As String = txt_kun.Text.Trim.Replace("%", "").Replace("・", "").Replace(",", "").Replace("-", "")
        Dim group_sql As String
        Dim sql1 As String = "SELECT jouyou.kanji FROM [jouyou] "
        group_sql = "GROUP BY jouyou.kanji, jouyou.stroke"

        Dim sql2 As String = ""
        Dim sqlParams As New List(Of Object)
        ' A 1 or 2 character part such as "木" filters by part; "All" and an empty combo do not.
        If cmb_Part.Text.Length = 1 Or cmb_Part.Text.Length = 2 Then
            sql2 = "WHERE (jouyou.part = ?) "
            sqlParams.Add(cmb_Part.Text)
        End If

        Dim strokevalue As String = cmb_Stroke.Text
        ' For "7 画" the first token is "7", which is numeric, so stroke = 7 is added as a Double.
        If IsNumeric(strokevalue.Split(" ")(0)) Then
            If sql2.Length = 0 Then
                sql2 = "WHERE (jouyou.stroke = ?) "
            Else
                sql2 = sql2 & "AND (jouyou.stroke = ?) "
            End If
            sqlParams.Add(CDbl(cmb_Stroke.Text.Split(" ")(0)))
        End If

        ' For "やま" the patterns are "やま%" and "%,やま%". They match a reading at the start of the
        ' comma-separated list or right after a comma.
        If txt_kun.Text.Trim.Length > 0 Then
            If sql2.Length = 0 Then
                sql2 = "WHERE ((jouyou.kunyomi like ?) OR (jouyou.kunyomi like ?)) "
            Else
                sql2 = sql2 & "AND ((jouyou.kunyomi like ?) OR (jouyou.kunyomi like ?)) "
            End If
            sqlParams.Add(kunyomi & "%")
            sqlParams.Add("%," & kunyomi & "%")
        End If

        If txt_on.Text.Trim.Length > 0 Then
            If sql2.Length = 0 Then
                sql2 = "WHERE ((jouyou.onyomi like ?) OR (jouyou.onyomi like ?)) "
            Else
                sql2 = sql2 & "AND ((jouyou.onyomi like ?) OR (jouyou.onyomi like ?)) "
            End If
            sqlParams.Add(onyomi & "%")
            sqlParams.Add("%," & onyomi & "%")
        End If

        Dim myDataSet As New DataSet
        Dim myDataAdapter As New OleDbDataAdapter(sql1 & sql2 & group_sql, myConn)
        ' OLE DB binds parameters by position, not by name, so sqlParams must be added in the same
        ' order the ? markers appear in sql2.
        For p As Integer = 0 To sqlParams.Count - 1
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@p" & p, sqlParams(p))
        Next
        Try

            myDataAdapter.Fill(myDataSet)
            show_jouyoukanji(myDataSet)

        Catch ex As Exception
            MsgBox("ไม่พบฐานข้อมูลโจโยคันจิ กรุณาดาวน์โหลดข้อมูลใหม่")
        End Try

    End Sub 'Show content

    ''' <summary>
    ''' Clears ListView1 and refills it from the first column of ds. It shows the count in
    ''' lbl_kanji_found and colours rows alternately by their index i.
    ''' </summary>
    Private Sub show_jouyoukanji(ByVal ds As DataSet)
        Dim row As DataRow
        Dim lvItem As ListViewItem
        Dim i As Integer = 0

        ListView1.Items.Clear()
        lbl_kanji_found.Text = "結果　" & ds.Tables(0).Rows.Count & "  字"
        For Each row In ds.Tables(0).Rows
            lvItem = ListView1.Items.Add(row(0))

            If (i Mod 2) = 0 Then
                ListView1.Items(i).BackColor = Color.Azure
                ListView1.Items(i).ForeColor = Color.DarkBlue
            Else
                ListView1.Items(i).BackColor = Color.LemonChiffon
                ListView1.Items(i).ForeColor = Color.DarkOrange
            End If

            i = i + 1
            ' Repaints every 50 items so a long result shows progress while the loop is still
            ' filling the list.
            If (i Mod 50) = 0 Then ListView1.Refresh()

        Next row 'for each

    End Sub 'show_jouyoukanji

    Private Sub lbl_kun_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_kun.MouseHover
        ' The same tooltip text is built in all three label handlers: the kanji, then the on and
        ' kun readings with their captions.
        Dim ttip As String = "   " & lbl_kanji.Text & vbCrLf & Label2.Text & "  " & lbl_on.Text & vbCrLf & Label3.Text & "  " & lbl_kun.Text
        ToolTip1.SetToolTip(lbl_kun, ttip)
    End Sub
    Private Sub lbl_kanji_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_kanji.MouseHover
        Dim ttip As String = "   " & lbl_kanji.Text & vbCrLf & Label2.Text & "  " & lbl_on.Text & vbCrLf & Label3.Text & "  " & lbl_kun.Text
        ToolTip1.SetToolTip(lbl_kanji, ttip)
    End Sub
    Private Sub lbl_on_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_on.MouseHover
        Dim ttip As String = "   " & lbl_kanji.Text & vbCrLf & Label2.Text & "  " & lbl_on.Text & vbCrLf & Label3.Text & "  " & lbl_kun.Text
        ToolTip1.SetToolTip(lbl_on, ttip)
    End Sub

    ''' <summary>
    ''' Loads the full jouyou row for one kanji, fills the labels and picture, then lists example
    ''' words from table J. Any failure shows the exception message.
    ''' </summary>
    Private Sub show_Jouyou(ByVal kanji As Char)
        sql = "SELECT * FROM [jouyou] WHERE kanji = ?"
        Dim myDataSet As New DataSet
        Dim myDataAdapter As New OleDbDataAdapter(sql, myConn)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("@kanji", CStr(kanji))
        Dim row As DataRow
        Dim i As Integer
        Dim lvItem As ListViewItem

        Try
            myDataAdapter.Fill(myDataSet)

            'Partie1 つ音
            With myDataSet.Tables(0).Rows(0)
                lbl_kanji.Text = .Item("kanji")
                lbl_stroke.Text = " 部首　" & .Item("part") & vbCrLf
                lbl_stroke.Text &= " 画数　" & .Item("stroke") & "画" & vbCrLf
                ' Level 1 to 6 is shown as that school year; for example, level 3 gives "小3年". A
                ' null or higher level gives the text for beyond elementary school.
                If Not (IsDBNull(.Item("level"))) AndAlso .Item("level") <= 6 Then
                    lbl_stroke.Text &= " 教育　小" & .Item("level") & "年" & vbCrLf
                Else
                    lbl_stroke.Text &= " 教育　小学以上" & vbCrLf
                End If

                ' A separate Try means a missing or unreadable JLPT value yields N/A instead of
                ' aborting the whole detail view.
                Try
                    If Not (IsDBNull(.Item("JLPT"))) Then
                        lbl_stroke.Text &= " JPLT　N" & .Item("JLPT")
                    Else
                        lbl_stroke.Text &= " JPLT　N/A"
                    End If
                Catch ex As Exception
                    lbl_stroke.Text &= " JPLT　N/A"
                End Try

                If IsDBNull(.Item("onyomi")) Then lbl_on.Text = " - " Else lbl_on.Text = myDataSet.Tables(0).Rows(0).Item("onyomi")
                If IsDBNull(.Item("kunyomi")) Then lbl_kun.Text = " - " Else lbl_kun.Text = myDataSet.Tables(0).Rows(0).Item("kunyomi")

                ' No piccode means no picture. If the picture database is unavailable, the image
                ' is downloaded. Otherwise the database is tried first, and the download is used
                ' when it yields no image.
                If IsDBNull(.Item("piccode")) Then
                    pic_kanji.Image = Nothing
                Else
                    Try
                        If lbl_pic.Visible Then
                            getURL(.Item("kanji"))
                            LoadGIF()
                        Else
                            QueryPicture("select * from [Jpicture] where code = '" & CStr(.Item("piccode")).Replace("'", "''") & "'")
                            If pic_kanji.Image Is Nothing Then
                                getURL(.Item("kanji"))
                                LoadGIF()
                            End If
                        End If
                    Catch ex As Exception
                        pic_kanji.Image = Nothing
                    End Try
                End If
            End With

            'Show Kanji Examples
            sql = "SELECT kanji, yomikata, thai FROM [J] WHERE kanji like ? order by yomikata"
            myDataAdapter = New OleDbDataAdapter(sql, myConn)
            ' Examples are matched as a substring of the selected ListView1 item's text, not the
            ' kanji argument, so an item must be selected.
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@kanji", "%" & ListView1.SelectedItems.Item(0).Text & "%")
            myDataSet = New DataSet
            myDataAdapter.Fill(myDataSet)
            i = 0
            lsv_Detail.Items.Clear()
            For Each row In myDataSet.Tables(0).Rows
                If IsDBNull(row("kanji")) Then
                    lvItem = lsv_Detail.Items.Add(row(""))
                Else
                    lvItem = lsv_Detail.Items.Add(row("kanji"))
                End If
                If (i Mod 2) = 0 Then
                    lsv_Detail.Items.Item(i).BackColor = Color.Azure
                    lsv_Detail.Items.Item(i).ForeColor = Color.DarkBlue
                Else
                    lsv_Detail.Items.Item(i).BackColor = Color.LemonChiffon
                    lsv_Detail.Items.Item(i).ForeColor = Color.DarkOrange
                End If
                i = i + 1

                If IsDBNull(row("yomikata")) Then
                    lvItem.SubItems.Add("")
                Else
                    ' chk_romaji is read on each call, so changing it takes effect the next time a
                    ' kanji is shown.
                    If chk_romaji Then
                        lvItem.SubItems.Add(JapanClass.Romaji.toRomaji(row("yomikata")))
                    Else
                        lvItem.SubItems.Add(row("yomikata"))
                    End If
                End If

                If IsDBNull(row("thai")) Then
                    lvItem.SubItems.Add("")
                Else
                    lvItem.SubItems.Add(row("thai"))
                End If

            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Downloads the image at URL. On success it resets the title for the current lang; on failure
    ''' it clears the picture and appends the error to the title. A lang other than 1 to 3 leaves
    ''' the title untouched.
    ''' </summary>
    Private Sub LoadGIF()
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' URL must already be set by getURL; both callers call getURL immediately before this.
            Dim wc As New WebClient
            Dim b() As Byte
            b = wc.DownloadData(URL)
            Dim mstream As New MemoryStream(b)
            pic_kanji.Image = Image.FromStream(mstream)

            Select Case lang
                Case 1
                    Me.Text = "โจโยคันจิ"
                Case 2
                    Me.Text = "常用漢字"
                Case 3
                    Me.Text = "JōyōKanji"
            End Select

        Catch ex As Exception
            pic_kanji.Image = Nothing
            Select Case lang
                Case 1
                    Me.Text = "โจโยคันจิ" & " - " & ex.Message
                Case 2
                    Me.Text = "常用漢字" & " - " & ex.Message
                Case 3
                    Me.Text = "JōyōKanji" & " - " & ex.Message
            End Select
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shows the Picture blob of the matching row. With several rows, the last one wins. Errors
    ''' from ExecuteReader reach the caller; errors after that clear the picture.
    ''' </summary>
    Sub QueryPicture(ByVal sql As String)
        ' Runs on JoyoConn, so it is called only when lbl_pic is hidden, meaning the picture
        ' database opened.
        JoyoCmd = New OleDbCommand(sql, JoyoConn)
        Dim JoyoReader As OleDbDataReader
        Dim myByte() As Byte = Nothing
        Dim myMemoryStream As MemoryStream

        JoyoReader = JoyoCmd.ExecuteReader()
        Try
            If JoyoReader.HasRows Then
                Do While JoyoReader.Read()
                    myByte = JoyoReader("Picture")
                    myMemoryStream = New MemoryStream(myByte)
                    pic_kanji.Image = Image.FromStream(myMemoryStream)
                Loop
            Else
                ToolTip1.SetToolTip(pic_kanji, "")
                pic_kanji.Image = Nothing
            End If

        Catch ex As Exception
            ' An unreadable picture is cleared, so the caller falls back to the web image.
            pic_kanji.Image = Nothing
        Finally
            JoyoReader.Close()
        End Try
    End Sub

    Private Sub getURL(ByVal id As String)
        ' An empty id sets URL to "about:blank" instead of building an image address.
        If id = "" Then
            URL = "about:blank"
        Else
            URL = "http://kanji-images.example/jouyoukanji2136/" & id & ".jpg"
        End If
    End Sub


    ''' <summary>
    ''' Sets only lbl_pic's font and notice text for lang 1 to 3. Whether the label is visible is
    ''' decided in Load.
    ''' </summary>
    Private Sub Load_Lang()

        Select Case lang
            Case 1
                lbl_pic.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(222, Byte))
                lbl_pic.Text = "ถ้าไม่เชื่อมต่ออินเทอร์เนต ภาพจะไม่แสดง"
            Case 2
                lbl_pic.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(222, Byte))
                lbl_pic.Text = "インターネットを接続しなかったら" & vbCrLf & "画像を表示できません"
            Case 3
                lbl_pic.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(222, Byte))
                lbl_pic.Text = "The image can't be displayed" & vbCrLf & "if not connecting the Internet"
        End Select

    End Sub

End Class 'Jouyou
