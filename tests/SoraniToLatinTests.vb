''' <summary>The rules of soraniBoLatini and its post-processing, through Convert.</summary>
Public Class SoraniToLatinTests

    <Fact>
    Public Sub WordStartsTakeConsonantsAndInsertI()
        ' Each result starts with a space, and the first letter is capitalised.
        Assert.Equal(" Roj", SoraniToLatin("ڕۆژ"))
        Assert.Equal(" Yar", SoraniToLatin("یار"))
        ' At a word start, و is read as the consonant w, and an i is put between w and t.
        Assert.Equal(" Witim", SoraniToLatin("وتم"))
        Assert.Equal(" Min kiçim yar", SoraniToLatin("من کچم یار"))
        Assert.Equal(" Min witim", SoraniToLatin("من وتم"))
    End Sub

    <Fact>
    Public Sub ConsonantsInsideAWordGetAnI()
        ' Between consonants an i is inserted, as in گرت giving Girt. In کورد, the و between
        ' consonants gives u.
        Assert.Equal(" Girt", SoraniToLatin("گرت"))
        Assert.Equal(" Bikin", SoraniToLatin("بکن"))
        Assert.Equal(" Kurd", SoraniToLatin("کورد"))
        Assert.Equal(" Min hat", SoraniToLatin("من هات"))
    End Sub

    <Fact>
    Public Sub HamzaFormsGiveVowels()
        ' A hamza followed by a vowel letter gives the vowel alone, and ئوو gives û.
        Assert.Equal(" O", SoraniToLatin("ئۆ"))
        Assert.Equal(" Ew", SoraniToLatin("ئه" & ZWNJ & "و"))
        Assert.Equal(" Êwe", SoraniToLatin("ئێوه"))
        Assert.Equal(" Min û", SoraniToLatin("من ئوو"))
        Assert.Equal(" Min aw", SoraniToLatin("من ئاو"))
    End Sub

    <Fact>
    Public Sub LettersWithoutALatinLetterAreDoubled()
        ' Sorani letters with no single Latin letter become the pairs ll, hh, gh and rr.
        Assert.Equal(" Sillaw", SoraniToLatin("سڵاو"))
        Assert.Equal(" Hhesen", SoraniToLatin("حه" & ZWNJ & "سه" & ZWNJ & "ن"))
        Assert.Equal(" Ghem", SoraniToLatin("غه" & ZWNJ & "م"))
        Assert.Equal(" Berrêz", SoraniToLatin("به" & ZWNJ & "ڕێز"))
    End Sub

    <Fact>
    Public Sub LineStartsAreWordStarts()
        ' A line feed becomes CRLF, and each new line gets its own leading space and capital.
        Assert.Equal(" Min" & vbCrLf & " Yar", SoraniToLatin("من" & vbLf & "یار"))
        Assert.Equal(" Min" & vbCrLf & " Witim", SoraniToLatin("من" & vbLf & "وتم"))
        Assert.Equal(" Min" & vbCrLf & " Hello", SoraniToLatin("من" & vbLf & "هه" & ZWNJ & "ڵۆ"))
        Assert.Equal(" Gull" & vbCrLf & " Aw", SoraniToLatin("گوڵ" & vbLf & "ئاو"))
        Assert.Equal(" Kure." & vbCrLf & " Min", SoraniToLatin("کوره." & vbLf & "من"))
        ' In شهر, the ه without a non-joiner is read as h, giving " Şhr" with no inserted i.
        Assert.Equal(" Şhr" & vbCrLf & " Min", SoraniToLatin("شهر" & vbLf & "من"))
    End Sub

    <Fact>
    Public Sub SentencesAreCapitalisedAndSpacesPacked()
        ' A letter after ".", "!" or "?" is capitalised, and the Arabic ؟ becomes "?".
        Assert.Equal(" Min kiçim. To", SoraniToLatin("من کچم. تۆ"))
        Assert.Equal(" Şar! Gull", SoraniToLatin("شار! گوڵ"))
        Assert.Equal(" Ew hat? Bo", SoraniToLatin("ئه" & ZWNJ & "و هات؟ بۆ"))
        ' A run of several spaces is packed into a single space.
        Assert.Equal(" Min to", SoraniToLatin("من   تۆ"))
    End Sub

    <Fact>
    Public Sub EmptyInputGivesAnEmptyVisibleOutput()
        ' Empty input gives empty output, yet the output box is still shown.
        Assert.Equal("", SoraniToLatin(""))
        Assert.True(My.Forms.Form1.TextBox2.Visible)
    End Sub

End Class
