' Runs the main dictionary window's start-up and menu commands, keeping every query on the shared
' connection myConn. On load it checks whether the Japanese-English database opens, reads the
' saved settings row from the Config table, picks the active dictionary into DBType, then fills
' the search views and the history combo. Search goes through FilterJT or FilterJE, which only set
' RowFilter and Sort on views that LoadDataViewJT or LoadDataViewJE must have filled first. Each
' settings menu applies its change to the form, then writes it to Config between openConn(1) and
' openConn(DBType). Dialogs that use the database themselves are shown with myConn closed and
' reopened afterwards.
Imports System.Data.OleDb
Imports System.IO
Imports JapanClass

Partial Public Class jdic
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form start-up. The second database is probed first because whether MenuJE can be chosen
    ''' decides whether the saved dictionary choice may be used at all.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'DBType=1 = Japanese-Thai/Thai-Japanese
        'DBType=2 = Japanese-English

        '--- Check DB connection for select * Database ---
        SetDBName(2)
        ' MenuJE is shown only when the file exists and a test open succeeds. The test connection
        ' is closed straight away, and myConn is built again below.
        If File.Exists(Application.StartupPath + DBName) Then
            myConn = New OleDbConnection(ConnName)
            Try
                myConn.Open() : myConn.Close()
                Me.MenuJE.Visible = True
            Catch ex As Exception
                Me.MenuJE.Visible = False
            End Try
        Else
            Me.MenuJE.Visible = False
        End If

        ' Config is read through the connection built for database 1, which is why every later
        ' settings update calls openConn(1) first.
        SetDBName(1)
        Try
            myConn = New OleDbConnection(ConnName)
            myConn.Open()
            Dim strSql As String = "SELECT * FROM Config WHERE id = 1"
            Dim DS As New DataSet
            Dim da As New OleDbDataAdapter(strSql, myConn)
            Try
                da.Fill(DS)
                ' If no row with id 1 exists, no settings are applied and DBType keeps whatever
                ' value it already had.
                If (DS.Tables(0).Rows.Count > 0) Then
                    With DS.Tables(0).Rows(0)
                        ' Columns are read by position, not by name: 1 is the language, 2 the
                        ' background, then three name/size pairs for the word, meaning and type
                        ' labels, and 9 the saved dictionary.
                        language = .Item(1)
                        ChangeLanguages(.Item(1))
                        ChangeBackground(.Item(2))
                        ' A stored name of "Monotype Corsiva" means the label keeps its designer
                        ' font. Any other name is built at the stored size, with the type label in
                        ' bold.
                        If .Item(3) <> "Monotype Corsiva" Then
                            _Font = New Font(.Item(3).ToString, .Item(4), FontStyle.Regular)
                            lblWord.Font = _Font
                        End If
                        If .Item(5) <> "Monotype Corsiva" Then
                            _Font = New Font(.Item(5).ToString, .Item(6), FontStyle.Regular)
                            lblMean.Font = _Font
                        End If
                        If .Item(7) <> "Monotype Corsiva" Then
                            _Font = New Font(.Item(7).ToString, .Item(8), FontStyle.Bold)
                            lblType.Font = _Font
                        End If
                        ' The saved dictionary is used only when database 2 passed the probe. A
                        ' missing or unreadable column 9 or any value other than 2 falls back to
                        ' 1.
                        If Me.MenuJE.Visible = True Then
                            Try
                                If .Item(9) = 2 Then DBType = 2 Else DBType = 1
                            Catch ex As Exception
                                DBType = 1
                            End Try
                        Else : DBType = 1
                        End If
                        ' Called a second time because the window title depends on DBType, which
                        ' the first call did not yet know.
                        ChangeLanguages(.Item(1))
                    End With
                End If
            Catch ex As Exception
            End Try

            ' For dictionary 2 the database-1 connection is closed and replaced. For dictionary 1
            ' the connection that read Config stays open and is reused.
            If DBType = 2 Then
                Me.MenuJE.Checked = True : Me.MenuJT.Checked = False
                myConn.Close()
                SetDBName(2)
                myConn = New OleDbConnection(ConnName)
                myConn.Open() : LoadDataViewJE()
            Else
                Me.MenuJT.Checked = True : Me.MenuJE.Checked = False
                LoadDataViewJT()
            End If

            ' Runs on whichever connection was just chosen, so the search history comes from the
            ' active database's [last] table.
            insertCombolist()
            cmbSearch.Focus()
        Catch ex As Exception
            ' Any failure while opening or loading ends here. The user is told, and the form
            ' disposes itself instead of running without data.
            MessageBox.Show(ex.Message + vbCrLf + vbCrLf + "Please check file or re-install software again.", "Database File Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Dispose()
        End Try
        Refresh()
    End Sub

    ''' <summary>
    ''' Fills both tables for the Japanese-Thai dictionary and binds the grid to dvJ. FilterJT needs
    ''' this to run first.
    ''' </summary>
    Private Sub LoadDataViewJT()
        ' The grid is bound anew to the reloaded view, as in search: Mono's DataGrid keeps the rows
        ' of a view whose table changes, and can't be left while it has no data source.
        DataGrid1.DataSource = Nothing
        DS.Clear()
        DS.Tables.Clear()
        Dim strSQL_J As String = "SELECT * FROM J"
        Dim strSQL_T As String = "SELECT * FROM T"
        Dim daT As New OleDbDataAdapter(strSQL_T, myConn)
        Dim da As New OleDbDataAdapter(strSQL_J, myConn)
        daT.Fill(DS, "T")
        da.Fill(DS, "J")
        dvT.Table = DS.Tables("T")
        dvJ.Table = DS.Tables("J")
        dvT.Table.TableName = "T"
        dvJ.Table.TableName = "J"
        ' Shows only rows whose yomikata is an empty string, until a search replaces the filter.
        dvJ.RowFilter = "(yomikata = '')"
        DataGrid1.DataSource = dvJ
    End Sub

    ''' <summary>
    ''' Searches the J view first. Only when nothing matches does it search the T view on the thai
    ''' column, and chkJap records which of the two views the grid now shows.
    ''' </summary>
    Private Sub FilterJT(ByVal str As String)
        ' A quote in the text is doubled, so it stays inside the filter's string literals.
        str = str.Replace("'", "''")
        ' The text is tried in both hiragana and katakana (locale 1041) against yomikata and
        ' kanji. For example, "か" becomes "か" and "カ", so a row matches whichever script it is
        ' stored in. LIKE adds no wildcards of its own, so without them in str this is an exact
        ' match.
        dvJ.RowFilter = "(yomikata Like '" & StrConv(str, VbStrConv.Hiragana, 1041) & "') OR (kanji LIKE '" & StrConv(str, VbStrConv.Hiragana, 1041) & "') OR (yomikata Like '" & StrConv(str, VbStrConv.Katakana, 1041) & "') OR (kanji LIKE '" & StrConv(str, VbStrConv.Katakana, 1041) & "')"
        If dvJ.Count > 0 Then
            chkJap = True
            dvJ.Sort = "yomikata, kanji"
            DataGrid1.DataSource = dvJ
            ' Count is shown with group separators, e.g. 1234 becomes "1,234".
            lblFound.Text = Format(dvJ.Count, "##,##0")
            ShowWord(0)
        Else
            chkJap = False
            ' The Thai fallback uses the quote-doubled text without script conversion.
            dvT.RowFilter = "(thai Like '" & str & "')"
            dvT.Sort = "thai"
            DataGrid1.DataSource = dvT
            If dvT.Count = 0 Then
                lblFound.Text = "0"
            Else
                lblFound.Text = Format(dvT.Count, "##,##0")
                ShowWord(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Japanese-English counterpart of LoadDataViewJT: only the J table is loaded, and the grid
    ''' starts with the same empty-yomikata filter.
    ''' </summary>
    Private Sub LoadDataViewJE()
        DataGrid1.DataSource = Nothing
        DS.Clear()
        DS.Tables.Clear()
        Dim strSQL_J As String = "SELECT * FROM J"
        Dim da As New OleDbDataAdapter(strSQL_J, myConn)
        da.Fill(DS, "J")
        dvJ.Table = DS.Tables("J")
        dvJ.Table.TableName = "J"
        dvJ.RowFilter = "(yomikata = '')"
        DataGrid1.DataSource = dvJ
    End Sub

    ''' <summary>
    ''' Same Japanese matching as FilterJT, but with no fallback. When nothing matches, the grid
    ''' stays on the empty dvJ and the count shows 0.
    ''' </summary>
    Private Sub FilterJE(ByVal str As String)
        str = str.Replace("'", "''")
        dvJ.RowFilter = "(yomikata Like '" & StrConv(str, VbStrConv.Hiragana, 1041) & "') OR (kanji LIKE '" & StrConv(str, VbStrConv.Hiragana, 1041) & "') OR (yomikata Like '" & StrConv(str, VbStrConv.Katakana, 1041) & "') OR (kanji LIKE '" & StrConv(str, VbStrConv.Katakana, 1041) & "')"
        If dvJ.Count > 0 Then
            chkJap = True
            dvJ.Sort = "yomikata, kanji"
            DataGrid1.DataSource = dvJ
            lblFound.Text = Format(dvJ.Count, "##,##0")
            ShowWord(0)
        Else
            DataGrid1.DataSource = dvJ
            lblFound.Text = "0"
        End If
    End Sub

    Private Sub jdic_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        myConn.Close()
    End Sub

    ''' <summary>
    ''' Refills the search combo from [last], newest ID first, so the latest search is the first
    ''' item.
    ''' </summary>
    Public Sub insertCombolist()
        cmbSearch.Items.Clear()
        Dim str As String
        str = "SELECT * FROM [last] order by ID DESC"
        myCmd = New OleDbCommand(str, myConn)
        Dim myReader As OleDbDataReader = myCmd.ExecuteReader
        While myReader.Read
            cmbSearch.Items.Add(myReader.Item("word"))
        End While
        myReader.Close()
    End Sub

    ''' <summary>
    ''' Runs the statement text exactly as given, on whichever connection myConn holds at the time.
    ''' </summary>
    Public Sub deleteData(ByVal str As String)
        myCmd = New OleDbCommand(str, myConn)
        myCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Moves a searched word to the front of the history: an existing copy is removed, the table is
    ''' trimmed, and the word is inserted again so it gets a new ID. A Nothing word is stored as an
    ''' empty string.
    ''' </summary>
    Public Sub insertData(ByVal str As String)
        Dim insertSql As String = "INSERT INTO [last] ( word ) VALUES(?);"
        Dim selectSql As String = "SELECT * FROM [last] where (word = ?)"
        Dim deleteSql As String = ""
        Dim cmd As OleDbCommand
        Dim myReader As OleDbDataReader
        Dim num As Byte = 0
        Dim delWord As Object = Nothing

        cmd = New OleDbCommand(selectSql, myConn)
        cmd.Parameters.AddWithValue("@word", If(str, ""))
        myReader = cmd.ExecuteReader
        ' Only the presence of a match matters, not how many rows matched. The reader must be
        ' closed before the delete runs on the same connection.
        If (myReader.HasRows) Then
            deleteSql = "DELETE FROM [last] where (word = ?)"
            delWord = If(str, "")
        End If
        myReader.Close() : cmd.Dispose()
        If deleteSql <> "" Then
            myCmd = New OleDbCommand(deleteSql, myConn)
            myCmd.Parameters.AddWithValue("@word", delWord)
            myCmd.ExecuteNonQuery()
        End If

        'เช็คว่า ถ้าเกินกว่า 10 รายการ ลบออกทันที
        selectSql = "SELECT * FROM [last] order by ID DESC"
        cmd = New OleDbCommand(selectSql, myConn)
        myReader = cmd.ExecuteReader
        deleteSql = ""
        ' Rows come newest first. The first nine are only counted, and each later row overwrites
        ' delWord, so only the last row read, the oldest, is deleted. With 11 rows, rows 10 and 11
        ' are both seen and row 11's word is removed.
        Do While myReader.Read
            If num < 9 Then
                num += 1
            Else
                deleteSql = "DELETE FROM [last] where (word = ?)"
                delWord = myReader.Item("word")
            End If
        Loop
        myReader.Close() : cmd.Dispose()
        If deleteSql <> "" Then
            myCmd = New OleDbCommand(deleteSql, myConn)
            myCmd.Parameters.AddWithValue("@word", delWord)
            myCmd.ExecuteNonQuery()
        End If

        ' An error on insert is ignored, so a failed insert just leaves the word out of the
        ' history.
        Try
            cmd = New OleDbCommand(insertSql, myConn)
            cmd.Parameters.AddWithValue("@word", If(str, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Gives the font dialog copies of the current label fonts, colours and sample texts, then
    ''' applies and saves the new fonts only when it returns OK.
    ''' </summary>
    Private Sub MenuFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFont.Click
        Dim frm As New frmFont
        frm.Text = MenuFont.Text
        frm.lblKanji.BackColor = lblWord.BackColor
        frm.lblMean.BackColor = lblMean.BackColor
        frm.lblType.BackColor = lblType.BackColor

        frm.lblKanji.Text = "日本語"
        frm.lblType.Text = "n"
        frm.lblMean.Text = "ภาษาญี่ปุ่น"
        frm.lblKanji.Font = lblWord.Font
        frm.lblType.Font = lblType.Font
        frm.lblMean.Font = lblMean.Font

        frm.lblKanji.ForeColor = lblWord.ForeColor
        frm.lblType.ForeColor = lblType.ForeColor
        frm.lblMean.ForeColor = lblMean.ForeColor

        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lblWord.Font = frm.lblKanji.Font
            lblType.Font = frm.lblType.Font
            lblMean.Font = frm.lblMean.Font
            lblWord.ForeColor = frm.lblKanji.ForeColor
            lblType.ForeColor = frm.lblType.ForeColor
            lblMean.ForeColor = frm.lblMean.ForeColor

            openConn(1)
            ' Parameters are positional, so the AddWithValue calls must stay in the same order as
            ' the placeholders. Sizes are taken from Font.Size.
            Dim command As String = "UPDATE config set J_FontName = ?, T_FontName = ?, FontName = ?, J_FontSize = ?, T_FontSize = ?, FontSize = ? where id = 1"
            myCmd = New OleDbCommand(command, myConn)
            myCmd.Parameters.AddWithValue("@J_FontName", lblWord.Font.Name)
            myCmd.Parameters.AddWithValue("@T_FontName", lblMean.Font.Name)
            myCmd.Parameters.AddWithValue("@FontName", lblType.Font.Name)
            myCmd.Parameters.AddWithValue("@J_FontSize", lblWord.Font.Size)
            myCmd.Parameters.AddWithValue("@T_FontSize", lblMean.Font.Size)
            myCmd.Parameters.AddWithValue("@FontSize", lblType.Font.Size)
            myCmd.ExecuteNonQuery()
            ' Puts myConn back on the active dictionary so that later searches do not run against
            ' database 1.
            openConn(DBType)
        End If
        Me.Show()
    End Sub

    ''' <summary>
    ''' The confirmation text follows whichever language menu is checked, with English when neither
    ''' Thai nor Japanese is.
    ''' </summary>
    Private Sub MenuQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuQuit.Click
        Dim vText, vCaption As String
        If MenuThai.Checked = True Then
            vText = "ท่านต้องการออกจากโปรแกรมจริงหรือ?"
            vCaption = "ปิดโปรแกรม"
        ElseIf MenuJapan.Checked = True Then
            vText = "ソフトを閉じますか?"
            vCaption = "中止"
        Else
            vText = "Do you want to quit?"
            vCaption = "Quit"
        End If

        If MsgBox(vText, MsgBoxStyle.OkCancel, vCaption) = MsgBoxResult.Ok Then Close()
    End Sub

    ''' <summary>
    ''' myConn is closed while the word-editing dialog runs. That dialog gets ConnName and DBType so
    ''' it can work on the same database.
    ''' </summary>
    Private Sub MenuUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuUser.Click
        myConn.Close()

        Dim frm As New user
        Me.Hide()
        frm.ConnName = ConnName
        frm.setLang(language)
        frm.DBType = DBType
        frm.Text = MenuUser.Text
        frm.ShowDialog()
        ' Disposed here: under Mono, a closed dialog left to the finalizer fails on a message box it owned.
        frm.Dispose()

        ' Views are reloaded after reopening, so the grid reflects the database as the dialog left
        ' it.
        myConn.Open()
        If DBType = 2 Then LoadDataViewJE() Else LoadDataViewJT()
        Me.Show()
    End Sub

    Private Sub MenuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAbout.Click
        Dim frm As New about
        frm.Text = MenuAbout.Text
        frm.TextBox1.Text = Me.Text
        frm.lang = language
        frm.ShowDialog()
        Me.Show()
    End Sub

    ''' <summary>
    ''' Counts entries by the first character of yomikata and shows each count in a read-only text
    ''' box on the detailWord form.
    ''' </summary>
    Private Sub mnu_DetailWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_DetailWord.Click
        Dim frm As New detailWord
        frm.Text = mnu_DetailWord.Text
        Dim dr As DataRow
        ' This local DS hides the form-level one, so the search tables stay untouched.
        Dim DS As DataSet

        ' Grouping is on the raw first character. Converting to hiragana happens only for display,
        ' so a hiragana group and a katakana group can show the same label.
        Dim strSQL As String = "SELECT Left([yomikata],1) AS name, Count(Left([yomikata],1)) AS total FROM(J) GROUP BY Left([yomikata],1)"

        Dim da As New OleDbDataAdapter(strSQL, myConn)
        DS = New DataSet()
        da.Fill(DS)
        Dim dataText As String

        Dim PosX As Integer = 8
        Dim PosY As Integer = 8
        Dim x As Integer = 1
        For Each dr In DS.Tables(0).Rows
            dataText = StrConv(CStr(dr.Item(0)), VbStrConv.Hiragana, 1041) & " = " & Format(dr.Item(1), "###,##0")
            Create_Textbox("n" & x, PosX, PosY, frm, dataText)

            ' Boxes fill a column of 11 from y=8 down to y=258, then move 70 px right. For
            ' example, box 12 lands at x=78, y=8.
            PosY += 25 'spacing to the next row
            If x Mod 11 = 0 Then 'if you've added 11 textboxes to the form 
                PosX += 70 'spacing to the next column
                PosY = 8
            End If
            x += 1
        Next
        DS.Clear()
        frm.ShowDialog()
        Me.Show()
    End Sub

    ''' <summary>
    ''' Setting Parent adds the box to frm's controls. Only the name, bounds and text are set.
    ''' </summary>
    Private Sub Create_Textbox(ByVal text_name As String, ByVal PosX As Integer, ByVal PosY As Integer, ByVal frm As Form, ByVal value As String)
        Dim t As New TextBox
        t.Parent = frm
        t.Name = text_name
        t.Size = New Size(65, 24)
        t.Left = PosX
        t.Top = PosY
        t.Text = value
        t.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Same close-and-reopen pattern as MenuUser_Click, but the views are not reloaded afterwards.
    ''' </summary>
    Private Sub MenuJouyou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuJouyou.Click
        myConn.Close()
        Dim frm As New jouyou
        frm.ConnName = ConnName
        frm.Text = MenuJouyou.Text
        frm.lang = language
        Me.Hide()
        frm.chk_romaji = chk_romaji.Checked
        frm.ShowDialog()
        frm.Dispose()
        myConn.Open()
        Me.Show()
    End Sub

#Region " Virtual Keyboard "
    ''' <summary>
    ''' One handler serves every key of the on-screen keyboard. Each key's caption is appended to
    ''' the search text.
    ''' </summary>
    Private Sub Vkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles a.Click, i.Click, u.Click, e.Click, o.Click, _
            ko.Click, ke.Click, ku.Click, ki.Click, ka.Click, _
            te.Click, tsu.Click, chi.Click, ta.Click, _
            so.Click, se.Click, su.Click, shi.Click, sa.Click, _
            re.Click, ru.Click, ri.Click, ra.Click, _
            yo.Click, yu.Click, ya.Click, _
            mo.Click, me1.Click, mu.Click, mi.Click, ma.Click, _
            ho.Click, he.Click, hu.Click, hi.Click, ha.Click, _
            no.Click, ne.Click, nu.Click, ni.Click, na.Click, _
            to1.Click, bi.Click, ba.Click, _
            do1.Click, de.Click, du.Click, di.Click, da.Click, _
            zo.Click, ze.Click, zu.Click, _
            btnlong.Click, bu.Click, be.Click, bo.Click, pa.Click, pi.Click, pu.Click, pe.Click, po.Click, _
            la.Click, li.Click, lu.Click, le.Click, lo.Click, lya.Click, lyu.Click, lyo.Click, ltu.Click, _
            ro.Click, wa.Click, wo.Click, n.Click, ga.Click, gi.Click, gu.Click, ge.Click, go.Click, za.Click, ji.Click
        ' sender is Object, so .text is late-bound. This compiles only with Option Strict off and
        ' fails if a sender has no Text property.
        cmbSearch.Text &= sender.text
        cmbSearch.Focus()
    End Sub

    Private Sub menuVKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuVKey.Click
        MenuVKey.Checked = Not (MenuVKey.Checked)
        pnlVKey.Visible = MenuVKey.Checked
    End Sub
#End Region

    ''' <summary>
    ''' Only flips the check mark; other code decides what the checked state means.
    ''' </summary>
    Private Sub Menu_Imm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Imm.Click
        Menu_Imm.Checked = Not (Menu_Imm.Checked)
    End Sub

    Private Sub MenuDonate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDonate.Click
        Dim frm As New donate
        frm.Text = MenuDonate.Text
        frm.ShowDialog()
        Me.Show()
    End Sub

#Region " Language "
    ''' <summary>
    ''' The three language handlers differ only in the number: each relabels the form and then saves
    ''' Lang in Config the same way the font settings are saved.
    ''' </summary>
    Private Sub menuThai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuThai.Click
        language = 1
        ChangeLanguages(language)

        openConn(1)
        Dim command As String = "UPDATE config set Lang = 1 where id = 1"
        myCmd = New OleDbCommand(command, myConn)
        myCmd.ExecuteNonQuery()
        openConn(DBType)
    End Sub

    Private Sub menuJapan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuJapan.Click
        language = 2
        ChangeLanguages(language)

        openConn(1)
        Dim command As String = "UPDATE config set Lang = 2 where id = 1"
        myCmd = New OleDbCommand(command, myConn)
        myCmd.ExecuteNonQuery()
        openConn(DBType)
    End Sub

    Private Sub menuEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEnglish.Click
        language = 3
        ChangeLanguages(language)

        openConn(1)
        Dim command As String = "UPDATE config SET Lang = 3 where (id = 1)"
        myCmd = New OleDbCommand(command, myConn)
        myCmd.ExecuteNonQuery()
        openConn(DBType)
    End Sub

    ''' <summary>
    ''' Sets every menu and label caption for language 1, 2 or 3. Any other value changes nothing.
    ''' The title reads DBType and version, so it has to run again whenever DBType changes.
    ''' </summary>
    Sub ChangeLanguages(ByVal lang As Byte)
        Select Case lang
            Case 1
                Me.MenuThai.Checked = True
                Me.MenuJapan.Checked = False
                Me.MenuEnglish.Checked = False
                If DBType = 2 Then Me.Text = "พจนานุกรมญี่ปุ่น-อังกฤษ (เวอร์ชัน " & version & ")" _
                Else Me.Text = "พจนานุกรมไทย-ญี่ปุ่น ญี่ปุ่น-ไทย (เวอร์ชัน " & version & ")"
                MenuOption.Text = "ออพชั่น"
                MenuUser.Text = "เพิ่ม/แก้ไขคำศัพท์"
                MenuFont.Text = "แก้ไขตัวอักษร"
                MenuBackground.Text = "แก้ไขพื้นหลัง"
                MenuLanguages.Text = "ภาษา"
                MenuThai.Text = "ภาษาไทย"
                MenuJapan.Text = "ภาษาญี่ปุ่น"
                MenuEnglish.Text = "ภาษาอังกฤษ"
                MenuQuit.Text = "ปิดโปรแกรม"
                MenuHelp.Text = "ช่วยเหลือ"
                MenuAbout.Text = "เกี่ยวกับโปรแกรมพจนานุกรม"
                lblSearch.Text = "ค้นหา"
                lblResult.Text = "ผลการค้นหา"
                Label1.Text = "รายละเอียดคำศัพท์"
                MenuJouyou.Text = "โจโยคันจิ"
                chk_romaji.Text = "โรมาจิ"
                lblQSearch.Text = "ค้นหาแบบไขว้"
                MenuVKey.Text = "แป้นพิมพ์ญี่ปุ่น"
                MenuDonate.Text = "สนับสนุน"
                mnu_DetailWord.Text = "จำนวนคำศัพท์"
                MenuDB.Text = "ฐานข้อมูลศัพท์"
                MenuJT.Text = "ฐานญี่ปุ่น-ไทย"
                MenuJE.Text = "ฐานญี่ปุ่น-อังกฤษ"
            Case 2
                Me.MenuThai.Checked = False
                Me.MenuJapan.Checked = True
                Me.MenuEnglish.Checked = False
                If DBType = 2 Then Me.Text = "和英辞書 （バージョン " & version & "）" _
                Else Me.Text = "タイー日、日ータイ辞書 （バージョン " & version & "）"
                Me.MenuOption.Text = "オプション"
                Me.MenuUser.Text = "単語を加算/修正"
                Me.MenuFont.Text = "フォントプロッパーティー"
                Me.MenuBackground.Text = "壁紙プロッパーティー"
                Me.MenuLanguages.Text = "言語"
                Me.MenuThai.Text = "タイ語"
                Me.MenuJapan.Text = "日本語"
                Me.MenuEnglish.Text = "英語"
                Me.MenuQuit.Text = "終了"
                Me.MenuHelp.Text = "ヘルプ"
                Me.MenuAbout.Text = "辞書について"
                Me.lblSearch.Text = "検索"
                Me.lblResult.Text = "結果"
                Me.Label1.Text = "定義"
                Me.MenuJouyou.Text = "常用漢字"
                Me.chk_romaji.Text = "ローマ字"
                Me.lblQSearch.Text = "クロース検索"
                Me.MenuVKey.Text = "仮想キーボード"
                Me.MenuDonate.Text = "寄付"
                Me.mnu_DetailWord.Text = "単語数表"
                Me.MenuDB.Text = "データーベース"
                Me.MenuJT.Text = "日タイ辞書"
                Me.MenuJE.Text = "和英辞書"

            Case 3
                Me.MenuThai.Checked = False
                Me.MenuJapan.Checked = False
                Me.MenuEnglish.Checked = True
                If DBType = 2 Then Me.Text = "Japanese-English Dictionary (version " & version & ")" _
                Else Me.Text = "Japanese-Thai/Thai-Japanese Dictionary (version " & version & ")"
                MenuOption.Text = "Option"
                MenuUser.Text = "Add/Remove Word"
                MenuFont.Text = "Font Properties"
                MenuBackground.Text = "Background Properties"
                MenuLanguages.Text = "Languages"
                MenuThai.Text = "Thai"
                MenuJapan.Text = "Japanese"
                MenuEnglish.Text = "English"
                MenuQuit.Text = "Quit"
                MenuHelp.Text = "Help"
                MenuAbout.Text = "About Dictionary"
                lblSearch.Text = "Search"
                lblResult.Text = "Results"
                Label1.Text = "Definition"
                MenuJouyou.Text = "JōyōKanji"
                chk_romaji.Text = "Rōmaji"
                lblQSearch.Text = "Cross Search"
                MenuVKey.Text = "Virtual Keyboard"
                MenuDonate.Text = "Donate"
                mnu_DetailWord.Text = "Vocabulary List"
                MenuDB.Text = "Database"
                MenuJT.Text = "Japanese-Thai"
                MenuJE.Text = "Japanese-English"
        End Select
    End Sub
#End Region

#Region " Background "
    ''' <summary>
    ''' Checks the menu item for colour 1 to 4 and paints the word, meaning and type labels with
    ''' that colour. Other values leave everything as it is. At start-up the value comes from
    ''' Config.
    ''' </summary>
    Sub ChangeBackground(ByVal color As Byte)
        Select Case color
            Case 1
                Me.mnuBG1.Checked = True
                Me.mnuBG2.Checked = False
                Me.mnuBG3.Checked = False
                Me.mnuBG4.Checked = False

                Me.lblWord.BackColor = System.Drawing.Color.SaddleBrown
                Me.lblMean.BackColor = System.Drawing.Color.SaddleBrown
                Me.lblType.BackColor = System.Drawing.Color.SaddleBrown
            Case 2
                Me.mnuBG1.Checked = False
                Me.mnuBG2.Checked = True
                Me.mnuBG3.Checked = False
                Me.mnuBG4.Checked = False

                Me.lblWord.BackColor = System.Drawing.Color.DarkOliveGreen
                Me.lblMean.BackColor = System.Drawing.Color.DarkOliveGreen
                Me.lblType.BackColor = System.Drawing.Color.DarkOliveGreen
            Case 3
                Me.mnuBG1.Checked = False
                Me.mnuBG2.Checked = False
                Me.mnuBG3.Checked = True
                Me.mnuBG4.Checked = False

                Me.lblMean.BackColor = System.Drawing.Color.DarkMagenta
                Me.lblWord.BackColor = System.Drawing.Color.DarkMagenta
                Me.lblType.BackColor = System.Drawing.Color.DarkMagenta
            Case 4
                Me.mnuBG1.Checked = False
                Me.mnuBG2.Checked = False
                Me.mnuBG3.Checked = False
                Me.mnuBG4.Checked = True

                Me.lblWord.BackColor = System.Drawing.Color.DarkSlateGray
                Me.lblMean.BackColor = System.Drawing.Color.DarkSlateGray
                Me.lblType.BackColor = System.Drawing.Color.DarkSlateGray
        End Select
    End Sub

    ''' <summary>
    ''' The four background handlers are the same apart from the number: apply the colour, then save
    ''' BG in Config, then return myConn to the active dictionary.
    ''' </summary>
    Private Sub mnuBG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBG1.Click
        ChangeBackground(1)

        openConn(1)
        Dim command As String = "UPDATE config set BG = 1 where id = 1"
        myCmd = New OleDbCommand(command, myConn)
        myCmd.ExecuteNonQuery()
        openConn(DBType)
    End Sub

    Private Sub mnuBG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBG2.Click
        ChangeBackground(2)

        openConn(1)
        Dim command As String = "UPDATE config set BG = 2 where id = 1"
        myCmd = New OleDbCommand(command, myConn)
        myCmd.ExecuteNonQuery()
        openConn(DBType)
    End Sub

    Private Sub mnuBG3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBG3.Click
        ChangeBackground(3)

        openConn(1)
        Dim command As String = "UPDATE config set BG = 3 where id = 1"
        myCmd = New OleDbCommand(command, myConn)
        myCmd.ExecuteNonQuery()
        openConn(DBType)
    End Sub

    Private Sub mnuBG4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBG4.Click
        ChangeBackground(4)

        openConn(1)
        Dim command As String = "UPDATE config set BG = 4 where id = 1"
        myCmd = New OleDbCommand(command, myConn)
        myCmd.ExecuteNonQuery()
        openConn(DBType)
    End Sub
#End Region
End Class
