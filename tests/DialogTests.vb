''' <summary>
''' Drives the font, about and word-editor dialogs through the main window's menus and checks the
''' labels and the jdic.mdb rows they leave behind. Each modal window is answered by a handler armed
''' with WhenShown or WhenMessage before the click that opens it, because ShowDialog does not return
''' until that window closes. The constructor calls Reset, so every test starts from freshly copied
''' databases with no forms open. EditWords runs its action inside the editor and then clicks
''' btnClose, so the menu click returns only after the editor is gone; PickWord selects a word the
''' way a user would.
''' </summary>
Public Class DialogTests
    Sub New()
        Reset()
    End Sub

    <Fact>
    Sub FontOkAppliesAndKeepsItCancelChangesNothing()
        Dim main As jdic = OpenMain()
        Dim before As Font = main.lblMean.Font
        WhenShown(Of frmFont)(Sub(f)
                                  f.lblMean.Font = New Font("DejaVu Serif", 13.5F)
                                  f.btnCancel.PerformClick()
                              End Sub)
        ' Cancel must leave the very same Font object on the label, which is why the check is
        ' Assert.Same, and the Config row must still hold the seeded name with size 12.0.
        main.MenuFont.PerformClick()
        Assert.Same(before, main.lblMean.Font)
        Assert.Equal("Monotype Corsiva 12.0", Sql("jdic.mdb", "SELECT T_FontName || ' ' || T_FontSize FROM Config"))

        WhenShown(Of frmFont)(Sub(f)
                                  f.lblMean.Font = New Font("DejaVu Serif", 13.5F)
                                  f.btnOK.PerformClick()
                              End Sub)
        main.MenuFont.PerformClick()
        Assert.Equal("DejaVu Serif", main.lblMean.Font.Name)
        Assert.Equal(13.5F, main.lblMean.Font.Size)
        Assert.Equal("DejaVu Serif 13.5", Sql("jdic.mdb", "SELECT T_FontName || ' ' || T_FontSize FROM Config"))

        ' Closing and reopening shows that the OK choice is read back from Config at start and is
        ' not only kept by the open window.
        main.Close()
        main = OpenMain()
        Assert.Equal("DejaVu Serif", main.lblMean.Font.Name)
        Assert.Equal(13.5F, main.lblMean.Font.Size)
    End Sub

    <Fact>
    Sub AboutShowsTitleAndCaptionInLanguage()
        ' Lang is set before OpenMain so the window is built in that language; the about box then
        ' shows the Japanese title and close caption.
        Sql("jdic.mdb", "UPDATE Config SET Lang = 2 WHERE id = 1")
        Dim main As jdic = OpenMain()
        Dim shown As String = Nothing, caption As String = Nothing
        WhenShown(Of about)(Sub(f)
                                shown = f.TextBox1.Text
                                caption = f.btnClose.Text
                            End Sub)
        main.MenuAbout.PerformClick()
        Assert.Equal("タイー日、日ータイ辞書 （バージョン 1.95）", shown)
        Assert.Equal("閉じる", caption)
    End Sub

    <Fact>
    Sub WordAddedChangedAndRemovedShowsInSearch()
        Dim main As jdic = OpenMain()
        EditWords(main, Sub(f)
                            f.txtKanji.Text = "寝る"
                            f.txtYomikata.Text = "ねる"
                            f.txtMeaning.Text = "นอน"
                            f.txtType.Text = "v"
                            f.btnAdd.PerformClick()
                        End Sub)
        Assert.True(main.Visible)
        ' The romaji "neru" finds the kana ねる just added, and lblFound "1" means exactly one
        ' match.
        Search(main, "neru")
        Assert.Equal("1", main.lblFound.Text)
        Assert.Contains("寝る", main.lblWord.Text)
        Assert.Contains("นอน", main.lblMean.Text)

        EditWords(main, Sub(f)
                            ' Picking the word by its reading before Save makes the edit replace
                            ' that word's meaning rather than add a new row.
                            PickWord(f, "ねる")
                            f.txtMeaning.Text = "นอนหลับ"
                            f.btnSave.PerformClick()
                        End Sub)
        Search(main, "neru")
        Assert.Contains("นอนหลับ", main.lblMean.Text)

        EditWords(main, Sub(f)
                            PickWord(f, "ねる")
                            f.btnRemove.PerformClick()
                        End Sub)
        Search(main, "neru")
        Assert.Equal("0", main.lblFound.Text)
    End Sub

    <Fact>
    Sub EmptyReadingOrMeaningShowsMessageAndWritesNothing()
        Dim main As jdic = OpenMain()
        Dim added As Message = Nothing, saved As Message = Nothing
        EditWords(main, Sub(f)
                            ' No reading is typed, so Add must be refused.
                            f.txtKanji.Text = "寝る"
                            f.txtMeaning.Text = "นอน"
                            ' Each WhenMessage arms its own timer for the next message box, so one
                            ' is set before Add and another before Save.
                            added = WhenMessage(DialogResult.OK)
                            f.btnAdd.PerformClick()
                            PickWord(f, "ねこ")
                            ' A meaning of a single space counts as empty, and Save is refused
                            ' with the same message as Add.
                            f.txtMeaning.Text = " "
                            saved = WhenMessage(DialogResult.OK)
                            f.btnSave.PerformClick()
                        End Sub)
        Assert.Equal("Please enter the reading and the meaning.", added.Text)
        Assert.Equal("Add/Remove Word", added.Caption)
        Assert.Equal("Please enter the reading and the meaning.", saved.Text)
        ' Since Reset copied a fresh database, 17 is the seeded count, and the cat row keeps its
        ' old meaning, so neither refused write reached J.
        Assert.Equal(17L, Sql("jdic.mdb", "SELECT COUNT(*) FROM J"))
        Assert.Equal("แมว", Sql("jdic.mdb", "SELECT thai FROM J WHERE kanji = '猫'"))
    End Sub

    ''' <summary>Opens the word editor from the menu; act runs inside it, then it closes.</summary>
    Private Sub EditWords(ByVal main As jdic, ByVal act As Action(Of user))
        WhenShown(Of user)(Sub(f)
                               act(f)
                               f.btnClose.PerformClick()
                           End Sub)
        main.MenuUser.PerformClick()
    End Sub

    ''' <summary>Finds the words starting with text and picks the first, as a user does.</summary>
    Private Sub PickWord(ByVal f As user, ByVal text As String)
        f.txtFind.Text = text
        f.btnFind.PerformClick()
        ' Index 0 is the first of the words that btnFind listed for the text.
        f.lstWords.SelectedIndex = 0
    End Sub
End Class
