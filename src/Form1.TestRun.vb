' Runs one pass through a quiz on the form: moving between questions, keeping the ticked answers,
' laying out and drawing the question text word by word, counting down the time and scoring at the
' end. Navigation always saves the open question's ticks into _answers first, then changes
' _currentQuestion, rebuilds the answer boxes through ShowQuestion (which calls LayoutQuestionText
' to fill _wordLayout) and repaints. _answers, _questionCorrect and _questions share one index,
' and each _questions entry holds the text at index 1, the offered answers at 2, the right answers
' at 3 and a topic index last. The test ends either by going past the last question or by
' OnSecondTick reaching zero, and in both cases _isReviewMode is set before ShowResults scores the
' run and redraws the current question in its locked review form.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits Form


    'velikost hlavniho okna

    'okno displeje na cas

    'okno textu

    'checboxy moznosti

    'latka otazek/odpovedi


    'SHOW text

    Public Sub dalsi_otazka(Optional ByVal konec As Boolean = False)
        ' SaveCurrentAnswer writes into _answers(_currentQuestion), so it has to run while the
        ' index still points at the question being left.
        SaveCurrentAnswer()
        ' Below the last question, the index moves by one, or jumps to the last question when
        ' konec is set; on the last question the same call ends the test. Example: with 10
        ' questions, index 9 goes to the results.
        If _currentQuestion < _questionCount - 1 Then
            If konec Then
                _currentQuestion = _questionCount - 1
            Else
                _currentQuestion = _currentQuestion + 1
            End If
            ' ShowQuestion refills _wordLayout through LayoutQuestionText, so Redraw must come
            ' after it to paint the new question's text.
            ShowQuestion()
            Redraw()
        Else
            ' _isReviewMode has to be set before ShowResults, which otherwise does nothing; it also
            ' switches PaintBanner to its finished layout.
            _isReviewMode = True
            ShowResults()
        End If
    End Sub

    'vyhodnoceni ulohy
    Private Sub ShowResults()
        Try
            ' Does nothing unless _isReviewMode is set; dalsi_otazka on the last question and
            ' cas_vyprsel both set it just before calling.
            If _isReviewMode Then
                Dim totalAnswers As Int16 'puvodni pocet odpovedi 
                Dim correctCount As Int16 'pocet spravnych 
                Dim wrongCount As Int16 'akutalni pocet tipu
                Dim questionErrors As Int16 'pocet chyb v otazce
                Dim i As Int16  'pomoc
                Dim successRate As Single 'uspesnost odpovedi
                Dim correctAnswers() As String 'spravne odpovedi
                Dim userAnswers() As String 'odpovedi uzivatele

                totalAnswers = 0
                correctCount = 0
                wrongCount = 0
                questionErrors = 0
                ' Scores every question in turn. Answers are compared as whole strings, so order
                ' within a question does not matter but spelling and case do.
                For i = 0 To _answers.Length - 1
                    ' questionErrors is per question, while correctCount and wrongCount add up over
                    ' the whole quiz.
                    questionErrors = 0
                    ' An unanswered question becomes one empty entry. It then counts as a single
                    ' user choice that matches no expected answer.
                    If _answers(i) <> String.Empty Then
                        userAnswers = _answers(i).Split("|"c)
                    Else
                        userAnswers = New String() {String.Empty}
                    End If
                    correctAnswers = _questions(i)(3).ToString().Split("|"c)
                    ' totalAnswers sums the expected choices of all questions and is the
                    ' denominator of the score.
                    totalAnswers = totalAnswers + correctAnswers.Length
                    ' The longer list decides what is walked. When the user picked no more choices
                    ' than expected, each expected choice missing from the picks is an error.
                    ' Otherwise each pick not among the expected ones is an error. Example:
                    ' expected A|B with pick A gives 1 correct and 1 error; expected A with picks
                    ' A|C gives 1 correct and 1 error.
                    If correctAnswers.Length >= userAnswers.Length Then
                        For x As Int16 = 0 To correctAnswers.Length - 1
                            Dim found As Boolean = False
                            For j As Int16 = 0 To userAnswers.Length - 1
                                If userAnswers(j) = correctAnswers(x) Then
                                    found = True
                                    Exit For
                                End If
                            Next
                            If found Then
                                correctCount = correctCount + 1
                            Else
                                wrongCount = wrongCount + 1
                                questionErrors = questionErrors + 1
                            End If
                        Next

                    Else
                        For x As Int16 = 0 To userAnswers.Length - 1
                            Dim found As Boolean = False
                            For j As Int16 = 0 To correctAnswers.Length - 1
                                If userAnswers(x) = correctAnswers(j) Then
                                    found = True
                                    Exit For
                                End If
                            Next
                            If found Then
                                correctCount = correctCount + 1
                            Else
                                wrongCount = wrongCount + 1
                                questionErrors = questionErrors + 1
                            End If
                        Next

                    End If


                    ' A question is marked 1 only when it produced no error under the rule above,
                    ' so a single missed or extra choice marks it 0.
                    If questionErrors = 0 Then
                        _questionCorrect(i) = 1
                    Else
                        _questionCorrect(i) = 0
                    End If
                Next

                Randomize()
                ' Example: 10 expected choices with 3 wrong give 100 * 7 / 10 = 70.0.
                successRate = Math.Round(100 * (totalAnswers - wrongCount) / totalAnswers, 1)

                ' The score line is built as correct choices, totalAnswers - wrongCount, followed
                ' by totalAnswers, joined by two text pieces. Example: 10 expected with 3 errors
                ' gives 7 and 10.
                _resultSummary.ScoreText = StringTable.GetString(1027668771) & CStr(totalAnswers - wrongCount) & StringTable.GetString(1027668788) & CStr(totalAnswers)
                _resultSummary.SuccessRate = successRate

                If Me.SET_NA_CAS Then
                    ' Elapsed time is casMAX - TimeRemaining, less one second unless the clock
                    ' never moved. Example: casMAX 300 and TimeRemaining 120 give 179, which
                    ' FormatTime shows as 2 minutes and 59 seconds.
                    _resultSummary.TimeText = StringTable.GetString(1027668738) & FormatTime((casMAX - TimeRemaining) - IIf(TimeRemaining - casMAX = 0, 0, 1), True)
                End If

                ' Both run again now that _isReviewMode is on, so the open question's boxes are
                ' rebuilt without AutoCheck and in review colours.
                Redraw()
                ShowQuestion()

                ' The button for going through wrong answers appears only when at least one error
                ' was counted.
                If wrongCount > 0 Then BadAnswerButton().Visible = True

                Me.CasPicture.Visible = False

                Me.SecondTimer().Enabled = False

                ' When results are kept, the last name stored in reg is offered as the default in
                ' the prompt, and the entered name is written back for next time. The result is
                ' then saved through SaveResult, and it is passed to SubmitResults only after a
                ' Yes in the following message.
                If Me.SET_VYSLEDKY_UKLADAT Then


                    Dim storedName As String = reg.GetValue(StringTable.GetString(1027668753), String.Empty)

                    Dim playerName As String = PromptText(StringTable.GetString(1027668766), storedName)

                    Dim timeText As String

                    reg.SetValue(StringTable.GetString(1027668753), playerName)
                    Me.SaveResult(playerName, successRate, totalAnswers, totalAnswers - wrongCount)
                    timeText = CStr(FormatTime((casMAX - TimeRemaining) - IIf(TimeRemaining - casMAX = 0, 0, 1), True))

                    ' An untimed test sends an empty time text, although the elapsed time was
                    ' formatted above.
                    If Not Me.SET_NA_CAS Then timeText = String.Empty

                    If ShowMessage(StringTable.GetString(1027668857), MessageButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                        SubmitResults(playerName, successRate, totalAnswers, totalAnswers - wrongCount, timeText)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Errors are written to ErrorLog and not rethrown, so the callers carry on.
            ErrorLog.Write(ex.ToString())
        End Try
    End Sub

    'zjistim zda jsou jakekoliv zatrtky
    Private Sub SaveCurrentAnswer()
        Try
            Dim selectedText As String = String.Empty
            Dim anyChecked As Boolean = False
            Dim answerBox As CheckBox
            ' DrawQuestionText adds _textScrollOffset to every word's Y position, so clearing it
            ' here also resets that shift.
            _textScrollOffset = 0 'ocistim ceho su zatrzeno 

            ' Runs only when ShowQuestion has created boxes and the control under the first box's
            ' name is a CheckBox.
            If _answerBoxNames.Count > 0 Then
                If TypeOf Me.Controls(StringTable.GetString(1027668970)) Is CheckBox Then
                    Dim i As Int16
                    For i = 0 To _answerBoxNames.Count - 1
                        ' Boxes are looked up by the names kept in _answerBoxNames, in sorted
                        ' display order.
                        answerBox = Me.Controls(_answerBoxNames(i))
                        If answerBox.Checked Then
                            ' Ticked texts are joined with a separator piece between them, in box
                            ' order, which is alphabetical because ShowQuestion sorts the offered
                            ' answers.
                            If selectedText <> String.Empty Then selectedText = selectedText & StringTable.GetString(1027667021)
                            selectedText &= Me.Controls(_answerBoxNames(i)).Text
                            anyChecked = True
                        End If
                    Next
                    ' With no box checked the answer is cleared, so unchecking everything takes
                    ' the earlier answer back.
                    If anyChecked Then _answers(_currentQuestion) = selectedText Else _answers(_currentQuestion) = String.Empty
                End If
            End If

        Catch ex As Exception
            ErrorLog.Write(ex.ToString())
        End Try
    End Sub


    Public Sub predchozi_otazka(Optional ByVal zacatek As Boolean = False)
        SaveCurrentAnswer()
        ' On the first question nothing moves or repaints, though the answer has already been
        ' saved. With zacatek set the index jumps straight to 0.
        If _currentQuestion > 0 Then
            If zacatek Then
                _currentQuestion = 0
            Else
                _currentQuestion = _currentQuestion - 1
            End If
            ShowQuestion()

            Redraw()
        End If
    End Sub

    Private Sub NextButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles NextButton.Click
        dalsi_otazka()
    End Sub

    Private Sub PreviousButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles PreviousButton.Click
        predchozi_otazka()
    End Sub


    ''' <summary>
    ''' Turns a number of seconds into text: minutes followed by two-digit seconds, or seconds with
    ''' a suffix when under a minute. Example: 125 gives 2 and 05; 45 gives 45 and the suffix.
    ''' </summary>
    Private Function FormatTime(ByVal seconds As Integer, ByVal keepZero As Boolean) ' prevadi volany cas na vysledny retezec
        Dim hodiny As Int16 = 0
        Dim minuty As Int16
        Dim sekundy As Int16

        ' A zero argument with keepZero False formats TimeRemaining instead, which is how
        ' ResetClock and OnSecondTick show the live clock. With keepZero True a zero stays zero
        ' seconds.
        If seconds <> 0 Then
            minuty = seconds \ 60
            sekundy = seconds Mod 60
        Else
            If Not keepZero Then
                'vychozi pouziti na aktualni cas-free run
                minuty = TimeRemaining \ 60
                sekundy = TimeRemaining Mod 60
            Else
                minuty = 0
                sekundy = seconds
            End If
        End If

        Dim vysledek As String
        If minuty > 0 Then
            If hodiny > 0 Then
                vysledek = hodiny & StringTable.GetString(1027655078) & minuty.ToString().PadLeft(2, "0"c) & StringTable.GetString(1027655078) & sekundy.ToString().PadLeft(2, "0"c)
            Else
                vysledek = minuty & StringTable.GetString(1027655078) & sekundy.ToString().PadLeft(2, "0"c)
            End If
        Else
            vysledek = sekundy & StringTable.GetString(1027656528)
        End If
        Return vysledek
    End Function

    'VYKRESLENI
    Private Sub PaintBanner()
        ' Paints into a fresh bitmap the size of _banner; when the test is untimed the bitmap is
        ' left empty.
        Dim bannerImage As Bitmap
        bannerImage = New Bitmap(_banner.Width, _banner.Height)
        Dim g As Graphics = Graphics.FromImage(bannerImage)

        If Me.SET_NA_CAS Then
            Dim bannerFont As Font = New Font(_baseFontFamily, 9 + Me._baseSizeOffset, FontStyle.Bold)
            ' While the test runs, the banner shows the dark block, the time bar, a border and the
            ' text at the top. In review it shows only the text, lower at y 40.
            If Not _isReviewMode Then
                ' The dark block starts at _timeBarBounds.Width and runs to the right edge: with
                ' Width 200 and bounds width 150 it spans x 150 to 200.
                Dim darkBrush As New SolidBrush(Color.FromArgb(20, 0, 0))
                g.FillRectangle(darkBrush, New Rectangle(_banner.Width - (_banner.Width - _timeBarBounds.Width), 0, _banner.Width - _timeBarBounds.Width, _banner.Height))
                darkBrush.Dispose()

                'cas
                Dim timeBrush As LinearGradientBrush
                ' A LinearGradientBrush can't be built from a zero-width rectangle, so an empty
                ' bar is skipped.
                If _timeBarBounds.Width > 0 Then
                    timeBrush = New LinearGradientBrush(_timeBarBounds, Color.FromArgb(50, 0, 0), Color.FromArgb(150, 37, 0), LinearGradientMode.Horizontal)
                    g.FillRectangle(timeBrush, _timeBarBounds)
                    timeBrush.Dispose()
                End If

                Dim textSize As SizeF = g.MeasureString(_banner.Text, bannerFont)
                g.DrawRectangle(Pens.Black, New Rectangle(0, 0, _banner.Width - 1, _banner.Height - 1))
                ' Centred horizontally: Width 200 and text 80 wide put it at x 60.
                g.DrawString(_banner.Text, bannerFont, Brushes.White, CSng(_banner.Width / 2 - textSize.Width / 2), 1)
            Else
                Dim textSize As SizeF = g.MeasureString(_banner.Text, bannerFont)
                g.DrawString(_banner.Text, bannerFont, Brushes.White, CSng(_banner.Width / 2 - textSize.Width / 2), 40)
            End If
            bannerFont.Dispose()
        End If
        g.Dispose()
        ' The new image is set before the old one is disposed, so the picture box never holds a
        ' disposed image.
        Dim previous As Image = Me.CasPicture.Image
        Me.CasPicture.Image = bannerImage
        If previous IsNot Nothing Then previous.Dispose()

    End Sub

    Public Sub cas_vyprsel()

        'casovac konec

        _banner.Text = StringTable.GetString(1027668941)
        ' The banner text is set before ShowResults runs, so the finished banner that PaintBanner
        ' draws in review shows it.
        _isReviewMode = True

        ShowResults()


    End Sub

    Private Sub ConfirmExit(ByVal sender As Object, ByVal e As EventArgs) Handles MenuButton.Click
        ' The form leaves for the menu only on Yes.
        If ShowMessage(StringTable.GetString(1027668014), MessageButtons.YesNo) = Windows.Forms.DialogResult.Yes Then QuitToMenu()

    End Sub


    'vyvolame zpravu
    Public Function ShowMessage(ByVal text As String, ByVal tlacitka As MessageButtons) As DialogResult
        ' Builds a modal MessageDialog for one message and returns its DialogResult, read before
        ' the dialog is disposed.
        Dim dialog As MessageDialog
        dialog = New MessageDialog
        dialog.MessageLabel.Text = text
        ' The dialog is made 20 pixels wider than the label's right edge, so longer texts give
        ' wider dialogs.
        dialog.Width = dialog.MessageLabel.Left + dialog.MessageLabel.Width + 20

        ' OK uses one centred button for both Enter and Esc. Example: a dialog 300 wide and a
        ' button 80 wide put the button at x 110.
        If tlacitka = MessageButtons.OK Then
            With dialog
                .typ = MessageButtons.OK
                .AcceptButton = .FirstButton
                .CancelButton = .FirstButton
                .FirstButton.Visible = True
                .SecondButton.Visible = False
                .FirstButton.Left = CInt(.Width / 2 - .FirstButton.Width / 2)
            End With
        End If
        ' YesNo centres both buttons as a pair with a 10-pixel gap, with Enter on the first and
        ' Esc on the second. Example: width 300 and two 80-wide buttons make a 170-wide pair, at x
        ' 65 and x 155.
        If tlacitka = MessageButtons.YesNo Then
            With dialog
                Dim buttonsWidth As Int16 = .FirstButton.Width + .SecondButton.Width + 10
                .typ = MessageButtons.YesNo
                .FirstButton.Visible = True
                .SecondButton.Visible = True
                .AcceptButton = .FirstButton
                .CancelButton = .SecondButton
                .FirstButton.Left = CInt(.Width / 2 - buttonsWidth / 2)
                .SecondButton.Left = .FirstButton.Left + .FirstButton.Width + 10
                .FirstButton.Text = StringTable.GetString(1027668075)
                .SecondButton.Text = StringTable.GetString(1027668081)
            End With
        End If

        dialog.ShowDialog()


        ShowMessage = dialog.DialogResult
        dialog.Dispose()


    End Function

    'rozdelime si text do radku
    Private Sub LayoutQuestionText(ByVal questionText As String)
        ' Splits the question into space-separated words and measures each one in the bold
        ' question font. It stores every word in _wordLayout, using the six slots listed below,
        ' and wraps lines at _textArea.Width. Each finished line is centred horizontally. The
        ' block is then either centred vertically or, if taller than the area, set up for
        ' scrolling.
        Dim textFont As Font
        Dim offset As Single
        Dim bullet As Boolean
        Dim colorCode As Char
        Dim textHeight As Single
        Dim itemCount As Int16
        Dim lineStart As Int16
        Dim centerFrom As Int16
        Dim wordSize As SizeF
        Dim words() As String
        Dim colored As Boolean
        Dim lineWidth As Int16
        Dim posY As Int16
        Dim w As Int16
        Dim k As Int16
        Dim shift As Single

        Try
            textFont = New Font(_baseFontFamily, _questionFontSize + _baseSizeOffset, FontStyle.Bold)

            posY = 0
            lineWidth = 0
            colored = False
            colorCode = Nothing
            centerFrom = 0
            itemCount = 0
            bullet = False
            lineStart = 0


            ' Starting again from a single row drops the previous question's words; each non-empty
            ' word then adds a row through ReDim Preserve.
            ReDim _wordLayout(0)

            words = questionText.Split(" "c)
            For w = 0 To words.Length - 1
                If words(w) <> String.Empty Then

                    'kazde nove slovo resize
                    '0 - text
                    '1 - barva
                    '2 - x
                    '3 - y
                    '4 - sirka
                    '5 - vyska
                    ReDim Preserve _wordLayout(itemCount)
                    ReDim Preserve _wordLayout(itemCount)(0)
                    ReDim Preserve _wordLayout(itemCount)(1)
                    ReDim Preserve _wordLayout(itemCount)(2)
                    ReDim Preserve _wordLayout(itemCount)(3)
                    ReDim Preserve _wordLayout(itemCount)(4)
                    ReDim Preserve _wordLayout(itemCount)(5)

                    ' A word that starts with the marker turns colour on. Its second character
                    ' either marks a line break, a line break moved down by two font sizes, or
                    ' gives the colour code that later words keep. The shown text starts at the
                    ' third character, with the marker pieces removed.
                    If words(w).Substring(0, 1) = StringTable.GetString(1027657422) Then
                        colored = True
                        If words(w).Substring(1, 1) = StringTable.GetString(1027656466) Then
                            bullet = True
                        ElseIf words(w).Substring(1, 1) = StringTable.GetString(1027656458) Then
                            bullet = True
                            posY = CShort(posY + textFont.Size * 2)
                        Else
                            colorCode = CChar(words(w).Substring(1, 1))
                        End If

                        _wordLayout(itemCount)(0) = words(w).Substring(2).Replace(StringTable.GetString(1027656269), String.Empty).Replace(StringTable.GetString(1027656277), String.Empty)

                        ' A break marker may be followed directly by a colour marker in the same
                        ' word; its code is taken and both characters are stripped from the text.
                        If _wordLayout(itemCount)(0).Length > 0 AndAlso _wordLayout(itemCount)(0).Substring(0, 1) = StringTable.GetString(1027657422) Then
                            colorCode = CChar(_wordLayout(itemCount)(0).Substring(1, 1))
                            _wordLayout(itemCount)(0) = _wordLayout(itemCount)(0).Substring(2)
                        End If

                        ' The code is stored only while colour is on; an empty code is drawn in
                        ' WhiteSmoke by DrawQuestionText.
                        If colored Then
                            _wordLayout(itemCount)(1) = colorCode
                        Else
                            _wordLayout(itemCount)(1) = String.Empty
                        End If
                    Else
                        _wordLayout(itemCount)(0) = words(w).Replace(StringTable.GetString(1027656277), String.Empty)
                        If colored Then
                            _wordLayout(itemCount)(1) = colorCode
                        Else
                            _wordLayout(itemCount)(1) = String.Empty
                        End If
                    End If

                    ' The closing marker ends colour after this word, so the word that carries it
                    ' still keeps the colour.
                    If words(w).IndexOf(StringTable.GetString(1027656277)) > -1 Then
                        colored = False
                    End If
                    wordSize = TextRenderer.MeasureText(_wordLayout(itemCount)(0), textFont)

                    _wordLayout(itemCount)(4) = wordSize.Width
                    _wordLayout(itemCount)(5) = wordSize.Height

                    If itemCount > 0 Then
                        ' A word stays on the line while lineWidth plus its width is under the
                        ' area width and no break is pending. Example: area 400, lineWidth 350 and
                        ' a 60-wide word give 410, so the word wraps.
                        If lineWidth + wordSize.Width < _textArea.Width And Not bullet Then

                            ' Each word starts 5 pixels before the previous word's measured right
                            ' edge. Example: a word at x 0 that is 60 wide puts the next one at x
                            ' 55.
                            _wordLayout(itemCount)(2) = CInt(_wordLayout(itemCount - 1)(2)) + CInt(_wordLayout(itemCount - 1)(4)) - 5
                            _wordLayout(itemCount)(3) = posY

                            lineWidth = CShort(CDbl(_wordLayout(itemCount)(2)) + wordSize.Width - 5)

                            ' The last word closes its line here, because no later wrap will
                            ' centre it: offset is half the free width, so an area of 400 and a
                            ' line of 300 shift every word from centerFrom by 50.
                            If w = words.Length - 1 Then
                                'horizontalne odsadim na stred
                                offset = (_textArea.Width - lineWidth) / 2

                                'odsadim v euv
                                For k = centerFrom To itemCount
                                    _wordLayout(k)(2) = CDbl(_wordLayout(k)(2)) + offset
                                Next
                            End If
                        Else
                            If bullet Then
                                _wordLayout(itemCount)(2) = CInt(_wordLayout(itemCount - 1)(2)) + CInt(_wordLayout(itemCount - 1)(4)) - 5 'rozsireni stranky, pokud bylo pouzito odrazkovani
                            End If


                            ' A word equal to one of three listed pieces is kept on the current
                            ' line at x = lineWidth instead of opening a new one.
                            If _wordLayout(itemCount)(0) = StringTable.GetString(1027656301) Or _wordLayout(itemCount)(0) = StringTable.GetString(1027657563) Or _wordLayout(itemCount)(0) = StringTable.GetString(1027656309) Then
                                _wordLayout(itemCount)(2) = lineWidth
                                _wordLayout(itemCount)(3) = posY
                            Else
                                ' Any other wrapping word moves down by its own height and starts
                                ' at x 0.
                                posY = CShort(posY + wordSize.Height)
                                _wordLayout(itemCount)(2) = 0
                                _wordLayout(itemCount)(3) = posY
                            End If


                            ' Centres the line just closed, words centerFrom to itemCount - 1,
                            ' using its lineWidth before it is reset for the new line.
                            offset = (_textArea.Width - lineWidth) / 2

                            'odsadim v euv 
                            For k = centerFrom To itemCount - 1
                                _wordLayout(k)(2) = CDbl(_wordLayout(k)(2)) + offset
                            Next

                            lineStart = itemCount

                            ' The new line starts with this word's width less 5. centerFrom marks
                            ' where the next centring begins, and the pending break is cleared so
                            ' it applies once.
                            lineWidth = CShort(wordSize.Width - 5)
                            centerFrom = itemCount
                            bullet = False
                        End If
                    Else
                        ' The first word sits at 0,0 and opens the first line.
                        _wordLayout(itemCount)(2) = 0
                        _wordLayout(itemCount)(3) = 0
                        lineStart = itemCount 'pomocny pocitadlo k centrovani titulku
                    End If
                    itemCount = itemCount + 1 'pocet oblasti vyplnenych textem
                End If
            Next

            'posledni radek
            If _wordLayout(lineStart)(0) <> StringTable.GetString(1027656301) And _wordLayout(lineStart)(0) <> StringTable.GetString(1027657563) And _wordLayout(lineStart)(0) <> StringTable.GetString(1027656309) Then
                ' A last line of a single word was never centred by the wrapping code, so it is
                ' centred alone by its width. Example: area 400 and a word 100 wide give x 150.
                If lineStart = itemCount - 1 Then

                    offset = CSng(_textArea.Width / 2 - CDbl(_wordLayout(lineStart)(4)) / 2)
                    _wordLayout(lineStart)(2) = CDbl(_wordLayout(lineStart)(2)) + offset
                End If
            End If


            ' The text height is the last word's y plus its height, less the first word's y.
            ' Example: 120 + 20 - 0 gives 140.
            textHeight = CSng(_wordLayout(itemCount - 1)(3)) + CSng(CDbl(_wordLayout(itemCount - 1)(5)) - CSng(_wordLayout(0)(3)))
            If textHeight > _textArea.Height Then

                ' The scroll range is the overflow plus one more line height. Example: height 140,
                ' area 100 and a last word 20 high give 60.
                _scroll._maxOffset = CShort(textHeight - _textArea.Height + CSng(_wordLayout(itemCount - 1)(5)))

                'scrolovani
                ResetScroll(True, False)
                'odkryjem moznosti
                Me.ScrollPictureBox().Visible = True
                If _scroll._pulseStep > -1 Then Me.HalfSecondTimer().Enabled = True

            Else
                'odkryjem moznosti
                Me.ScrollPictureBox().Visible = False
                'rozscrolovani 
                ResetScroll(False, False)
                'pokud je mene verticalne centrovat od stredu
                shift = _textArea.Height / 2 - textHeight / 2

                'prubezne pocitani souradnice Y
                For k = 0 To _wordLayout.GetUpperBound(0)
                    ' A shorter block is moved down by half the free height. Example: area 100 and
                    ' text 80 shift every word by 10.
                    _wordLayout(k)(3) = CDbl(_wordLayout(k)(3)) + shift
                Next
            End If
        Catch ex As Exception
            ErrorLog.Write(ex.ToString())
        End Try
    End Sub

    'vykresli text
    Private Sub DrawQuestionText(ByVal g As Graphics)
        Dim textBrush As SolidBrush
        Dim textStyle As FontStyle
        Dim canvas As Graphics

        Dim k As Int16
        Dim buffer As Bitmap

        Try
            ' Words are drawn into an offscreen bitmap 20 pixels wider than the area, so parts
            ' shifted outside it by _textScrollOffset are clipped before the bitmap is placed into
            ' _textArea.
            buffer = New Bitmap(CInt(_textArea.Width) + 20, CInt(_textArea.Height))

            canvas = Graphics.FromImage(buffer)

            For k = 0 To _wordLayout.GetUpperBound(0)

                ' Four codes choose PaleGreen, Orange, Yellow or Aqua; any other code, the empty
                ' one included, draws WhiteSmoke.
                Select Case _wordLayout(k)(1)
                    Case StringTable.GetString(1027656693)
                        textBrush = New SolidBrush(Color.PaleGreen)
                    Case StringTable.GetString(1027656545)
                        textBrush = New SolidBrush(Color.Orange)
                    Case StringTable.GetString(1027656325)
                        textBrush = New SolidBrush(Color.Yellow)
                    Case StringTable.GetString(1027656373)
                        textBrush = New SolidBrush(Color.Aqua)
                    Case Else
                        textBrush = New SolidBrush(Color.WhiteSmoke)
                End Select

                ' One code adds italic to the bold style and another adds underline. Each word has
                ' one code, so a word gets at most one of the two.
                If _wordLayout(k)(1) = StringTable.GetString(1027656482) Then
                    textStyle = FontStyle.Bold Or FontStyle.Italic
                Else
                    textStyle = FontStyle.Bold
                End If

                Select Case _wordLayout(k)(1)
                    Case StringTable.GetString(1027656630)
                        textStyle = textStyle Or FontStyle.Underline
                End Select


                ' Each word is drawn in black one pixel up-left and one down-right, then in its
                ' colour on top, which gives a dark outline; all three are moved down by
                ' _textScrollOffset.
                Dim wordFont As New Font(_baseFontFamily, _questionFontSize + _baseSizeOffset, textStyle)
                canvas.DrawString(_wordLayout(k)(0), wordFont, Brushes.Black, CSng(CDbl(_wordLayout(k)(2)) - 1), CSng(CDbl(_wordLayout(k)(3)) + Me._textScrollOffset - 1))
                canvas.DrawString(_wordLayout(k)(0), wordFont, Brushes.Black, CSng(CDbl(_wordLayout(k)(2)) + 1), CSng(CDbl(_wordLayout(k)(3)) + Me._textScrollOffset + 1))
                canvas.DrawString(_wordLayout(k)(0), wordFont, textBrush, CSng(_wordLayout(k)(2)), CSng(CDbl(_wordLayout(k)(3)) + Me._textScrollOffset))
                wordFont.Dispose() : textBrush.Dispose()
            Next
            canvas.Dispose()


            ' The buffer is drawn only after all words are on it, so the area is updated in one
            ' step.
            g.DrawImage(buffer, _textArea)
            buffer.Dispose()
        Catch ex As Exception
            ErrorLog.Write(ex.ToString())
        End Try
    End Sub

    'zobrazeni otazky
    ''' <summary>
    ''' Shows the current entry of _questions: its text, which Redraw draws, and a check box for
    ''' every offered answer, sorted by text and ticked again from _answers. In review mode
    ''' (_isReviewMode) the boxes show right, wrong and missed answers in the colours of Redraw's
    ''' legend and can't be changed.
    ''' </summary>
    Private Sub ShowQuestion()
        ' Boxes from the previous question are removed and disposed by name before new ones are
        ' made, so they don't pile up on the form.
        For Each name As String In _answerBoxNames
            Dim oldBox As Control = Me.Controls(name)
            If oldBox IsNot Nothing Then
                Me.Controls.Remove(oldBox)
                oldBox.Dispose()
            End If
        Next
        _answerBoxNames.Clear()
        ' With no questions loaded the form is left without boxes.
        If _questions.Count = 0 Then Exit Sub

        Dim entry() As String = _questions(_currentQuestion)
        Dim offered() As String = entry(2).Split("|"c)
        Dim rightAnswers() As String = entry(3).Split("|"c)
        ' An empty answer splits into one empty string, which ticks no box unless an offered
        ' answer is empty.
        Dim chosen() As String = _answers(_currentQuestion).Split("|"c)
        ' Under the question stands its topic, named as in the topics list.
        _currentTopicName = TopicsCheckList.Items(CInt(entry(entry.Length - 1))).ToString()
        LayoutQuestionText(entry(1))
        ' Sorting changes only the display order. Answers are matched by text, so the saved ticks
        ' still line up.
        Array.Sort(offered)
        For i As Short = 0 To offered.Length - 1
            Dim answerBox As New CheckBox
            ' The first box gets the base name alone, which is the name SaveCurrentAnswer checks,
            ' and later boxes add their sorted index.
            answerBox.Name = StringTable.GetString(1027668970) & IIf(i > 0, CStr(i), String.Empty)
            answerBox.Text = offered(i)
            answerBox.Checked = Array.IndexOf(chosen, offered(i)) > -1
            answerBox.AutoCheck = Not _isReviewMode
            answerBox.Font = New Font(_baseFontFamily, 10 + _baseSizeOffset, FontStyle.Bold)
            answerBox.ForeColor = Color.White
            ' The change handler is called once directly with the box's starting Checked value.
            ' This happens before any handler is attached, and in review mode too.
            OnCheckBoxChanged(answerBox, EventArgs.Empty)
            ' Boxes stack 27 pixels apart and are 24 high. Example: the third box, i = 2, sits 62
            ' pixels below the panel top.
            answerBox.SetBounds(_answerPanelBounds.Left + 10, _answerPanelBounds.Top + 8 + i * 27, _answerPanelBounds.Width - 20, 24)
            ' In review a right answer turns PaleGreen if ticked and Orange if missed, with black
            ' text. A ticked wrong answer turns Crimson, and an unticked wrong answer keeps the
            ' default look.
            If _isReviewMode Then
                If Array.IndexOf(rightAnswers, offered(i)) > -1 Then
                    answerBox.BackColor = IIf(answerBox.Checked, Color.PaleGreen, Color.Orange)
                    answerBox.ForeColor = Color.Black
                ElseIf answerBox.Checked Then
                    answerBox.BackColor = Color.Crimson
                End If
            Else
                ' Change events are wired only outside review, where the boxes can still be
                ' ticked.
                AddHandler answerBox.CheckedChanged, AddressOf OnCheckBoxChanged
            End If
            Me.Controls.Add(answerBox)
            _answerBoxNames.Add(answerBox.Name)
        Next
    End Sub

    Private Sub UpdateNavigation()
        PreviousButton.Enabled = _currentQuestion > 0
        FirstButton.Enabled = _currentQuestion > 0
        ' Next stays enabled on the last question because there it ends the test.
        NextButton.Enabled = True
        LastButton.Enabled = _currentQuestion < _questionCount - 1
    End Sub

    Private Sub ShuffleQuestions()
        Randomize()
        ' Fisher–Yates shuffle: from the last index down, each question swaps with a random index
        ' from 0 to i. Example: 5 questions, i = 4 and Rnd 0.5 give j = 2. _answers is not
        ' reordered, so answers stored before a shuffle would end up with other questions.
        For i As Integer = _questions.Count - 1 To 1 Step -1
            Dim j As Integer = CInt(Int(Rnd() * (i + 1)))
            Dim kept As Object = _questions(i)
            _questions(i) = _questions(j)
            _questions(j) = kept
        Next
    End Sub

    ''' <summary>
    ''' Readies the clock and the banner for a new run: the whole time, a full bar, and the clock
    ''' running when the test is timed.
    ''' </summary>
    Private Sub ResetClock()
        ' TimeRemaining is set first because FormatTime(0, False) below formats it.
        TimeRemaining = casMAX
        _timeBarBounds.Width = _banner.Width
        _banner.Text = FormatTime(0, False)
        SecondTimer.Interval = 1000
        SecondTimer.Enabled = SET_NA_CAS
        CasPicture.Visible = SET_NA_CAS
        PaintBanner()
    End Sub

    ''' <summary>
    ''' Counts the time down once a second while a timed test runs (not while it is paused), shrinks
    ''' the banner's bar, and ends the test at zero with the current answer kept.
    ''' </summary>
    Private Sub OnSecondTick(ByVal sender As Object, ByVal e As EventArgs) Handles SecondTimer.Tick
        ' The timer turns itself off once the test is in review or untimed, so a stray tick
        ' changes nothing.
        If _isReviewMode Or Not SET_NA_CAS Then
            SecondTimer.Enabled = False
            Exit Sub
        End If
        If Not _isPaused Then
            TimeRemaining -= 1
            ' The bar width is proportional to the time left. Example: banner 200, casMAX 300 and
            ' 150 left give 100. The casMAX check avoids dividing by zero, and Math.Max keeps the
            ' width from going negative.
            _timeBarBounds.Width = If(casMAX > 0, CInt(_banner.Width * Math.Max(TimeRemaining, 0) / casMAX), 0)
            ' The text is replaced only while _bannerHovered is 0.
            If _bannerHovered = 0 Then _banner.Text = FormatTime(0, False)
        End If
        ' Repaints every tick, even while paused.
        PaintBanner()
        ' At zero the timer is stopped first so no further tick runs. The open question is then
        ' saved so it is scored with the rest.
        If TimeRemaining <= 0 Then
            SecondTimer.Enabled = False
            SaveCurrentAnswer()
            cas_vyprsel()
        End If
    End Sub

End Class
