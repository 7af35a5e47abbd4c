' Handles the form's scrolling strip, the pause toggle, retrying missed questions, clearing the
' quiz data lists and posting a result to a web server. The strip is a tall prebuilt bitmap
' (_scroll._background). ResetScroll builds it and RenderScrollStrip shows one box-sized slice of
' it. Mouse down, move and up update the _scroll offsets, and each accepted move also shifts
' _textScrollOffset and redraws the form. The half-second timer re-renders the strip so its border
' can blink through a short pulse. ResetScroll must run with rebuild set before the first render,
' since rendering draws _scroll._background.
Imports System.Net
Imports System.Text
Imports System.Collections.Specialized
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits Form

    Public arr_autori As ArrayList
    Public Enum Difficulty : Basic : pokrocila : End Enum
    Private Structure BannerLayout
        Dim Left, Top, Height, Width As Short, Text As String
    End Structure
    Private Structure ResultData
        Dim SuccessRate As Single, ScoreText As String, TimeText As String
    End Structure
    Public Enum denni_doba : Day : Night : End Enum
    Public Enum obrazovky : hlavni_menu : testy : End Enum
    Public Enum menu_tlacitka : None : spustit : temata : parametry : o_programu : konec : _nacitani : _server : End Enum
    Public Enum MessageButtons : OK : YesNo : End Enum
    ''' <summary>
    ''' Restarts the quiz with only the questions whose _questionCorrect entry equals a fixed table
    ''' string, reshuffled, with fresh answer arrays, counters, clock and display; _attemptNumber
    ''' grows by one on each retry.
    ''' </summary>
    Private Sub RetryWrongAnswers(sender As Object, e As System.EventArgs) Handles BadAnswerButton.Click
        Dim list_nova As ArrayList = New ArrayList
        ' _questionCorrect must hold one entry per item of _questions, indexed the same way, or this
        ' loop reads past the end of one of them.
        For i As Short = 0 To _questionCorrect.GetUpperBound(0)
            If _questionCorrect(i) = StringTable.GetString(1027653912) Then list_nova.Add(_questions(i))
        Next
        ' The kept items are copied back into the same list object, so every reference to
        ' _questions sees the filtered set.
        _questions.Clear()
        For i As Short = 0 To list_nova.Count - 1
            _questions.Add(list_nova(i))
        Next
        _questionCount = _questions.Count
        _isReviewMode = False
        ' The shuffle runs on the filtered list, after the count is updated and before the arrays
        ' are rebuilt.
        ShuffleQuestions()
        _attemptNumber += 1
        ' ReDim rebuilds both arrays at the new size; with no kept questions the bound is -1, both
        ' arrays are empty and the reset loop below does not run.
        ReDim _answers(_questionCount - 1), _questionCorrect(_questionCount - 1)
        For i As Short = 0 To _answers.Length - 1
            _answers(i) = String.Empty
            _questionCorrect(i) = 0
        Next
        _dataLoader.CurrentAuthor = 0
        _dataLoader.CurrentWork = 0
        BadAnswerButton.Visible = False
        _isPaused = False
        _bannerHovered = 0
        _banner.Text = FormatTime(0, False)
        ' _currentQuestion is set to 0 before ShowQuestion, so the first question of the shuffled
        ' set is shown with a freshly reset clock.
        _currentQuestion = 0
        ResetClock()
        ShowQuestion()
        Redraw()
    End Sub
    ''' <summary>
    ''' With vse True this empties the source data lists, the arr_ lists and pocet_vseho_dobe, and
    ''' zeroes the pocet_netazanych_ counters; with either value it empties every ask_ and ans_ list
    ''' below.
    ''' </summary>
    Sub mazani_policek(vse As Boolean)
        If vse Then
            autori.Clear()
            dila.Clear()
            otazky.Clear()
            texty.Clear()
            hrdinove.Clear()
            mistaCZ.Clear()
            mista.Clear()
            vyber.Clear()
            pocet_netazanych_autoru = 0
            pocet_netazanych_del = 0
            pocet_netazanych_datumu = 0
            pocet_netazanych_hrdinu = 0
            pocet_netazanych_mist = 0
            pocet_netazanych_mistcz = 0
            pocet_netazanych_stoleti = 0
            pocet_vseho_dobe.Clear()
            arr_autori.Clear()
            arr_dila.Clear()
            arr_aut_dila.Clear()
            arr_mista.Clear()
            arr_mistacz.Clear()
            arr_hrdinove.Clear()
        End If
        ask_autori.Clear()
        ans_autori.Clear()
        ask_dila.Clear()
        ans_dila.Clear()
        ask_otazky.Clear()
        ask_hrdinove.Clear()
        ask_hrdinove_s_autorem.Clear()
        ans_hrdinove.Clear()
        ask_hadanky.Clear()
        ask_vyber.Clear()
        ans_vyber.Clear()
        ans_mista.Clear()
        ans_mistaCZ.Clear()
        ans_umeni.Clear()
        ans_umelci.Clear()
        ask_texty.Clear()
    End Sub
    ''' <summary>
    ''' _offset is the shown position; _savedOffset is where the last drag ended, and each new drag
    ''' adds _dragDelta to it. A _pulseStep of -1 means no border pulse, while 0 to 6 select the
    ''' blinking border style.
    ''' </summary>
    Private Structure PageScroll
        Dim _offset, _savedOffset, _dragStartY, _dragDelta, _minOffset, _maxOffset As Short, _isDragging As Boolean, _background As Bitmap, _frameCounter As Byte, _pulseStep As SByte
    End Structure
    ''' <summary>
    ''' Puts the strip back at offset 0 with no drag. setRange fixes the range at 300, and rebuild
    ''' repaints the background bitmap at the box height plus _maxOffset, e.g. 200 + 300 = 500
    ''' pixels.
    ''' </summary>
    Private Sub ResetScroll(rebuild As Boolean, setRange As Boolean)
        _scroll._offset = 0
        _scroll._savedOffset = 0
        _scroll._dragStartY = 0
        _scroll._isDragging = False
        _scroll._dragDelta = 0
        _scroll._minOffset = 0
        _scroll._frameCounter = 0
        _textScrollOffset = 0
        If setRange Then _scroll._maxOffset = 300
        If rebuild Then
            Dim totalHeight As Int16 = ScrollPictureBox.Height + _scroll._maxOffset
            If _scroll._background IsNot Nothing Then _scroll._background.Dispose()
            _scroll._background = New Bitmap(ScrollPictureBox.ClientSize.Width, totalHeight)
            Dim gr As Graphics = Graphics.FromImage(_scroll._background)
            gr.SmoothingMode = SmoothingMode.AntiAlias
            Dim rect1 As New Rectangle(0, 0, ScrollPictureBox.Width, ScrollPictureBox.Height)
            Dim lgb1 As New LinearGradientBrush(rect1, Color.FromArgb(25, 25, 25), Color.FromArgb(50, 50, 50), LinearGradientMode.Horizontal)
            gr.FillRectangle(lgb1, 0, 0, ScrollPictureBox.ClientSize.Width, totalHeight)
            Dim linePen As New Pen(Color.FromArgb(10, 10, 10), 2)
            ' Dark lines are drawn every 10 pixels down the full height; _dragDelta was reset to 0
            ' above, so they start at y = 0.
            For y As Short = 0 To totalHeight Step 10
                gr.DrawLine(linePen, 2, y + _scroll._dragDelta, ScrollPictureBox.ClientSize.Width - 4, y + _scroll._dragDelta + 2)
            Next
            lgb1.Dispose() : linePen.Dispose()
            gr.Dispose()
        End If
        RenderScrollStrip()
    End Sub
    Private Sub RenderScrollStrip()
        Dim frame As New Bitmap(ScrollPictureBox.ClientSize.Width, ScrollPictureBox.ClientSize.Height)
        Dim gr As Graphics = Graphics.FromImage(frame)
        ' The bitmap is drawn shifted up by _maxOffset minus _offset. With _maxOffset 300, offset
        ' 0 shows rows 300 onward, the bottom, and offset 299 shows rows 1 onward, near the top.
        gr.DrawImage(_scroll._background, 0, _scroll._offset - _scroll._maxOffset)
        Dim borderPen As New Pen(Color.Black, 1)
        ' During a pulse, even steps draw a solid black border and odd steps a translucent gold
        ' dash-dot one. Outside a pulse the border is grey while dragging and black at rest.
        If _scroll._pulseStep > -1 Then
            If _scroll._pulseStep Mod 2 = 0 Then
                borderPen.DashStyle = Drawing2D.DashStyle.Solid
                borderPen.Color = Color.Black
            Else
                borderPen.DashStyle = Drawing2D.DashStyle.DashDot
                borderPen.Color = Color.FromArgb(175, Color.Gold)
            End If
        Else
            If _scroll._isDragging Then borderPen.Color = Color.FromArgb(60, 60, 60) Else borderPen.Color = Color.Black
        End If
        ' The frame for step 6 is still drawn, in solid black, before the pulse ends and the timer
        ' stops. Starting from 0, the ticks therefore draw steps 0 to 6: seven frames alternating
        ' black and gold.
        If _scroll._pulseStep >= 6 Then
            _scroll._pulseStep = -1
            HalfSecondTimer.Enabled = False
        End If
        gr.DrawLine(borderPen, 0, 0, ScrollPictureBox.Width, 0)
        gr.DrawLine(borderPen, 0, 0, 0, ScrollPictureBox.Height)
        gr.DrawLine(borderPen, ScrollPictureBox.Width - 1, 0, ScrollPictureBox.Width - 1, ScrollPictureBox.Height)
        gr.DrawLine(borderPen, 0, ScrollPictureBox.Height - 1, ScrollPictureBox.Width, ScrollPictureBox.Height - 1)
        ' The new frame is assigned before the previous one is disposed, so the box never holds a
        ' disposed image.
        Dim previous As Image = ScrollPictureBox.BackgroundImage
        ScrollPictureBox.BackgroundImage = frame
        If previous IsNot Nothing Then previous.Dispose()
        borderPen.Dispose()
        gr.Dispose()
    End Sub
    Private Sub OnScrollStart(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ScrollPictureBox.MouseDown
        _scroll._dragStartY = e.Y
        _scroll._isDragging = True
    End Sub
    Private Sub OnScrollMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ScrollPictureBox.MouseMove
        If ScrollPictureBox.Visible Then
            If _scroll._isDragging Then
                ' The delta is measured from the press point, and the candidate offset is
                ' _savedOffset plus this delta.
                _scroll._dragDelta = e.Y - _scroll._dragStartY
                ' Both bounds are strict. With _savedOffset 100 and _maxOffset 300, a delta of 250
                ' gives 350 and the move is ignored, so _offset keeps its last accepted value; a
                ' drag never sets it to exactly 0 or 300.
                If _scroll._savedOffset + _scroll._dragDelta > _scroll._minOffset And _scroll._savedOffset + _scroll._dragDelta < _scroll._maxOffset Then
                    _scroll._offset = _scroll._savedOffset + _scroll._dragDelta
                    RenderScrollStrip()
                    ' Pending messages are pumped only on accepted moves where the counter is a
                    ' multiple of 5.
                    If _scroll._frameCounter Mod 5 = 0 Then Application.DoEvents()
                    ' The text offset is the negated strip offset, so an offset of 40 shifts the
                    ' text by -40.
                    _textScrollOffset = -_scroll._offset
                    Redraw()
                    ' The counter wraps to 0 at 100 and is then incremented, so after the first
                    ' pass it cycles from 1 to 100 and stays within Byte range.
                    If _scroll._frameCounter >= 100 Then _scroll._frameCounter = 0
                    _scroll._frameCounter += 1
                End If
            End If
        End If
    End Sub
    Private Sub OnScrollEnd(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ScrollPictureBox.MouseUp
        _scroll._isDragging = False
        ' Committing the offset here lets the next drag continue from where this one stopped.
        _scroll._savedOffset = _scroll._offset
        RenderScrollStrip()
    End Sub
    ''' <summary>
    ''' For each topic index, this takes the autori rows whose column 7 equals it and whose column 8
    ''' is positive, and splits column 9 on '|'. For each listed id it splits that dila row's column
    ''' 7 into further ids, and for each of those appends table strings around an author name and
    ''' column 1 of the referenced row.
    ''' </summary>
    Private Sub BuildAnswerTexts()
        For topic As Short = 0 To arr_temata.GetUpperBound(0)
            For author As Short = 0 To autori.Count - 1
                If autori(author)(7) = topic Then
                    If autori(author)(8) > 0 Then
                        Dim worksText As String = autori(author)(9).ToString, workIds As String() = worksText.Split("|")
                        ' Indexing starts at 1, so the text before the first '|' is skipped:
                        ' 'x|4|7' yields ids 4 and 7.
                        For w As Short = 1 To workIds.Length - 1
                            Dim relatedText As String = dila(workIds(w))(7).ToString, relatedIds As String() = relatedText.Split("|"), joined As String = String.Empty
                            For r As Short = 1 To relatedIds.Length - 1
                                Try
                                    ' Column 6 of the referenced row picks the autori row whose
                                    ' column 1 is used, and -1 gives an empty name. An exception
                                    ' while building one piece leaves joined as it was, and the
                                    ' loop moves on to the next id.
                                    joined &= StringTable.GetString(1027656269) & IIf(CInt(dila(relatedIds(r))(6)) > -1, autori(dila(relatedIds(r))(6))(1), String.Empty) & StringTable.GetString(1027657454) & dila(relatedIds(r))(1) & StringTable.GetString(1027656277)
                                Catch ex As Exception
                                End Try
                            Next
                        Next
                    End If
                End If
            Next
        Next
    End Sub
    Private Sub OnAnimationTick(sender As Object, e As System.EventArgs) Handles HalfSecondTimer.Tick
        RenderScrollStrip()
        ' This advances only while a pulse runs. RenderScrollStrip resets it to -1 once it reaches
        ' 6.
        If _scroll._pulseStep > -1 Then _scroll._pulseStep += 1
    End Sub
    Private Sub TogglePause(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles CasPicture.MouseClick
        ' While _isReviewMode is set, clicks do nothing and _isPaused is not flipped.
        If _isReviewMode = False Then
            _isPaused = Not (_isPaused)
            ' Pausing disables the four navigation buttons, sets SecondTimer's interval to 500 ms
            ' and hides every answer box; resuming reverses each change and restores 1000 ms.
            If _isPaused Then
                PreviousButton.Enabled = False : NextButton.Enabled = False
                FirstButton.Enabled = False
                LastButton.Enabled = False
                SecondTimer.Interval = 500
                For c As Int16 = 0 To _answerBoxNames.Count - 1
                    ' Each name in _answerBoxNames has to match a control placed directly on the
                    ' form, or the lookup yields Nothing.
                    Me.Controls(_answerBoxNames(c)).Visible = False
                Next
            Else
                PreviousButton.Enabled = True : NextButton.Enabled = True
                FirstButton.Enabled = True : LastButton.Enabled = True : SecondTimer.Interval = 1000
                For c As Int16 = 0 To _answerBoxNames.Count - 1
                    Me.Controls(_answerBoxNames(c)).Visible = True
                Next
            End If
            ' The banner is repainted after either branch so it reflects the new pause state.
            PaintBanner()
        End If
    End Sub
    ''' <summary>
    ''' Splits column 2 of each question on '|' and, for each part, counts the other parts equal to
    ''' it; 'a|b|a' gives 1, 0 and 1.
    ''' </summary>
    Private Sub CountDuplicates()
        For j As Short = 0 To _questions.Count - 1
            Dim parts As String() = _questions(j)(2).ToString.Split("|")
            For k As Short = 0 To parts.Length - 1
                Dim duplicates As Byte = 0
                For other As Short = 0 To parts.Length - 1
                    If k <> other AndAlso parts(other) = parts(k) Then duplicates += 1
                Next
            Next
        Next
    End Sub
    ''' <summary>
    ''' Shows the server sub-screen, posts the result fields to a page under Settings.ResultsServer,
    ''' then returns to no sub-screen and shows one of two messages. The first appears only when the
    ''' trimmed UTF-8 reply equals a fixed table string; the second appears on any other reply, a
    ''' missing reply or any exception.
    ''' </summary>
    Private Sub SubmitResults(playerName As String, points As Single, questionCount As Short, rightCount As Short, details As String)
        Try
            ' Redraw followed by DoEvents lets the sub-screen appear before the blocking upload
            ' starts.
            Me.podobrazovka = menu_tlacitka._server : Redraw() : Application.DoEvents()

            Dim client As New WebClient
            client.Encoding = Encoding.UTF8
            client.BaseAddress = Settings.ResultsServer
            Dim values As New NameValueCollection
            ' This field is InstallId as text, reversed, with each 0 turned to 5 and then each 1
            ' turned to 7: '1203' becomes '3021', then '3521', then '3527'.
            values.Add(StringTable.GetString(1027638838), StrReverse(Settings.InstallId.ToString).Replace("0", "5").Replace("1", "7"))
            values.Add(StringTable.GetString(1027657054), Settings.InstallId)
            values.Add(StringTable.GetString(1027638787), playerName)
            values.Add(StringTable.GetString(1027638799), points)
            values.Add(StringTable.GetString(1027638808), questionCount)
            values.Add(StringTable.GetString(1027638891), rightCount)
            values.Add(StringTable.GetString(1027638901), details)
            values.Add(StringTable.GetString(1027638851), Me.SET_OBTIZNOST)
            ' UploadValues sends the collection as a form-encoded POST and blocks until the reply
            ' bytes arrive.
            Dim response As Byte() = client.UploadValues(StringTable.GetString(1027638857), values)
            If response IsNot Nothing Then
                Me.podobrazovka = menu_tlacitka.None : Redraw() : Application.DoEvents()
                Select Case Encoding.UTF8.GetString(response).Trim
                    Case StringTable.GetString(1027653960)
                        ShowMessage(StringTable.GetString(1027638969), MessageButtons.OK)
                    Case Else
                        ShowMessage(StringTable.GetString(1027638988), MessageButtons.OK)
                End Select
            Else
                Me.podobrazovka = menu_tlacitka.None : Redraw() : Application.DoEvents()
                ShowMessage(StringTable.GetString(1027638988), MessageButtons.OK)
            End If
        Catch ex As Exception
            Me.podobrazovka = menu_tlacitka.None : Redraw() : Application.DoEvents()
            ShowMessage(StringTable.GetString(1027638988), MessageButtons.OK)
        End Try
    End Sub
End Class
