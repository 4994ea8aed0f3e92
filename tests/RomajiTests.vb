Imports JapanClass

Public Class RomajiTests
    <Fact>
    Sub ToHiraganaJoinsSyllables()
        Assert.Equal("とうきょう", Romaji.toHiragana("toukyou"))
        Assert.Equal("がっこう", Romaji.toHiragana("gakkou"))
        Assert.Equal("しんぶん", Romaji.toHiragana("shinbun"))
        Assert.Equal("ほん", Romaji.toHiragana("hon"))
        Assert.Equal("かk", Romaji.toHiragana("kak"))
        Assert.Equal("xyz", Romaji.toHiragana("xyz"))
    End Sub

    <Fact>
    Sub ToRomajiReadsKana()
        Assert.Equal("toukyou", Romaji.toRomaji("とうきょう"))
        Assert.Equal("kyoo", Romaji.toRomaji("キョー"))
        Assert.Equal("gakkou", Romaji.toRomaji("がっこう"))
        Assert.Equal("koohii", Romaji.toRomaji("コーヒー"))
        Assert.Equal("shinbun", Romaji.toRomaji("しんぶん"))
        Assert.Equal("tsu", Romaji.toRomaji("っ"))
    End Sub
End Class
