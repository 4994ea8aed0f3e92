''' <summary>
''' Converts between kana and romaji in both directions. The two public functions work from private
''' lookup tables: toRomaji turns kana into romaji, and toHiragana turns typed romaji into hiragana.
''' Neither function keeps any state between calls.
''' </summary>
Public Class Romaji
    ''' <summary>
    ''' Turns kana text into romaji. StrConv with the Japanese locale (&amp;H411) first turns all
    ''' katakana into hiragana, so every lookup below works on hiragana. The text is then read from
    ''' left to right by index s. At each step the next character decides how many characters are
    ''' read as one unit: one, a kana with a small ゃゅょぃぇ, or either of these followed by ー.
    ''' Characters that char2Romaji does not know, such as Latin letters, digits or punctuation, go
    ''' into the result unchanged.
    ''' </summary>
    Public Shared Function toRomaji(ByVal value As String) As String
        Dim s As Integer '測定対象の文字列の何番目の文字が対象なのか
        Dim stmp As String 'ひらがなに変換後のデータを一時的に格納
        '
        Dim ret As String '返却用(ローマ字用データ)
        '文字列内のカタカナをすべてひらがなに変換
        stmp = StrConv(value, VbStrConv.Hiragana, &H411)
        '
        '文字列内の最初の文字から最後の文字へ以下の処理を
        '繰り返す。
        '
        'もし、文字列内の最後の文字が小文字以外なら、それを
        '変換して、変換後データを保存する。
        'もし対象の文字の次の文字が小文字なら、拗音コードに変換後
        '保存する。
        'それ以外なら、単体でローマ字コードに変換保存する
        '
        s = 0
        ' Each pass moves s forward by 1, 2 or 3, so the loop ends once the whole string is read.
        ' For example, "らーめん" gives "raa" (s moves by 2), then "me" (by 1), then "n" for the last
        ' character, which makes "raamen".
        Do While stmp.Length > s
            '
            '文字列内の最後の文字なら
            If s = stmp.Length - 1 Then
                '
                '変換して、保存する
                ret &= char2Romaji(CStr(stmp.ToCharArray()(s)))
                ' The last character has nothing after it to look at, so it is converted alone. A
                ' trailing っ therefore becomes "tsu", and a trailing ー comes back unchanged
                ' through char2Romaji's Case Else.
                s += 1
            Else
                'それ以外なら
                '次の文字が小文字かどうかを確認
                If (CStr(stmp.ToCharArray()(s + 1)) = "ゃ") Or (CStr(stmp.ToCharArray()(s + 1)) = "ゅ") Or (CStr(stmp.ToCharArray()(s + 1)) = "ょ") Or (CStr(stmp.ToCharArray()(s + 1)) = "ぃ") Or (CStr(stmp.ToCharArray()(s + 1)) = "ぇ") Then
                    '拗音変換
                    '拗音の変換先
                    Dim romajiWork As String 'ローマ字拗音データをここに一度転送
                    ' When the small kana is the last character, reading index s + 2 throws
                    ' IndexOutOfRangeException. The Catch then converts the pair without the ー
                    ' check, so "きょ" at the end of the text still gives "kyo" and moves s by 2.
                    Try
                        '文字列内抽出文字の次の文字が「ー」なら
                        If CStr(stmp.ToCharArray()(s + 2)) = "ー" Then
                            '"ー"の場合、"ー"の前のローマ字の母音を重ねる
                            romajiWork = char2Romaji(CStr(stmp.ToCharArray()(s)) & CStr(stmp.ToCharArray()(s + 1)))
                            ' For a long vowel, the last letter of the pair's romaji is repeated:
                            ' "きょー" gives "kyo" + "o" = "kyoo", and s moves past all three
                            ' characters.
                            ret += romajiWork & romajiWork.Substring(romajiWork.Length - 1, 1)
                            s += 3
                        Else
                            '変換して、変換後データを保存
                            ret += char2Romaji(CStr(stmp.ToCharArray()(s)) & CStr(stmp.ToCharArray()(s + 1)))
                            ' Only pairs listed in char2Romaji get a romaji spelling. Any other
                            ' kana followed by a small kana, such as "かぃ", falls to Case Else and
                            ' comes back as the same two kana.
                            s += 2
                        End If
                    Catch ex As Exception
                        '変換して、変換後データを保存
                        ret += char2Romaji(CStr(stmp.ToCharArray()(s)) & CStr(stmp.ToCharArray()(s + 1)))
                        s += 2
                    End Try
                Else
                    '単体変換

                    '文字列内抽出文字の次の文字が「ー」なら
                    If CStr(stmp.ToCharArray()(s + 1)) = "ー" Then
                        '"ー"の場合、"ー"の前のローマ字の母音を重ねる
                        Dim romajiWork As String 'ローマ字拗音データをここに一度転送
                        ' A single kana with ー repeats its last romaji letter: "らー" gives "ra" +
                        ' "a" = "raa". Because ん is "n", "んー" gives "nn".
                        romajiWork = char2Romaji(CStr(stmp.ToCharArray()(s)))
                        ret += romajiWork & romajiWork.Substring(romajiWork.Length - 1, 1)
                        s += 2
                    Else
                        ' The っ check is reached only when the next character is neither a small
                        ' ゃゅょぃぇ nor ー. Those cases are handled above, with っ taken as the first
                        ' character of the unit.
                        If CStr(stmp.ToCharArray()(s)) = "っ" Then
                            '"っ"の場合、その次の文字の頭文字を入れ、
                            'その後に続ける
                            Dim romajiWork As String 'ローマ字拗音データをここに一度転送
                            romajiWork = char2Romaji(CStr(stmp.ToCharArray()(s + 1)))
                            ' っ gives the first letter of the next kana's romaji and leaves that
                            ' kana, with a small kana or ー after it, to the next pass. "っか"
                            ' gives "k" + "ka" = "kka", and "っちょ" gives "c" + "cho" = "ccho".
                            ret += CStr(romajiWork.ToCharArray()(0))
                            s += 1
                        Else
                            '変換して、変換後データを保存
                            ret += char2Romaji(CStr(stmp.ToCharArray()(s)))
                            ' Any other kana is converted on its own. ん is always "n", with no
                            ' separator before a vowel or y, so "きんよう" gives "ki" + "n" + "yo" +
                            ' "u" = "kinyou".
                            s += 1
                        End If
                    End If
                End If
            End If
        Loop
        ' For empty input the loop never runs and ret is never assigned, so Nothing is returned.
        Return ret
    End Function

    ''' <summary>
    ''' Maps one hiragana, or a hiragana followed by a small kana, to its romaji. It uses spellings
    ''' such as shi, chi, tsu, fu and ji. Small ぁぃぅぇぉ map to the plain vowel, and ゃゅょ map to ya, yu
    ''' and yo. Any string not listed is returned unchanged, which is how toRomaji passes non-kana
    ''' characters through.
    ''' </summary>
    Private Shared Function char2Romaji(ByVal chrH As String) As String
        Select Case chrH
            Case "あ", "ぁ", "ァ"
                char2Romaji = "a"
            Case "い", "ぃ", "ィ"
                char2Romaji = "i"
            Case "う", "ぅ", "ゥ"
                char2Romaji = "u"
            Case "え", "ぇ", "ェ"
                char2Romaji = "e"
            Case "お", "ぉ", "ォ"
                char2Romaji = "o"
            Case "か"
                char2Romaji = "ka"
            Case "き"
                char2Romaji = "ki"
            Case "く"
                char2Romaji = "ku"
            Case "け"
                char2Romaji = "ke"
            Case "こ"
                char2Romaji = "ko"
            Case "さ"
                char2Romaji = "sa"
            Case "し"
                char2Romaji = "shi"
            Case "す"
                char2Romaji = "su"
            Case "せ"
                char2Romaji = "se"
            Case "そ"
                char2Romaji = "so"
            Case "た"
                char2Romaji = "ta"
            Case "ち"
                char2Romaji = "chi"
            ' っ shares "tsu" with つ. toRomaji uses this value only for a trailing っ. Elsewhere it
            ' takes just the first letter of the following kana.
            Case "つ", "っ"
                char2Romaji = "tsu"
            Case "て"
                char2Romaji = "te"
            Case "と"
                char2Romaji = "to"
            Case "な"
                char2Romaji = "na"
            Case "に"
                char2Romaji = "ni"
            Case "ぬ"
                char2Romaji = "nu"
            Case "ね"
                char2Romaji = "ne"
            Case "の"
                char2Romaji = "no"
            Case "は"
                char2Romaji = "ha"
            Case "ひ"
                char2Romaji = "hi"
            Case "ふ"
                char2Romaji = "fu"
            Case "へ"
                char2Romaji = "he"
            Case "ほ"
                char2Romaji = "ho"
            Case "ま"
                char2Romaji = "ma"
            Case "み"
                char2Romaji = "mi"
            Case "む"
                char2Romaji = "mu"
            Case "め"
                char2Romaji = "me"
            Case "も"
                char2Romaji = "mo"
            Case "や", "ゃ"
                char2Romaji = "ya"
            Case "ゆ", "ゅ"
                char2Romaji = "yu"
            Case "よ", "ょ"
                char2Romaji = "yo"
            Case "ら"
                char2Romaji = "ra"
            Case "り"
                char2Romaji = "ri"
            Case "る"
                char2Romaji = "ru"
            Case "れ"
                char2Romaji = "re"
            Case "ろ"
                char2Romaji = "ro"
            Case "わ"
                char2Romaji = "wa"
            Case "を"
                char2Romaji = "wo"

            Case "ん"
                char2Romaji = "n"

            Case "が"
                char2Romaji = "ga"
            Case "ぎ"
                char2Romaji = "gi"
            Case "ぐ"
                char2Romaji = "gu"
            Case "げ"
                char2Romaji = "ge"
            Case "ご"
                char2Romaji = "go"
            Case "ざ"
                char2Romaji = "za"
            Case "じ"
                char2Romaji = "ji"
            Case "ず"
                char2Romaji = "zu"
            Case "ぜ"
                char2Romaji = "ze"
            Case "ぞ"
                char2Romaji = "zo"
            Case "だ"
                char2Romaji = "da"
            ' ぢ and づ share the spellings of じ and ず, so the romaji does not show which kana it
            ' came from.
            Case "ぢ"
                char2Romaji = "ji"
            Case "づ"
                char2Romaji = "zu"
            Case "で"
                char2Romaji = "de"
            Case "ど"
                char2Romaji = "do"
            Case "ば"
                char2Romaji = "ba"
            Case "び"
                char2Romaji = "bi"
            Case "ぶ"
                char2Romaji = "bu"
            Case "べ"
                char2Romaji = "be"
            Case "ぼ"
                char2Romaji = "bo"
            Case "ぱ"
                char2Romaji = "pa"
            Case "ぴ"
                char2Romaji = "pi"
            Case "ぷ"
                char2Romaji = "pu"
            Case "ぺ"
                char2Romaji = "pe"
            Case "ぽ"
                char2Romaji = "po"

            Case "きゃ"
                char2Romaji = "kya"
            Case "きゅ"
                char2Romaji = "kyu"
            Case "きょ"
                char2Romaji = "kyo"
            Case "ぎゃ"
                char2Romaji = "gya"
            Case "ぎゅ"
                char2Romaji = "gyu"
            Case "ぎょ"
                char2Romaji = "gyo"
            Case "しゃ"
                char2Romaji = "sha"
            Case "しゅ"
                char2Romaji = "shu"
            Case "しょ"
                char2Romaji = "sho"
            Case "じゃ"
                char2Romaji = "ja"
            Case "じゅ"
                char2Romaji = "ju"
            Case "じょ"
                char2Romaji = "jo"
            Case "ちゃ"
                char2Romaji = "cha"
            Case "ちゅ"
                char2Romaji = "chu"
            Case "ちょ"
                char2Romaji = "cho"
            ' The ぢ digraphs also share the じ digraph spellings ja, ju and jo.
            Case "ぢゃ"
                char2Romaji = "ja"
            Case "ぢゅ"
                char2Romaji = "ju"
            Case "ぢょ"
                char2Romaji = "jo"
            Case "にゃ"
                char2Romaji = "nya"
            Case "にゅ"
                char2Romaji = "nyu"
            Case "にょ"
                char2Romaji = "nyo"
            Case "ひゃ"
                char2Romaji = "hya"
            Case "ひゅ"
                char2Romaji = "hyu"
            Case "ひょ"
                char2Romaji = "hyo"
            Case "ぴゃ"
                char2Romaji = "pya"
            Case "ぴゅ"
                char2Romaji = "pyu"
            Case "ぴょ"
                char2Romaji = "pyo"
            Case "びゃ"
                char2Romaji = "bya"
            Case "びゅ"
                char2Romaji = "byu"
            Case "びょ"
                char2Romaji = "byo"
            Case "みゃ"
                char2Romaji = "mya"
            Case "みゅ"
                char2Romaji = "myu"
            Case "みょ"
                char2Romaji = "myo"
            Case "りゃ"
                char2Romaji = "rya"
            Case "りゅ"
                char2Romaji = "ryu"
            Case "りょ"
                char2Romaji = "ryo"

            ' These pairs, with a small ぃ or ぇ, stand for sounds that a single kana cannot spell.
            ' Each is listed in both its hiragana and katakana form.
            Case "うぃ", "ウィ"
                char2Romaji = "wi"
            Case "うぇ", "ウェ"
                char2Romaji = "we"
            Case "でぃ", "ディ"
                char2Romaji = "di"
            Case "てぃ", "ティ"
                char2Romaji = "ti"
            Case "ちぇ", "チェ"
                char2Romaji = "che"
            Case "じぇ", "ジェ"
                char2Romaji = "je"
            ' The input is echoed back for anything not matched, whether single characters or
            ' pairs.
            Case Else
                char2Romaji = chrH
        End Select
    End Function

    ''' <summary>
    ''' Maps a buffer of typed romaji letters to hiragana. An empty string means the letters so far
    ''' match no entry, either because the syllable is not finished yet (such as "k" or "ky") or
    ''' because the letters match nothing at all. toHiragana reads two return values as markers:
    ''' "ん0" and "っ" from a doubled consonant.
    ''' </summary>
    Private Shared Function Romanji2Hira(ByVal chrH As String) As String
        Select Case chrH
            Case "a"
                Romanji2Hira = "あ"
            Case "i"
                Romanji2Hira = "い"
            Case "u"
                Romanji2Hira = "う"
            Case "e"
                Romanji2Hira = "え"
            Case "o"
                Romanji2Hira = "お"
            Case "ka", "ca"
                Romanji2Hira = "か"
            Case "ki"
                Romanji2Hira = "き"
            Case "ku", "cu"
                Romanji2Hira = "く"
            Case "ke"
                Romanji2Hira = "け"
            Case "ko", "co"
                Romanji2Hira = "こ"
            Case "sa"
                Romanji2Hira = "さ"
            Case "shi", "si", "ci"
                Romanji2Hira = "し"
            Case "su"
                Romanji2Hira = "す"
            Case "se", "ce"
                Romanji2Hira = "せ"
            Case "so"
                Romanji2Hira = "そ"
            Case "ta"
                Romanji2Hira = "た"
            Case "chi"
                Romanji2Hira = "ち"
            Case "tsu"
                Romanji2Hira = "つ"
            Case "te"
                Romanji2Hira = "て"
            Case "to"
                Romanji2Hira = "と"
            Case "na"
                Romanji2Hira = "な"
            Case "ni"
                Romanji2Hira = "に"
            Case "nu"
                Romanji2Hira = "ぬ"
            Case "ne"
                Romanji2Hira = "ね"
            Case "no"
                Romanji2Hira = "の"
            Case "ha"
                Romanji2Hira = "は"
            Case "hi"
                Romanji2Hira = "ひ"
            Case "fu", "hu"
                Romanji2Hira = "ふ"
            Case "he"
                Romanji2Hira = "へ"
            Case "ho"
                Romanji2Hira = "ほ"
            Case "ma"
                Romanji2Hira = "ま"
            Case "mi"
                Romanji2Hira = "み"
            Case "mu"
                Romanji2Hira = "む"
            Case "me"
                Romanji2Hira = "め"
            Case "mo"
                Romanji2Hira = "も"
            Case "ya"
                Romanji2Hira = "や"
            Case "yu"
                Romanji2Hira = "ゆ"
            Case "yo"
                Romanji2Hira = "よ"
            Case "ra"
                Romanji2Hira = "ら"
            Case "ri"
                Romanji2Hira = "り"
            Case "ru"
                Romanji2Hira = "る"
            Case "re"
                Romanji2Hira = "れ"
            Case "ro"
                Romanji2Hira = "ろ"
            Case "wa"
                Romanji2Hira = "わ"
            Case "wo"
                Romanji2Hira = "を"

            ' "nn" uses both letters for one ん, so "konnichi" gives こんにち.
            Case "nn"
                Romanji2Hira = "ん"
            ' n followed by any consonant except n or y returns the marker "ん0". toHiragana then
            ' writes ん and keeps the consonant as the start of the next syllable. "ny" is not in
            ' this list, so it stays unmatched until "nya", "nyu" or "nyo" is complete.
            Case "nb", "nc", "nd", "nf", "ng", "nh", "nj", "nk", "nl", "nm", "np", "nq", "nr", "ns", "nt", "nv", "nw", "nx", "nz"
                Romanji2Hira = "ん0"
            Case "ga"
                Romanji2Hira = "が"
            Case "gi"
                Romanji2Hira = "ぎ"
            Case "gu"
                Romanji2Hira = "ぐ"
            Case "ge"
                Romanji2Hira = "げ"
            Case "go"
                Romanji2Hira = "ご"
            Case "za"
                Romanji2Hira = "ざ"
            Case "ji", "zi"
                Romanji2Hira = "じ"
            Case "zu"
                Romanji2Hira = "ず"
            Case "ze"
                Romanji2Hira = "ぜ"
            Case "zo"
                Romanji2Hira = "ぞ"
            Case "da"
                Romanji2Hira = "だ"
            Case "di"
                Romanji2Hira = "ぢ"
            Case "du"
                Romanji2Hira = "づ"
            Case "de"
                Romanji2Hira = "で"
            Case "do"
                Romanji2Hira = "ど"
            Case "ba"
                Romanji2Hira = "ば"
            Case "bi"
                Romanji2Hira = "び"
            Case "bu"
                Romanji2Hira = "ぶ"
            Case "be"
                Romanji2Hira = "べ"
            Case "bo"
                Romanji2Hira = "ぼ"
            Case "pa"
                Romanji2Hira = "ぱ"
            Case "pi"
                Romanji2Hira = "ぴ"
            Case "pu"
                Romanji2Hira = "ぷ"
            Case "pe"
                Romanji2Hira = "ぺ"
            Case "po"
                Romanji2Hira = "ぽ"

            Case "kya"
                Romanji2Hira = "きゃ"
            Case "kyu"
                Romanji2Hira = "きゅ"
            Case "kyo"
                Romanji2Hira = "きょ"
            Case "gya"
                Romanji2Hira = "ぎゃ"
            Case "gyu"
                Romanji2Hira = "ぎゅ"
            Case "gyo"
                Romanji2Hira = "ぎょ"
            Case "sha", "sya"
                Romanji2Hira = "しゃ"
            Case "shu", "syu"
                Romanji2Hira = "しゅ"
            Case "sho", "syo"
                Romanji2Hira = "しょ"
            Case "ja", "jya"
                Romanji2Hira = "じゃ"
            Case "ju", "jyu"
                Romanji2Hira = "じゅ"
            Case "jo", "jyo"
                Romanji2Hira = "じょ"
            Case "cha"
                Romanji2Hira = "ちゃ"
            Case "chu"
                Romanji2Hira = "ちゅ"
            Case "cho"
                Romanji2Hira = "ちょ"
            Case "dya"
                Romanji2Hira = "ぢゃ"
            Case "dyu"
                Romanji2Hira = "ぢゅ"
            Case "dyo"
                Romanji2Hira = "ぢょ"
            Case "nya"
                Romanji2Hira = "にゃ"
            Case "nyu"
                Romanji2Hira = "にゅ"
            Case "nyo"
                Romanji2Hira = "にょ"
            Case "hya"
                Romanji2Hira = "ひゃ"
            Case "hyu"
                Romanji2Hira = "ひゅ"
            Case "hyo"
                Romanji2Hira = "ひょ"
            Case "bya"
                Romanji2Hira = "びゃ"
            Case "byu"
                Romanji2Hira = "びゅ"
            Case "byo"
                Romanji2Hira = "びょ"
            Case "pya"
                Romanji2Hira = "ぴゃ"
            Case "pyu"
                Romanji2Hira = "ぴゅ"
            Case "pyo"
                Romanji2Hira = "ぴょ"
            Case "mya"
                Romanji2Hira = "みゃ"
            Case "myu"
                Romanji2Hira = "みゅ"
            Case "myo"
                Romanji2Hira = "みょ"
            Case "rya"
                Romanji2Hira = "りゃ"
            Case "ryu"
                Romanji2Hira = "りゅ"
            Case "ryo"
                Romanji2Hira = "りょ"

            ' A doubled consonant gives the small っ. toHiragana then keeps the second letter so
            ' that it can start the next syllable. "nn" is not in this list because it gives ん.
            Case "cc", "kk", "gg", "ss", "zz", "jj", "tt", "dd", "hh", "bb", "pp", "mm", "yy", "rr", "ww"
                Romanji2Hira = "っ"

            ' A hyphen is the long-vowel mark, so "ra-men" gives らーめん.
            Case "-"
                Romanji2Hira = "ー"
            Case "tsa"
                Romanji2Hira = "つぁ"
            Case "tse"
                Romanji2Hira = "つぇ"
            Case "tso"
                Romanji2Hira = "つぉ"
            Case "fa"
                Romanji2Hira = "ふぁ"
            Case "fi"
                Romanji2Hira = "ふぃ"
            Case "fe"
                Romanji2Hira = "ふぇ"
            Case "fo"
                Romanji2Hira = "ふぉ"
            Case "che"
                Romanji2Hira = "ちぇ"
            Case "she"
                Romanji2Hira = "しぇ"
            Case "je"
                Romanji2Hira = "じぇ"
            Case "di"
                Romanji2Hira = "でぃ"
            Case "du"
                Romanji2Hira = "どぅ"
            Case "dyu"
                Romanji2Hira = "でゅ"
            Case "ti"
                Romanji2Hira = "てぃ"
            Case "tu"
                Romanji2Hira = "とぅ"
            Case "wi"
                Romanji2Hira = "うぃ"
            Case "we"
                Romanji2Hira = "うぇ"
            ' The l-prefixed entries give small kana on their own, so they can be typed after
            ' another kana, for example "vu" written out as kana.
            Case "la"
                Romanji2Hira = "ぁ"
            Case "li"
                Romanji2Hira = "ぃ"
            Case "lu"
                Romanji2Hira = "ぅ"
            Case "le"
                Romanji2Hira = "ぇ"
            Case "lo"
                Romanji2Hira = "ぉ"
            Case "ltu"
                Romanji2Hira = "っ"
            Case "lya"
                Romanji2Hira = "ゃ"
            Case "lyu"
                Romanji2Hira = "ゅ"
            Case "lyo"
                Romanji2Hira = "ょ"

            ' An empty result tells toHiragana either to wait for more letters or to give up on
            ' the buffer.
            Case Else
                Romanji2Hira = ""
        End Select
    End Function

    ''' <summary>
    ''' Turns typed romaji into hiragana. Letters go one at a time into the buffer charV. After each
    ''' letter the buffer is looked up with Romanji2Hira. On a match the kana is added to ret and
    ''' the buffer is cleared or cut down. A buffer that can no longer match is emptied one
    ''' character at a time. Any letters left at the end are added as typed, except that a lone "n"
    ''' becomes ん.
    ''' </summary>
    Public Shared Function toHiragana(ByVal romaji As String) As String
        ' The index is an Int16, so CShort throws OverflowException for input longer than 32,768
        ' characters.
        Dim i As Int16
        Dim ret As String
        Dim charV As String
        Dim cnvWork As String
        ret = ""
        cnvWork = ""
        charV = ""
        ' For empty input this loop does not run, and the checks after it return the empty input.
        For i = 0 To CShort(romaji.Length - 1)
            ' The buffer builds up the letters of the syllable now being matched, such as "k",
            ' then "ky", then "kya".
            charV = charV & romaji.ToCharArray(i, 1)(0)
            cnvWork = Romanji2Hira(charV)
            ' No case is longer than three letters, and a vowel or "-" only ever ends one, so a
            ' buffer that matches none and holds three letters, or anything but consonants, such
            ' as " " or "xka", can never match. Its first character is kept as typed (an "n" as
            ' ん) and the rest is tried again, so "xka" gives "xか".
            Do While cnvWork = "" AndAlso (charV.Length = 3 OrElse charV Like "*[!bcdfghjklmnpqrstvwxyz]*")
                ' When a dead buffer starts with "n", that n is written as ん and not as the
                ' letter. So "n'a" gives "ん'あ", because the apostrophe, which is not a consonant,
                ' is then moved out of the buffer as typed.
                ret = ret & If(charV.StartsWith("n"), "ん", charV.Substring(0, 1))
                charV = charV.Substring(1)
                cnvWork = Romanji2Hira(charV)
            Loop
            ' Romanji2Hira gives "っ" for a doubled consonant such as "kk". Only the first
            ' letter is dropped, so the second one starts the next syllable. Typing "kka"
            ' tries "k" (no match), then "kk" (っ, keeping "k"), then "ka" (か), giving "っか".
            ' "ltu" is a whole syllable, so nothing of it is kept.
            If cnvWork = "っ" Then
                ret = ret & cnvWork
                If charV.Length = 2 Then charV = charV.ToCharArray(0, 1)(0) Else charV = ""
            ElseIf cnvWork = "ん0" Then
                ' The "ん0" marker writes ん and keeps the consonant that followed the n. For
                ' "kanji": "ka" gives か, "nj" gives ん with "j" kept, then "ji" gives じ, so the
                ' result is かんじ.
                ret = ret & cnvWork.ToCharArray(0, 1)(0)
                charV = charV.ToCharArray(1, 1)(0)
            ElseIf cnvWork <> "" Then
                ret = ret & cnvWork
                ' Any other match uses the whole buffer, so the next letter starts a new syllable.
                charV = ""
            End If
        Next
        ' If nothing converted, the input is returned as it was, so "k" or an empty string comes
        ' back unchanged.
        If ret = "" Then
            Return romaji
        ElseIf charV = "" Then
            Return ret
        ElseIf charV = "n" Then
            ' A trailing "n" has no letter after it to settle it, so it is read as ん: "hon" gives
            ' ほん.
            Return ret & "ん"
        Else
            ' Other letters left over, which make an unfinished syllable, are added as typed:
            ' "kak" gives "かk".
            Return ret & charV
        End If
    End Function
End Class
