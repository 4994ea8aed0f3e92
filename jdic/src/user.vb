' A word editor for the dictionary table J, working on one OleDb connection that Load opens from
' ConnName and FormClosed closes, so the caller must set ConnName and DBType before the form
' shows. findWords fills dtWords and lstWords in the same order, which lets a list index serve as
' a row index. Picking a word copies its row into the edit boxes and records its kanji and reading
' as the keys that Save and Remove target. Add, Save and Remove each run one parameterised command
' and then call findWords to refresh the list.
Imports System.Data.OleDb
Public Class user

    Private myConn As OleDbConnection
    ''' <summary>
    ''' Set by setLang and read again in Load; if setLang is never called it stays 0, so Load takes
    ''' Case Else and shows English labels.
    ''' </summary>
    Private lang As Byte
    ''' <summary>
    ''' Shown by wordReady; setLang swaps in the text for the chosen language.
    ''' </summary>
    Private msgNeed As String = "Please enter the reading and the meaning."
    ''' <summary>
    ''' Nothing until the first search; its row order matches the items of lstWords.
    ''' </summary>
    Private dtWords As DataTable
    ' J has no id column, so the picked row is found again by its kanji and reading.
    Private oldKanji As String = ""
    Private oldYomikata As String = ""
    Public ConnName As String
    Public DBType As Byte '1 = JT,2 = JE

    ''' <summary>
    ''' 1 sets Thai captions, 2 Japanese, 3 English; any other value keeps the designer text. The
    ''' meaning label is named in Load, because the caller sets DBType after this.
    ''' </summary>
    Public Sub setLang(ByVal lang As Byte)
        Me.lang = lang
        Select Case lang
            Case 1
                lblFind.Text = "ค้นหา"
                lblKanji.Text = "คันจิ"
                lblYomikata.Text = "คำอ่าน"
                lblType.Text = "ชนิดคำ"
                btnFind.Text = "ค้นหา"
                btnAdd.Text = "เพิ่ม"
                btnSave.Text = "บันทึก"
                btnRemove.Text = "ลบ"
                btnClose.Text = "ปิด"
                msgNeed = "กรุณาใส่คำอ่านและความหมาย"
            Case 2
                lblFind.Text = "検索"
                lblKanji.Text = "漢字"
                lblYomikata.Text = "読み方"
                lblType.Text = "品詞"
                btnFind.Text = "検索"
                btnAdd.Text = "加算"
                btnSave.Text = "保存"
                btnRemove.Text = "削除"
                btnClose.Text = "閉じる"
                msgNeed = "読み方と意味を入力して下さい。"
            Case 3
                lblFind.Text = "Find"
                lblKanji.Text = "Kanji"
                lblYomikata.Text = "Reading"
                lblType.Text = "Type"
                btnFind.Text = "Find"
                btnAdd.Text = "Add"
                btnSave.Text = "Save"
                btnRemove.Text = "Remove"
                btnClose.Text = "Close"
                msgNeed = "Please enter the reading and the meaning."
        End Select
    End Sub

    Private Sub user_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myConn = New OleDbConnection(ConnName)
        myConn.Open()
        ' The meaning column holds Thai in jdic.mdb and English in jedic.mdb.
        Select Case lang
            Case 1
                ' Only DBType 2 names the column English; 1, 0 or any other value names it Thai.
                If DBType = 2 Then lblMeaning.Text = "อังกฤษ" Else lblMeaning.Text = "ไทย"
            Case 2
                If DBType = 2 Then lblMeaning.Text = "英語" Else lblMeaning.Text = "タイ語"
            Case Else
                If DBType = 2 Then lblMeaning.Text = "English" Else lblMeaning.Text = "Thai"
        End Select
    End Sub

    Private Sub user_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        myConn.Close()
    End Sub

    ''' <summary>
    ''' Lists the words whose reading or kanji starts with the text in txtFind.
    ''' </summary>
    Private Sub findWords()
        ' OLE DB binds the ? marks by position, so the two AddWithValue calls below must stay in
        ' this order; their names are not used.
        Dim sql As String = "SELECT kanji, yomikata, thai, [type] FROM J WHERE (yomikata LIKE ?) OR (kanji LIKE ?) ORDER BY yomikata, kanji"
        Dim da As New OleDbDataAdapter(sql, myConn)
        ' A trailing % makes a prefix match: typing たべ gives たべ%, and an empty box gives %, which
        ' matches every non-null reading.
        da.SelectCommand.Parameters.AddWithValue("@p1", txtFind.Text & "%")
        da.SelectCommand.Parameters.AddWithValue("@p2", txtFind.Text & "%")
        Dim DS As New DataSet
        da.Fill(DS)
        dtWords = DS.Tables(0)
        lstWords.Items.Clear()
        For Each row As DataRow In dtWords.Rows
            ' VB's & turns a DBNull field into an empty string here, so a word with no kanji still
            ' lists.
            lstWords.Items.Add(row("yomikata") & " 【" & row("kanji") & "】 " & row("thai"))
        Next
    End Sub

    ''' <summary>
    ''' Shows the MsgBox and returns False when the reading or the meaning is empty.
    ''' </summary>
    Private Function wordReady() As Boolean
        ' Trim makes a reading or meaning of only spaces count as empty; kanji and type may be
        ' left blank.
        If txtYomikata.Text.Trim = "" Or txtMeaning.Text.Trim = "" Then
            MsgBox(msgNeed, vbCritical, Me.Text)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Adds the four fields in the column order kanji, yomikata, thai, type.
    ''' </summary>
    Private Sub addWordParams(ByVal cmd As OleDbCommand)
        cmd.Parameters.AddWithValue("@kanji", txtKanji.Text)
        cmd.Parameters.AddWithValue("@yomikata", txtYomikata.Text)
        cmd.Parameters.AddWithValue("@thai", txtMeaning.Text)
        cmd.Parameters.AddWithValue("@type", txtType.Text)
    End Sub

    Private Sub txtFind_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFind.KeyPress
        ' Character 13 is the Enter key, so Enter searches the same way the Find button does.
        If Asc(e.KeyChar) = 13 Then findWords()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        findWords()
    End Sub

    Private Sub lstWords_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstWords.SelectedIndexChanged
        ' findWords clears the list, which sets SelectedIndex to -1 and raises this event.
        If lstWords.SelectedIndex < 0 Then Exit Sub
        Dim row As DataRow = dtWords.Rows(lstWords.SelectedIndex)
        ' Appending "" turns a DBNull field into an empty string, so the assignment does not fail.
        txtKanji.Text = row("kanji") & ""
        txtYomikata.Text = row("yomikata") & ""
        txtMeaning.Text = row("thai") & ""
        txtType.Text = row("type") & ""
        ' The keys are taken when the row is picked, so later edits in the boxes do not change
        ' which row Save and Remove act on.
        oldKanji = txtKanji.Text
        oldYomikata = txtYomikata.Text
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Not wordReady() Then Exit Sub
        Dim myCmd As New OleDbCommand("INSERT INTO J (kanji, yomikata, thai, [type]) VALUES (?, ?, ?, ?)", myConn)
        addWordParams(myCmd)
        ' No key is recorded, so Save and Remove still target the last picked word, not the one
        ' just added.
        myCmd.ExecuteNonQuery()
        myCmd.Dispose()
        findWords()
    End Sub

    ''' <summary>
    ''' Updates the picked row; it is then remembered by its new kanji and reading.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not wordReady() Then Exit Sub
        ' The six ? marks take the four new values from addWordParams first and then the two old
        ' keys, so the call order below must match. Every row with both old keys is updated.
        Dim myCmd As New OleDbCommand("UPDATE J SET kanji = ?, yomikata = ?, thai = ?, [type] = ? WHERE (kanji = ?) AND (yomikata = ?)", myConn)
        addWordParams(myCmd)
        myCmd.Parameters.AddWithValue("@oldKanji", oldKanji)
        myCmd.Parameters.AddWithValue("@oldYomikata", oldYomikata)
        myCmd.ExecuteNonQuery()
        myCmd.Dispose()
        ' Without this a second Save would search for the old keys, which no longer exist, and
        ' change nothing.
        oldKanji = txtKanji.Text
        oldYomikata = txtYomikata.Text
        findWords()
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' The boxes are not read and wordReady is not called: the row is chosen only by the
        ' remembered keys.
        Dim myCmd As New OleDbCommand("DELETE FROM J WHERE (kanji = ?) AND (yomikata = ?)", myConn)
        myCmd.Parameters.AddWithValue("@oldKanji", oldKanji)
        myCmd.Parameters.AddWithValue("@oldYomikata", oldYomikata)
        myCmd.ExecuteNonQuery()
        myCmd.Dispose()
        ' The keys are cleared because the row they named is gone.
        oldKanji = ""
        oldYomikata = ""
        findWords()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing raises FormClosed, which closes the connection opened in Load.
        Me.Close()
    End Sub

End Class
