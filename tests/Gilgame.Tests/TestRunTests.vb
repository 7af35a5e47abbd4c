''' <summary>
''' Exercises a running test on Form1: showing and moving between questions, scoring and the review
''' colours, the countdown, pausing from the banner, scrolling long text, and the buttons offered
''' afterwards. A question is a string array in which index 1 holds the text, index 2 the offered
''' choices and index 3 the right ones, both joined with "|". Private fields such as _questions,
''' _answers and _isReviewMode are named here as strings, so renaming one breaks these tests only at
''' run time.
''' </summary>
Public Class TestRunTests

    ''' <summary>
    ''' Empty pieces are dropped and duplicates merge, so "" gives an empty set and "A||B" gives {A,
    ''' B}.
    ''' </summary>
    Private Shared Function Texts(ByVal joined As String) As HashSet(Of String)
        Return New HashSet(Of String)(joined.Split("|"c).Where(Function(text) text <> String.Empty))
    End Function

    ''' <summary>
    ''' Positions are zero-based: the first question reads 0.
    ''' </summary>
    Private Shared Function Position(ByVal form As Form1) As Short
        Return CShort(Ui.Field(form, "_currentQuestion"))
    End Function

    ''' <summary>
    ''' Puts the given questions in place of the test's and shows the first of them.
    ''' </summary>
    Private Shared Sub Ask(ByVal form As Form1, ByVal ParamArray questions()() As String)
        Dim list As ArrayList = CType(Ui.Field(form, "_questions"), ArrayList)
        list.Clear()
        list.AddRange(questions)
        Ui.SetField(form, "_questionCount", CShort(questions.Length))
        ' There is one empty answer per question. New Short(n - 1) {} has n elements because
        ' Visual Basic takes the upper bound, so all three arrays match the new question count.
        Ui.SetField(form, "_answers", Enumerable.Repeat(String.Empty, questions.Length).ToArray())
        Ui.SetField(form, "_questionCorrect", New Short(questions.Length - 1) {})
        Ui.SetField(form, "_currentQuestion", 1S)
        ' PerformClick does nothing on a disabled button, so FirstButton is enabled before the
        ' click.
        form.FirstButton.Enabled = True
        form.FirstButton.PerformClick()
    End Sub

    <Fact>
    Public Sub ATestShowsEachQuestionWithItsBoxesAndKeepsTheTicks()
        Ui.Run(Sub(form)
                   Ui.StartTest(form, 4)
                   Dim questions As List(Of String()) = Ui.Questions(form)
                   Assert.Equal(4, questions.Count)
                   Assert.Equal(Form1.obrazovky.testy, form._screen)
                   For Each question As String() In questions
                       ' Each question's right choices must be among its offered choices.
                       Assert.Subset(Texts(question(2)), Texts(question(3)))
                   Next
                   ' The boxes show the offered choices in sorted order, not in stored order.
                   Assert.Equal(questions(0)(2).Split("|"c).OrderBy(Function(text) text), Ui.AnswerBoxes(form).Select(Function(box) box.Text))
                   Dim ticked As String = Ui.AnswerBoxes(form)(0).Text
                   Ui.AnswerBoxes(form)(0).Checked = True
                   form.NextButton.PerformClick()
                   Assert.Equal(1S, Position(form))
                   Assert.Equal(questions(1)(2).Split("|"c).OrderBy(Function(text) text), Ui.AnswerBoxes(form).Select(Function(box) box.Text))
                   form.LastButton.PerformClick()
                   Assert.Equal(3S, Position(form))
                   form.FirstButton.PerformClick()
                   Assert.Equal(0S, Position(form))
                   ' The tick made on the first question must survive Next, Last and First. Moving
                   ' back and forth must not start the review.
                   Assert.Equal({ticked}, Ui.AnswerBoxes(form).Where(Function(box) box.Checked).Select(Function(box) box.Text))
                   form.NextButton.PerformClick()
                   form.PreviousButton.PerformClick()
                   Assert.Equal(0S, Position(form))
                   Assert.False(CBool(Ui.Field(form, "_isReviewMode")))
               End Sub)
    End Sub

    ''' <summary>
    ''' Giving Ui.Tick exactly the right choices on all three questions yields 100 and a 1 for each
    ''' question. With nothing wrong, BadAnswerButton stays hidden and the timer stops. In review
    ''' every box is locked, with right choices PaleGreen and the rest grey (50, 50, 50).
    ''' </summary>
    <Fact>
    Public Sub TheLastQuestionEvaluatesAndTheReviewShowsTheRightAnswers()
        Ui.Run(Sub(form)
                   Ui.StartTest(form, 3)
                   For i As Integer = 1 To 3
                       Ui.Tick(form, Texts(Ui.Current(form)(3)))
                       form.NextButton.PerformClick()
                   Next
                   Assert.True(CBool(Ui.Field(form, "_isReviewMode")))
                   Assert.Equal(100.0F, Ui.SuccessRate(form))
                   Assert.Equal({1S, 1S, 1S}, CType(Ui.Field(form, "_questionCorrect"), Short()))
                   Assert.False(form.BadAnswerButton.Visible)
                   Assert.False(form.SecondTimer.Enabled)
                   Dim right As HashSet(Of String) = Texts(Ui.Current(form)(3))
                   For Each box As CheckBox In Ui.AnswerBoxes(form)
                       Assert.False(box.AutoCheck)
                       Assert.Equal(If(right.Contains(box.Text), Color.PaleGreen, Color.FromArgb(50, 50, 50)), box.BackColor)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub ScoringCountsMissedExtraAndUnansweredChoicesAsWrong()
        Ui.Run(Sub(form)
                   Ui.StartTest(form, 1)
                   Ask(form, {"k", "q0", "A|B|C", "A|B", "0"}, {"k", "q1", "A|B|C", "A|B", "0"}, {"k", "q2", "A|B|C", "A", "0"}, {"k", "q3", "A|B|C", "A", "0"})
                   ' The ticks line up with the questions in order. q0 wants A and B and gets
                   ' both. q1 wants A and B and gets only A. q2 wants A and gets A and C. q3 wants
                   ' A and gets nothing. The result is 3 of 6, which is 50.
                   For Each ticks As String() In {New String() {"A", "B"}, New String() {"A"}, New String() {"A", "C"}, New String() {}}
                       Ui.Tick(form, ticks)
                       form.NextButton.PerformClick()
                   Next
                   ' Six right choices, of which one missed, one extra and one unanswered.
                   Assert.Equal(50.0F, Ui.SuccessRate(form))
                   ' A question scores 1 only when its ticks match exactly, so q1 to q3 all score
                   ' 0.
                   Assert.Equal({1S, 0S, 0S, 0S}, CType(Ui.Field(form, "_questionCorrect"), Short()))
                   Assert.True(form.BadAnswerButton.Visible)
                   form.FirstButton.PerformClick()
                   form.NextButton.PerformClick()
                   ' The boxes follow the sorted order A, B, C. On q1, the ticked right A is
                   ' PaleGreen, the missed B is Orange and the unticked wrong C is grey. On q2,
                   ' the ticked wrong C is Crimson.
                   Assert.Equal({Color.PaleGreen, Color.Orange, Color.FromArgb(50, 50, 50)}, Ui.AnswerBoxes(form).Select(Function(box) box.BackColor))
                   form.NextButton.PerformClick()
                   Assert.Equal({Color.PaleGreen, Color.FromArgb(50, 50, 50), Color.Crimson}, Ui.AnswerBoxes(form).Select(Function(box) box.BackColor))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheClockCountsDownAndEndsTheTestAtZeroKeepingTheTicks()
        Ui.Run(Sub(form)
                   ' Setting casMAX before StartTest makes the countdown start at 3. The test
                   ' expects 2 after Ui.Tick(form). Once Ui.Tick(form, 2) follows, it expects
                   ' review mode, a stopped timer and a hidden CasPicture.
                   form.casMAX = 3
                   Ui.StartTest(form, 3)
                   Assert.True(form.SecondTimer.Enabled)
                   Assert.True(form.CasPicture.Visible)
                   Ui.Tick(form)
                   Assert.Equal(2, form.TimeRemaining)
                   Ui.AnswerBoxes(form)(0).Checked = True
                   Ui.Tick(form, 2)
                   Assert.True(CBool(Ui.Field(form, "_isReviewMode")))
                   Assert.False(form.SecondTimer.Enabled)
                   Assert.False(form.CasPicture.Visible)
                   ' The box ticked while the clock ran must be kept as the first answer when time
                   ' runs out.
                   Assert.Equal(Ui.AnswerBoxes(form)(0).Text, CType(Ui.Field(form, "_answers"), String())(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub AClickOnTheBannerPausesWithTheAnswersHiddenAndASecondResumes()
        Ui.Run(Sub(form)
                   Ui.StartTest(form, 3)
                   ' Moving over CasPicture must set _banner's text to a StringTable entry, and
                   ' leaving it must change the text back.
                   Ui.Raise(form.CasPicture, "OnMouseMove", Ui.Click())
                   Assert.Equal(StringTable.GetString(1027668475), Ui.Field(Ui.Field(form, "_banner"), "Text"))
                   ' While paused, the boxes are hidden, Next is disabled and a tick leaves
                   ' TimeRemaining unchanged; the second click undoes all three.
                   Ui.Raise(form.CasPicture, "OnMouseClick", Ui.Click())
                   Assert.All(Ui.AnswerBoxes(form), Sub(box) Assert.False(box.Visible))
                   Assert.False(form.NextButton.Enabled)
                   Dim left As Integer = form.TimeRemaining
                   Ui.Tick(form)
                   Assert.Equal(left, form.TimeRemaining)
                   Ui.Raise(form.CasPicture, "OnMouseClick", Ui.Click())
                   Assert.All(Ui.AnswerBoxes(form), Sub(box) Assert.True(box.Visible))
                   Assert.True(form.NextButton.Enabled)
                   Ui.Raise(form.CasPicture, "OnMouseLeave", EventArgs.Empty)
                   Ui.Tick(form)
                   Assert.Equal(left - 1, form.TimeRemaining)
                   Assert.NotEqual(StringTable.GetString(1027668475), Ui.Field(Ui.Field(form, "_banner"), "Text"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ATextTallerThanItsAreaScrollsWithTheStrip()
        Ui.Run(Sub(form)
                   Ui.StartTest(form, 1)
                   Ask(form, {"k", "short", "A|B", "A", "0"}, {"k", " short", "A|B", "A", "0"}, {"k", String.Join(" ", Enumerable.Repeat("slovo", 300)), "A|B", "A", "0"})
                   Assert.False(form.ScrollPictureBox.Visible)
                   Dim layout As String = CStr(Ui.Field(form, "_wordLayout")(0)(2))
                   ' A leading space changes nothing in the layout.
                   form.NextButton.PerformClick()
                   Assert.Equal(layout, CStr(Ui.Field(form, "_wordLayout")(0)(2)))
                   form.NextButton.PerformClick()
                   ' Three hundred repetitions of the word overflow the text area, so the strip
                   ' appears only on the third question.
                   Assert.True(form.ScrollPictureBox.Visible)
                   Ui.Raise(form.ScrollPictureBox, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 10, 0))
                   Ui.Raise(form.ScrollPictureBox, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 5, 60, 0))
                   Ui.Raise(form.ScrollPictureBox, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 60, 0))
                   ' The drag starts at y 10 and ends at y 60, so the offset is 10 − 60 = −50.
                   Assert.Equal(-50S, Ui.Field(form, "_textScrollOffset"))
               End Sub)
    End Sub

    <Fact>
    Public Sub AfterATestTheWrongOnesAgainTheSameAgainNewOnesOrTheMenu()
        Ui.Run(Sub(form)
                   Ui.StartTest(form, 3)
                   ' Index 1 is the only question left unticked in the loop below, so its text is
                   ' the only wrong one.
                   Dim wrong As String = Ui.Questions(form)(1)(1)
                   For i As Integer = 0 To 2
                       If i <> 1 Then Ui.Tick(form, Texts(Ui.Current(form)(3)))
                       form.NextButton.PerformClick()
                   Next
                   ' BadAnswerButton must keep only the wrong question, leave review and restart
                   ' the clock at the full casMAX. RestartButton then repeats that single question
                   ' with its answer cleared. OtherQuestionsButton brings the count back to 3.
                   form.BadAnswerButton.PerformClick()
                   Assert.Equal({wrong}, Ui.Questions(form).Select(Function(question) question(1)))
                   Assert.False(CBool(Ui.Field(form, "_isReviewMode")))
                   Assert.True(form.SecondTimer.Enabled)
                   Assert.Equal(form.casMAX, form.TimeRemaining)
                   form.NextButton.PerformClick()
                   form.RestartButton.PerformClick()
                   Assert.Equal({wrong}, Ui.Questions(form).Select(Function(question) question(1)))
                   Assert.Equal({String.Empty}, CType(Ui.Field(form, "_answers"), String()))
                   Assert.False(CBool(Ui.Field(form, "_isReviewMode")))
                   form.OtherQuestionsButton.PerformClick()
                   Assert.Equal(3, Ui.Questions(form).Count)
                   Dim asked As New List(Of String)
                   Ui.AnswerMessage(asked)
                   ' Going to the menu must ask one StringTable question and return to
                   ' hlavni_menu, with menu button 1 shown and Next hidden.
                   form.MenuButton.PerformClick()
                   Assert.Equal({StringTable.GetString(1027668014)}, asked)
                   Assert.Equal(Form1.obrazovky.hlavni_menu, form._screen)
                   Assert.True(Ui.MenuButton(form, 1).Visible)
                   Assert.False(form.NextButton.Visible)
                   Ui.StartTest(form, 3)
                   ' F1 during a new test must return to the menu and stop the timer.
                   Ui.Raise(form, "OnKeyDown", New KeyEventArgs(Keys.F1))
                   Assert.Equal(Form1.obrazovky.hlavni_menu, form._screen)
                   Assert.False(form.SecondTimer.Enabled)
               End Sub)
    End Sub

End Class
