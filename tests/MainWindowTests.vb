''' <summary>
''' Checks the main window's search and its kept settings along the path a user takes: Search puts
''' text in cmbSearch and raises Enter, radio buttons and menu items are clicked, and the results
''' are read from the labels, the grid, the picture and the recent list. The constructor calls
''' Reset, so counts such as lblFound depend only on the seeded rows plus whatever a test adds with
''' Sql before OpenMain, which makes the window read those rows when it loads. The settings tests
''' read Config back to show that a choice was stored, and they reopen the window to show that it is
''' applied at start.
''' </summary>
Public Class MainWindowTests
    Sub New()
        Reset()
    End Sub

    <Fact>
    Sub SearchShowsWordTypeMeaningsPictureAndRecent()
        Dim main As jdic = OpenMain()
        Search(main, "neko")
        Assert.Equal("1", main.lblFound.Text)
        Assert.Equal("ねこ 【 猫 】", main.lblWord.Text)
        Assert.Equal("n", main.lblType.Text)
        ' Each meaning is numbered and ends with vbCrLf, even when there is only one.
        Assert.Equal("1. แมว" & vbCrLf, main.lblMean.Text)
        Assert.NotNull(main.PictureBox1.Image)
        Assert.Equal("猫", main.cmbSearch.Items(0))
        Search(main, "ありがとう")
        Assert.Equal("ありがとう", main.lblWord.Text)
        ' ありがとう has no picture, so the previous word's image must be cleared rather than left in
        ' place.
        Assert.Null(main.PictureBox1.Image)
        Search(main, "とる")
        Assert.StartsWith("1. หยิบ" & vbCrLf & "2. จับ", main.lblMean.Text)
        ' とる has at least 14 meanings, and a list that long gets both scroll bars.
        Assert.Contains("14. ครอบครอง", main.lblMean.Text)
        Assert.Equal(ScrollBars.Both, main.lblMean.ScrollBars)
        Search(main, "zzz")
        Assert.Equal("0", main.lblFound.Text)
    End Sub

    <Fact>
    Sub RecentListKeepsTenNewestFirst()
        ' The recursive query inserts w1 through w10, in that order, so the recent list is already
        ' full when the window loads.
        Sql("jdic.mdb", "WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 10) INSERT INTO last (word) SELECT 'w' || i FROM n")
        Dim main As jdic = OpenMain()
        Search(main, "inu")
        ' With ten seeded entries and one new search, the list stays at 10: 犬 goes first, w10 (the
        ' newest seeded) is second, and w1 (the oldest) is dropped.
        Assert.Equal(10, main.cmbSearch.Items.Count)
        Assert.Equal("犬", main.cmbSearch.Items(0))
        Assert.Equal("w10", main.cmbSearch.Items(1))
        Assert.False(main.cmbSearch.Items.Contains("w1"))
        Search(main, "w10")
        Search(main, "inu")
        ' Searching inu again after w10 moves 犬 up without adding a second entry for it.
        Assert.Equal(1, main.cmbSearch.Items.Cast(Of Object).Count(Function(w) w.Equals("犬")))
    End Sub

    <Fact>
    Sub ThaiWordListsJapaneseWordsAndReadings()
        Dim main As jdic = OpenMain()
        Search(main, "กิน")
        Assert.Equal("กิน", main.lblWord.Text)
        ' A Thai word lists its Japanese words, each with its reading in 【 】.
        Assert.Equal("1. 食べる 【 たべる 】" & vbCrLf & "2. 食う 【 くう 】" & vbCrLf, main.lblMean.Text)
        Search(main, "กาแฟ")
        Assert.Equal("1. コーヒー" & vbCrLf, main.lblMean.Text)
        Search(main, "แมว")
        Assert.NotNull(main.PictureBox1.Image)
        Assert.Equal("แมว", main.cmbSearch.Items(0))
    End Sub

    <Fact>
    Sub MatchOptionsSearchAgain()
        Dim main As jdic = OpenMain()
        Search(main, "にほん")
        Assert.Equal("1", main.lblFound.Text)
        ' Changing the match option runs the search again without Enter. Exact にほん finds 1 word,
        ' while begins-with finds 3 (にほん, にほんご, にほんじん).
        main.rdo_first.Checked = True
        Assert.Equal("3", main.lblFound.Text)
        main.cmbSearch.Text = "ほん"
        main.rdo_all.Checked = True
        Assert.Equal("4", main.lblFound.Text)
        main.cmbSearch.Text = "ん"
        main.rdo_last.Checked = True
        Assert.Equal("しんぶん 【 新聞 】", main.lblWord.Text)
        Assert.Equal("4", main.lblFound.Text)
        main.cmbSearch.Text = "本"
        main.rdo_equal.Checked = True
        Assert.Equal("ほん 【 本 】", main.lblWord.Text)
    End Sub

    <Fact>
    Sub PastSearchPickedIsSearchedAgain()
        Dim main As jdic = OpenMain()
        Search(main, "neko")
        Search(main, "inu")
        ' Index 0 holds the newest search (inu), so index 1 is neko, and selecting it searches for
        ' it again.
        main.cmbSearch.SelectedIndex = 1
        Assert.Equal("ねこ 【 猫 】", main.lblWord.Text)
    End Sub

    <Fact>
    Sub ImmediateModeSearchesEachKey()
        Dim main As jdic = OpenMain()
        ' In immediate mode a key-up searches without Enter; an empty box with Back finds nothing.
        main.Menu_Imm.PerformClick()
        Assert.True(main.Menu_Imm.Checked)
        main.cmbSearch.Text = "inu"
        Raise(main.cmbSearch, "OnKeyUp", New KeyEventArgs(Keys.U))
        Assert.Equal("いぬ 【 犬 】", main.lblWord.Text)
        main.cmbSearch.Text = ""
        Raise(main.cmbSearch, "OnKeyUp", New KeyEventArgs(Keys.Back))
        Assert.Equal("0", main.lblFound.Text)
    End Sub

    <Fact>
    Sub RomajiShowsReadingsInRomaji()
        ' ありがとう loses its kanji, and JPicture gets a copy of each picture row keyed by that kana,
        ' so the only way to find its picture is through the kana.
        Sql("jdic.mdb", "UPDATE J SET kanji = '' WHERE yomikata = 'ありがとう'")
        Sql("jdic.mdb", "INSERT INTO JPicture SELECT 'ありがとう', '', picture FROM JPicture")
        Dim main As jdic = OpenMain()
        main.chk_romaji.Checked = True
        Search(main, "がっこう")
        Assert.Equal("gakkou 【 学校 】", main.lblWord.Text)
        ' A word with no kanji finds its picture by its kana, not by the romaji shown.
        Search(main, "arigatou")
        Assert.Equal("arigatou", main.lblWord.Text)
        Assert.NotNull(main.PictureBox1.Image)
        Search(main, "แมว")
        ' In romaji mode, a Thai search also shows the readings as romaji.
        Assert.Equal("1. 猫 【 neko 】" & vbCrLf, main.lblMean.Text)
    End Sub

    <Fact>
    Sub PickedGridRowIsShown()
        Dim main As jdic = OpenMain()
        ' The empty grid is entered and left, on a fresh start and after a search that finds nothing.
        main.DataGrid1.Focus()
        main.cmbSearch.Focus()
        main.rdo_first.Checked = True
        Search(main, "nihon")
        ' Row 2, column 0 is the third of the three begins-with matches for nihon.
        main.DataGrid1.CurrentCell = New DataGridCell(2, 0)
        Assert.Equal("にほんじん 【 日本人 】", main.lblWord.Text)
        ' After a search that finds nothing, the grid draws the rows of the next one, and a click takes a row.
        Search(main, "zzz")
        main.DataGrid1.Focus()
        main.cmbSearch.Focus()
        Search(main, "ne")
        ' Begins-with ne finds two words, and the grid must draw both after the empty result of
        ' zzz.
        Assert.Equal(2, main.DataGrid1.VisibleRowCount)
        main.DataGrid1.Focus()
        main.DataGrid1.CurrentCell = New DataGridCell(1, 0)
        Assert.Equal("ねこじた", main.lblWord.Text)
    End Sub

    <Fact>
    Sub DictionarySwitchIsKept()
        Dim main As jdic = OpenMain()
        ' MenuJE stores DBDic 2 in Config; the window is then disposed and opened again to show
        ' that the choice is applied at start.
        main.MenuJE.PerformClick()
        Assert.Equal("Japanese-English Dictionary (version 1.95)", main.Text)
        Assert.Equal(2L, Sql("jdic.mdb", "SELECT DBDic FROM Config"))
        main.Dispose()
        main = OpenMain()
        Assert.True(main.MenuJE.Checked)
        Search(main, "inu")
        Assert.Equal("1. dog" & vbCrLf, main.lblMean.Text)
        Search(main, "แมว")
        ' Under the Japanese-English dictionary, a Thai word finds nothing.
        Assert.Equal("0", main.lblFound.Text)
        main.MenuJT.PerformClick()
        Assert.Equal(1L, Sql("jdic.mdb", "SELECT DBDic FROM Config"))
        Search(main, "inu")
        Assert.Equal("1. สุนัข" & vbCrLf & "2. หมา" & vbCrLf, main.lblMean.Text)
    End Sub

    <Fact>
    Sub LanguageAndBackgroundAreKept()
        Dim main As jdic = OpenMain()
        ' The Thai menu stores Lang 1, and mnuBG2 stores BG 2 and recolours the labels.
        main.MenuThai.PerformClick()
        Assert.Equal("พจนานุกรมไทย-ญี่ปุ่น ญี่ปุ่น-ไทย (เวอร์ชัน 1.95)", main.Text)
        Assert.Equal("ค้นหา", main.lblSearch.Text)
        main.mnuBG2.PerformClick()
        Assert.Equal(Color.DarkOliveGreen, main.lblWord.BackColor)
        Assert.Equal(1L, Sql("jdic.mdb", "SELECT Lang FROM Config"))
        Assert.Equal(2L, Sql("jdic.mdb", "SELECT BG FROM Config"))
    End Sub

    <Fact>
    Sub VirtualKeyboardTypesKana()
        Dim main As jdic = OpenMain()
        main.MenuVKey.PerformClick()
        Assert.True(main.pnlVKey.Visible)
        For Each k As Button In {main.ko, main.ltu, main.btnlong, main.n, main.ga}
            k.PerformClick()
        Next
        ' Each key appends its kana in click order: ltu gives a small っ, and btnlong gives ー.
        Assert.Equal("こっーんが", main.cmbSearch.Text)
    End Sub

    <Fact>
    Sub QuitAsksFirst()
        Dim main As jdic = OpenMain()
        ' Cancel keeps the window open; the second WhenMessage answers OK, and only then is the
        ' window disposed.
        Dim seen = WhenMessage(DialogResult.Cancel)
        main.MenuQuit.PerformClick()
        Assert.Equal("Quit", seen.Caption)
        Assert.False(main.IsDisposed)
        WhenMessage(DialogResult.OK)
        main.MenuQuit.PerformClick()
        Assert.True(main.IsDisposed)
    End Sub
End Class
