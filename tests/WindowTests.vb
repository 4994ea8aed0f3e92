''' <summary>
''' Opens the program's secondary windows (the full-size picture, vocabulary counts, jouyou kanji,
''' cross search, paste search and donate) and checks what they show while they are modal. InDialog
''' arms WhenShown before it calls open, because open blocks inside the dialog's loop until the
''' dialog closes. The action runs on a timer tick inside that loop, so a failed assertion is caught
''' and stored there and then rethrown after open returns; the shown check fails the test if the
''' window never appeared, since the action would then never have run. Tests that change environment
''' variables or PATH restore them in Finally, so later tests see the usual values.
''' </summary>
Public Class WindowTests
    Sub New()
        Reset()
    End Sub

    ''' <summary>
    ''' Runs act in the dialog that open shows; a failure in act is thrown here, outside the
    ''' dialog's loop.
    ''' </summary>
    Private Shared Sub InDialog(Of T As Form)(ByVal open As Action, ByVal act As Action(Of T))
        Dim shown As T = Nothing
        Dim failed As Exception = Nothing
        WhenShown(Of T)(Sub(f)
                            shown = f
                            Try
                                act(f)
                            Catch ex As Exception
                                ' Catching the failure lets the tick handler finish, so WhenShown
                                ' still closes the window and ShowDialog returns.
                                failed = ex
                            End Try
                        End Sub)
        open()
        Assert.True(shown IsNot Nothing, GetType(T).Name & " not shown")
        ' ExceptionDispatchInfo rethrows the stored failure with its original stack trace.
        If failed IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failed).Throw()
    End Sub

    <Fact>
    Sub PictureClickShowsFullSize()
        ' Mono widens a form with AutoScaleBaseSize (5, 13) for its own default font at load; Windows does not.
        Environment.SetEnvironmentVariable("MONO_MWF_SCALING", "disable")
        Try
            Dim main As jdic = OpenMain()
            Search(main, "neko")
            Dim pic As Image = main.PictureBox1.Image
            Assert.Equal(New Size(160, 120), pic.Size)
            InDialog(Of frmPic)(Sub() Raise(main.PictureBox1, "OnClick", EventArgs.Empty),
                                Sub(f)
                                    Assert.Same(pic, f.PictureBox1.Image)
                                    ' The full-size window is 6 wider and 24 taller than the 160
                                    ' by 120 picture, and it shows the same Image object as the
                                    ' main window.
                                    Assert.Equal(New Size(166, 144), f.Size)
                                End Sub)
        Finally
            ' The Finally block clears the variable even when the test fails, so later forms scale
            ' as usual.
            Environment.SetEnvironmentVariable("MONO_MWF_SCALING", Nothing)
        End Try
    End Sub

    <Fact>
    Sub VocabularyListCountsByFirstKana()
        Dim main As jdic = OpenMain()
        InDialog(Of detailWord)(AddressOf main.mnu_DetailWord.PerformClick,
            Sub(f)
                Dim boxes As TextBox() = f.Controls.OfType(Of TextBox).ToArray()
                ' The boxes are compared in control order, where こ comes last, after ほ; に = 3
                ' counts にほん, にほんご and にほんじん.
                Assert.Equal({"あ = 1", "い = 1", "が = 1", "き = 1", "し = 1", "た = 1", "で = 1", "と = 2", "に = 3", "ね = 2", "べ = 1", "ほ = 1", "こ = 1"},
                             boxes.Select(Function(b) b.Text).ToArray())
                Assert.All(boxes, Sub(b) Assert.True(b.ReadOnly))
                ' The twelfth box shares the first box's top and lies to the right of the
                ' eleventh, so it starts a second column.
                Assert.Equal(boxes(0).Top, boxes(11).Top)
                Assert.True(boxes(11).Left > boxes(10).Right)
            End Sub)
    End Sub

    <Fact>
    Sub JouyouFiltersAndShowsKanji()
        ' Level 8 and the NULL columns are what later give 小学以上, N/A, " - " and no kanji picture
        ' for 東.
        Sql("jdic.mdb", "UPDATE jouyou SET level = 8, JLPT = NULL, onyomi = NULL, kunyomi = NULL, piccode = NULL WHERE kanji = '東'")
        Dim main As jdic = OpenMain()
        main.chk_romaji.Checked = True
        Dim found = Function(f As jouyou) String.Concat(f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Dim pick = Sub(f As jouyou, n As Integer)
                       f.ListView1.Items(n).Selected = True
                       Raise(f.ListView1, "OnClick", EventArgs.Empty)
                   End Sub
        InDialog(Of jouyou)(AddressOf main.MenuJouyou.PerformClick,
            Sub(f)
                Assert.Equal({"All", "2 画", "4 画", "5 画", "8 画", "10 画", "14 画"}, f.cmb_Stroke.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray())
                Assert.Equal({"All", "亠", "人", "力", "子", "日", "木", "犬", "言"}, f.cmb_Part.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray())
                ' Index 4 is "8 画", which matches three kanji.
                f.cmb_Stroke.SelectedIndex = 4
                Assert.Equal("京学東", found(f))
                Assert.Equal("結果　3  字", f.lbl_kanji_found.Text)
                ' The part filter combines with the stroke filter, and it stays in force when
                ' stroke goes back to All.
                f.cmb_Part.SelectedItem = "木"
                Assert.Equal("東", found(f))
                f.cmb_Stroke.SelectedIndex = 0
                Assert.Equal("本東校", found(f))
                ' The part goes back to All before the kun search, so only the reading filters it;
                ' か finds 日 and 語.
                f.cmb_Part.SelectedIndex = 0
                f.txt_kun.Text = "か"
                Enter(f.txt_kun)
                Assert.Equal("日語", found(f))
                ' The kun box is cleared so that only the on reading ニ filters, which finds 人 and
                ' 日.
                f.txt_kun.Text = ""
                f.txt_on.Text = "ニ"
                Enter(f.txt_on)
                Assert.Equal("人日", found(f))

                ' Index 1 of 人日 is 日.
                pick(f, 1)
                Assert.Equal("日", f.lbl_kanji.Text)
                Assert.Equal(" 部首　日" & vbCrLf & " 画数　4画" & vbCrLf & " 教育　小1年" & vbCrLf & " JPLT　N5", f.lbl_stroke.Text)
                Assert.Equal("ニチ,ジツ", f.lbl_on.Text)
                Assert.Equal("ひ,か", f.lbl_kun.Text)
                Assert.False(f.lbl_pic.Visible)
                Assert.NotNull(f.pic_kanji.Image)
                ' Each detail row is word, reading and meaning; the reading is romaji because
                ' chk_romaji is on.
                Assert.Equal({"日本|nihon|ญี่ปุ่น,ประเทศญี่ปุ่น", "日本語|nihongo|ภาษาญี่ปุ่น", "日本人|nihonjin|คนญี่ปุ่น"},
                             f.lsv_Detail.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray())

                f.txt_kanji.Text = "東"
                Enter(f.txt_kanji)
                Assert.Equal("東", found(f))
                pick(f, 0)
                Assert.Equal(" 部首　木" & vbCrLf & " 画数　8画" & vbCrLf & " 教育　小学以上" & vbCrLf & " JPLT　N/A", f.lbl_stroke.Text)
                Assert.Equal(" - ", f.lbl_on.Text)
                Assert.Equal(" - ", f.lbl_kun.Text)
                Assert.Null(f.pic_kanji.Image)

                ' 猫 is not in jouyou, so the message must be armed before Enter.
                Dim seen = WhenMessage(DialogResult.OK)
                f.txt_kanji.Text = "猫"
                Enter(f.txt_kanji)
                Assert.Equal("คันจิที่ค้นหาไม่ใช่โจโยคันจิ", seen.Text)
            End Sub)
    End Sub

    <Fact>
    Sub CrossSearchListsBothTables()
        ' One T row for 日本 gives the Thai-Japanese part a match, so the count is 4: three J words
        ' plus one T word.
        Sql("jdic.mdb", "INSERT INTO T VALUES ('ญี่ปุ่น', '日本', 'にほん', 'n')")
        Dim main As jdic = OpenMain()
        main.txtQSearch.Text = "日本"
        InDialog(Of Qsearch)(Sub() Enter(main.txtQSearch),
            Sub(f)
                Assert.Equal("日本", f.lblWord.Text)
                Assert.Equal("4", f.lblCount.Text)
                Assert.Equal({"------- Japanese Thai Database -------",
                              "1. にほん 【 日本 】", "ญี่ปุ่น,ประเทศญี่ปุ่น", "2. にほんご 【 日本語 】", "ภาษาญี่ปุ่น",
                              "3. にほんじん 【 日本人 】", "คนญี่ปุ่น", "", "------- Thai Japanese Database -------",
                              "4. ญี่ปุ่น", "にほん 【 日本 】", ""}, f.rtbQSearch.Lines)
                ' The searched word inside the brackets is shown in red.
                f.rtbQSearch.Select(f.rtbQSearch.Text.IndexOf("日本 】"), 2)
                Assert.Equal(Color.Red, f.rtbQSearch.SelectionColor)
            End Sub)

        main.txtQSearch.Text = " "
        Dim seen = WhenMessage(DialogResult.OK)
        Enter(main.txtQSearch)
        ' A query of a single space is refused just as an empty one would be.
        Assert.Equal("Please enter character at least 1 character", seen.Text)

        ' 300 rows or more are listed while the progress window runs on its own thread.
        Sql("jdic.mdb", "WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 300) INSERT INTO J SELECT '猫' || i, 'ねこ' || i, 'แมว ' || i, 'n' FROM n")
        main.txtQSearch.Text = "猫"
        InDialog(Of Qsearch)(Sub() Enter(main.txtQSearch),
            Sub(f)
                ' 302 is the 300 new rows plus the seeded 猫 in J and one T row. The line count is
                ' 608 = 1 header + 301×2 + 1 blank + 1 header + 2 + 1 final empty line.
                Assert.Equal("302", f.lblCount.Text)
                Assert.Equal(608, f.rtbQSearch.Lines.Length)
                Assert.Equal({"1. ねこ 【 猫 】", "แมว"}, f.rtbQSearch.Lines.Skip(1).Take(2).ToArray())
                Assert.Equal({"302. แมว", "ねこ 【 猫 】", ""}, f.rtbQSearch.Lines.Skip(605).ToArray())
                ' The last 猫 in the text belongs to the T entry, which must be highlighted as
                ' well.
                f.rtbQSearch.Select(f.rtbQSearch.Text.LastIndexOf("猫"), 1)
                Assert.Equal(Color.Red, f.rtbQSearch.SelectionColor)
            End Sub)
    End Sub

    <Fact>
    Sub PasteSearchSplitsParagraph()
        ' A second J row for 猫 makes the paste search list both meanings, one line per row.
        Sql("jdic.mdb", "INSERT INTO J VALUES ('猫', 'ねこ', 'แมวตัวผู้', 'n')")
        Dim main As jdic = OpenMain()
        InDialog(Of PGSearch)(AddressOf main.btn_PGSearch.PerformClick,
            Sub(f)
                f.txt_Jap.Text = " 日本語と[猫x" & vbCrLf & "ありがとうねこじ "
                f.btn_Start.PerformClick()
                ' Matched words get a line with reading and meaning, text with no match (と[, x,
                ' ねこじ) keeps its own line, and the paragraph break becomes an empty line.
                Assert.Equal("日本語 [にほんご ] ภาษาญี่ปุ่น" & vbCrLf & "と[" & vbCrLf &
                             "猫 [ねこ ] แมว" & vbCrLf & "猫 [ねこ ] แมวตัวผู้" & vbCrLf & "x" & vbCrLf & vbCrLf &
                             "ありがとう  ขอบคุณ" & vbCrLf & "ねこじ", f.txt_Thai.Text)
            End Sub)
    End Sub

    <Fact>
    Sub DonateShowsTextAndPaypalImage()
        ' The browser is the desktop's: a fake xdg-open first in PATH records the page it is given.
        Dim opener As String = IO.Path.Combine(Application.StartupPath, "opener")
        Dim url As String = IO.Path.Combine(opener, "url")
        IO.Directory.CreateDirectory(opener)
        IO.File.Delete(url)
        ' The fake xdg-open writes its first argument to the url file, and Process.vb hands the
        ' page address to xdg-open.
        IO.File.WriteAllText(IO.Path.Combine(opener, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > '" & url & "'" & vbLf)
        System.Diagnostics.Process.Start("chmod", "+x " & IO.Path.Combine(opener, "xdg-open")).WaitForExit()
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        ' Putting the folder first in PATH makes the fake opener be found before the system's.
        Environment.SetEnvironmentVariable("PATH", opener & ":" & path)
        Try
            Dim main As jdic = OpenMain()
            InDialog(Of donate)(AddressOf main.MenuDonate.PerformClick,
                Sub(f)
                    Assert.StartsWith("โปรแกรมพจนานุกรมญี่ปุ่น-ไทย", f.txt_donate.Text)
                    Assert.Equal(New Size(62, 31), f.pic_paypal.Image.Size)
                    Raise(f.pic_paypal, "OnClick", EventArgs.Empty)
                End Sub)
            Assert.True(main.Visible)
            ' xdg-open runs as a separate process, so the test polls for the file for up to 100 ×
            ' 50 ms, which is 5 seconds.
            For n As Integer = 1 To 100
                If IO.File.Exists(url) Then Exit For
                Threading.Thread.Sleep(50)
            Next
            ' echo ends its output with a line feed, hence the trailing vbLf.
            Assert.Equal("http://www.jdic.example/donate.html" & vbLf, IO.File.ReadAllText(url))
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Sub
End Class
