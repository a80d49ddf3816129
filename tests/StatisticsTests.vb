''' <summary>
''' Advanced Statistics, run as the user runs them: a choice in the list, then Go. Expected values
''' are counted by hand from the shipped clean text with the Bismillah (Clear's setting).
''' </summary>
Public Class StatisticsTests

    ''' <summary>
    ''' Picks a statistic by its place in AdvStatsBox and clicks Go as a user would; the indices
    ''' below follow that list's order.
    ''' </summary>
    Private Shared Sub RunStatistic(f As My.MyProject.MyForms, index As Integer)
        f.MainMenu.AdvStatsBox.SelectedIndex = index
        f.MainMenu.GoStats.PerformClick()
    End Sub

    <Fact>
    Sub WordsInSelectedSurahAddEachVerseCount()
        OnUi(Sub(f)
                 ' Surah 1, selected after Clear, gives 7 verse lines whose word counts add to 29,
                 ' the last verse with 9.
                 RunStatistic(f, 0)
                 Dim lines = f.MainMenu.RichTextBox1.Lines
                 Assert.Equal("Words: 29", f.MainMenu.AnswerText.Text)
                 Assert.Contains("1|7|صراط الذين أنعمت عليهم غير المغضوب عليهم ولا الضالين", lines)
                 Assert.Contains(lines, Function(l) l.StartsWith("Result = [9] ---"))
                 Assert.Equal(7, lines.Count(Function(l) l.StartsWith("1|")))
             End Sub)
    End Sub

    <Fact>
    Sub SelectedLetterInSelectedSurah()
        OnUi(Sub(f)
                 RunStatistic(f, 1)
                 ' The letter is LetterSelect's first item after Clear, and ا appears 23 times in
                 ' surah 1.
                 Assert.Equal("The Letter ا : 23", f.MainMenu.AnswerText.Text)
                 Assert.Contains(f.MainMenu.RichTextBox1.Lines, Function(l) l.StartsWith("Result = [5] ---"))
             End Sub)
    End Sub

    <Fact>
    Sub SelectedLetterInWholeTextListsOnlyVersesThatHoldIt()
        OnUi(Sub(f)
                 f.MainMenu.LetterSelect.SelectedItem = "ق"
                 RunStatistic(f, 2)
                 Assert.Equal("The Letter ق : 9", f.MainMenu.AnswerText.Text)
                 ' ق appears 9 times in seven verses, so some verses hold it more than once;
                 ' cutting each line at its last bar keeps only the surah|verse header.
                 Assert.Equal({"1|6", "112|1", "113|1", "113|2", "113|3", "113|4", "114|1"},
                              f.MainMenu.RichTextBox1.Lines.Where(Function(l) l.Contains("|")).Select(Function(l) l.Substring(0, l.LastIndexOf("|"))))
             End Sub)
    End Sub

    <Fact>
    Sub VersesWordsAndWordsPerVersePerSurah()
        OnUi(Sub(f)
                 RunStatistic(f, 3)
                 ' Words per verse are shown to at most two places: 29 / 7 shows 4.14, 27 / 5
                 ' shows 5.4 and 24 / 6 shows 4.
                 Assert.Equal({"Surah" & vbTab & "Verse" & vbTab & "Words" & vbTab & "Words Per Verse",
                               "1" & vbTab & "7" & vbTab & "29" & vbTab & "4.14",
                               "112" & vbTab & "4" & vbTab & "19" & vbTab & "4.75",
                               "113" & vbTab & "5" & vbTab & "27" & vbTab & "5.4",
                               "114" & vbTab & "6" & vbTab & "24" & vbTab & "4"},
                              f.MainMenu.RichTextBox1.Lines.Where(Function(l) l <> ""))
             End Sub)
    End Sub

    <Fact>
    Sub WordsLettersAndLettersPerWordPerVerse()
        OnUi(Sub(f)
                 RunStatistic(f, 4)
                 Dim lines = f.MainMenu.RichTextBox1.Lines
                 ' Verse 1|1 has 4 words and 19 letters, so 19 / 4 = 4.75; the 22 verses plus one
                 ' more line make 23 non-empty lines.
                 Assert.Equal("1|1" & vbTab & "  4" & vbTab & "19" & vbTab & "4.75", lines(1))
                 Assert.Equal(23, lines.Count(Function(l) l <> ""))
             End Sub)
    End Sub

    <Fact>
    Sub WordsInWholeText()
        OnUi(Sub(f)
                 RunStatistic(f, 5)
                 ' The words add up as 29 + 19 + 27 + 24 = 99, with one Result line for each of
                 ' the 22 verses.
                 Assert.Equal("Words: 99", f.MainMenu.AnswerText.Text)
                 Assert.Equal(22, f.MainMenu.RichTextBox1.Lines.Count(Function(l) l.StartsWith("Result = [")))
             End Sub)
    End Sub

    <Fact>
    Sub UniqueWordsFoldPrefixedFormsIntoTheFirstSeen()
        OnUi(Sub(f)
                 RunStatistic(f, 6)
                 Dim lines = f.MainMenu.RichTextBox1.Lines.Where(Function(l) l <> "").ToArray()
                 ' The 57 unique words come in order of first sight; بسم counts 4, one per
                 ' Bismillah, and الناس counts 5 with its prefixed forms folded in.
                 Assert.Equal(57, lines.Length)
                 Assert.Equal({"بسم | 4", "الله | 7"}, lines.Take(2))
                 Assert.Contains("الناس | 5", lines)
             End Sub)
    End Sub

    <Fact>
    Sub ArabicIndexRunTwiceKeepsEachWordBesideItsVerses()
        OnUi(Sub(f)
                 RunStatistic(f, 7)
                 ' A second run must refill the lists, not append to them: both stay at 57, paired
                 ' by index, with رب beside the first verse that holds it.
                 RunStatistic(f, 7)
                 Assert.Equal(57, f.MainMenu.AllWords.Items.Count)
                 Assert.Equal(57, f.MainMenu.AllVerses.Items.Count)
                 Assert.Equal("رب", f.MainMenu.AllWords.Items(6))
                 Assert.Equal("1|2|الحمد لله رب العالمين", f.MainMenu.AllVerses.Items(6))
             End Sub)
    End Sub

    <Fact>
    Sub EnglishIndexAfterLoadDictionaryKeepsEachWordBesideItsTranslations()
        OnUi(Sub(f)
                 ' Button5 loads the dictionary; the translation at index 6 is that of verse 1|2,
                 ' beside رب.
                 f.MainMenu.Button5.PerformClick()
                 RunStatistic(f, 8)
                 Assert.Equal(57, f.MainMenu.AllTrans.Items.Count)
                 Assert.Equal("All praise belongs to God, Lord of all the worlds,", f.MainMenu.AllTrans.Items(6))
             End Sub)
    End Sub

    <Fact>
    Sub CreateDictionaryCollectsTheUniqueWords()
        OnUi(Sub(f)
                 ' Called directly, it gives the same 57 words, with العالمين at index 7.
                 f.MainMenu.findAllWordsForDictionary()
                 Assert.Equal(57, f.MainMenu.AllWords.Items.Count)
                 Assert.Equal("العالمين", f.MainMenu.AllWords.Items(7))
             End Sub)
    End Sub

    <Fact>
    Sub LoadToFileAndLoadToResultShowTheArabicIndex()
        OnUi(Sub(f)
                 RunStatistic(f, 7)
                 ' btnLoad writes UniqueWords.txt to the working folder as word, tab, verse;
                 ' Button3 shows the verses in the same order.
                 f.MainMenu.btnLoad.PerformClick()
                 Assert.Equal("رب" & vbTab & "1|2|الحمد لله رب العالمين", File.ReadAllLines("UniqueWords.txt")(6))
                 f.MainMenu.Button3.PerformClick()
                 Assert.Equal("1|2|الحمد لله رب العالمين", f.MainMenu.RichTextBox1.Lines(6))
             End Sub)
    End Sub

End Class
