''' <summary>
''' Checks that LatinToAscii removes accents from Latin letters, gives each listed letter its ASCII
''' spelling, and leaves other text unchanged.
''' </summary>
Public Class UnicodeStringsTests

    <Fact>
    Public Sub LatinToAsciiDropsAccentsMapsLettersAndKeepsTheRest()
        Assert.Equal("Cafe Angstrom naive Ca Senor", unichar.UnicodeStrings.LatinToAscii("Café Ångström naïve Ça Señor"))
        Assert.Equal("ss AE ae OE oe O o D D d d L l TH th", unichar.UnicodeStrings.LatinToAscii("ß Æ æ Œ œ Ø ø Đ Ð đ ð Ł ł Þ þ"))
        ' The marks on the kana remain because their base letters lie above U+0250.
        Dim strKeep As String = "a_B.9 /x\y Ελληνικά йод 한국어 漢字 がぎ"
        Assert.Equal(strKeep, unichar.UnicodeStrings.LatinToAscii(strKeep))
    End Sub

End Class
