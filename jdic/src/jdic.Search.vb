' Searches an Access dictionary over OLE DB and shows the chosen entry on this form. Typed or
' picked text is converted from romaji to hiragana and wrapped in LIKE wildcards according to the
' match-mode radio buttons. It then goes to FilterJE or FilterJT, chosen by DBType. Selecting a
' grid row runs ShowWord, which fills the word, type and numbered meaning lines, and for DBType 1
' also loads a picture through QueryPicture. All queries share myConn and overwrite myCmd;
' switching dictionary replaces myConn, and the quick-search and PGSearch dialogs close it while
' they are open and reopen it afterwards.
Imports System.Data.OleDb

Partial Public Class jdic
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "


#End Region

        ''' <summary>
        ''' Runs the given picture query on myConn. If rows come back, each row's image replaces the
        ''' previous one, so the last row's picture is the one shown, and the box is brought to the
        ''' front with a click hint. If no rows come back, the box is sent behind the other controls
        ''' and the hint is cleared.
        ''' </summary>
        Public Sub QueryPicture(ByVal sql As String)
            myCmd = New OleDbCommand(sql, myConn)
            Dim reader As OleDbDataReader
            Dim Pic As Byte()
            Dim MyStream As System.IO.MemoryStream

            ' ExecuteReader sits before the Try, so if it fails the exception goes to the caller
            ' and there is no reader to close.
            reader = myCmd.ExecuteReader()
            Pic = Nothing

            Try
                If reader.HasRows Then
                    ToolTip1.SetToolTip(PictureBox1, "Click image to see Full Size.")
                    While reader.Read()
                        Pic = reader("Picture")
                        MyStream = New System.IO.MemoryStream(Pic)
                        PictureBox1.Image = System.Drawing.Image.FromStream(MyStream)
                        PictureBox1.BringToFront()
                    End While
                Else
                    PictureBox1.SendToBack()
                    ToolTip1.SetToolTip(PictureBox1, "")
                End If

            Finally
                reader.Close()
            End Try
        End Sub

    ''' <summary>
    ''' Does nothing until a picture is loaded; otherwise it hands the whole PictureBox to frmPic
    ''' and shows that form modally.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If Not IsNothing(PictureBox1.Image) Then
            Dim frm As New frmPic
            frm.setPic(PictureBox1)
            frm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The pattern from wildcard is passed to FilterJE when DBType is 2 and to FilterJT for any
    ''' other value.
    ''' </summary>
    Private Sub search(ByVal str As String)

        str = wildcard(str)
        ' Mono's DataGrid stops drawing the rows of a view it already shows once that view's rows
        ' change, so each search binds the grid anew.
        DataGrid1.DataSource = Nothing
        If DBType = 2 Then
            FilterJE(str)
        Else
            FilterJT(str)
        End If

    End Sub

    Private Sub cmbSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSearch.SelectedIndexChanged

        search(JapanClass.Romaji.toHiragana(cmbSearch.Items(cmbSearch.SelectedIndex)))

    End Sub

    Private Sub cmbSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbSearch.KeyPress
        If Menu_Imm.Checked = False Then
            Search_Keychar(Asc(e.KeyChar))
        End If
    End Sub

    ''' <summary>
    ''' When immediate mode (Menu_Imm) is on, keychar is ignored and every call searches the current
    ''' text; emptying the box clears DataSet1 and shows a count of 0. When it is off, only Enter
    ''' (13) starts a search. KeyPress calls this only with immediate mode off, and KeyUp only with
    ''' it on, so each keystroke triggers at most one search.
    ''' </summary>
    Public Sub Search_Keychar(ByVal keychar As Integer)
        Cursor.Current = Cursors.WaitCursor
        If Menu_Imm.Checked Then
            If cmbSearch.Text.Trim = "" Then
                DataSet1.Clear()
                lblFound.Text = "0"

            Else
                search(JapanClass.Romaji.toHiragana(cmbSearch.Text.Trim))
            End If
        Else
            If keychar = 13 Then
                search(JapanClass.Romaji.toHiragana(cmbSearch.Text.Trim))
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmbSearch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbSearch.KeyUp
        If Menu_Imm.Checked Then Search_Keychar(e.KeyValue)
    End Sub

    Private Sub cmbSearch_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSearch.GotFocus
        cmbSearch.SelectAll()
    End Sub

    ''' <summary>
    ''' Runs only on Enter. Empty text shows a message chosen by the language value and stops there.
    ''' Otherwise a Qsearch dialog gets the language, connection string and DBType; for DBType 2 the
    ''' text is passed unchanged, for any other type it is converted to hiragana first.
    ''' </summary>
    Private Sub txtQSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQSearch.KeyPress
        If Asc(e.KeyChar) = 13 Then
            If txtQSearch.Text.Trim = "" Then
                Select Case language
                    Case 1
                        MsgBox("กรุณาใส่ข้อความอย่างน้อย 1 ตัวอักษร", vbCritical, "Quick Search")
                    Case 2
                        MsgBox("少なくとも１字は入力して下さい。", vbCritical, "Quick Search")
                    Case 3
                        MsgBox("Please enter character at least 1 character", vbCritical, "Quick Search")
                End Select
                Exit Sub
            End If
            Cursor.Current = Cursors.WaitCursor
            ' The connection is closed while Qsearch runs, and opened again however it ends.
            myConn.Close()
            Try
                Dim QS As New Qsearch
                QS.setLang(language)
                QS.ConnName = ConnName
                QS.DBType = DBType
                If DBType = 2 Then
                    QS.QueryText(txtQSearch.Text)
                Else
                    QS.QueryText(JapanClass.Romaji.toHiragana(txtQSearch.Text))
                End If

                QS.ShowDialog()
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                myConn.Open()
            End Try
        End If
    End Sub

    Private Sub txtQSearch_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQSearch.GotFocus
        txtQSearch.SelectAll()
    End Sub

    Private Sub txtQSearch_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQSearch.MouseHover
        txtQSearch.SelectAll()
    End Sub

    Public Sub RefreshControl()
        Label1.Refresh()
        lblFound.Refresh()
        lblMean.Refresh()
        lblQSearch.Refresh()
        lblResult.Refresh()
        lblSearch.Refresh()
        lblType.Refresh()
        lblWord.Refresh()
        txtQSearch.Refresh()
        cmbSearch.Refresh()
        chk_romaji.Refresh()
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' For a Japanese-side row, column 0 is kanji, column 1 the reading, column 2 comma-separated
    ''' meanings and column 3 the type. For the other side with DBType 1, column 0 is the word and
    ''' columns 1 and 2 are comma lists paired by position. Example without romaji: "a,b" and "x"
    ''' gives "1. a 【 x 】" and "2. b".
    ''' </summary>
    Private Sub ShowWord(ByVal RowIndex As Integer)
        Dim i As Byte
        Dim Kanji As String = CStr(chkNull(DataGrid1.Item(RowIndex, 0)))
        Dim sql, Word, Typ As String
        Dim strM1() As String
        Dim strW1() As String
        Dim Wc As Byte

        Word = CStr(chkNull(DataGrid1.Item(RowIndex, 2)))
        Typ = CStr(chkNull(DataGrid1.Item(RowIndex, 3)))
        PictureBox1.Image = Nothing
        lblMean.Text = ""
        Dim reading As String
        If chkJap Then
            If chk_romaji.Checked Then
                reading = CStr(chkNull(DataGrid1.Item(RowIndex, 1)))
                reading = JapanClass.Romaji.toRomaji(reading)

            Else
                reading = CStr(chkNull(DataGrid1.Item(RowIndex, 1)))

            End If

            ' The brackets are left out when there is no kanji or the kanji equals the reading, so
            ' the same text never appears twice.
            If Kanji = "" Or Kanji = reading Then
                lblWord.Text = reading
            Else
                lblWord.Text = reading & " 【 " & Kanji & " 】"
            End If


            lblType.Text = Typ
            strW1 = Word.Split(",")
            For i = 0 To strW1.GetUpperBound(0)

                lblMean.AppendText((i + 1) & ". " & strW1(i) & vbCrLf)
            Next

            If DBType = 1 Then
                If Kanji <> "" Then
                    ' The picture lookup uses the raw column 1 value, not the romaji-converted
                    ' reading, and doubles single quotes so they stay inside the SQL literal.
                    sql = "SELECT picture FROM [JPicture] WHERE (yomikata Like '" & Replace(CStr(chkNull(DataGrid1.Item(RowIndex, 1))), "'", "''") & "') AND (kanji LIKE '" & Replace(Kanji, "'", "''") & "')"
                Else
                    sql = "SELECT picture FROM [JPicture] WHERE (yomikata Like '" & Replace(CStr(chkNull(DataGrid1.Item(RowIndex, 1))), "'", "''") & "')"
                End If
                QueryPicture(sql)
            End If
        Else

            If DBType = 1 Then
                Word = CStr(chkNull(DataGrid1.Item(RowIndex, 0)))
                Kanji = CStr(chkNull(DataGrid1.Item(RowIndex, 1)))
                reading = CStr(chkNull(DataGrid1.Item(RowIndex, 2)))
                Typ = CStr(chkNull(DataGrid1.Item(RowIndex, 3)))
                lblWord.Text = Word
                lblType.Text = Typ
                strM1 = Kanji.Split(",")
                strW1 = reading.Split(",")
                ' The count of column 1 items drives the loop; a missing or empty column 2 entry
                ' drops the bracket, or with romaji on falls back to converting the column 1 item
                ' itself.
                Wc = strM1.GetUpperBound(0)
                If chk_romaji.Checked Then
                    For i = 0 To Wc
                        If i <= strW1.GetUpperBound(0) Then
                            If strW1(i) <> "" Then
                                lblMean.AppendText((i + 1) & ". " & strM1(i) & " 【 " & JapanClass.Romaji.toRomaji(strW1(i)) & " 】" & vbCrLf)
                            Else
                                lblMean.AppendText((i + 1) & ". " & strM1(i) & " 【 " & JapanClass.Romaji.toRomaji(strM1(i)) & " 】" & vbCrLf)
                            End If
                        Else
                            lblMean.AppendText((i + 1) & ". " & strM1(i) & " 【 " & JapanClass.Romaji.toRomaji(strM1(i)) & " 】" & vbCrLf)
                        End If
                    Next
                Else
                    For i = 0 To Wc
                        If i <= strW1.GetUpperBound(0) Then
                            If strW1(i) <> "" Then
                                lblMean.AppendText((i + 1) & ". " & strM1(i) & " 【 " & strW1(i) & " 】" & vbCrLf)
                            Else
                                lblMean.AppendText((i + 1) & ". " & strM1(i) & vbCrLf)
                            End If
                        Else
                            lblMean.AppendText((i + 1) & ". " & strM1(i) & vbCrLf)
                        End If
                    Next
                End If

                ' Prefix match: any picture whose thai value starts with the word is returned, and
                ' QueryPicture keeps the last one.
                sql = "SELECT picture FROM [TPicture] WHERE (thai Like '" & Replace(Word, "'", "''") & "%')"
                QueryPicture(sql)

            End If

        End If

        'SHOW PICTURE

        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        ' The value passed to insertData is the kanji if there is one and the reading otherwise on
        ' the Japanese side, and the word on the other side.
        If chkJap Then


            If Kanji = "" Then
                insertData(reading)
            Else
                insertData(Kanji)
            End If
        Else
            insertData(Word)
        End If

        insertCombolist()
        ' After a loop, i equals the number of meaning lines added (13 meanings leave i at 13,
        ' which turns scroll bars on). It stays 0 when no loop ran.
        If i > 12 Then
            lblMean.ScrollBars = ScrollBars.Both
        Else
            lblMean.ScrollBars = ScrollBars.None

        End If
    End Sub

    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        ShowWord(DataGrid1.CurrentRowIndex)
    End Sub

    ''' <summary>
    ''' Columns keep fixed minimums up to a width of 368; any extra width goes one quarter each to
    ''' the first two columns and half to the third. Example: width 468 leaves 100 extra, giving
    ''' widths 130, 130 and 185 (integer division).
    ''' </summary>
    Private Sub DataGrid1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Resize
        Dim min As Integer = 105
        Dim rws As Integer = 135
        Dim min_width As Integer = 368
        Dim ges_width As Integer
        If DataGrid1.Size.Width <= min_width Then
            DataGridTextBoxColumn1.Width = min
            DataGridTextBoxColumn2.Width = min
            DataGridTextBoxColumn3.Width = rws
        Else
            ges_width = DataGrid1.Size.Width - min_width
            DataGridTextBoxColumn1.Width = min + (ges_width \ 4)
            DataGridTextBoxColumn2.Width = min + (ges_width \ 4)
            DataGridTextBoxColumn3.Width = rws + (ges_width \ 2)
        End If
    End Sub

    ''' <summary>
    ''' While PGSearch is open, this form is hidden and the connection is closed; both are restored
    ''' after the dialog returns.
    ''' </summary>
    Private Sub btn_PGSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PGSearch.Click
        myConn.Close()
        Dim frm As New PGSearch
        Me.Hide()
        frm.ShowDialog()
        myConn.Open()
        Me.Show()
    End Sub

    ''' <summary>
    ''' Closes the current connection before building a new one, so there is only one open
    ''' dictionary connection at a time.
    ''' </summary>
    Private Sub openConn(ByVal id As Byte)
        myConn.Close()
        SetDBName(id)
        myConn = New OleDbConnection(ConnName)
        myConn.Open()
    End Sub


    ''' <summary>
    ''' An id of 2 selects jedic.mdb and any other value selects jdic.mdb, both in the application's
    ''' startup folder.
    ''' </summary>
    Private Sub SetDBName(ByVal id As Byte)
        If id = 2 Then
            DBName = "\jedic.mdb"
        Else
            DBName = "\jdic.mdb"
        End If
        ConnName = "Provider=Microsoft.Jet.OLEDB.4.0; Jet OLEDB:Database Password=YOUR_DB_PASSWORD; Data Source=" & _
        Application.StartupPath & DBName
    End Sub

    ''' <summary>
    ''' DBType is set and the connection is switched before the config update, so DBDic = 1 is
    ''' written into the newly opened database. Update errors are ignored.
    ''' </summary>
    Private Sub MenuJT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuJT.Click
        If MenuJT.Checked = False Then
            clear_data()
            MenuJT.Checked = True
            MenuJE.Checked = False
            DBType = 1
            ChangeLanguages(language)
            openConn(DBType)
            Try
                Dim sql As String = "UPDATE config set DBDic = 1 where id = 1"
                myCmd = New OleDbCommand(sql, myConn)
                myCmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Cursor.Current = Cursors.WaitCursor
            Try
                dvJ.Table.Clear()
                dvT.Table.Clear()
            Catch ex As Exception

            End Try
            LoadDataViewJT()
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' In contrast to MenuJT_Click, DBDic = 2 is written through the connection that is still open
    ''' on the previous database, before openConn switches to the new one.
    ''' </summary>
    Private Sub MenuJE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuJE.Click
        If MenuJE.Checked = False Then
            clear_data()
            MenuJE.Checked = True
            MenuJT.Checked = False
            Try
                Dim sql As String = "UPDATE config set DBDic = 2 where id = 1"
                myCmd = New OleDbCommand(sql, myConn)
                myCmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            DBType = 2
            ChangeLanguages(language)
            openConn(DBType)
            Cursor.Current = Cursors.WaitCursor
            Try
                dvJ.Table.Clear()
                dvT.Table.Clear()
            Catch ex As Exception

            End Try
            LoadDataViewJE()
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub clear_data()
        lblMean.Text = ""
        lblType.Text = ""
        lblWord.Text = ""
        lblFound.Text = ""
    End Sub

    ''' <summary>
    ''' Turns DBNull into an empty string so that the CStr calls in ShowWord get text; any other
    ''' value is returned unchanged.
    ''' </summary>
    Private Function chkNull(ByVal data As Object) As Object
        If IsDBNull(data) Then
            Return ""
        Else
            Return data
        End If
    End Function

    ''' <summary>
    ''' Removes *, %, [ and ], then trims the text. Empty text, or exact-match mode, returns it as
    ''' is; otherwise % is added for the chosen mode. For example, "neko" becomes "neko%" (first),
    ''' "%neko" (last) or "%neko%" (all). If no mode is checked, the stripped text is returned.
    ''' </summary>
    Public Function wildcard(ByVal str As String) As String
        str = str.Replace("*", "").Replace("%", "").Replace("[", "").Replace("]", "").Trim()
        If str.Length = 0 Or rdo_equal.Checked = True Then
            Return str
        End If


        If rdo_last.Checked Then
            Return "%" & str
        ElseIf rdo_first.Checked Then
            Return str & "%"
        ElseIf rdo_all.Checked Then
            Return "%" & str & "%"
        End If

        Return str
    End Function

    ''' <summary>
    ''' One handler serves all four match-mode radios, so a change of mode reruns the current
    ''' search, but only when the box has text.
    ''' </summary>
    Private Sub rdo_first_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdo_equal.CheckedChanged, rdo_first.CheckedChanged, rdo_last.CheckedChanged, rdo_all.CheckedChanged

        ' As on Enter, romaji is converted to hiragana first.
        If cmbSearch.Text.Trim() <> "" Then search(JapanClass.Romaji.toHiragana(cmbSearch.Text.Trim()))
    End Sub

    Private Sub lblMean_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub lblMean_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub lblMean_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        lblMean.Focus()
    End Sub

End Class
