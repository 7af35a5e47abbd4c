' Redraw composes the form's whole background as a new bitmap from shared state fields (_screen,
' podobrazovka, _doba, _isReviewMode, _currentQuestion and the results arrays), then swaps it into
' BackgroundImage. The event handlers change that state and usually finish with Redraw, so the
' screen follows each change. SaveResult and LoadResults keep a short score history in a file
' under the user app data path, and LoadResults fills vysledky_pole and vysledky_pole_num for
' Redraw to show. Redraw also sets the enabled state of the four navigation buttons, so they match
' _currentQuestion only after Redraw has run.
Imports System.IO
Imports System.Text
Imports System.Drawing.Drawing2D


Partial Public Class Form1
    Inherits Form

#Region "Promenn"

#End Region

#Region "Vykreleni obrazoviek"
    ''' <summary>
    ''' Every call draws onto a fresh 800x600 bitmap in layers: background, version text, menu
    ''' overlays, then test overlays. Positions are computed from ClientSize, so they line up with
    ''' the bitmap only when the client area is 800x600. Any exception goes to the Catch and is
    ''' logged, and the previous BackgroundImage stays on screen.
    ''' </summary>
    Public Sub Redraw()
        Try
            Dim screenImage As New Bitmap(800, 600)
            Dim gr As Graphics = Graphics.FromImage(screenImage)

            ' Only Night selects the night picture; every other value of _doba gets the day one.
            If _doba = denni_doba.Night Then
                gr.DrawImage(Images.NightBackground, 0, 0, 800, 600)
            Else
                gr.DrawImage(Images.DayBackground, 0, 0, 800, 600)
            End If

            ' The version line is right-aligned 10 px in from the bottom-right corner: x =
            ' ClientSize.Width − text width − 10.
            Dim text As String = Application.ProductName & StringTable.GetString(1027668088) & Application.ProductVersion
            ' Each font size adds _buttonSizeOffset or _baseSizeOffset, so a single offset scales
            ' all text in its family.
            Dim fnt As New Font(_buttonFamily, 12 + _buttonSizeOffset, FontStyle.Italic)
            Dim textSize As SizeF = gr.MeasureString(text, fnt)
            gr.SmoothingMode = SmoothingMode.AntiAlias
            gr.CompositingQuality = CompositingQuality.HighQuality
            gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
            ' IIf returns Object here; the brush is white by day and gray otherwise.
            gr.DrawString(text, fnt, IIf(_doba = denni_doba.Day, Brushes.White, Brushes.Gray), ClientSize.Width - textSize.Width - 10.0F, ClientSize.Height - textSize.Height - 10.0F)

            If _screen = obrazovky.hlavni_menu Then
                ' This reuses textSize from the version text, so the left-hand line sits on the
                ' same baseline as the version line.
                gr.DrawString(IIf(_doba = denni_doba.Day, StringTable.GetString(1027668040), StringTable.GetString(1027668052)) & StringTable.GetString(1027668139), fnt, IIf(_doba = denni_doba.Day, Brushes.White, Brushes.Gray), 10.0F, ClientSize.Height - textSize.Height - 10.0F)
            End If

            If _screen = obrazovky.testy AndAlso podobrazovka = menu_tlacitka._server Then
                fnt = New Font(_buttonFamily, 20 + _buttonSizeOffset, FontStyle.Italic Or FontStyle.Bold)
                text = StringTable.GetString(1027668150)
                textSize = gr.MeasureString(text, fnt)
                ' Horizontal centring: x = width/2 − text width/2. For example, an 800 px client
                ' and a 300 px text give x = 250.
                gr.DrawString(text, fnt, Brushes.White, ClientSize.Width / 2 - textSize.Width / 2, 100.0F)
            End If

            fnt = New Font(_baseFontFamily, 12 + _baseSizeOffset, FontStyle.Regular)
            ' While PRACUJE_SE is set, a status string is drawn at the fixed x of 300, 50 px above
            ' the bottom edge.
            If PRACUJE_SE Then gr.DrawString(StringTable.GetString(1027668114), fnt, Brushes.White, 300.0F, (ClientSize.Height - 50))

            If _screen = obrazovky.hlavni_menu Then

                If podobrazovka = menu_tlacitka._nacitani Then
                    fnt = New Font(_buttonFamily, 20 + _buttonSizeOffset, FontStyle.Italic Or FontStyle.Bold)
                    text = StringTable.GetString(1027668197)
                    textSize = gr.MeasureString(text, fnt)
                    gr.DrawString(text, fnt, Brushes.White, ClientSize.Width / 2 - textSize.Width / 2, 100.0F)
                End If

                ' Rows are drawn bottom-up: y starts 60 px above the bottom and drops by the row
                ' height plus 5 after each row. The loop runs to the array's upper bound, and the
                ' guard below skips the list when vysledky_pole_num is zero or less.
                If SET_VYSLEDKY_ZOBRAZIT Then
                    Dim y As Short = ClientSize.Height - 60
                    ' This is the column split. The name is right-aligned to end at x=670, the
                    ' score starts at 670 and the counts start at 725.
                    Dim columnX As Short = 670
                    If Not vysledky_pole_num <= 0 Then
                        For i As Short = 0 To CShort(vysledky_pole.GetUpperBound(0))
                            Dim sb As SolidBrush
                            ' The fourth field (index 3) is the score. Below 50 it is drawn
                            ' crimson, otherwise in green (34,178,34). If CDbl can't convert the
                            ' field, the outer Catch logs the exception and the old image stays.
                            If CDbl(vysledky_pole(i)(3)) < 50 Then
                                sb = New SolidBrush(Color.Crimson)
                            Else
                                sb = New SolidBrush(Color.FromArgb(34, 178, 34))
                            End If
                            fnt = New Font(_buttonFamily, 14 + _buttonSizeOffset, FontStyle.Italic)
                            textSize = gr.MeasureString(vysledky_pole(i)(0), fnt)
                            gr.DrawString(vysledky_pole(i)(0), fnt, Brushes.Yellow, columnX - textSize.Width, y)
                            gr.DrawString(vysledky_pole(i)(3) & StringTable.GetString(1027668163), fnt, sb, columnX, y)
                            ' SaveResult stores total in field 1 and correct in field 2, so this
                            ' column shows correct, a separator string, then total, 55 px right of
                            ' the split.
                            gr.DrawString(vysledky_pole(i)(2) & StringTable.GetString(1027657414) & vysledky_pole(i)(1), fnt, Brushes.Orange, columnX + 55, y)
                            ' y is a Short, so CShort rounds each step. With a 20.3 px row height,
                            ' y falls by 25 each time.
                            y -= CShort(textSize.Height + 5.0F)
                        Next

                        ' The heading is two points larger than the rows and sits above the
                        ' topmost row. It is shifted left by three quarters of its width, so it
                        ' lies mostly left of the split.
                        fnt = New Font(fnt.FontFamily, fnt.Size + 2.0F, fnt.Style)
                        textSize = gr.MeasureString(StringTable.GetString(1027668171), fnt)
                        gr.DrawString(StringTable.GetString(1027668171), fnt, Brushes.Wheat, columnX - (3 * textSize.Width) / 4.0F, y)
                    End If
                End If

                If Not podobrazovka = menu_tlacitka.None And Not podobrazovka = menu_tlacitka._nacitani Then
                    ' The 230-alpha black panel extends 10 px past _frameBounds on every side. It
                    ' is drawn for any open subscreen except None and _nacitani.
                    gr.FillRectangle(New SolidBrush(Color.FromArgb(230, Color.Black)), New Rectangle(_frameBounds.X - 10, _frameBounds.Y - 10, _frameBounds.Width + 20, _frameBounds.Height + 20))
                End If

            End If

            ' The test overlay needs at least one question. And evaluates both sides, unlike
            ' AndAlso.
            If _screen = obrazovky.testy And _questions.Count > 0 Then

                fnt = New Font(_baseFontFamily, 8 + _baseSizeOffset, FontStyle.Bold)
                textSize = gr.MeasureString(CStr(_attemptNumber) & StringTable.GetString(1027668268), fnt)
                ' The attempt counter is centred under _banner, 8 px below its bottom edge.
                gr.DrawString(CStr(_attemptNumber) & StringTable.GetString(1027668268), fnt, Brushes.Gray, _banner.Left + _banner.Width / 2 - textSize.Width / 2, _banner.Top + _banner.Height + 8)

                gr.FillRectangle(New SolidBrush(Color.FromArgb(200, Color.Black)), _answerPanelBounds)

                ' While paused the buttons are left untouched, so they keep whatever state they
                ' had before the pause.
                If _isPaused = False Then
                    If _currentQuestion = 0 Then
                        PreviousButton.Enabled = False
                        FirstButton.Enabled = False
                    Else
                        PreviousButton.Enabled = True
                        FirstButton.Enabled = True
                    End If

                    ' The last reachable index differs by mode: outside review it is
                    ' _questionCount, in review it is _questionCount − 1. With 10 questions, Next
                    ' and Last are disabled at index 10 in a test and at index 9 in review.
                    If (_isReviewMode = False And _currentQuestion = _questionCount) Or (_isReviewMode = True And _currentQuestion = _questionCount - 1) Then
                        NextButton.Enabled = False
                        LastButton.Enabled = False
                    Else
                        NextButton.Enabled = True
                        LastButton.Enabled = True
                    End If
                End If

                If _isReviewMode Then

                    ' The legend lays out three colour swatches in a row. After each 10 px box
                    ' legendX moves 15 px, and after each label it moves the label width plus 20.
                    fnt = New Font(_baseFontFamily, 10 + _baseSizeOffset, FontStyle.Bold)
                    Dim sb As New SolidBrush(Color.FromArgb(200, Color.PaleGreen))
                    ' legendX is a Short, so each fractional text width is rounded when added.
                    Dim legendX As Short = _answerPanelBounds.Left + 10

                    gr.FillRectangle(sb, legendX, _answerPanelBounds.Top + _answerPanelBounds.Height + 10, 10, 10)
                    legendX += 15
                    gr.DrawString(StringTable.GetString(1027668287), fnt, sb, legendX, _answerPanelBounds.Top + _answerPanelBounds.Height + 8)
                    textSize = gr.MeasureString(StringTable.GetString(1027668287), fnt)
                    legendX += textSize.Width + 20

                    sb = New SolidBrush(Color.FromArgb(200, Color.Crimson))
                    gr.FillRectangle(sb, legendX, _answerPanelBounds.Top + _answerPanelBounds.Height + 10, 10, 10)
                    legendX += 15
                    gr.DrawString(StringTable.GetString(1027668242), fnt, sb, legendX, _answerPanelBounds.Top + _answerPanelBounds.Height + 8)
                    textSize = gr.MeasureString(StringTable.GetString(1027668242), fnt)
                    legendX += textSize.Width + 20

                    sb = New SolidBrush(Color.FromArgb(200, Color.Orange))
                    gr.FillRectangle(sb, legendX, _answerPanelBounds.Top + _answerPanelBounds.Height + 10, 10, 10)
                    legendX += 15
                    gr.DrawString(StringTable.GetString(1027668303), fnt, sb, legendX, _answerPanelBounds.Top + _answerPanelBounds.Height + 8)


                    ' The score is drawn three times: two black copies offset by one pixel each
                    ' way, then the coloured copy between them, giving a shadow outline. The
                    ' score, time and topic texts below use the same pattern.
                    fnt = New Font(_buttonFamily, 22 + _buttonSizeOffset, FontStyle.Italic Or FontStyle.Bold)
                    textSize = gr.MeasureString(CStr(_resultSummary.SuccessRate) & StringTable.GetString(1027668163), fnt)

                    Dim scoreColor As Color

                    ' The threshold of 50 matches the one in the results list, where the 50 and
                    ' above case is green.
                    If _resultSummary.SuccessRate < 50 Then
                        scoreColor = Color.Crimson
                    Else
                        scoreColor = Color.SeaGreen
                    End If

                    gr.DrawString(CStr(_resultSummary.SuccessRate) & StringTable.GetString(1027668163), fnt, Brushes.Black, ClientSize.Width - textSize.Width - 51.0F, ClientSize.Height - 151)
                    gr.DrawString(CStr(_resultSummary.SuccessRate) & StringTable.GetString(1027668163), fnt, Brushes.Black, ClientSize.Width - textSize.Width - 49.0F, ClientSize.Height - 149)
                    gr.DrawString(CStr(_resultSummary.SuccessRate) & StringTable.GetString(1027668163), fnt, New SolidBrush(scoreColor), ClientSize.Width - textSize.Width - 50.0F, ClientSize.Height - 150)

                    fnt = New Font(_buttonFamily, 17 + _buttonSizeOffset, FontStyle.Italic)
                    textSize = gr.MeasureString(_resultSummary.ScoreText, fnt)
                    gr.DrawString(_resultSummary.ScoreText, fnt, Brushes.Black, ClientSize.Width - textSize.Width - 31.0F, ClientSize.Height - 111)
                    gr.DrawString(_resultSummary.ScoreText, fnt, Brushes.Black, ClientSize.Width - textSize.Width - 29.0F, ClientSize.Height - 109)
                    gr.DrawString(_resultSummary.ScoreText, fnt, Brushes.Yellow, ClientSize.Width - textSize.Width - 30.0F, ClientSize.Height - 110)

                    fnt = New Font(_buttonFamily, 15 + _buttonSizeOffset, FontStyle.Italic)
                    textSize = gr.MeasureString(_resultSummary.TimeText, fnt)
                    gr.DrawString(_resultSummary.TimeText, fnt, Brushes.Black, ClientSize.Width - textSize.Width - 29.0F, ClientSize.Height - 79)
                    gr.DrawString(_resultSummary.TimeText, fnt, Brushes.Black, ClientSize.Width - textSize.Width - 31.0F, ClientSize.Height - 81)
                    gr.DrawString(_resultSummary.TimeText, fnt, Brushes.DarkOrange, ClientSize.Width - textSize.Width - 30.0F, ClientSize.Height - 80)
                End If

                ' The question text is drawn unless the answer is locked.
                If _isAnswerLocked = False And _questions.Count > 0 Then DrawQuestionText(gr)

                Dim topicFont As New System.Drawing.Font(_buttonFamily, 17 + _buttonSizeOffset, FontStyle.Italic)
                Dim topicSize As SizeF = gr.MeasureString(_currentTopicName, topicFont)
                Dim topicBrush As New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, topicSize.Width, topicSize.Height), Color.White, Color.FromArgb(100, 100, 100), Drawing2D.LinearGradientMode.Vertical)
                ' The topic name sits at the bottom-left. The gradient brush is defined over a
                ' rectangle at the origin with the text's size and a vertical white-to-gray blend.
                gr.DrawString(_currentTopicName, topicFont, Brushes.Black, 21.0F, ClientSize.Height - topicSize.Height - 9.0F)
                gr.DrawString(_currentTopicName, topicFont, Brushes.Black, 19.0F, ClientSize.Height - topicSize.Height - 11.0F)
                gr.DrawString(_currentTopicName, topicFont, topicBrush, 20.0F, ClientSize.Height - topicSize.Height - 10.0F)

                ' The pie's alpha is 230 by day and 70 at night. It is reset to 230 afterwards, so
                ' the review brushes always use 230.
                Dim alpha As Short = 230
                If _doba = denni_doba.Night Then alpha = 70

                ' The sweep is the percentage of questions reached times 3.6. At index 4 of 10, (5
                ' × 100 / 10) × 3.6 = 180°, drawn clockwise from −90°, which is twelve o'clock.
                Dim uhel As Single = ((_currentQuestion + 1) * 100 / _questionCount) * 3.6
                Dim progressBrush As New Drawing2D.LinearGradientBrush(_pieBounds, Color.FromArgb(alpha, Color.MidnightBlue), Color.FromArgb(alpha, Color.DeepSkyBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
                Dim pieFont As New System.Drawing.Font(_baseFontFamily, 12 + _baseSizeOffset, System.Drawing.FontStyle.Bold)
                Dim vel As SizeF = gr.MeasureString(CStr(_currentQuestion + 1) & StringTable.GetString(1027657414) & CStr(_questionCount), pieFont)
                alpha = 230

                If _isReviewMode = False Then

                    gr.FillPie(progressBrush, _pieBounds, -90, uhel)
                    ' On the last question the outline is a full ellipse, so no radius line shows
                    ' through the completed circle.
                    If _currentQuestion + 1 = _questionCount Then
                        gr.DrawEllipse(Pens.RoyalBlue, _pieBounds)
                    Else
                        gr.DrawPie(Pens.RoyalBlue, _pieBounds, -90, uhel)
                    End If

                    gr.DrawString(CStr(_currentQuestion + 1) & StringTable.GetString(1027657414) & CStr(_questionCount), pieFont, Brushes.WhiteSmoke, _pieBounds.Left + _pieBounds.Width / 2 - vel.Width / 2, _pieBounds.Top + _pieBounds.Height / 2 - vel.Height / 2)
                Else

                    ' In review each question gets an equal slice. With 12 questions each is 30°,
                    ' and slice i starts at i × 30 − 90.
                    uhel = 360 / _questionCount
                    Dim poc_spravne As Short = 0
                    Dim poc_spatne As Short = 0

                    Dim s_zelena As New Drawing2D.LinearGradientBrush(_pieBounds, Color.FromArgb(alpha, 0, 50, 0), Color.FromArgb(alpha, 34, 178, 34), Drawing2D.LinearGradientMode.BackwardDiagonal)
                    Dim s_cervena As New Drawing2D.LinearGradientBrush(_pieBounds, Color.FromArgb(alpha, 50, 0, 0), Color.FromArgb(alpha, 178, 34, 34), Drawing2D.LinearGradientMode.BackwardDiagonal)

                    ' Entries are compared with two table strings, the same ones OnConfirmClick
                    ' writes into arr_temata. An entry matching neither is counted in neither
                    ' total.
                    For i As Short = 0 To CShort(_questionCorrect.Length - 1)
                        If _questionCorrect(i) = StringTable.GetString(1027653960) Then poc_spravne += 1
                        If _questionCorrect(i) = StringTable.GetString(1027653912) Then poc_spatne += 1
                    Next

                    ' The majority colour fills the whole disc first, and ties go to green. The
                    ' loop then repaints only the minority slices, which saves drawing every
                    ' slice.
                    If poc_spravne >= poc_spatne Then
                        gr.FillPie(s_zelena, _pieBounds, -90, 360)
                    Else
                        gr.FillPie(s_cervena, _pieBounds, -90, 360)
                    End If

                    For i As Short = 0 To CShort(_questionCorrect.Length - 1)
                        If _questionCorrect(i) = StringTable.GetString(1027653960) Then
                            ' Under a red majority only the correct entries are repainted green.
                            ' Under a green or tied majority, every entry that doesn't match the
                            ' correct string is repainted red, including those matching neither.
                            If poc_spravne < poc_spatne Then gr.FillPie(s_zelena, _pieBounds, i * uhel - 90, uhel)
                        Else
                            If poc_spravne >= poc_spatne Then gr.FillPie(s_cervena, _pieBounds, i * uhel - 90, uhel)
                        End If

                        If i = _currentQuestion Then
                            ' The current question gets a faint 10-alpha white overlay on top of
                            ' its slice colour.
                            Dim highlight As New SolidBrush(Color.FromArgb(10, Color.White))
                            gr.FillPie(highlight, _pieBounds, i * uhel - 90, uhel)
                            highlight.Dispose()
                        End If

                        ' Each slice gets a 2 px dark arc along its rim. It is green only for
                        ' entries equal to the correct string and red for every other entry.
                        If _questionCorrect(i) = StringTable.GetString(1027653960) Then
                            Dim pera_zel As New Pen(Color.FromArgb(0, 50, 0), 2)
                            gr.DrawArc(pera_zel, _pieBounds, i * uhel - 90, uhel)
                            pera_zel.Dispose()
                        Else
                            Dim pera_cer As New Pen(Color.FromArgb(50, 0, 0), 2)
                            gr.DrawArc(pera_cer, _pieBounds, i * uhel - 90, uhel)
                            pera_cer.Dispose()
                        End If
                    Next

                    s_zelena.Dispose()
                    s_cervena.Dispose()

                    gr.DrawString(CStr(_currentQuestion + 1) & StringTable.GetString(1027657414) & CStr(_questionCount), pieFont, Brushes.WhiteSmoke, _pieBounds.Left + _pieBounds.Width / 2 - vel.Width / 2, _pieBounds.Top + _pieBounds.Height / 2 - vel.Height / 2)
                End If

                progressBrush.Dispose()
                pieFont.Dispose()
            End If

            ' The Graphics object is released before the bitmap is handed to the form.
            gr.Dispose()

            ' The composed screen before this one is let go; the shared backgrounds of Images stay.
            Dim previous As Image = BackgroundImage
            BackgroundImage = screenImage
            ' The form now holds the new bitmap, so the previous composed image can be disposed.
            ' The shared day and night pictures are excluded because later redraws draw them
            ' again.
            If previous IsNot Nothing AndAlso previous IsNot Images.DayBackground AndAlso previous IsNot Images.NightBackground Then previous.Dispose()
        Catch ex As Exception
            ErrorLog.Write(ex.ToString)
        End Try
    End Sub

#End Region

#Region "Nahod"
    Private Sub OnTopicItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs) Handles TopicsCheckList.ItemCheck
        ' In the temata subscreen without the full version, checking any item at index 2 or above
        ' is turned back to unchecked and a message is shown. Only the first two topics can be
        ' selected, and unchecking is never blocked.
        If podobrazovka = menu_tlacitka.temata AndAlso (e.Index >= 2 And Settings.IsFullVersion = False And e.NewValue = CheckState.Checked) Then
            ShowMessage(StringTable.GetString(1027668402), MessageButtons.OK)
            e.NewValue = CheckState.Unchecked
        End If
    End Sub
#End Region

#Region "Udalosti"


    ''' <summary>
    ''' For temata, the list's check states are copied into arr_temata before the list is hidden.
    ''' Every subscreen then ends the same way: menu_bled(True), podobrazovka back to None, the OK
    ''' button hidden, then a redraw.
    ''' </summary>
    Private Sub OnConfirmClick(ByVal sender As Object, ByVal e As EventArgs) Handles SubscreenOkButton.Click
        Select Case podobrazovka
            Case menu_tlacitka.temata

                ' Row i of arr_temata belongs to list item i, so the array needs at least as many
                ' rows as the list has items.
                For i As Short = 0 To CShort(TopicsCheckList.Items.Count - 1)
                    If TopicsCheckList.GetItemChecked(i) Then
                        arr_temata(i, 1) = StringTable.GetString(1027653960)
                    Else
                        arr_temata(i, 1) = StringTable.GetString(1027653912)
                    End If
                Next

                SelectAllTopicsButton.Visible = False
                DeselectAllTopicsButton.Visible = False
                TopicsCheckList.Visible = False

        End Select

        menu_bled(True)
        podobrazovka = menu_tlacitka.None
        SubscreenOkButton.Visible = False
        Redraw()
    End Sub

    ''' <summary>
    ''' Restarting reuses the current question set. It clears the answers and flags, sized to
    ''' _questionCount, resets the timer and pause state, and counts one more attempt. ShowQuestion
    ''' runs before Redraw so the redraw sees question 0.
    ''' </summary>
    Private Sub OnRestartClick(ByVal sender As Object, ByVal e As EventArgs) Handles RestartButton.Click
        _isReviewMode = False
        ResetClock()
        ResetScroll(False, False)
        ' ReDim without Preserve discards the previous attempt's answers completely.
        ReDim _answers(_questionCount - 1)
        ReDim _questionCorrect(_questionCount - 1)
        For i As Short = 0 To CShort(_answers.Length - 1)
            _answers(i) = String.Empty
            _questionCorrect(i) = 0
        Next
        _dataLoader.CurrentAuthor = 0
        _dataLoader.CurrentWork = 0
        BadAnswerButton.Visible = False
        SecondTimer.Interval = 1000
        _isPaused = False
        _bannerHovered = 0
        _banner.Text = FormatTime(0, False)
        _attemptNumber += 1
        _currentQuestion = 0
        ShowQuestion()
        Redraw()
    End Sub

    ''' <summary>
    ''' Pause, review and timer state are reset here, and building the next set of questions is left
    ''' to StartTest, which runs last.
    ''' </summary>
    Private Sub OnOtherQuestionsClick(ByVal sender As Object, ByVal e As EventArgs) Handles OtherQuestionsButton.Click
        mazani_policek(False)
        _isReviewMode = False
        _anyTopicLoaded = False
        SecondTimer.Interval = 1000
        _isPaused = False
        _bannerHovered = 0
        _banner.Text = FormatTime(0, False)
        BadAnswerButton.Visible = False
        _anyTopicLoaded = True
        StartTest()
    End Sub

    ''' <summary>
    ''' There is no Handles clause, so this must be attached with AddHandler to each checkbox.
    ''' sender must be a CheckBox or CType throws. Checked boxes turn blue and others dark gray.
    ''' </summary>
    Private Sub OnCheckBoxChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim cb As CheckBox = CType(sender, CheckBox)
        If cb.Checked = True Then
            cb.BackColor = Color.Blue
        Else
            cb.BackColor = Color.FromArgb(50, 50, 50)
        End If
    End Sub

    ''' <summary>
    ''' Leaving the picture puts the time text back, but only outside review and pause, so banners
    ''' set in those states are not overwritten.
    ''' </summary>
    Private Sub OnHoverEnded(ByVal sender As Object, ByVal e As EventArgs) Handles CasPicture.MouseLeave
        If _isReviewMode = False And _isPaused = False Then
            _bannerHovered = 0
            _banner.Text = FormatTime(0, False)
        End If
    End Sub

    ''' <summary>
    ''' MouseMove fires repeatedly; each event just sets the same flag and text again.
    ''' </summary>
    Private Sub OnHoverStarted(ByVal sender As Object, ByVal e As MouseEventArgs) Handles CasPicture.MouseMove
        If _isReviewMode = False And _isPaused = False Then
            _bannerHovered = 1
            _banner.Text = StringTable.GetString(1027668475)
        End If
    End Sub

    ''' <summary>
    ''' SetItemChecked raises ItemCheck, so OnTopicItemCheck also runs for each item. In the trial
    ''' the loop stops before index 2, so that handler never blocks anything here, and this message
    ''' is shown once per click.
    ''' </summary>
    Private Sub OnSelectAllClick(ByVal sender As Object, ByVal e As EventArgs) Handles SelectAllTopicsButton.Click
        For i As Short = 0 To CShort(TopicsCheckList.Items.Count - 1)
            If Settings.IsFullVersion = False And i >= 2 Then
                Exit For
            Else
                TopicsCheckList.SetItemChecked(i, True)
            End If
        Next
        If Settings.IsFullVersion = False Then
            ShowMessage(StringTable.GetString(1027668402), MessageButtons.OK)
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires for each item here too, but unchecking is never reverted.
    ''' </summary>
    Private Sub OnClearAllClick(ByVal sender As Object, ByVal e As EventArgs) Handles DeselectAllTopicsButton.Click
        For i As Short = 0 To CShort(TopicsCheckList.Items.Count - 1)
            TopicsCheckList.SetItemChecked(i, False)
        Next
    End Sub

#End Region

#Region "Veteje s juzrma"

#Region "Vysledky"

    ''' <summary>
    ''' Keeps at most the six newest existing lines and appends the new result, so the file holds at
    ''' most seven lines. With ten lines on disk, the array is reversed, the newest six are kept,
    ''' they are reversed back to oldest-first, and the new line goes last.
    ''' </summary>
    Private Sub SaveResult(ByVal playerName As String, ByVal score As Single, ByVal total As Short, ByVal correct As Short)

        Dim writer As StreamWriter
        Dim jmeno As String = ErrorLog.AppendSeparator(Application.UserAppDataPath) & StringTable.GetString(1027668436)
        Dim lines(0) As String
        Dim keptLines(0) As String
        Dim nacteno As Short = 0
        Dim nacteno_final As Short = 0
        Dim nacteno_soub As StreamReader

        ' With no file, keptLines(0) stays Nothing. Join then writes an empty first line, which
        ' LoadResults skips because it doesn't split into four parts.
        If File.Exists(jmeno) Then
            nacteno_soub = New StreamReader(jmeno, System.Text.Encoding.UTF8)
            While nacteno_soub.EndOfStream = False
                ReDim Preserve lines(nacteno)
                lines(nacteno) = nacteno_soub.ReadLine
                nacteno += 1
            End While

            ' Reversing puts the newest lines first, so the cap of index 5 keeps the most recent
            ' six.
            Array.Reverse(lines)
            nacteno_final = CShort(lines.GetUpperBound(0))

            If nacteno_final > 5 Then nacteno_final = 5
            ReDim keptLines(nacteno_final)
            For i As Short = 0 To nacteno_final
                keptLines(i) = lines(i)
            Next

            Array.Reverse(keptLines)

            nacteno_soub.Close()
        End If

        ' The file is overwritten, not appended to. Opening happens outside the Try, so a failure
        ' to open reaches the caller, while failures while writing are logged.
        writer = New StreamWriter(jmeno, False, System.Text.Encoding.UTF8)

        Try

            ' The kept lines grow by one slot, and the new entry goes in that last slot.
            ReDim Preserve keptLines(nacteno_final + 1)
            ' Field order is the player's name, total, correct, score. LoadResults splits each line
            ' on '|' and keeps only lines with exactly four parts in this order, and Redraw
            ' compares the fourth with 50.
            keptLines(nacteno_final + 1) = playerName & StringTable.GetString(1027667021) & total & StringTable.GetString(1027667021) & correct & StringTable.GetString(1027667021) & score
            ' Every line, the last included, ends with the separator string.
            writer.Write(Join(keptLines, StringTable.GetString(1027654993)) & StringTable.GetString(1027654993))
            writer.Close()

        Catch ex As Exception
            ' The writer is closed on a failure too, so the file is not left locked.
            ErrorLog.Write(ex.ToString)
            writer.Close()
        End Try

    End Sub

    ''' <summary>
    ''' When the file is missing, vysledky_pole and vysledky_pole_num are left as they were.
    ''' Otherwise both are rebuilt from scratch in file order, so index 0 is the oldest line and
    ''' Redraw draws it lowest.
    ''' </summary>
    Private Sub LoadResults()

        Dim jmeno As String = ErrorLog.AppendSeparator(Application.UserAppDataPath) & StringTable.GetString(1027668436)
        If File.Exists(jmeno) Then

            Dim nacten As StreamReader = New StreamReader(jmeno, System.Text.Encoding.UTF8)
            Dim i As Short = 0
            ReDim vysledky_pole(0)
            vysledky_pole_num = 0


            While nacten.EndOfStream = False
                Dim vys() As String = nacten.ReadLine.Split("|"c)
                ' A line whose name contains '|' splits into more than four parts and is dropped.
                If vys.Length = 4 Then
                    ' The outer array grows by one row, then the row is grown one element at a
                    ' time to four slots, 0 to 3. i and vysledky_pole_num always move together.
                    ReDim Preserve vysledky_pole(i)
                    ReDim Preserve vysledky_pole(i)(0)
                    ReDim Preserve vysledky_pole(i)(1)
                    ReDim Preserve vysledky_pole(i)(2)
                    ReDim Preserve vysledky_pole(i)(3)

                    ' Long names are cut to 30 characters and given a suffix so that the
                    ' results column keeps its width.
                    If vys(0).Length > 30 Then
                        vysledky_pole(i)(0) = vys(0).Substring(0, 30) & StringTable.GetString(1027667246)
                    Else
                        vysledky_pole(i)(0) = vys(0)
                    End If

                    vysledky_pole(i)(1) = vys(1)
                    vysledky_pole(i)(2) = vys(2)
                    vysledky_pole(i)(3) = vys(3)
                    i += 1
                    vysledky_pole_num += 1
                End If
            End While


            nacten.Close()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Shows a modal InputDialog whose 30-character limit matches the cut in LoadResults. The typed
    ''' text is returned only on OK; otherwise the result is an empty string, so a caller can't tell
    ''' a cancel from an empty entry. The dialog is disposed after its text is read.
    ''' </summary>
    Private Function PromptText(ByVal prompt As String, ByVal defaultText As String) As String
        Dim dialog As New InputDialog
        Dim result As String = String.Empty

        dialog.lblText.Text = prompt
        dialog.txt.MaxLength = 30
        dialog.AcceptButton = dialog.btnOk
        dialog.txt.Text = defaultText

        dialog.ShowDialog()

        If dialog.DialogResult = DialogResult.OK Then result = dialog.txt.Text
        dialog.Dispose()
        PromptText = result
    End Function
#End Region


    Private Sub OnFirstClick(ByVal sender As Object, ByVal e As EventArgs) Handles FirstButton.Click
        ' Redraw disables this button at index 0, so it is only clickable from a later question.
        predchozi_otazka(True)
    End Sub
    Private Sub OnLastClick(ByVal sender As Object, ByVal e As EventArgs) Handles LastButton.Click
        ' Redraw disables this button at the last reachable index for the current mode.
        dalsi_otazka(True)
    End Sub

End Class
