''' <summary>
''' The main window's selection, options, Setup and Clear, and the windows it opens.
''' </summary>
Public Class WindowTests

    <Fact>
    Sub SelectingASurahNumberShowsItsName()
        OnUi(Sub(f)
                 ' Changing the surah number updates the name label at once.
                 f.MainMenu.SearchSurahNumber.Value = 113
                 Assert.Equal("Al-Falaq (The Daybreak)", f.MainMenu.SurahName.Text)
             End Sub)
    End Sub

    <Fact>
    Sub ViewAfterLoadDictionaryTranslatesEachVerseWordByWord()
        OnUi(Sub(f)
                 ' Button5 loads the dictionary that View needs for its word-by-word lines.
                 f.MainMenu.Button5.PerformClick()
                 f.MainMenu.verseStart.Value = 2
                 f.MainMenu.verseEnd.Value = 3
                 ' View prints verses 2 to 3 of surah 1, each followed by its words' translations
                 ' in order, every one ending in " | "; empty lines and lines starting with "---"
                 ' are left out of the check.
                 f.MainMenu.viewBtn.PerformClick()
                 Assert.Equal({"1|2|الحمد لله رب العالمين", "the praise | to God | Lord | of the worlds | ",
                               "1|3|الرحمن الرحيم", "the All-Merciful | the Ever-Merciful | "},
                              f.MainMenu.RichTextBox1.Lines.Where(Function(l) l <> "" And Not l.StartsWith("---")))
             End Sub)
    End Sub

    <Fact>
    Sub ViewLeavesOutALastWordMissingFromTheDictionary()
        OnUi(Sub(f)
                 f.MainMenu.LoadDictionary()
                 Dim missing = f.MainMenu.AllWords.Items.IndexOf("العالمين")
                 ' Removing العالمين from AllWords and AllTrans at the same index keeps the two
                 ' lists paired.
                 f.MainMenu.AllWords.Items.RemoveAt(missing)
                 f.MainMenu.AllTrans.Items.RemoveAt(missing)
                 f.MainMenu.verseStart.Value = 2
                 f.MainMenu.verseEnd.Value = 2
                 f.MainMenu.viewBtn.PerformClick()
                 ' After two runs of View, the word line for 1|2 still ends after Lord: the word
                 ' with no entry is left out, not shown as a blank.
                 f.MainMenu.viewBtn.PerformClick()
                 Assert.Equal("the praise | to God | Lord | ", f.MainMenu.RichTextBox1.Lines(3))
             End Sub)
    End Sub

    <Fact>
    Sub SetupAppliesTheDataFolderThatTheNextSearchReads()
        OnUi(Sub(f)
                 Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
                 ' The temporary folder holds only a one-verse clean text, so a count of 2 words
                 ' can only come from it.
                 File.WriteAllText(Path.Combine(folder, "quran-simple-clean.txt"), "1|1|بسم الله" & vbLf)
                 f.MainMenu.Button1.PerformClick()
                 Assert.True(f.ConfigForm.Visible)
                 f.ConfigForm.ConfigPath.Text = folder & "\"
                 ' ConfigForm turns this close into a hide, so the typed path must still be there
                 ' when Button1 shows the window again.
                 f.ConfigForm.Close()
                 f.MainMenu.Button1.PerformClick()
                 Assert.Equal(folder & "\", f.ConfigForm.ConfigPath.Text)
                 ' Apply hides the window and has MainMenu rebuild its file paths from the new
                 ' folder.
                 f.ConfigForm.ApplyBtn.PerformClick()
                 Assert.False(f.ConfigForm.Visible)
                 ' Translation is turned off, since the folder holds only the Arabic file, before
                 ' statistic 0 counts surah 1.
                 f.MainMenu.translateBox.Checked = False
                 f.MainMenu.AdvStatsBox.SelectedIndex = 0
                 f.MainMenu.GoStats.PerformClick()
                 Assert.Equal("Words: 2", f.MainMenu.AnswerText.Text)
             End Sub)
    End Sub

    <Fact>
    Sub ClearPutsFieldsListAndOptionsBack()
        OnUi(Sub(f)
                 Dim m = f.MainMenu
                 m.useVowels.Checked = True
                 m.translateBox.Checked = False
                 m.ExactArabicBox.Checked = False
                 m.SearchSurahNumber.Value = 112
                 m.LetterSelect.SelectedIndex = 3
                 m.SearchWordText.Text = "قل"
                 m.SynBox.Items.Add("mercy")
                 m.SearchRootText.Text = "رحم"
                 m.RichTextBox1.Text = "x"
                 ' Clear must turn translation and both exact boxes on, vowels and
                 ' Bismillah-skipping off, select surah 1 and the first letter, empty the fields,
                 ' list and result, and point back to the clean text.
                 m.clearBtn.PerformClick()
                 Assert.Equal({True, False, False, True, True}, {m.translateBox.Checked, m.useVowels.Checked, m.ignoreBasmallah.Checked, m.ExactArabicBox.Checked, m.ExactEnglishBox.Checked})
                 Assert.Equal("Al-Fatihah (The Opening)", m.SurahName.Text)
                 Assert.Equal(0, m.LetterSelect.SelectedIndex)
                 Assert.Equal("", m.SearchWordText.Text & m.SearchRootText.Text & m.RichTextBox1.Text)
                 Assert.Empty(m.SynBox.Items)
                 Assert.EndsWith("\quran-simple-clean.txt", m.dataFileLocation)
             End Sub)
    End Sub

    <Fact>
    Sub OptionsChooseTranslationAndDataFile()
        OnUi(Sub(f)
                 Dim m = f.MainMenu
                 m.SearchSurahNumber.Value = 112
                 m.ignoreBasmallah.Checked = True
                 m.translateBox.Checked = False
                 m.AdvStatsBox.SelectedIndex = 0
                 m.GoStats.PerformClick()
                 ' Skipping the Bismillah leaves surah 112 with 19 - 4 = 15 words, and its first
                 ' verse starts straight with قل.
                 Assert.Equal("Words: 15", m.AnswerText.Text)
                 Assert.Equal({"112|1|قل هو الله أحد", "Result = [4] "}, m.RichTextBox1.Lines.Skip(2).Take(2).Select(Function(l) l.TrimEnd("-"c)))
                 ' With translation off, the English search field is disabled.
                 Assert.False(m.SearchTransText.Enabled)
                 m.useVowels.Checked = True
                 ' Turning vowels on switches the same statistic to the vowelled text.
                 m.GoStats.PerformClick()
                 Assert.Equal("112|1|قُلْ هُوَ اللَّهُ أَحَدٌ", m.RichTextBox1.Lines(2))
             End Sub)
    End Sub

    <Fact>
    Sub SynonymsOpensTheThesaurusAndEmptiesTheList()
        OnUi(Sub(f)
                 f.MainMenu.SynBox.Items.Add("grace")
                 f.MainMenu.SynBox.Text = "mercy"
                 ' Button4 shows the thesaurus and empties both the list and the text typed in
                 ' SynBox.
                 f.MainMenu.Button4.PerformClick()
                 Assert.True(f.thesaurus.Visible)
                 Assert.Empty(f.MainMenu.SynBox.Items)
                 Assert.Equal("", f.MainMenu.SynBox.Text)
                 f.thesaurus.Close()
             End Sub)
    End Sub

    <Fact>
    Sub TransliterationPutsTheCopiedTextInTheFieldOfTheButtonThatOpenedIt()
        OnUi(Sub(f)
                 Clipboard.SetText("رحم")
                 ' The button that opens Transliteration decides which field UseTextBtn fills from
                 ' the clipboard, and UseTextBtn then hides the window.
                 f.MainMenu.ArabicTransliterationBtn.PerformClick()
                 Assert.True(f.Transliteration.Visible)
                 f.Transliteration.UseTextBtn.PerformClick()
                 Assert.False(f.Transliteration.Visible)
                 Assert.Equal("رحم", f.MainMenu.SearchWordText.Text)
                 ' The same clipboard text now goes to the root field, because the root button
                 ' opened the window.
                 f.MainMenu.RootTransliterationBtn.PerformClick()
                 Assert.True(f.Transliteration.Visible)
                 f.Transliteration.UseTextBtn.PerformClick()
                 Assert.Equal("رحم", f.MainMenu.SearchRootText.Text)
             End Sub)
    End Sub

End Class
