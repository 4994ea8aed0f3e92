Imports System.IO

Public Class StartTests
    Sub New()
        Reset()
    End Sub

    <Fact>
    Sub MainWindowAppliesConfigAndFillsRecentList()
        ' Config and last are changed before OpenMain so the window applies them at load: Lang 2
        ' gives the Japanese menu, BG 3 gives mnuBG3, and the font comes from J_FontName and
        ' J_FontSize.
        Sql("jdic.mdb", "UPDATE Config SET Lang = 2, BG = 3, J_FontName = 'DejaVu Sans', J_FontSize = 21 WHERE id = 1; INSERT INTO last (word) VALUES ('猫'), ('犬')")
        Dim main As jdic = OpenMain()
        Assert.Equal("タイー日、日ータイ辞書 （バージョン 1.95）", main.Text)
        Assert.True(main.MenuJapan.Checked)
        Assert.True(main.mnuBG3.Checked)
        Assert.Equal(Color.DarkMagenta, main.lblMean.BackColor)
        Assert.Equal("DejaVu Sans", main.lblWord.Font.Name)
        Assert.Equal(21, main.lblWord.Font.Size)
        Assert.True(main.MenuJT.Checked)
        Assert.True(main.MenuJE.Visible)
        ' 猫 was inserted before 犬, and the list shows the newest first.
        Assert.Equal(New Object() {"犬", "猫"}, main.cmbSearch.Items.Cast(Of Object).ToArray())
    End Sub

    <Fact>
    Sub MissingDatabaseShowsErrorAndCloses()
        File.Delete(Path.Combine(Application.StartupPath, "jdic.mdb"))
        ' The message appears while the window is loading, so its answer must be armed before
        ' OpenMain.
        Dim seen = WhenMessage(DialogResult.OK)
        Dim main As jdic = OpenMain()
        Assert.Equal("Database File Not Found", seen.Caption)
        Assert.True(main.IsDisposed)
    End Sub

    <Fact>
    Sub EnglishMenuHiddenWithoutJedic()
        File.Delete(Path.Combine(Application.StartupPath, "jedic.mdb"))
        ' DBDic 2 asks for the English dictionary, but without jedic.mdb the menu is hidden and JT
        ' stays checked.
        Sql("jdic.mdb", "UPDATE Config SET DBDic = 2 WHERE id = 1")
        Dim main As jdic = OpenMain()
        Assert.False(main.MenuJE.Visible)
        Assert.True(main.MenuJT.Checked)
    End Sub
End Class
