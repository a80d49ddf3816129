''' <summary>
''' The rules that the searches and statistics rest on.
''' </summary>
Public Class RuleTests

    <Fact>
    Sub SurahAndAyahNumbersComeFromTheHeader()
        OnUi(Sub(f)
                 ' Surah and ayah are the first two bar-separated fields, and they are read even
                 ' when no text follows, as in "12|107|".
                 Assert.Equal({114, 6}, {f.MainMenu.getSurahNumber("114|6|من الجنة"), f.MainMenu.getAyahNumber("114|6|من الجنة")})
                 Assert.Equal({12, 107}, {f.MainMenu.getSurahNumber("12|107|"), f.MainMenu.getAyahNumber("12|107|")})
                 Assert.ThrowsAny(Of ArgumentOutOfRangeException)(Function() f.MainMenu.getSurahNumber("no header"))
             End Sub)
    End Sub

    <Fact>
    Sub CreateRegexJoinsWordsIntoAnAlternation()
        OnUi(Sub(f)
                 ' Every word but the last gets \b on both sides, and the last gets it only at its
                 ' end; stray spaces add no empty alternatives.
                 Assert.Equal("\bthe\b|book\b", f.MainMenu.createRegex("the book"))
                 Assert.Equal("\bgod\b|\bof\b|mankind\b", f.MainMenu.createRegex("god of mankind"))
                 Assert.Equal({"\bقل\b", "\bthe\b|book\b"}, {f.MainMenu.createRegex("قل "), f.MainMenu.createRegex(" the  book")})
             End Sub)
    End Sub

    <Fact>
    Sub CheckRootNeedsTheRootLettersInOrder()
        OnUi(Sub(f)
                 ' A match returns the word plus "|". "مرح" has the root letters out of order,
                 ' "الحمد" lacks ر, and the doubled letter of "مدد" needs to appear only once.
                 Assert.Equal("الرحمن|", f.MainMenu.checkRoot("الرحمن", "رحم"))
                 Assert.Equal("", f.MainMenu.checkRoot("مرح", "رحم"))
                 Assert.Equal("", f.MainMenu.checkRoot("الحمد", "رحم"))
                 Assert.Equal("مد|", f.MainMenu.checkRoot("مد", "مدد"))
             End Sub)
    End Sub

    <Fact>
    Sub PrefixedFormsFoldIntoTheListedWord()
        OnUi(Sub(f)
                 Dim m = f.MainMenu
                 m.AllWords.Items.Clear()
                 m.AllWords.Items.AddRange({"الناس", "من"})
                 ' Prefixed forms map to the listed word's index. An unknown word gives -1 and the
                 ' single letter "ب" gives -2.
                 Assert.Equal({0, 0, 1, 1, -1, -2}, {"ناس", "والناس", "ومن", "المن", "كتاب", "ب"}.Select(AddressOf m.getIndexofWord))
                 m.AllUniqueWordRepititions = New Integer(17900) {}
                 Assert.Equal({True, True, True, False, True}, {"ناس", "والناس", "المن", "كتاب", "ب"}.Select(AddressOf m.alreadyExists))
                 ' Each found word adds one at its index, giving الناس 2 and من 1; "ب" returns
                 ' True without counting.
                 Assert.Equal({2, 1, 0}, m.AllUniqueWordRepititions.Take(3))
             End Sub)
    End Sub

    <Fact>
    Sub VerseWordsAreSpacesPlusOneAndLettersSkipTheHeader()
        OnUi(Sub(f)
                 ' Words are spaces plus one, so "" still gives 1; letters skip the header, so
                 ' "الحمد لله" gives 5 + 3 = 8.
                 Assert.Equal({2, 8}, {f.MainMenu.findWordsOrLettersPerVerse("1|2|الحمد لله"), f.MainMenu.findWordsOrLettersPerVerse("1|2|الحمد لله", False)})
                 Assert.Equal({1, 0}, {f.MainMenu.findWordsOrLettersPerVerse(""), f.MainMenu.findWordsOrLettersPerVerse("", False)})
             End Sub)
    End Sub

End Class
