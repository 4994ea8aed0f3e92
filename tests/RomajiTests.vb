Imports JapanClass

Public Class RomajiTests
    <Fact>
    Sub ToHiraganaJoinsSyllables()
        Assert.Equal("とうきょう", Romaji.toHiragana("toukyou"))
        Assert.Equal("がっこう", Romaji.toHiragana("gakkou"))
        Assert.Equal("しんぶん", Romaji.toHiragana("shinbun"))
        Assert.Equal("ほん", Romaji.toHiragana("hon"))
        ' A trailing consonant without a vowel stays a Latin letter, and text that makes up no
        ' syllable comes back unchanged.
        Assert.Equal("かk", Romaji.toHiragana("kak"))
        Assert.Equal("xyz", Romaji.toHiragana("xyz"))
        Assert.Equal("ねこ いぬ", Romaji.toHiragana("neko inu"))
        ' ltu gives a small っ, so kiltupu becomes きっぷ.
        Assert.Equal("きっぷ", Romaji.toHiragana("kiltupu"))
    End Sub

    <Fact>
    Sub ToRomajiReadsKana()
        Assert.Equal("toukyou", Romaji.toRomaji("とうきょう"))
        ' Katakana are read as well, and ー repeats the vowel before it, so キョー gives kyoo.
        Assert.Equal("kyoo", Romaji.toRomaji("キョー"))
        Assert.Equal("gakkou", Romaji.toRomaji("がっこう"))
        Assert.Equal("koohii", Romaji.toRomaji("コーヒー"))
        Assert.Equal("shinbun", Romaji.toRomaji("しんぶん"))
        Assert.Equal("tsu", Romaji.toRomaji("っ"))
        Assert.Equal("shucchou", Romaji.toRomaji("しゅっちょう"))
        ' 300 kana check that a long input is converted in full.
        Assert.Equal(New String("a"c, 300), Romaji.toRomaji(New String("あ"c, 300)))
    End Sub
End Class
