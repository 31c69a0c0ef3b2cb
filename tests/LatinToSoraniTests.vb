''' <summary>The rules of startConversion and foreignLetters, and the red vowel-pair marks.</summary>
Public Class LatinToSoraniTests

    Private Shared Function Sorani(ByVal latin As String) As String
        Return LatinToSorani(latin).rchSorani.Text
    End Function

    <Fact>
    Public Sub WordStartsTakeHamzaAndHeavyR()
        ' At a word start, a vowel gets a hamza ئ and r becomes the heavy ڕ. A lone u becomes و.
        Assert.Equal("ئاب", Sorani("ab"))
        ' Each ه standing for e is followed by a zero-width non-joiner.
        Assert.Equal("ئه" & ZWNJ & "من ئێوه" & ZWNJ, Sorani("Emin êwe"))
        Assert.Equal("ڕۆژ", Sorani("roj"))
        Assert.Equal("با ڕێگا", Sorani("ba rrêga"))
        Assert.Equal("من و تۆ", Sorani("min u to"))
        ' The apostrophe becomes ع.
        Assert.Equal("ئاعره" & ZWNJ & "ف", Sorani("a'ref"))
    End Sub

    <Fact>
    Public Sub DigraphsGiveOneLetter()
        ' The pairs ll, hh, gh, rr and îy each map to a single letter: ڵ, ح, غ, ڕ and ی.
        Assert.Equal("سڵاو", Sorani("sillaw"))
        Assert.Equal("حه" & ZWNJ & "سه" & ZWNJ & "ن", Sorani("hhesen"))
        Assert.Equal("غه" & ZWNJ & "م", Sorani("ghem"))
        Assert.Equal("هاتی", Sorani("hatîy"))
        Assert.Equal("به" & ZWNJ & "ڕ", Sorani("berr"))
        Assert.Equal("میله" & ZWNJ & "ت", Sorani("mîllet"))
    End Sub

    <Fact>
    Public Sub MarksAndLineBreaksStartNewWords()
        Assert.Equal("با. ئه" & ZWNJ & "و", Sorani("ba.ew"))
        Assert.Equal("ئه" & ZWNJ & "و! با", Sorani("ew!ba"))
        ' After a line feed, the output line starts with a space and the next word takes its
        ' word-start hamza.
        Assert.Equal("برا" & vbLf & " ئه" & ZWNJ & "و", Sorani("bira" & vbLf & "ew"))
        ' The comma becomes the Arabic comma, and the result has two spaces after that mark.
        Assert.Equal("برایه" & ZWNJ & "،  تۆ", Sorani("bira ye, to"))
        Assert.Equal("برایه" & ZWNJ & ".  تۆ", Sorani("bira ye. to"))
    End Sub

    <Fact>
    Public Sub VowelPairsAreRedUntilATextWithoutPairsTurnsBlack()
        Dim form As Form1 = LatinToSorani("dua" & vbLf & "soa")
        ' In "dua" + LF + "soa", the pairs u a sit at positions 1 and 2, and o a at positions 5
        ' and 6.
        Assert.Equal("1 2 5 6", RedPositions(form))
        ' Typing w over the u and the o leaves both a red until the next conversion, which finds no
        ' pair.
        form.rchLatini.Select(1, 1)
        form.rchLatini.SelectedText = "w"
        form.rchLatini.Select(5, 1)
        form.rchLatini.SelectedText = "w"
        Assert.NotEqual("", RedPositions(form))
        ' The marks are recoloured only on conversion. A text with no pairs turns every letter
        ' black.
        form.btnSorani2Latini.PerformClick()
        Assert.Equal("", RedPositions(form))
    End Sub

End Class
