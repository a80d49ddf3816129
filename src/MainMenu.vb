' Searches and counts words, letters and roots in a verse text file whose lines start with a
' "surah|ayah|" header, and shows matching verses with their English translation in a result box.
' resetConfig turns two checkboxes into file paths under the Data folder. Each search streams that
' file from the start, parses the header with getSurahNumber and getAyahNumber, and, when
' translation is shown, looks up the same key in the translation file. Matches are written through
' writeResult and then coloured by boldAllFoundLetters. The AllWords, AllTrans and AllVerses lists
' and AllUniqueWordRepititions are shared state: the index builders or LoadDictionary fill them,
' and the word-by-word view and the export buttons read them, so a builder must run before those
' readers.
Imports System.Text.RegularExpressions
Imports System.IO
Public Class MainMenu

    ''' <summary>
    ''' Path of the verse file with the "surah|ayah|" header on each line. resetConfig picks one of
    ''' four file names from useArabicVowels and ignoreBismillah, and the searches, counts and index
    ''' builders read it line by line from the start.
    ''' </summary>
    Public dataFileLocation As String = ""
    ''' <summary>
    ''' Verse file read by the unique-word and dictionary builders, which split its lines on spaces
    ''' without parsing a header. resetConfig gives both ignoreBismillah settings the same file here
    ''' and changes only the vowel variant.
    ''' </summary>
    Public dataFileLocationMinusSurah As String = ""
    Public letterFileLocation As String = ""
    Public versesFileLocation As String = ""
    Public surahNamesFileLocation As String = ""
    ''' <summary>
    ''' Translation file whose lines carry the same "surah|ayah|" key. getTranslation finds a
    ''' verse's line by that key and returns the text after its last "|".
    ''' </summary>
    Public translationFileLocation As String = ""
    Public translationFileLocationMinusSurah As String = ""
    ''' <summary>
    ''' Mirrors the useVowels checkbox. Its handler sets the field and calls resetConfig, so the
    ''' file paths follow the box.
    ''' </summary>
    Public useArabicVowels As Boolean = False
    ''' <summary>
    ''' Mirrors the ignoreBasmallah checkbox and, like useArabicVowels, takes effect through
    ''' resetConfig.
    ''' </summary>
    Public ignoreBismillah As Boolean = False
    ''' <summary>
    ''' Counter parallel to AllWords. alreadyExists adds one at the matched entry's position each
    ''' time a later word folds into that entry, so a word seen three times holds 2 and is reported
    ''' as 3. The upper bound of 17900 gives room for 17901 entries, and the builders ReDim the
    ''' array to zeros before each run.
    ''' </summary>
    Public AllUniqueWordRepititions(17900) As Integer
    ''' <summary>
    ''' Position in AllWords of the word last sent to the browser page by the dictionary-building
    ''' chain, or -1 before the first.
    ''' </summary>
    Public index As Integer = 0
    ''' <summary>
    ''' Word submitted to the browser page in the previous round of the dictionary chain. Its
    ''' translation is read back one round later, when the next word is sent.
    ''' </summary>
    Public prevWord As String = ""

    ''' <summary>
    ''' The order of steps matters. ConfigPath must be set before resetConfig, which builds every
    ''' path from it, and fillLetters then reads the letterFileLocation that resetConfig has just
    ''' set. Any exception skips the remaining steps and shows a message.
    ''' </summary>
    Private Sub MainMenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Points Form1's browser at the translation page. The dictionary chain later writes into
        ' this page's elements and reads its result box.
        Form1.WebBrowser1.Navigate("http://translate.google.com/#ar/en/")

        Try
            ConfigForm.ConfigPath.Text = Application.StartupPath & "\Data\"

            splash.load_start()
            resetConfig()
            fillLetters()

            setToolTips()
            setAdvancedStats()

            ' Holds the splash for four seconds before closing it. The UI thread is blocked while
            ' it waits.
            System.Threading.Thread.Sleep(4000)
            splash.load_end()
            Loading.load_end()
        Catch er As Exception
            MsgBox("Couldn't load main menu. " & er.Message)
        End Try

    End Sub

#Region "Click Events"

    ''' <summary>
    ''' Dispatches on the position of the chosen entry in AdvStatsBox, whose order is fixed by
    ''' setAdvancedStats, so adding or reordering entries there must be matched here. All branches
    ''' run on the UI thread while Loading shows.
    ''' </summary>
    Private Sub GoStats_Click(sender As Object, e As EventArgs) Handles GoStats.Click

        Loading.load_start()

        If (AdvStatsBox.SelectedIndex = 0) Then
            getSurahWords(True)
        ElseIf (AdvStatsBox.SelectedIndex = 1) Then
            getSurahLetters(True)
        ElseIf (AdvStatsBox.SelectedIndex = 2) Then
            getTotalLetters(True)
        ElseIf (AdvStatsBox.SelectedIndex = 3) Then
            traverse()
        ElseIf (AdvStatsBox.SelectedIndex = 4) Then
            findNumberOfWordsAndLettersForAllVerses()
        ElseIf (AdvStatsBox.SelectedIndex = 5) Then
            getTotalWords(True)
        ElseIf (AdvStatsBox.SelectedIndex = 6) Then
            findAllWordsForUniqueWords()
        ElseIf (AdvStatsBox.SelectedIndex = 7) Then
            findAllWordsForAllRefrencesArabic()
        ElseIf (AdvStatsBox.SelectedIndex = 8) Then
            findAllWordsForAllRefrencesEnglish()
        ElseIf (AdvStatsBox.SelectedIndex = 9) Then
            findAllWordsForDictionary()
            ' The word list is built synchronously first. The worker itself only waits, and its
            ' completion handler sends one word per round, so the load_end below runs while the
            ' chain is still going.
            BackgroundWorker1.RunWorkerAsync()
        Else
            MsgBox("No Statistical Analysis selected")

        End If

        Loading.load_end()

    End Sub
    Private Sub wordSurahSearchBtn_Click(sender As Object, e As EventArgs) Handles wordSurahSearchBtn.Click

        Loading.load_start()
        getSurahSearch(True)
        Loading.load_end()

    End Sub

    Private Sub wordTotalSearchBtn_Click(sender As Object, e As EventArgs) Handles wordTotalSearchBtn.Click

        Loading.load_start()
        getTotalSearch(True)
        Loading.load_end()

    End Sub

    Private Sub listSurahSearchBtn_Click(sender As Object, e As EventArgs) Handles listSurahSearchBtn.Click

        ' getListSurahSearch builds its pattern by cutting the last character off the joined list.
        ' An empty list would pass a negative length to Substring, and this check keeps that call
        ' from running.
        If (SynBox.Items.Count = 0) Then
            MsgBox("No words have been added to the list")
        Else
            Loading.load_start()
            getListSurahSearch(True)
            Loading.load_end()
        End If

    End Sub

    Private Sub listTotalSearchBtn_Click(sender As Object, e As EventArgs) Handles listTotalSearchBtn.Click

        ' Same guard as the surah-level list search, for the search over the whole file.
        If (SynBox.Items.Count = 0) Then
            MsgBox("No words have been added to the list")
        Else
            Loading.load_start()
            getListTotalSearch(True)
            Loading.load_end()
        End If

    End Sub

    Private Sub rootTotalSearchbtn_Click(sender As Object, e As EventArgs) Handles rootTotalSearchbtn.Click

        Loading.load_start()
        getRootTotalSearch(True)
        Loading.load_end()


    End Sub

    Private Sub rootSurahSearchBtn_Click(sender As Object, e As EventArgs) Handles rootSurahSearchBtn.Click

        Loading.load_start()
        getRootSurahSearch(True)
        Loading.load_end()


    End Sub

    Private Sub clearBtn_Click(sender As Object, e As EventArgs) Handles clearBtn.Click

        clearform()

    End Sub

    ''' <summary>
    ''' Passes the text typed in SynBox to thesaurus.goToWebsite, then empties both the word list
    ''' and the typed text.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        thesaurus.goToWebsite(SynBox.Text)

        SynBox.Items.Clear()
        SynBox.ResetText()

    End Sub

    Private Sub ArabicTransliterationBtn_Click(sender As Object, e As EventArgs) Handles ArabicTransliterationBtn.Click

        Transliteration.Visible = True
        Transliteration.whichSearch = "Arabic Search"
        Transliteration.WebBrowser1.Navigate(Transliteration.TextBox1.Text) 'To reset
    End Sub

    Private Sub RootTransliterationBtn_Click(sender As Object, e As EventArgs) Handles RootTransliterationBtn.Click

        Transliteration.Visible = True
        Transliteration.whichSearch = "Root Search"
        Transliteration.WebBrowser1.Navigate(Transliteration.TextBox1.Text) 'To reset

    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click

        ConfigForm.Visible = True

    End Sub

    ''' <summary>
    ''' Adds the typed word to the list once. A repeat only shows a message, and in both cases the
    ''' box is emptied for the next word.
    ''' </summary>
    Private Sub AddListBtn_Click_1(sender As Object, e As EventArgs) Handles AddListBtn.Click

        If (Not SynBox.Items.Contains(SynBox.Text)) Then
            SynBox.Items.Add(SynBox.Text)

        Else
            MsgBox("Word already exists!")
        End If

        SynBox.Text = ""

    End Sub

    ''' <summary>
    ''' Unchecking clears the English search text, so the search methods treat the English side as
    ''' empty and match on the Arabic text alone. The AND/OR radios and the exact-English box are
    ''' disabled with it.
    ''' </summary>
    Private Sub translateBox_CheckedChanged(sender As Object, e As EventArgs) Handles translateBox.CheckedChanged

        If translateBox.Checked Then

            SearchTransText.Enabled = True
            AndRadio.Enabled = True
            OrRadio.Enabled = True
            ExactEnglishBox.Enabled = True

        Else
            SearchTransText.Text = ""
            SearchTransText.Enabled = False
            SearchWordText.Enabled = True
            ArabicTransliterationBtn.Enabled = True
            AndRadio.Enabled = False
            OrRadio.Enabled = False
            ExactEnglishBox.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Vowel and non-vowel text live in separate files, so changing this box makes resetConfig
    ''' repoint the data paths before the next search.
    ''' </summary>
    Private Sub useVowels_CheckedChanged(sender As Object, e As EventArgs) Handles useVowels.CheckedChanged

        useArabicVowels = useVowels.Checked
        resetConfig()

    End Sub

    ''' <summary>
    ''' Switches between the data files with and without the "(ignore)" suffix through resetConfig.
    ''' </summary>
    Private Sub ignoreBasmallah_CheckedChanged(sender As Object, e As EventArgs) Handles ignoreBasmallah.CheckedChanged

        ignoreBismillah = ignoreBasmallah.Checked
        resetConfig()

    End Sub

    ''' <summary>
    ''' Empties the synonym list but leaves the typed text in place.
    ''' </summary>
    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        SynBox.Items.Clear()
    End Sub

    ''' <summary>
    ''' Shows line N of the surah-names file for surah number N by reading N lines and keeping the
    ''' last one. It also runs when traverse or clearform set the number. Any read error falls back
    ''' to the first surah's name.
    ''' </summary>
    Private Sub SearchSurahNumber_ValueChanged(sender As Object, e As EventArgs) Handles SearchSurahNumber.ValueChanged

        If surahNamesFileLocation = "" Then
            Exit Sub
        End If

        Try
            Dim sr As New StreamReader(surahNamesFileLocation)
            Dim count As Integer = 0
            Dim lookingNumber As Integer = Convert.ToInt32(SearchSurahNumber.Value)

            While count < lookingNumber
                SurahName.Text = sr.ReadLine
                count += 1
            End While
            sr.Close()

        Catch ex As Exception
            SurahName.Text = "Al-Fatihah (The Opening)"
        End Try


    End Sub


    ''' <summary>
    ''' Fills AllWords and AllTrans from the dictionary file, which the word-by-word translation in
    ''' viewSelectedAyahs looks words up in.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        LoadDictionary()
    End Sub

    ''' <summary>
    ''' Writes the chosen verse range with a word-by-word translation, which gives useful output
    ''' only after LoadDictionary has filled AllWords and AllTrans.
    ''' </summary>
    Private Sub viewBtn_Click(sender As Object, e As EventArgs) Handles viewBtn.Click

        viewSelectedAyahs(True)

    End Sub

#End Region

#Region "Searching Methods"

    ''' <summary>
    ''' Counts the words of the selected surah as spaces plus one per verse. "1|1|ab cd ef" counts
    ''' 3, because the header is glued to the first word. The total is returned so traverse can call
    ''' this with showResult False, and AnswerText is set in both modes.
    ''' </summary>
    Function getSurahWords(ByVal showResult As Boolean) As Integer

        Dim line As String = ""
        Dim i As Integer = 0
        Dim sr As StreamReader
        Dim quranSurah, totalWords As Integer
        Dim currentLetter As String = ""
        totalWords = 0
        Dim surahWords As Integer = 1

        If (showResult = True) Then
            RichTextBox1.Text = ""
        End If

        AnswerText.Text = ""

        Try
            sr = New StreamReader(dataFileLocation)

            While (sr.EndOfStream = False)
                line = sr.ReadLine
                quranSurah = getSurahNumber(line)

                If (quranSurah = SearchSurahNumber.Value) Then
                    i = 0
                    surahWords = 1

                    While (i < line.Length)
                        currentLetter = line.Substring(i, 1)

                        ' A single space separates two words, so two spaces in a row would count
                        ' an extra word.
                        If (currentLetter = " ") Then
                            surahWords += 1
                        End If

                        i += 1
                    End While

                    totalWords += surahWords

                    If showResult = True Then
                        ' writeResult takes a string, so the count is converted implicitly and
                        ' shown as "Result = [n]" under the verse.
                        writeResult(line, surahWords)
                    End If

                    line = ""
                ElseIf quranSurah > SearchSurahNumber.Value Then
                    Exit While
                End If
            End While

            AnswerText.Text = "Words: " & totalWords.ToString
            sr.Close()

        Catch ex As Exception
            MsgBox("ERROR 1: " & ex.Message)
        End Try

        Return totalWords

    End Function

    ''' <summary>
    ''' Same spaces-plus-one count over every verse, with no early exit. AnswerText is only touched
    ''' when showResult is True.
    ''' </summary>
    Function getTotalWords(ByVal showResult As Boolean) As Integer

        Dim line As String = ""
        Dim i As Integer = 0
        Dim sr As StreamReader

        Dim currentLetter As String = ""
        Dim totalWords, surahWords As Integer
        totalWords = 0
        surahWords = 1

        If showResult = True Then
            RichTextBox1.Text = ""
            AnswerText.Text = ""
        End If


        Try
            sr = New StreamReader(dataFileLocation)

            While Not (sr.EndOfStream)
                line = sr.ReadLine
                i = 0
                surahWords = 1

                While (i < line.Length)
                    currentLetter = line.Substring(i, 1)

                    If (currentLetter = " ") Then
                        surahWords += 1

                    End If

                    i += 1
                End While

                totalWords += surahWords

                If showResult = True Then
                    writeResult(line, surahWords)
                End If

                line = ""

            End While
            If showResult = True Then
                AnswerText.Text = "Words: " & totalWords.ToString
            End If
            sr.Close()
        Catch ex As Exception
            MsgBox("ERROR 2: " & ex.Message)
        End Try

        Return totalWords

    End Function

    ''' <summary>
    ''' Counts how often the single character chosen in LetterSelect occurs in the selected surah.
    ''' Only verses with at least one occurrence are written, each with its own count. Counting "a"
    ''' in "3|1|ab ba" gives 2. LetterSelect must have a selection, which fillLetters sets.
    ''' </summary>
    Function getSurahLetters(ByVal showResult As Boolean) As Integer

        Dim line As String = ""
        Dim i As Integer = 0
        Dim sr As StreamReader
        Dim quranSurah As Integer

        Dim currentLetter As String = ""

        Dim total As Integer = 0
        Dim totalInSurah As Integer = 0

        If showResult = True Then
            RichTextBox1.Text = ""
            AnswerText.Text = ""
        End If

        Try
            sr = New StreamReader(dataFileLocation)

            While (sr.EndOfStream = False)
                line = sr.ReadLine
                quranSurah = getSurahNumber(line)

                If (quranSurah = SearchSurahNumber.Value) Then
                    i = 0
                    totalInSurah = 0

                    While (i < line.Length)
                        currentLetter = line.Substring(i, 1)

                        If (currentLetter = LetterSelect.SelectedItem.ToString) Then
                            total += 1
                            totalInSurah += 1

                        End If

                        i += 1

                    End While

                    ' Verses without the letter still add nothing to the total, and they are kept
                    ' out of the output.
                    If totalInSurah > 0 Then
                        If showResult = True Then
                            writeResult(line, totalInSurah)
                        End If
                    End If

                    line = ""
                ElseIf quranSurah > SearchSurahNumber.Value Then
                    Exit While
                End If
            End While

            If showResult = True Then
                AnswerText.Text = "The Letter " & LetterSelect.SelectedItem.ToString & " : " & total.ToString
            End If
            sr.Close()
        Catch ex As Exception
            MsgBox("ERROR 3: " & ex.Message)
        End Try

        Return total

    End Function

    ''' <summary>
    ''' Same character count over the whole file. The header digits and "|" are compared too, so
    ''' choosing one of those characters would count header text as well.
    ''' </summary>
    Function getTotalLetters(ByVal showResult As Boolean) As Integer

        Dim line As String = ""
        Dim i As Integer = 0
        Dim sr As StreamReader
        Dim quranSurah As Integer

        Dim currentLetter As String = ""

        Dim total As Integer = 0
        Dim totalInSurah As Integer = 0

        line = ""

        If showResult = True Then
            RichTextBox1.Text = ""
            AnswerText.Text = ""
        End If


        Try
            sr = New StreamReader(dataFileLocation)

            While Not (sr.EndOfStream)
                line = sr.ReadLine
                quranSurah = getSurahNumber(line)

                i = 0
                totalInSurah = 0

                While (i < line.Length)
                    currentLetter = line.Substring(i, 1)

                    If (currentLetter = LetterSelect.SelectedItem.ToString) Then
                        total += 1
                        totalInSurah += 1

                    End If

                    i += 1

                End While

                If totalInSurah > 0 Then
                    If showResult = True Then
                        writeResult(line, totalInSurah)
                    End If
                End If

                line = ""

            End While
            If showResult = True Then
                AnswerText.Text = "The Letter " & LetterSelect.SelectedItem.ToString & " : " & total.ToString
            End If
            sr.Close()


        Catch ex As Exception
            MsgBox("ERROR 4: " & ex.Message)
        End Try

        Return total

    End Function

    ''' <summary>
    ''' Searches the selected surah by an Arabic word, an English word or phrase, or both, and
    ''' returns whether any verse was accepted. The English and Arabic patterns are built first,
    ''' then each verse of the surah is tested: an Arabic match first, and only if that fails a
    ''' translation match.
    ''' </summary>
    Function getSurahSearch(ByVal showResult As Boolean) As Boolean

        Dim currentLine As String = ""
        Dim phrase, translation As String
        Dim wordPhrase As String = ""
        phrase = ""
        Dim hasWord As Boolean = False
        Dim totalWordsFound As Integer = 0

        ' With both boxes empty nothing is searched and the result box is left untouched.
        If SearchTransText.Text = "" And SearchWordText.Text = "" Then
            Return False
        End If

        ' For "sun moon" with exact off, createRegex gives "\bsun\b|moon\b", which matches a
        ' translation containing either word. With exact on, the whole phrase is wrapped as "\bsun
        ' moon\b". The message box shows the pattern before the search starts.
        If SearchTransText.Text.Contains(" ") Then
            If ExactEnglishBox.Checked = True Then
                phrase = "\b" + SearchTransText.Text.Trim + "\b"
            Else
                phrase = createRegex(SearchTransText.Text)
            End If

            MsgBox("Phrase: " & phrase)
        ElseIf SearchTransText.Text = "" Then
            phrase = ""
        Else
            If ExactEnglishBox.Checked = True Then
                phrase = "\b" + SearchTransText.Text.Trim + "\b"
            Else
                phrase = SearchTransText.Text.Trim
            End If

        End If

        ' Several Arabic words become an alternation through createRegex and get no prefix
        ' handling.
        If SearchWordText.Text.Contains(" ") Then
            wordPhrase = createRegex(SearchWordText.Text)
            MsgBox("Phrase: " & wordPhrase)
        ElseIf SearchWordText.Text = "" Then
            wordPhrase = ""
        Else
            ' For one Arabic word the pattern allows an optional ال followed by an optional و in
            ' front of it. With exact on, the match must also start and end at word boundaries.
            If ExactArabicBox.Checked = True Then
                wordPhrase = "\b(ال)?(و)?" + SearchWordText.Text + "\b"
            Else
                wordPhrase = "(ال)?(و)?" + SearchWordText.Text
            End If

        End If

        If showResult = True Then
            RichTextBox1.Text = ""
        End If

        AnswerText.Text = ""



        Try
            Dim ar As New StreamReader(dataFileLocation)

            While Not (ar.EndOfStream)
                currentLine = ar.ReadLine
                Dim quranSurah As Integer = getSurahNumber(currentLine)

                If quranSurah = SearchSurahNumber.Value Then

                    ' VB's And evaluates both sides, so IsMatch runs even when the Arabic box is
                    ' empty. The text check is what stops the empty pattern, which matches any
                    ' line, from selecting every verse. The searched line includes its
                    ' "surah|ayah|" header.
                    If System.Text.RegularExpressions.Regex.IsMatch(currentLine, wordPhrase) And SearchWordText.Text <> "" Then

                        'When clicking word
                        If Not AndRadio.Checked Then
                            totalWordsFound += 1
                        End If

                        hasWord = True

                        If showResult = True Then
                            If translateBox.Checked Then
                                translation = getTranslation(currentLine)

                                ' In AND mode an Arabic hit is counted and written only when its
                                ' translation also matches the English pattern. OR mode counts it
                                ' on the Arabic match alone. With showResult False, AND mode
                                ' counts nothing.
                                If AndRadio.Checked Then
                                    If System.Text.RegularExpressions.Regex.IsMatch(translation, phrase) And phrase <> "" Then
                                        totalWordsFound += 1
                                        writeResult(currentLine)
                                    End If
                                Else
                                    writeResult(currentLine)
                                End If
                            Else
                                writeResult(currentLine)
                            End If

                        End If

                        ''when clicking translation
                    ElseIf System.Text.RegularExpressions.Regex.IsMatch(getTranslation(currentLine), phrase) And phrase <> "" Then

                        ' Reached when the Arabic side missed or was empty but the translation
                        ' matched. Such verses count only in OR mode, since AND needs both sides.
                        ' getTranslation rereads the translation file from its start for every
                        ' verse tested here.
                        If Not AndRadio.Checked Then
                            hasWord = True
                            writeResult(currentLine)
                            totalWordsFound += 1
                        End If
                    End If
                    currentLine = ""
                ElseIf quranSurah > SearchSurahNumber.Value Then
                    Exit While
                End If
            End While

            ' Written only when the scan finishes. An error inside the loop goes to the catch, and
            ' the count is not shown.
            AnswerText.Text = "Found: " & totalWordsFound.ToString

            ar.Close()

        Catch ex As Exception
            MsgBox("ERROR 5: " & ex.Message)
        End Try

        ' Highlighting runs after all verses are written, over the whole result box: English
        ' matches in orange, Arabic matches in red. An empty pattern highlights nothing.
        boldAllFoundLetters(phrase, 0)
        boldAllFoundLetters(wordPhrase, 1)

        Return hasWord

    End Function

    ''' <summary>
    ''' Same search as getSurahSearch over every verse of the file, with no surah filter and no
    ''' early exit.
    ''' </summary>
    Function getTotalSearch(ByVal showResult As Boolean) As Integer

        Dim currentLine As String = ""
        Dim phrase, translation As String
        Dim wordPhrase As String = ""
        phrase = ""
        Dim hasWord As Boolean = False
        Dim totalWordsFound As Integer = 0

        If SearchTransText.Text = "" And SearchWordText.Text = "" Then
            Return 0
        End If

        If SearchTransText.Text.Contains(" ") Then
            If ExactEnglishBox.Checked = True Then
                phrase = "\b" + SearchTransText.Text.Trim + "\b"
            Else
                phrase = createRegex(SearchTransText.Text)
            End If

            MsgBox("Phrase: " & phrase)
        ElseIf SearchTransText.Text = "" Then
            phrase = ""
        Else
            If ExactEnglishBox.Checked = True Then
                phrase = "\b" + SearchTransText.Text.Trim + "\b"
            Else
                phrase = SearchTransText.Text.Trim
            End If

        End If

        If SearchWordText.Text.Contains(" ") Then
            wordPhrase = createRegex(SearchWordText.Text)
            MsgBox("Phrase: " & wordPhrase)
        ElseIf SearchWordText.Text = "" Then
            wordPhrase = ""

        Else
            If ExactArabicBox.Checked = True Then
                wordPhrase = "\b(ال)?(و)?" + SearchWordText.Text + "\b"
            Else
                wordPhrase = "(ال)?(و)?" + SearchWordText.Text
            End If

        End If


        If showResult = True Then
            RichTextBox1.Text = ""
        End If
        AnswerText.Text = ""


        Try
            Dim ar As New StreamReader(dataFileLocation)

            While Not (ar.EndOfStream)
                currentLine = ar.ReadLine
                Dim quranSurah As Integer = getSurahNumber(currentLine)

                If System.Text.RegularExpressions.Regex.IsMatch(currentLine, wordPhrase) And SearchWordText.Text <> "" Then

                    'When clicking word
                    If Not AndRadio.Checked Then
                        totalWordsFound += 1
                    End If

                    hasWord = True

                    If showResult = True Then
                        If translateBox.Checked Then
                            translation = getTranslation(currentLine)

                            If AndRadio.Checked Then
                                If System.Text.RegularExpressions.Regex.IsMatch(translation, phrase) And phrase <> "" Then
                                    totalWordsFound += 1
                                    writeResult(currentLine)
                                End If
                            Else
                                writeResult(currentLine)
                            End If
                        Else
                            writeResult(currentLine)
                        End If

                    End If

                    ''when clicking translation
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(getTranslation(currentLine), phrase) And phrase <> "" Then

                    If Not AndRadio.Checked Then
                        hasWord = True
                        writeResult(currentLine)
                        totalWordsFound += 1
                    End If
                End If

                currentLine = ""
            End While
            AnswerText.Text = "Found: " & totalWordsFound.ToString
            ar.Close()

        Catch ex As Exception
            MsgBox("ERROR 5: " & ex.Message)
        End Try
        boldAllFoundLetters(phrase, 0)
        boldAllFoundLetters(wordPhrase, 1)

        ' CInt of a VB Boolean gives -1 when a verse was accepted and 0 otherwise.
        Return CInt(hasWord)

    End Function

    ''' <summary>
    ''' Searches the selected surah for any word in the synonym list within the translation,
    ''' optionally combined with the Arabic search text. The list is joined into one alternation and
    ''' used the same way as the English pattern in getSurahSearch.
    ''' </summary>
    Sub getListSurahSearch(ByVal showResult As Boolean)

        Dim currentLine As String = ""
        Dim phrase As String
        Dim hasWord As Boolean = False
        Dim total, counter As Integer
        total = 0
        counter = 0
        phrase = ""

        While counter < SynBox.Items.Count
            phrase += "\b" + SynBox.Items(counter) + "\b|"
            counter += 1
        End While

        ' Items "mercy" and "grace" first give "\bmercy\b|\bgrace\b|". Dropping the last "|" and
        ' appending "\b" then gives "\bmercy\b|\bgrace\b\b".
        phrase = phrase.Substring(0, phrase.Length - 1) & "\b"


        AnswerText.Text = ""

        Dim ar As StreamReader
        Dim quranSurah As Integer

        Try
            ar = New StreamReader(dataFileLocation)

            While Not (ar.EndOfStream)
                currentLine = ar.ReadLine
                quranSurah = getSurahNumber(currentLine)

                If quranSurah = SearchSurahNumber.Value Then


                    ' The Arabic box is matched by plain Contains here, without the prefix pattern
                    ' or regex syntax.
                    If currentLine.Contains(SearchWordText.Text) And SearchWordText.Text <> "" Then

                        If Not AndRadio.Checked Then
                            total += 1
                        End If

                        hasWord = True

                        If showResult = True Then
                            ' When translation is shown, an Arabic hit is written only if its
                            ' translation also matches the list, whichever radio is chosen. AND
                            ' mode leaves the Arabic hit uncounted, so only the translation match
                            ' adds to the total.
                            If translateBox.Checked Then
                                Dim translation As String = getTranslation(currentLine)
                                If System.Text.RegularExpressions.Regex.IsMatch(translation, phrase) And phrase <> "" Then

                                    total += 1
                                    writeResult(currentLine)
                                End If
                            Else
                                writeResult(currentLine)
                            End If

                        End If
                    Else
                        ' Verses without the Arabic text count on a translation match only in OR
                        ' mode.
                        Dim translation As String = getTranslation(currentLine)

                        If System.Text.RegularExpressions.Regex.IsMatch(translation, phrase) And phrase <> "" Then

                            If (Not AndRadio.Checked) Then
                                hasWord = True
                                writeResult(currentLine)
                                total += 1
                            End If
                        End If


                    End If
                    currentLine = ""
                ElseIf quranSurah > SearchSurahNumber.Value Then
                    Exit While
                End If
            End While
            AnswerText.Text = "Found: " & total.ToString
            ar.Close()

        Catch ex As Exception
            MsgBox("ERROR 5: " & ex.Message)
        End Try

        boldAllFoundLetters(phrase, 0)
        ' The raw Arabic search text is used as the red highlight pattern, while the list pattern
        ' is shown in orange.
        boldAllFoundLetters(SearchWordText.Text, 1)
    End Sub

    ''' <summary>
    ''' Same list search as getListSurahSearch over every verse, with no surah filter.
    ''' </summary>
    Sub getListTotalSearch(ByVal showResult As Boolean)

        Dim currentLine As String = ""
        Dim phrase As String
        Dim hasWord As Boolean = False
        Dim total, counter As Integer
        total = 0
        counter = 0
        phrase = ""

        While counter < SynBox.Items.Count
            phrase += "\b" + SynBox.Items(counter) + "\b|"
            counter += 1
        End While

        phrase = phrase.Substring(0, phrase.Length - 1) & "\b"

        AnswerText.Text = ""

        Dim ar As StreamReader
        Dim quranSurah As Integer

        Try
            ar = New StreamReader(dataFileLocation)

            While Not (ar.EndOfStream)
                currentLine = ar.ReadLine
                quranSurah = getSurahNumber(currentLine)

                If currentLine.Contains(SearchWordText.Text) And SearchWordText.Text <> "" Then

                    If Not AndRadio.Checked Then
                        total += 1
                    End If

                    hasWord = True

                    If showResult = True Then
                        If translateBox.Checked Then
                            Dim translation As String = getTranslation(currentLine)
                            If System.Text.RegularExpressions.Regex.IsMatch(translation, phrase) And phrase <> "" Then

                                total += 1
                                writeResult(currentLine)
                            End If
                        Else
                            writeResult(currentLine)
                        End If

                    End If
                Else
                    Dim translation As String = getTranslation(currentLine)

                    If System.Text.RegularExpressions.Regex.IsMatch(translation, phrase) And phrase <> "" Then

                        If (Not AndRadio.Checked) Then
                            hasWord = True
                            writeResult(currentLine)
                            total += 1
                        End If
                    End If


                End If
                currentLine = ""
            End While
            AnswerText.Text = "Found: " & total.ToString
            ar.Close()

        Catch ex As Exception
            MsgBox("ERROR 5: " & ex.Message)
        End Try

        boldAllFoundLetters(phrase, 0)
        boldAllFoundLetters(SearchWordText.Text, 1)
    End Sub

    ''' <summary>
    ''' Finds verses in the selected surah with a word that contains the root letters in order. Each
    ''' verse is split into words at "|", digits and spaces, and each word is tested with checkRoot.
    ''' Matched words are collected in foundWord as "w1|w2|", and the trimmed string is later used
    ''' as a blue highlight alternation.
    ''' </summary>
    Function getRootSurahSearch(ByVal showResult As Boolean) As Boolean

        Dim currentLine As String = ""

        If (SearchRootText.Text = "") Then
            Return False
        End If

        Dim root As String = SearchRootText.Text
        Dim surahWords As String = ""
        Dim totalWords, readingPoint As Integer
        readingPoint = 0
        totalWords = 0
        Dim c As String = ""
        Dim currentword As String = ""
        Dim result1 As String = ""
        Dim addThisLine As Boolean = False
        Dim totalFound As Integer = 0
        Dim foundWord As String = ""

        If showResult = True Then
            RichTextBox1.Text = ""
        End If

        AnswerText.Text = ""

        Try

            Dim ar As New StreamReader(dataFileLocation)

            While Not (ar.EndOfStream)
                currentLine = ar.ReadLine
                Dim quranSurah As Integer = getSurahNumber(currentLine)

                If quranSurah = SearchSurahNumber.Value Then

                    readingPoint = 0

                    While readingPoint < currentLine.Length
                        c = currentLine.Substring(readingPoint, 1)

                        ' Because digits and "|" separate words, the header "2|255|" yields no
                        ' words, and the first word collects only the letters after it.
                        If (System.Text.RegularExpressions.Regex.IsMatch(c, "[\|\d ]")) Then
                            currentword = currentword.Trim


                            If (currentword <> "") Then
                                result1 = checkRoot(currentword, root)

                                If result1 <> "" Then

                                    ' The containment test against the collected string keeps each
                                    ' matched word from being added twice to the highlight
                                    ' pattern.
                                    If Not foundWord.Contains(result1) Then
                                        foundWord += checkRoot(currentword, root)

                                    End If

                                    addThisLine = True
                                End If

                                currentword = ""

                            End If


                        Else
                            currentword += c
                        End If

                        readingPoint += 1
                    End While

                    ' The last word of a line has no trailing delimiter, so it is tested after the
                    ' loop ends.
                    result1 = checkRoot(currentword, root)

                    If result1 <> "" Then
                        If Not foundWord.Contains(result1) Then
                            foundWord += checkRoot(currentword, root)

                        End If

                        addThisLine = True
                        currentword = ""

                    End If

                    If addThisLine Then
                        writeResult(currentLine)
                        totalFound += 1

                    End If

                    addThisLine = False
                    currentLine = ""
                ElseIf quranSurah > SearchSurahNumber.Value Then
                    Exit While
                End If
            End While

            AnswerText.Text = "Found: " & totalFound.ToString
            ar.Close()

        Catch ex As Exception
            MsgBox("ERROR 5: " & ex.Message)
        End Try

        ' "abc|abd|" becomes "abc|abd", a regex alternation of the matched words. The length check
        ' leaves an empty result alone.
        If foundWord.Length > 1 Then
            foundWord = foundWord.Substring(0, foundWord.Length - 1)
        End If

        boldAllFoundLetters(foundWord, 2)
        Return addThisLine

    End Function

    ''' <summary>
    ''' Whole-file root search. It works like getRootSurahSearch, and it also lists the matched
    ''' words in AnswerText.
    ''' </summary>
    Function getRootTotalSearch(ByVal showResult As Boolean) As Boolean

        Dim currentLine As String = ""

        If (SearchRootText.Text = "") Then
            Return False
        End If

        Dim root As String = SearchRootText.Text
        Dim surahWords As String = ""
        Dim totalWords, readingPoint As Integer
        readingPoint = 0
        totalWords = 0
        Dim c As String = ""
        Dim currentword As String = ""
        Dim result1 As String = ""
        Dim addThisLine As Boolean = False
        Dim totalFound As Integer = 0
        Dim foundWord As String = ""

        If showResult = True Then
            RichTextBox1.Text = ""
        End If

        AnswerText.Text = ""

        Try

            Dim ar As New StreamReader(dataFileLocation)

            While Not (ar.EndOfStream)
                currentLine = ar.ReadLine
                Dim quranSurah As Integer = getSurahNumber(currentLine)
                readingPoint = 0

                While readingPoint < currentLine.Length
                    c = currentLine.Substring(readingPoint, 1)

                    If (System.Text.RegularExpressions.Regex.IsMatch(c, "[\|\d ]")) Then
                        currentword = currentword.Trim


                        If (currentword <> "") Then
                            result1 = checkRoot(currentword, root)

                            If result1 <> "" Then

                                If Not foundWord.Contains(result1) Then
                                    foundWord += result1

                                End If
                                addThisLine = True
                                ' Clearing the result and the word after each match keeps one
                                ' token from leaking into the next test.
                                result1 = ""

                            End If

                            currentword = ""
                        End If

                    Else
                        currentword += c
                    End If

                    readingPoint += 1
                End While

                result1 = checkRoot(currentword, root)

                If result1 <> "" Then
                    If Not foundWord.Contains(result1) Then
                        foundWord += result1

                    End If

                    addThisLine = True
                    result1 = ""
                    currentword = ""

                End If

                If addThisLine Then
                    writeResult(currentLine)
                    totalFound += 1
                    addThisLine = False
                End If

                addThisLine = False
                result1 = ""
                currentLine = ""
            End While

            ar.Close()

        Catch ex As Exception
            MsgBox("ERROR 5: " & ex.Message)
        End Try

        Try
            ' The trailing "|" added by checkRoot is removed so the alternation does not end in an
            ' empty branch.
            If foundWord.Length > 1 Then
                foundWord = foundWord.Substring(0, foundWord.Length - 1)
            End If
        Catch er As Exception
            MsgBox(foundWord)
        End Try


        boldAllFoundLetters(foundWord, 2)
        ' With three matching verses and the words "abc|abd", this reads "Found: 3 (abc, abd)".
        AnswerText.Text = "Found: " & totalFound.ToString & " (" & foundWord.Replace("|", ", ") & ")"
        Return addThisLine

    End Function

    ''' <summary>
    ''' Writes the verses of the selected surah whose ayah number lies between verseStart and
    ''' verseEnd inclusive, each followed by a word-by-word translation instead of the full one.
    ''' There is no Try here, so a read or parse error reaches the click handler.
    ''' </summary>
    Sub viewSelectedAyahs(ByVal showResult As Boolean)
        Dim currentLine As String = ""
        Dim counter As Integer = 0


        If showResult = True Then
            RichTextBox1.Text = ""
        End If

        AnswerText.Text = ""

        Dim ar As New StreamReader(dataFileLocation)
        Dim surahNumber, ayahNumber As Integer

        While Not (ar.EndOfStream)
            currentLine = ar.ReadLine
            surahNumber = getSurahNumber(currentLine)
            ayahNumber = getAyahNumber(currentLine)

            If surahNumber = SearchSurahNumber.Value Then

                ' Both ends of the range are inclusive, so a start of 3 and an end of 5 writes
                ' ayahs 3, 4 and 5.
                If (ayahNumber >= verseStart.Value And ayahNumber <= verseEnd.Value) Then
                    If showResult = True Then
                        writeResult(currentLine, "", True)
                    End If
                    currentLine = ""
                End If
            ElseIf (surahNumber > SearchSurahNumber.Value) Then
                Exit While
            End If
        End While

        ar.Close()

    End Sub

#End Region

    ''' <summary>
    ''' Builds one summary row per surah from a single pass over the file. When a line's surah
    ''' number is above the last one seen, the surah is recounted with getSurahWords and its verse
    ''' count is read from the verses file. Each new surah therefore costs another scan of the data
    ''' file. 30 words over 7 verses gives 4.29 words per verse.
    ''' </summary>
    Sub traverse()

        Dim currentLine As String = ""
        Dim quranSurah As Integer
        Dim tempSurah As Integer = 0
        Dim surahWords As Integer = 0
        Dim numberOfAyahs As Integer = 0

        Dim wordsPerVerse As Double = 0

        currentLine = ""
        RichTextBox1.Text = ""
        AnswerText.Text = ""

        RichTextBox1.AppendText("Surah" & vbTab & "Verse" & vbTab & "Words" & vbTab & "Words Per Verse" & vbLf)

        Try
            Dim sr As New StreamReader(dataFileLocation)

            While Not (sr.EndOfStream)

                quranSurah = 0
                currentLine = sr.ReadLine
                quranSurah = getSurahNumber(currentLine)

                If quranSurah > tempSurah Then
                    ' getSurahWords reads the surah from this control, so it must be set first.
                    ' Setting it also updates SurahName through the ValueChanged handler.
                    SearchSurahNumber.Value = quranSurah

                    tempSurah = quranSurah
                    surahWords = getSurahWords(False)

                    numberOfAyahs = getNumberOfAyahs(quranSurah)
                    ' A verse count of zero would make this Double division give Infinity or NaN
                    ' rather than throw.
                    wordsPerVerse = Math.Round(surahWords / numberOfAyahs, 2)

                    RichTextBox1.AppendText(quranSurah.ToString _
                                            & vbTab & numberOfAyahs.ToString _
                                            & vbTab & surahWords.ToString _
                                            & vbTab & wordsPerVerse.ToString _
                                            & vbLf)
                End If

            End While
            sr.Close()

        Catch ex As Exception
            MsgBox("ERROR 6: " & ex.Message)
        End Try

    End Sub


#Region "More Percise Statistics"

    ''' <summary>
    ''' Builds AllWords for the dictionary chain from the header-free verse file. The repetition
    ''' counts and the list are cleared first. index is set to -1 so that nextWord's pre-increment
    ''' sends entry 0 first.
    ''' </summary>
    Sub findAllWordsForDictionary()

        ReDim AllUniqueWordRepititions(17900)

        AllWords.Items.Clear()
        index = -1

        RichTextBox1.Text = ""
        Dim currentLine As String = ""
        Dim currentWord As String = ""

        Dim starter As Integer = 0
        Dim placer As Integer = 0
        Dim total As Integer = 1

        Dim reading As Integer = 0

        Dim sr As StreamReader

        sr = New StreamReader(dataFileLocationMinusSurah)

        While Not (sr.EndOfStream)
            currentLine = sr.ReadLine
            starter = 0
            placer = 0
            total = 1

            While (starter < currentLine.Length)

                If currentLine.Substring(starter, 1) = " " Then

                    ' Splits by hand. For "ab cd", the space at position 2 cuts Substring(0, 3) =
                    ' "ab ", trimmed to "ab". placer then moves to the space and total restarts at
                    ' 1.
                    currentWord = currentLine.Substring(placer, total).Trim

                    ' alreadyExists both tests the word and, on a hit, bumps that entry's
                    ' repetition count. Single-character words report as existing, so they are
                    ' never added.
                    If Not alreadyExists(currentWord) Then
                        AllWords.Items.Add(currentWord)
                    End If

                    placer = starter
                    total = 1

                Else
                    total += 1
                End If

                starter += 1
            End While

            ' total exceeds the line length only when the line has no space, since it starts at 1
            ' and grows once per character. "abc" ends with total 4, so the whole line from 0 is
            ' taken. For "ab cd", Substring(2, 3) = " cd" becomes "cd".
            If total > currentLine.Length Then
                currentWord = currentLine.Substring(placer, currentLine.Length).Trim
            Else
                currentWord = currentLine.Substring(placer, total).Trim
            End If

            If Not alreadyExists(currentWord) Then
                AllWords.Items.Add(currentWord)
            End If

        End While
        sr.Close()

    End Sub

    ''' <summary>
    ''' Lists each distinct word with its number of occurrences, as "word | n". Words are split on
    ''' single spaces from the header-free file, and forms with a leading ال or و are folded into an
    ''' existing entry by alreadyExists.
    ''' </summary>
    Sub findAllWordsForUniqueWords()

        ReDim AllUniqueWordRepititions(17900)

        AllWords.Items.Clear()

        RichTextBox1.Text = ""
        Dim currentLine As String = ""
        Dim currentWord As String = ""

        Dim starter As Integer = 0

        Dim sr As StreamReader

        sr = New StreamReader(dataFileLocationMinusSurah)

        While Not (sr.EndOfStream)
            currentLine = sr.ReadLine
            For Each word As String In currentLine.Split(" "c)
                currentWord = word

                If Not alreadyExists(currentWord) Then
                    AllWords.Items.Add(currentWord)
                End If
            Next

        End While
        sr.Close()

        starter = 0
        Dim totalWords As Integer = AllWords.Items.Count
        Dim count As Integer = 0

        While starter < totalWords

            RichTextBox1.AppendText(AllWords.Items(starter).ToString & " | ")
            ' The +1 adds the first occurrence, which alreadyExists does not count, because it
            ' only counts words that fold into an existing entry.
            count = AllUniqueWordRepititions(starter) + 1
            RichTextBox1.AppendText(count.ToString & vbLf)
            starter += 1
        End While

        currentLine = ""

    End Sub

    ''' <summary>
    ''' Produces the same report as findAllWordsForUniqueWords, but splits lines with the
    ''' placer/total scan used by findAllWordsForDictionary.
    ''' </summary>
    Sub findAllWordsForUniqueWords_OLD()

        ReDim AllUniqueWordRepititions(17900)

        AllWords.Items.Clear()

        RichTextBox1.Text = ""
        Dim currentLine As String = ""
        Dim currentWord As String = ""

        Dim starter As Integer = 0
        Dim placer As Integer = 0
        Dim total As Integer = 1

        Dim reading As Integer = 0

        Dim sr As StreamReader

        sr = New StreamReader(dataFileLocationMinusSurah)

        While Not (sr.EndOfStream)
            currentLine = sr.ReadLine
            starter = 0
            placer = 0
            total = 1

            While (starter < currentLine.Length)

                If currentLine.Substring(starter, 1) = " " Then

                    currentWord = currentLine.Substring(placer, total).Trim

                    If Not alreadyExists(currentWord) Then
                        AllWords.Items.Add(currentWord)
                    End If

                    placer = starter
                    total = 1

                Else
                    total += 1
                End If

                starter += 1
            End While

            If total > currentLine.Length Then
                currentWord = currentLine.Substring(placer, currentLine.Length).Trim
            Else
                currentWord = currentLine.Substring(placer, total).Trim
            End If

            If Not alreadyExists(currentWord) Then
                AllWords.Items.Add(currentWord)
            End If

        End While
        sr.Close()

        starter = 0
        Dim totalWords As Integer = AllWords.Items.Count
        Dim count As Integer = 0

        While starter < totalWords

            RichTextBox1.AppendText(AllWords.Items(starter).ToString & " | ")
            count = AllUniqueWordRepititions(starter) + 1
            RichTextBox1.AppendText(count.ToString & vbLf)
            starter += 1
        End While

        currentLine = ""

    End Sub

    ''' <summary>
    ''' Writes one row per verse: "surah|ayah", word count, letter count and letters per word
    ''' rounded to 2 places. Letters exclude spaces, "|" and digits, so "1|1|ab cde" gives 2 words,
    ''' 5 letters and 2.5.
    ''' </summary>
    Sub findNumberOfWordsAndLettersForAllVerses()

        Dim sr As New StreamReader(dataFileLocation)
        Dim currentline As String = ""
        Dim totalWords As Integer = 0
        Dim totalLetters As Integer = 0
        Dim lettersPerWord As Double = 0
        Dim text As String = ""

        RichTextBox1.Text = "Ayah" & vbTab & "Words" & vbTab & "   Letters  Letters/Word" & vbLf

        While Not (sr.EndOfStream)
            currentline = sr.ReadLine
            totalWords = findWordsOrLettersPerVerse(currentline)
            totalLetters = findWordsOrLettersPerVerse(currentline, False)

            ' The word count is at least 1, because it is spaces plus one, so this division always
            ' has a nonzero divisor.
            lettersPerWord = totalLetters / totalWords
            lettersPerWord = Math.Round(lettersPerWord, 2)

            text = getSurahNumber(currentline).ToString _
                & "|" & getAyahNumber(currentline).ToString _
                & vbTab & "  " & totalWords.ToString _
                & vbTab & totalLetters.ToString _
                & vbTab & lettersPerWord.ToString

            RichTextBox1.AppendText(text & vbLf)
        End While
        sr.Close()

    End Sub

    ''' <summary>
    ''' Builds an English index: each distinct Arabic word in AllWords, and at the same position in
    ''' AllTrans the translations of every verse it appears in, joined by "!!". AllWords and
    ''' AllTrans must stay equal in length and order, because loadToTxtFile pairs them by position.
    ''' </summary>
    Sub findAllWordsForAllRefrencesEnglish()

        AllWords.Items.Clear()
        AllTrans.Items.Clear()
        RichTextBox1.Text = ""

        Dim currentLine As String = ""
        Dim currentWord As String = ""

        Dim reading As Integer = 0
        Dim indexOfRepeat As Integer = 0

        Dim sr As StreamReader

        sr = New StreamReader(dataFileLocation)

        While Not (sr.EndOfStream)
            currentLine = sr.ReadLine
            ' Fetched once per verse, before the word loop. Each call scans the translation file
            ' from its start.
            Dim translation As String = getTranslation(currentLine)

            For Each word As String In currentLine.Split(" "c)

                currentWord = word

                currentWord.Trim()

                ' Keeps the text after the last "|", so the first word "1|1|abc" becomes "abc"
                ' without its header.
                If currentWord.Contains("|") Then
                    currentWord = currentWord.Substring(currentWord.LastIndexOf("|") + 1)
                End If

                ' getIndexofWord returns -2 for words shorter than 2 characters, which are
                ' skipped, -1 for new words, and otherwise the position of the existing entry,
                ' including entries that differ only by a leading ال or و.
                indexOfRepeat = getIndexofWord(currentWord)

                If indexOfRepeat = -1 Then
                    AllWords.Items.Add(currentWord)
                    AllTrans.Items.Add(translation)

                ElseIf indexOfRepeat = -2 Then

                Else
                    Dim origionalText As String = ""
                    origionalText = AllTrans.Items(indexOfRepeat)

                    AllTrans.Items(indexOfRepeat) = origionalText _
                        & "!!" & translation

                End If

            Next

        End While
        sr.Close()

    End Sub

    ''' <summary>
    ''' Same index as the English one, but AllVerses stores the whole verse lines, header included,
    ''' joined by "!!" per word.
    ''' </summary>
    Sub findAllWordsForAllRefrencesArabic()
        AllWords.Items.Clear()
        AllVerses.Items.Clear()

        RichTextBox1.Text = ""
        Dim currentLine As String = ""
        Dim currentWord As String = ""

        Dim reading As Integer = 0
        Dim indexOfRepeat As Integer = 0

        Dim sr As StreamReader

        sr = New StreamReader(dataFileLocation)

        While Not (sr.EndOfStream)
            currentLine = sr.ReadLine

            For Each word As String In currentLine.Split(" "c)

                currentWord = word

                currentWord.Trim()

                If currentWord.Contains("|") Then
                    currentWord = currentWord.Substring(currentWord.LastIndexOf("|") + 1)
                End If

                indexOfRepeat = getIndexofWord(currentWord)

                If indexOfRepeat = -1 Then
                    AllWords.Items.Add(currentWord)
                    AllVerses.Items.Add(currentLine)

                ElseIf indexOfRepeat = -2 Then

                Else
                    Dim origionalText As String = ""
                    origionalText = AllVerses.Items(indexOfRepeat)

                    AllVerses.Items(indexOfRepeat) = origionalText _
                        & "!!" & currentLine

                End If
            Next

        End While
        sr.Close()

    End Sub

#End Region

    ''' <summary>
    ''' Only waits five seconds on the worker thread. The page work happens in RunWorkerCompleted,
    ''' which BackgroundWorker raises on the UI thread that started it, so the browser control can
    ''' be touched there.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        System.Threading.Thread.Sleep(5000)

    End Sub

    ''' <summary>
    ''' Each round takes the next word, then appends the previous word with the text now in the
    ''' page's "result_box", which answers the word submitted last round. It then puts the new word
    ''' into "text", clicks "gt-submit" and restarts the worker. On the first round prevWord is
    ''' empty.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        Dim nextW As String = ""

        nextW = nextWord()

        RichTextBox1.Text &= prevWord
        RichTextBox1.Text &= " | " & Form1.WebBrowser1.Document.GetElementById("result_box").InnerText & vbLf

        Form1.WebBrowser1.Document.GetElementById("text").InnerText = nextW
        Form1.WebBrowser1.Document.GetElementById("gt-submit").InvokeMember("click")

        prevWord = nextW

        If BackgroundWorker1.IsBusy <> True Then
            ' Start the asynchronous operation.
            BackgroundWorker1.RunWorkerAsync()
        End If

    End Sub

    ''' <summary>
    ''' Pre-increments the shared index and returns that entry, so a start of -1 yields entry 0
    ''' first.
    ''' </summary>
    Function nextWord() As String
        index += 1
        Return AllWords.Items(index)
    End Function

    ''' <summary>
    ''' Reads "Quran Dictionary.txt" under ConfigPath into the parallel AllWords and AllTrans lists.
    ''' A line "abc | sun" has its "|" at 4: the word is Substring(0, 3) = "abc" and the translation
    ''' starts at 6, giving "sun". The format therefore needs one space on each side of "|".
    ''' </summary>
    Sub LoadDictionary()

        Dim line As String = ""
        AllWords.Items.Clear()
        AllTrans.Items.Clear()

        Try

            Dim sr As New StreamReader(ConfigForm.ConfigPath.Text & "Quran Dictionary.txt")

            While Not (sr.EndOfStream)
                line = sr.ReadLine

                ' A line without "|" makes IndexOf return -1 and Substring throw. The handler
                ' then reports it and ends loading at that line, and the entries already added are
                ' kept.
                AllWords.Items.Add(line.Substring(0, line.IndexOf("|") - 1))
                AllTrans.Items.Add(line.Substring(line.IndexOf("|") + 2))

            End While
            sr.Close()
        Catch ex As Exception
            MsgBox("ERROR 9: " & ex.Message)
        End Try

    End Sub


#Region "Advanced Methods"

    ''' <summary>
    ''' Grows a prefix until it contains "|" and parses what comes before it. For "114|1|...", c
    ''' reaches 4 at "114|" and Substring(0, 3) gives 114. A line without "|" makes Substring throw
    ''' once c passes the length.
    ''' </summary>
    Function getSurahNumber(ByVal ayahText As String) As Integer

        Dim builtString As String = ""
        Dim c As Integer = 1

        While Not (ayahText.Substring(0, c).Contains("|"))
            c += 1
        End While

        builtString = ayahText.Substring(0, c - 1)
        Return Integer.Parse(builtString)

    End Function

    ''' <summary>
    ''' The order of these entries is the index that GoStats_Click dispatches on.
    ''' </summary>
    Public Sub setAdvancedStats()
        AdvStatsBox.Items.Add("Show number of words in selected Surah")
        AdvStatsBox.Items.Add("Show number of selected letter in selected Surah")
        AdvStatsBox.Items.Add("Show number of selected letter in whole Quran")
        AdvStatsBox.Items.Add("Show number of verses, words and words/verse")
        AdvStatsBox.Items.Add("Show number of words, letters and letters/verse")
        AdvStatsBox.Items.Add("Show number of words in whole Quran")
        AdvStatsBox.Items.Add("Show unique words")
        AdvStatsBox.Items.Add("Create unique words index (Arabic)")
        AdvStatsBox.Items.Add("Create unique words index (English)")
        AdvStatsBox.Items.Add("Create Dictionary (Takes about 15 hours)")

    End Sub

    ''' <summary>
    ''' Finds the first "|", then grows a window after it until it holds the second "|". For
    ''' "2|255|text", firstIndex is 1, c stops at 4 on "255|", and Substring(2, 3) gives 255.
    ''' </summary>
    Function getAyahNumber(ByVal ayahText As String) As Integer

        Dim builtString As String = ""
        Dim firstIndex As Integer = 0
        Dim c As Integer = 1

        While Not (ayahText.Substring(firstIndex, 1) = "|")
            firstIndex += 1
        End While

        While Not (ayahText.Substring(firstIndex + 1, c).Contains("|"))
            c += 1

        End While

        builtString = ayahText.Substring(firstIndex + 1, c - 1)
        Return Integer.Parse(builtString)

    End Function

    ''' <summary>
    ''' Line N of the verses file holds the verse count of surah N, so N lines are read and the last
    ''' is parsed. After a read error the message is shown, current stays empty, and Integer.Parse
    ''' throws to the caller.
    ''' </summary>
    Function getNumberOfAyahs(ByVal surah As Integer) As Integer

        Dim c As Integer = 0
        Dim sr As StreamReader
        Dim current As String = ""

        Try
            sr = New StreamReader(versesFileLocation)

            While Not (c = surah)
                current = sr.ReadLine
                c += 1
            End While
            sr.Close()
        Catch ex As Exception
            MsgBox("ERROR 7: " & ex.Message)

        End Try
        Return Integer.Parse(current)

    End Function

    ''' <summary>
    ''' Splits at the last "|": "2|255|text" gives "2|255".
    ''' </summary>
    Function getAyahHeader(ByRef ayah As String) As String

        Return ayah.Substring(0, ayah.LastIndexOf("|")).Trim

    End Function

    ''' <summary>
    ''' Splits at the last "|": "2|255|text" gives "text", so the verse text itself must not contain
    ''' "|".
    ''' </summary>
    Function getVerseOnly(ByRef ayah As String) As String

        Return ayah.Substring(ayah.LastIndexOf("|") + 1).Trim

    End Function

    ''' <summary>
    ''' Turns space-separated words into a regex alternation. Each word closed by a space gets "\b"
    ''' on both sides. The last word has only a closing "\b", because it is appended without the
    ''' leading one. "sun moon" becomes "\bsun\b|moon\b".
    ''' </summary>
    Function createRegex(ByVal searchWords As String) As String

        Dim readingPoint As Integer = 0

        Dim letter As String = ""
        Dim regx As String = ""

        Dim wordLetters, wordWonStep As Integer
        Dim startPoint, endPoint As Integer

        wordWonStep = 0
        startPoint = 0
        endPoint = 0

        wordLetters = searchWords.Length

        While readingPoint < wordLetters
            wordWonStep += 1
            letter = searchWords.Substring(readingPoint, 1)

            If (letter = " ") Then
                ' A leading, doubled or trailing space gives an empty word, which is left out: an
                ' empty alternative would match every verse.
                If searchWords.Substring(startPoint, wordWonStep).Trim <> "" Then
                    regx &= "\b" & searchWords.Substring(startPoint, wordWonStep).Trim & "\b|"
                End If
                ' startPoint moves to the space itself, and the next chunk's Trim removes it.
                ' wordWonStep restarts so the next chunk is measured from that space.
                startPoint = readingPoint
                wordWonStep = 0
            End If

            readingPoint += 1
        End While

        ' Input of one character returns an empty pattern. The callers only pass text that
        ' contains a space.
        If wordLetters > 1 Then
            If searchWords.Substring(startPoint, wordWonStep + 1).Trim <> "" Then
                regx &= searchWords.Substring(startPoint, wordWonStep + 1).Trim & "\b"
            Else
                ' A trailing space leaves the last chunk blank, so the "|" after the previous word
                ' is trimmed instead of leaving an empty alternative.
                regx = regx.TrimEnd("|"c)
            End If
        End If

        Return regx

    End Function

    ''' <summary>
    ''' Decides whether a word already has an entry in AllWords and, if so, counts the repeat at
    ''' that entry's position. The word matches as itself, with ال or و put in front, or with a
    ''' leading ال or و taken off. "و" followed by a word folds into that word's entry. Any
    ''' one-character word reports True without counting, which keeps such words out of the list.
    ''' </summary>
    Function alreadyExists(ByVal word As String) As Boolean

        If word.Length = 1 Then
            Return True
        End If

        Dim wordLength As Integer

        Dim preAdd1 As String = ""
        Dim preAdd2 As String = ""
        Dim preAdd3 As String = ""
        Dim startReplacement As String = "ال"
        Dim startReplacement2 As String = "و"

        Dim indexPos As Integer = 0

        preAdd1 = startReplacement & word
        preAdd2 = startReplacement2 & word

        If (AllWords.Items.Contains(word) = True) Then
            indexPos = AllWords.Items.IndexOf(word)

            AllUniqueWordRepititions(indexPos) += 1

            Return True

        ElseIf (AllWords.Items.Contains(preAdd1) = True) Then
            indexPos = AllWords.Items.IndexOf(preAdd1)

            AllUniqueWordRepititions(indexPos) += 1

            Return True

        ElseIf (AllWords.Items.Contains(preAdd2) = True) Then
            indexPos = AllWords.Items.IndexOf(preAdd2)

            AllUniqueWordRepititions(indexPos) += 1

            Return True
        Else
            wordLength = word.Length

            ' Prefix stripping needs more than two characters, so the remainder is never empty.
            If wordLength > 2 Then
                Dim currentPrefix As String = word.Substring(0, 2)

                If currentPrefix = startReplacement Then

                    If (AllWords.Items.Contains(word.Substring(2, wordLength - 2)) = True) Then
                        indexPos = AllWords.Items.IndexOf(word.Substring(2, wordLength - 2))

                        AllUniqueWordRepititions(indexPos) += 1

                        Return True
                    End If
                End If

                currentPrefix = word.Substring(0, 1)

                If currentPrefix = startReplacement2 Then

                    If (AllWords.Items.Contains(word.Substring(1, wordLength - 1)) = True) Then
                        indexPos = AllWords.Items.IndexOf(word.Substring(1, wordLength - 1))

                        AllUniqueWordRepititions(indexPos) += 1

                        Return True
                    End If
                End If

            End If

            Return False
        End If

    End Function

    ''' <summary>
    ''' Lookup variant of alreadyExists that returns a position instead of counting: -2 for words
    ''' under 2 characters, -1 when no form matches, and otherwise the entry index. The forms are
    ''' tried in the same order: the word, then with ال or و added, then with ال or و removed.
    ''' </summary>
    Function getIndexofWord(ByVal word As String) As Integer

        If word.Length < 2 Then
            Return -2
        End If

        Dim preAdd1 As String = ""
        Dim preAdd2 As String = ""
        Dim startReplacement As String = "ال"
        Dim startReplacement2 As String = "و"

        preAdd1 = startReplacement & word
        preAdd2 = startReplacement2 & word

        If (AllWords.Items.Contains(word) = True) Then
            Return AllWords.Items.IndexOf(word)

        ElseIf (AllWords.Items.Contains(preAdd1) = True) Then

            Return AllWords.Items.IndexOf(preAdd1)

        ElseIf (AllWords.Items.Contains(preAdd2) = True) Then

            Return AllWords.Items.IndexOf(preAdd2)

        Else
            Dim wordLength As Integer = word.Length

            If wordLength > 2 Then

                Dim miniWord As String = word.Substring(2, wordLength - 2)
                Dim prefix As String = word.Substring(0, 2)

                If prefix = startReplacement Then

                    If (AllWords.Items.Contains(miniWord) = True) Then
                        Return AllWords.Items.IndexOf(miniWord)
                    End If
                End If

                miniWord = word.Substring(1, wordLength - 1)
                prefix = word.Substring(0, 1)

                If prefix = startReplacement2 Then

                    If (AllWords.Items.Contains(miniWord) = True) Then
                        Return AllWords.Items.IndexOf(miniWord)
                    End If
                End If
            End If

            Return -1
        End If

    End Function

    ''' <summary>
    ''' Scans a whole line, header included. Words are spaces plus one, and letters are every
    ''' character except spaces, "|" and digits. The flag picks which count is returned.
    ''' </summary>
    Function findWordsOrLettersPerVerse(ByVal verse As String, Optional ByVal findWords As Boolean = True) As Integer

        Dim letter As String = ""

        Dim readingPoint As Integer = 0
        Dim words, lettersTotal As Integer
        words = 0
        lettersTotal = 0

        While readingPoint < verse.Length
            letter = verse.Substring(readingPoint, 1)

            If (letter = " ") Then
                words += 1

            ElseIf Not System.Text.RegularExpressions.Regex.IsMatch(letter, "[\|\d]") Then
                lettersTotal += 1

            End If

            readingPoint += 1
        End While

        If findWords = True Then
            Return words + 1
        Else
            Return lettersTotal
        End If

    End Function

    ''' <summary>
    ''' Tests whether the root's letters appear in the word in root order. After each letter is
    ''' found, the working word is cut to start at that letter, so the next search only looks at or
    ''' after it. On success the word is returned with a trailing "|" for the caller's alternation,
    ''' and on failure an empty string. A word "abcd" with root "bd" passes; root "db" fails.
    ''' </summary>
    Function checkRoot(ByVal thisWord As String, ByVal root As String) As String


        Dim currentLetter As String = ""
        Dim workingWord As String = thisWord
        Dim stepPerLetter, newStart As Integer
        Dim newWord As String = ""

        Try
            While stepPerLetter < root.Length
                currentLetter = root.Substring(stepPerLetter, 1)

                If workingWord.Contains(currentLetter) Then
                    newStart = myIndexOf(workingWord, currentLetter)
                    workingWord = workingWord.Substring(newStart)
                    stepPerLetter += 1
                Else
                    Return ""
                End If

            End While


        Catch ex As Exception
            MsgBox("Error 10:" & ex.Message)
        End Try


        Return thisWord & "|"

    End Function

    ''' <summary>
    ''' Returns the first position of a one-character string, or -1. checkRoot only calls it after
    ''' Contains has found the letter.
    ''' </summary>
    Function myIndexOf(ByVal word As String, ByVal letter As String) As Integer

        Dim currentLead As String = ""
        Dim index As Integer = 0
        While index < word.Length

            currentLead = word.Substring(index, 1)
            If currentLead = letter Then

                Return index
            End If
            index += 1

        End While

        Return -1

    End Function

#End Region

#Region "Extra Settings"

    ''' <summary>
    ''' Each line of the letters file becomes one LetterSelect entry. The first entry is selected so
    ''' the letter counts always have a SelectedItem. An empty file makes that assignment throw
    ''' outside the Try, and the exception reaches MainMenu_Load's handler.
    ''' </summary>
    Sub fillLetters()

        Try
            Dim sr As New StreamReader(letterFileLocation)

            While Not sr.EndOfStream
                LetterSelect.Items.Add(sr.ReadLine)
            End While

            sr.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        LetterSelect.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Builds all file paths from ConfigPath, which must end with a separator, as MainMenu_Load
    ''' sets it. Vowels pick "quran-simple" over "quran-simple-clean", and ignoreBismillah adds the
    ''' "(ignore)" variant. The other files are the same in all four cases.
    ''' </summary>
    Sub resetConfig()

        If useArabicVowels Then
            If ignoreBismillah Then
                dataFileLocation = ConfigForm.ConfigPath.Text & "quran-simple (ignore).txt"
                dataFileLocationMinusSurah = ConfigForm.ConfigPath.Text & "quran-simple (no verses).txt"
            Else
                dataFileLocation = ConfigForm.ConfigPath.Text & "quran-simple.txt"
                dataFileLocationMinusSurah = ConfigForm.ConfigPath.Text & "quran-simple (no verses).txt"
            End If
        Else
            If ignoreBismillah Then
                dataFileLocation = ConfigForm.ConfigPath.Text & "quran-simple-clean (ignore).txt"
                dataFileLocationMinusSurah = ConfigForm.ConfigPath.Text & "quran-simple-clean (no verses).txt"
            Else
                dataFileLocation = ConfigForm.ConfigPath.Text & "quran-simple-clean.txt"
                dataFileLocationMinusSurah = ConfigForm.ConfigPath.Text & "quran-simple-clean (no verses).txt"
            End If
        End If

        surahNamesFileLocation = ConfigForm.ConfigPath.Text & "surah names.txt"
        letterFileLocation = ConfigForm.ConfigPath.Text & "letters.txt"
        versesFileLocation = ConfigForm.ConfigPath.Text & "verses.txt"
        translationFileLocation = ConfigForm.ConfigPath.Text & "quran-translation.txt"
        translationFileLocationMinusSurah = ConfigForm.ConfigPath.Text & "quran-translation (no verses).txt"

    End Sub

#End Region

#Region "Translation"

    ''' <summary>
    ''' Builds the key "surah|ayah|" from the verse's header and returns the text after the last "|"
    ''' of the first translation line that contains the key. The file is read from its start on each
    ''' call. When no line matches, the key is shown in a message box and a fixed notice is returned
    ''' instead.
    ''' </summary>
    Function getTranslation(ByVal arabicText As String) As String

        Dim currentLine As String = ""
        Dim quranAyah As String = ""
        Dim sRaya As StreamReader


        Dim quranAyahNumber As String = "|"
        Dim temp As String = ""

        quranAyahNumber = getSurahNumber(arabicText).ToString & "|" & getAyahNumber(arabicText).ToString & "|"

        sRaya = New StreamReader(translationFileLocation)

        While Not (sRaya.EndOfStream)
            temp = sRaya.ReadLine
            ' Matching by Contains means the first line holding the key anywhere wins. The key's
            ' closing "|" stops "2|25|" from matching "2|255|".
            If (temp.Contains(quranAyahNumber) = True) Then

                quranAyah = temp
                Exit While
            End If
        End While

        sRaya.Close()

        If quranAyah = "" Then
            MsgBox(quranAyahNumber)
            Return "Translation not available"
        Else
            Return quranAyah.Substring(quranAyah.LastIndexOf("|") + 1)
        End If


    End Function

    ''' <summary>
    ''' Translates a verse word by word from AllWords and AllTrans, which LoadDictionary fills. The
    ''' verse text after the header is split with the same placer-style scan as the dictionary
    ''' builder. The translations are joined with " | ".
    ''' </summary>
    Function getWordByWordTranslation(ByVal arabicText As String) As String

        Dim tWord As String = ""
        Dim preAdd1 As String = ""
        Dim preAdd2 As String = ""
        Dim preAdd3 As String = ""
        Dim startReplacement As String = "ال"
        Dim startReplacement2 As String = "و"

        Dim counter As Integer = 0
        Dim currentWord As String = ""
        Dim wLength As Integer = 1
        Dim prevIndex As Integer = 0
        Dim wordIndex As Integer = 0
        Dim trans As String = ""

        arabicText = getVerseOnly(arabicText)

        While counter < arabicText.Length
            If (arabicText.Substring(counter, 1) = " ") Then

                currentWord = arabicText.Substring(prevIndex, wLength).Trim
                preAdd1 = startReplacement & currentWord
                preAdd2 = startReplacement2 & currentWord
                preAdd3 = ""
                tWord = ""
                wordIndex = -1

                ' The stripped forms need more than two characters so that a bare prefix is never
                ' looked up.
                If wLength > 2 Then
                    If currentWord.Substring(0, 2) = startReplacement Then
                        preAdd3 = currentWord.Substring(2)
                    End If
                    If currentWord.Substring(0, 1) = startReplacement2 Then
                        tWord = currentWord.Substring(1)
                    End If
                End If


                ' These checks do not stop at the first hit, so each later matching form
                ' overwrites wordIndex. The last form found in this order decides the translation.
                If (AllWords.Items.Contains(currentWord) = True) Then
                    wordIndex = AllWords.Items.IndexOf(currentWord)

                End If

                If (AllWords.Items.Contains(preAdd1) = True) Then
                    wordIndex = AllWords.Items.IndexOf(preAdd1)


                End If

                If (AllWords.Items.Contains(preAdd2) = True) Then
                    wordIndex = AllWords.Items.IndexOf(preAdd2)


                End If

                If (AllWords.Items.Contains(preAdd3) = True) Then
                    wordIndex = AllWords.Items.IndexOf(preAdd3)
                End If

                If (AllWords.Items.Contains(tWord) = True) Then
                    wordIndex = AllWords.Items.IndexOf(tWord)
                End If

                ' wordIndex stays -1 when no form is found, and Items(-1) throws. The catch then
                ' bolds the untranslated word throughout the result box instead of adding text.
                Try
                    trans = trans + AllTrans.Items(wordIndex) + " | "

                Catch ex As Exception
                    boldAllFoundLetters(currentWord)
                End Try


                prevIndex = counter

                wLength = 1

            Else
                wLength += 1
            End If

            counter += 1
        End While

        ' Same end-of-line rule as the split loop: a line without spaces leaves wLength above the
        ' length, so the whole text from prevIndex is taken.
        If (wLength > arabicText.Length) Then
            currentWord = arabicText.Substring(prevIndex, arabicText.Length).Trim
        Else
            currentWord = arabicText.Substring(prevIndex, wLength).Trim
        End If


        preAdd1 = startReplacement & currentWord
        preAdd2 = startReplacement2 & currentWord
        wordIndex = -1

        ' For the last word only the ال-stripped form is added to the lookups. "N/A" stands in
        ' when there is no ال prefix, so the previous word's stripped form is not reused.
        If (wLength > 2) Then
            If currentWord.Substring(0, 2) = startReplacement Then
                preAdd3 = currentWord.Substring(2)
            Else
                preAdd3 = "N/A"
            End If
        End If

        If (AllWords.Items.Contains(currentWord) = True) Then
            wordIndex = AllWords.Items.IndexOf(currentWord)
        End If

        If (AllWords.Items.Contains(preAdd1) = True) Then
            wordIndex = AllWords.Items.IndexOf(preAdd1)
        End If

        If (AllWords.Items.Contains(preAdd2) = True) Then
            wordIndex = AllWords.Items.IndexOf(preAdd2)
        End If

        If (AllWords.Items.Contains(preAdd3) = True) Then
            wordIndex = AllWords.Items.IndexOf(preAdd3)
        End If

        Try
            trans = trans + AllTrans.Items(wordIndex) + " | "

        Catch ex As Exception
            boldAllFoundLetters(currentWord)
        End Try

        Return trans

    End Function

#End Region

#Region "Extra Visual Methods"

    ''' <summary>
    ''' Appends one result block: a blank line, the verse, then either the word-by-word translation
    ''' or, when translateBox is checked, the full translation. A separator line follows, headed by
    ''' "Result = [n]" when a result is given.
    ''' </summary>
    Sub writeResult(ByVal arabicText As String, Optional ByVal result As String = "", Optional ByVal wordByWord As Boolean = False)

        RichTextBox1.AppendText(vbLf & vbLf & arabicText & vbLf)
        If wordByWord Then
            RichTextBox1.AppendText(getWordByWordTranslation(arabicText) & vbLf)
        Else
            If translateBox.Checked Then
                RichTextBox1.AppendText(getTranslation(arabicText) & vbLf)
            End If
        End If

        If result <> "" Then
            RichTextBox1.AppendText("Result = [" & result & "] " + "---------------------------------------------------------------------------" & vbLf)
        Else
            RichTextBox1.AppendText("---------------------------------------------------------------------------" & vbLf)
        End If

    End Sub

    ''' <summary>
    ''' Appends 47 copies of the same character to the result box.
    ''' </summary>
    Sub addLine()
        Dim count As Integer = 0

        While count < 47
            RichTextBox1.AppendText(Chr(151))
            count += 1
        End While

    End Sub

    ''' <summary>
    ''' Applies bold, and a colour picked by colorGiven, to every match of the pattern in the whole
    ''' result box text: 0 orange, 1 red, 2 blue. Any other value, including the default, only
    ''' bolds. Matches are searched in the text as it is when the method is called, so this must run
    ''' after all results are written.
    ''' </summary>
    Sub boldAllFoundLetters(ByVal theRegex As String, Optional ByVal colorGiven As Integer = -1)


        Dim words As Integer = 0
        Dim stringToBold As String = "a"
        ' The bold font is built once from the result box's font and reused for every match.
        Dim boldFont As Font = New Font(RichTextBox1.Font, FontStyle.Bold)
        words = 0

        Dim found As System.Text.RegularExpressions.Match
        ' Typed text goes into the pattern unescaped, so one that does not parse, such as an
        ' unbalanced bracket, highlights nothing instead of escaping the click handler.
        Try
            found = System.Text.RegularExpressions.Regex.Match(RichTextBox1.Text, theRegex)
        Catch ex As ArgumentException
            Exit Sub
        End Try
        stringToBold = found.Value

        ' A failed match has an empty Value, and so does a zero-length match, so the loop also
        ' stops at the first empty match of a pattern that can match nothing. An empty pattern
        ' changes nothing.
        While stringToBold <> ""


            words = found.Index
            RichTextBox1.Select(words, stringToBold.Length)
            RichTextBox1.SelectionFont = boldFont

            If colorGiven = 0 Then
                RichTextBox1.SelectionColor = Color.Orange
            End If

            If colorGiven = 1 Then
                RichTextBox1.SelectionColor = Color.Red
            End If

            If colorGiven = 2 Then
                RichTextBox1.SelectionColor = Color.Blue
            End If

            found = found.NextMatch
            stringToBold = found.Value
        End While


    End Sub

    ''' <summary>
    ''' A failure while setting any tip is reported once, and the tips after it are skipped.
    ''' </summary>
    Sub setToolTips()

        Try
            ToolTip1.SetToolTip(translateBox, "Toggles English translation")
            ToolTip1.SetToolTip(useVowels, "Toggles Arabic vowels")
            ToolTip1.SetToolTip(ignoreBasmallah, "Ignore Bismillah for all searches, except Advanced Statistics > Show all unique words")
            ToolTip1.SetToolTip(SurahName, "Selected Surah name")
        Catch ex As Exception
            MsgBox("Tool Tip not setup")
        End Try

    End Sub

    ''' <summary>
    ''' Setting these controls raises their change handlers. A changed vowel or Bismillah box reruns
    ''' resetConfig, the translate box re-enables the English controls, and the surah number reloads
    ''' SurahName.
    ''' </summary>
    Sub clearform()
        translateBox.Checked = True
        useVowels.Checked = False
        ignoreBasmallah.Checked = False

        SearchSurahNumber.Value = 1
        LetterSelect.SelectedIndex = 0
        SearchWordText.Text = ""
        SearchTransText.Text = ""
        ExactArabicBox.Checked = True
        ExactEnglishBox.Checked = True
        SynBox.Text = ""
        SynBox.Items.Clear()
        SearchRootText.Text = ""

        AnswerText.Text = ""
        RichTextBox1.Text = ""

    End Sub

#End Region

#Region "Testing Methods"

    ''' <summary>
    ''' Writes one line per AllWords entry to "UniqueWords.txt", resolved against the current
    ''' working directory, as the word, a tab and its collected entries. Index 7 pairs AllWords with
    ''' AllVerses and 8 with AllTrans, which matches the index each of those menu entries builds, so
    ''' it should run after the matching build.
    ''' </summary>
    Sub loadToTxtFile()
        Dim tester As Integer = 0
        Dim sw As New StreamWriter("UniqueWords.txt")

        If AdvStatsBox.SelectedIndex = 7 Then
            For Each word In AllWords.Items
                ' tester tracks the position because the loop variable is not used. The paired
                ' list must have at least as many entries as AllWords.
                sw.WriteLine(AllWords.Items(tester) + ControlChars.Tab + AllVerses.Items(tester))
                tester += 1
            Next
        ElseIf AdvStatsBox.SelectedIndex = 8 Then
            For Each word In AllWords.Items
                sw.WriteLine(AllWords.Items(tester) + ControlChars.Tab + AllTrans.Items(tester))
                tester += 1
            Next
        End If

        sw.Close()

    End Sub

    ''' <summary>
    ''' Replaces the result box with the AllVerses entries, one per AllWords entry. It needs the
    ''' Arabic index built first so that both lists have the same length.
    ''' </summary>
    Sub loadToResult()
        Dim tester As Integer = 0
        RichTextBox1.Text = ""

        For Each word In AllWords.Items
            Dim verse As String = AllVerses.Items(tester)
            RichTextBox1.AppendText(verse + vbLf)
            tester += 1
        Next
    End Sub

    ''' <summary>
    ''' Reads the translation and data files in step and shows the "surah|ayah|" key of every
    ''' translation line whose data line of the same position does not contain it. The loop stops at
    ''' the end of the shorter file, then shows the last key checked.
    ''' </summary>
    Sub checkArabic()

        Dim transcritLine As String = ""
        Dim teaxtLine As String = ""
        Dim useString As String = ""

        Try
            Dim srT As New StreamReader(translationFileLocation)
            Dim dataT As New StreamReader(dataFileLocation)

            While Not (srT.EndOfStream Or dataT.EndOfStream)
                transcritLine = srT.ReadLine
                teaxtLine = dataT.ReadLine

                useString = getSurahNumber(transcritLine).ToString() & "|" & getAyahNumber(transcritLine).ToString() + "|"

                If teaxtLine.Contains(useString) = False Then
                    MsgBox(useString)
                End If
            End While

            MsgBox("Done: " & useString)
            srT.Close()
            dataT.Close()
        Catch er As Exception
            MsgBox("ERROR 8: " & er.Message)

        End Try


    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs)
        thesaurus.Visible = True
    End Sub

#End Region


    ''' <summary>
    ''' Exports the current index built from AdvStatsBox entry 7 or 8 to the text file.
    ''' </summary>
    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click

        loadToTxtFile()

    End Sub

    ''' <summary>
    ''' Shows the AllVerses contents from the Arabic index in the result box.
    ''' </summary>
    Private Sub Button3_Click_1(sender As Object, e As EventArgs) Handles Button3.Click

        loadToResult()

    End Sub
End Class
