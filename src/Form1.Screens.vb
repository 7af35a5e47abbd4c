' Builds and switches the form's screens: a main menu of five generated buttons, and a test screen
' that loads the topics marked in arr_temata and starts a quiz. EnterScreen hides every control
' directly on the form and records the new screen, and SwitchScreen then creates or reshows what
' that screen needs. menu_bled finds the five menu buttons by name, so they must exist before it
' runs, and SwitchScreen creates them before calling it. OnFormLoad reads saved settings from the
' registry, loads the fonts the menu buttons use, fills the topic checklist and then opens the
' main menu. Menu clicks start a test, close the form or open a subscreen, and F1 during a test
' returns to the menu through QuitToMenu.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub EnterScreen(ByVal screen As obrazovky)
        Dim i As Short
        ' Controls.Count - 1 is converted to Short, so a form with no controls gives -1 and the
        ' loop does not run.
        For i = 0 To CShort(Me.Controls.Count - 1)
            Me.Controls(i).Visible = False
        Next
        ' Only the visible flags change here, and callers must show whatever the new screen uses.
        _screen = screen
    End Sub

    ''' <summary>
    ''' Only the two screens listed below are handled, and any other value does nothing. An
    ''' exception anywhere is logged and swallowed, so a failure partway can leave controls hidden
    ''' or the menu disabled.
    ''' </summary>
    Private Sub SwitchScreen(ByVal screen As obrazovky)
        Dim btn As Button
        Dim i As Short, topic As Short
        Try
            Select Case screen
                Case obrazovky.hlavni_menu
                    EnterScreen(screen)
                    SecondTimer.Enabled = False
                    ' The timer is stopped and TimeRemaining goes back to casMAX, so the next test
                    ' starts with the full time.
                    TimeRemaining = casMAX
                    Me.Invalidate()
                    If SET_VYSLEDKY_ZOBRAZIT Then
                        LoadResults()
                    End If
                    ' i is used both as the name suffix and as the value matched against
                    ' menu_tlacitka, so a button gets text and a Tag only when a member has that
                    ' value. MainMenuButtonClick reads that Tag.
                    For i = 1 To 5
                        btn = New Button
                        ' IndexOfKey returns -1 only on the first visit. After that the buttons
                        ' are reused, and they must be made visible again because EnterScreen hid
                        ' every control.
                        If Me.Controls.IndexOfKey(StringTable.GetString(1027664370) & CStr(i)) = -1 Then
                            Select Case i
                                Case menu_tlacitka.spustit
                                    btn.Text = StringTable.GetString(1027664320)
                                    btn.Tag = menu_tlacitka.spustit
                                Case menu_tlacitka.temata
                                    btn.Text = StringTable.GetString(1027664340)
                                    btn.Tag = menu_tlacitka.temata
                                Case menu_tlacitka.parametry
                                    btn.Text = StringTable.GetString(1027667503)
                                    btn.Tag = menu_tlacitka.parametry
                                Case menu_tlacitka.o_programu
                                    btn.Text = StringTable.GetString(1027667518)
                                    btn.Tag = menu_tlacitka.o_programu
                                Case menu_tlacitka.konec
                                    btn.Text = StringTable.GetString(1027667468)
                                    btn.Tag = menu_tlacitka.konec
                            End Select
                            btn.Name = StringTable.GetString(1027664370) & CStr(i)
                            btn.BackgroundImage = Images.ButtonBackground
                            ' _buttonFamily and _buttonSizeOffset are filled by Helpers.LoadFont
                            ' in OnFormLoad, which runs before the first SwitchScreen.
                            btn.Font = New Font(_buttonFamily, 20 + _buttonSizeOffset, FontStyle.Italic)
                            btn.AutoSize = True
                            With btn
                                .FlatStyle = FlatStyle.Flat
                                .FlatAppearance.BorderColor = Color.Black
                                .ForeColor = Color.WhiteSmoke
                            End With
                            btn.Left = 20
                            ' Buttons are spaced by twice their height plus 15, below a 150-pixel
                            ' offset. With a height of 40, button 1 sits at 1 * 95 + 150 = 245 and
                            ' button 2 at 340.
                            btn.Top = i * (btn.Height * 2 + 15) + 150
                            btn.Visible = True
                            ' Handlers are attached only when a button is created, so reshowing it
                            ' on later visits does not add them again.
                            AddHandler btn.Click, AddressOf MainMenuButtonClick
                            AddHandler btn.MouseMove, AddressOf HighlightButton
                            AddHandler btn.MouseLeave, AddressOf UnhighlightButton
                            Me.Controls.Add(btn)
                        Else
                            btn = CType(Me.Controls(Me.Controls.IndexOfKey(StringTable.GetString(1027664370) & CStr(i))), Button)
                            btn.Visible = True
                        End If
                    Next
                    ' The test branch disables the menu, so the menu is enabled again here and any
                    ' subscreen is cleared.
                    menu_bled(True)
                    podobrazovka = menu_tlacitka.None
                    Redraw()
                Case obrazovky.testy
                    ' The menu is disabled and the loading subscreen is drawn. DoEvents lets that
                    ' paint before the topic loaders run on the UI thread.
                    menu_bled(False)
                    podobrazovka = menu_tlacitka._nacitani
                    Redraw()
                    Application.DoEvents()
                    mazani_policek(True)
                    _isReviewMode = False
                    _anyTopicLoaded = False
                    For topic = 0 To CShort(arr_temata.GetUpperBound(0))
                        ' Topics from index 2 onward are loaded only when Settings.bx is set.
                        ' Otherwise the loop stops after topics 0 and 1.
                        If topic >= 2 And Not Settings.bx Then
                            Exit For
                        End If
                        ' One {0, 0} pair is added for every topic visited, selected or not,
                        ' because the add comes before the selection check.
                        pocet_vseho_dobe.Add(New Short() {0, 0})
                        ' A topic counts as selected when column 1 holds this string. OnFormLoad
                        ' uses the same test to set each checklist item's checked state.
                        If arr_temata(topic, 1) = StringTable.GetString(1027653960) Then
                            Try
                                ' Each case number must equal the topic's row in arr_temata. A
                                ' topic index above 26 matches no case and loads nothing, yet
                                ' still sets _anyTopicLoaded.
                                Select Case topic
                                    Case 0
                                        _dataLoader.LoadTopic00(topic)
                                    Case 1
                                        _dataLoader.LoadTopic01(topic)
                                    Case 2
                                        _dataLoader.LoadTopic02(topic)
                                    Case 3
                                        _dataLoader.LoadTopic03(topic)
                                    Case 4
                                        _dataLoader.LoadTopic04(topic)
                                    Case 5
                                        _dataLoader.LoadTopic05(topic)
                                    Case 6
                                        _dataLoader.LoadTopic06(topic)
                                    Case 7
                                        _dataLoader.LoadTopic07(topic)
                                    Case 8
                                        _dataLoader.LoadTopic08(topic)
                                    Case 9
                                        _dataLoader.LoadTopic09(topic)
                                    Case 10
                                        _dataLoader.LoadTopic10(topic)
                                    Case 11
                                        _dataLoader.LoadTopic11(topic)
                                    Case 12
                                        _dataLoader.LoadTopic12(topic)
                                    Case 13
                                        _dataLoader.LoadTopic13(topic)
                                    Case 14
                                        _dataLoader.LoadTopic14(topic)
                                    Case 15
                                        _dataLoader.LoadTopic15(topic)
                                    Case 16
                                        _dataLoader.LoadTopic16(topic)
                                    Case 17
                                        _dataLoader.LoadTopic17(topic)
                                    Case 18
                                        _dataLoader.LoadTopic18(topic)
                                    Case 19
                                        _dataLoader.LoadTopic19(topic)
                                    Case 20
                                        _dataLoader.LoadTopic20(topic)
                                    Case 21
                                        _dataLoader.LoadTopic21(topic)
                                    Case 22
                                        _dataLoader.LoadTopic22(topic)
                                    Case 23
                                        _dataLoader.LoadTopic23(topic)
                                    Case 24
                                        _dataLoader.LoadTopic24(topic)
                                    Case 25
                                        _dataLoader.LoadTopic25(topic)
                                    Case 26
                                        _dataLoader.LoadTopic26(topic)
                                End Select
                            Catch loadEx As Exception
                                ErrorLog.Write(loadEx.ToString)
                            End Try
                            ' An exception from a loader is logged and _anyTopicLoaded is still set,
                            ' so the test starts with whatever the other topics loaded.
                            _anyTopicLoaded = True
                        End If
                    Next
                    ' The menu is hidden and the test started only if some topic was selected.
                    ' Otherwise the menu stays on screen and is enabled again below.
                    If _anyTopicLoaded Then
                        EnterScreen(screen)
                        StartTest()
                    End If
                    menu_bled(True)
                    podobrazovka = menu_tlacitka.None
                    Redraw()
            End Select
        Catch ex As Exception
            ErrorLog.Write(ex.ToString())
        End Try
    End Sub

    Private Sub HighlightButton(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim btn As Button = CType(sender, Button)
        ' This runs on every MouseMove over the button and reapplies the same colour each time.
        btn.ForeColor = Color.Yellow
    End Sub

    Private Sub UnhighlightButton(ByVal sender As Object, ByVal e As EventArgs)
        Dim btn As Button = CType(sender, Button)
        ' WhiteSmoke matches the colour the menu buttons are given when created, so leaving a
        ' button restores its normal look.
        btn.ForeColor = Color.WhiteSmoke
    End Sub

    ''' <summary>
    ''' The five menu buttons: a test, the topics and about subscreens inside _frameBounds, the
    ''' options dialog, and closing the program (ConfirmClose asks first).
    ''' </summary>
    Private Sub MainMenuButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        ' The Tag was set to a menu_tlacitka value when SwitchScreen created the button.
        Dim choice As menu_tlacitka = CType(CType(sender, Button).Tag, menu_tlacitka)
        If choice = menu_tlacitka.spustit Then
            SwitchScreen(obrazovky.testy)
        ElseIf choice = menu_tlacitka.konec Then
            ' Close raises FormClosing, so ConfirmClose can still cancel it.
            Close()
        Else
            podobrazovka = choice
            menu_bled(False)
            ' The OK button is placed in the bottom-right corner of _frameBounds.
            SubscreenOkButton.Location = New Point(_frameBounds.Right - SubscreenOkButton.Width, _frameBounds.Bottom - SubscreenOkButton.Height)
            If choice = menu_tlacitka.temata Then
                ' The checklist fills the frame except the bottom 35 pixels, which hold the row of
                ' buttons aligned with the OK button's top.
                TopicsCheckList.SetBounds(_frameBounds.X, _frameBounds.Y, _frameBounds.Width, _frameBounds.Height - 35)
                SelectAllTopicsButton.Location = New Point(_frameBounds.X, SubscreenOkButton.Top)
                DeselectAllTopicsButton.Location = New Point(SelectAllTopicsButton.Right + 10, SubscreenOkButton.Top)
                TopicsCheckList.Visible = True
                SelectAllTopicsButton.Visible = True
                DeselectAllTopicsButton.Visible = True
            End If
            ' For parametry the options open as a modal dialog, so the OK button is hidden.
            SubscreenOkButton.Visible = choice <> menu_tlacitka.parametry
            Redraw()
            If choice = menu_tlacitka.parametry Then
                ' ShowDialog blocks until the dialog closes, and Using disposes it afterwards.
                Using dialog As New OptionsForm
                    dialog.ShowDialog(Me)
                End Using
            End If
        End If
    End Sub

    Public Sub menu_bled(ByVal enabled As Boolean)
        Dim i As Short
        For i = 1 To 5
            ' The buttons are found by the same key SwitchScreen gave them, so this needs the main
            ' menu to have been built first.
            Me.Controls(StringTable.GetString(1027664370) & CStr(i)).Enabled = enabled
        Next
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ConfirmClose(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing asks for confirmation unless ErrorLog.SkipCloseConfirmation is set. Choosing No
        ' cancels the close.
        If Not ErrorLog.SkipCloseConfirmation AndAlso ShowMessage(StringTable.GetString(1027667695), MessageButtons.YesNo) = DialogResult.No Then
            e.Cancel = True
        End If
    End Sub

    Private Sub HandleKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' F1 works only while PRACUJE_SE is set. StartTest sets it when the quiz has questions,
        ' and QuitToMenu clears it.
        If PRACUJE_SE Then
            Select Case e.KeyCode
                Case Keys.F1
                    QuitToMenu()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Clears the running-test state and restores a 1000 ms timer interval before SwitchScreen
    ''' rebuilds the menu and resets TimeRemaining.
    ''' </summary>
    Private Sub QuitToMenu()
        PRACUJE_SE = False
        SecondTimer.Interval = 1000
        _isReviewMode = False
        _isPaused = False
        _bannerHovered = 0
        ResetScroll(False, False)
        SwitchScreen(obrazovky.hlavni_menu)
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim i As Short
        Try
            ' Settings are read only if the key opens. Otherwise every setting keeps its initial
            ' value and no background image is set here.
            If Helpers.OpenKey(Me, reg, Microsoft.Win32.RegistryHive.CurrentUser, True, Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree) = Helpers.RegistryResult.Opened Then
                ' Only stored values below 2 are accepted, so 0 or 1. A larger value keeps the
                ' current SET_OBTIZNOST, and a missing entry reads as 0.
                If reg.GetValue(StringTable.GetString(1027667764), 0) < 2 Then
                    SET_OBTIZNOST = CType(reg.GetValue(StringTable.GetString(1027667764), 0), Difficulty)
                End If
                SET_VICE_ODPOVEDI = CBool(reg.GetValue(StringTable.GetString(1027667723), True))
                ' These four use their current values as defaults, so a missing entry leaves the
                ' field unchanged.
                SET_TYP_AD = CBool(reg.GetValue(StringTable.GetString(1027667737), SET_TYP_AD))
                SET_TYP_DA = CBool(reg.GetValue(StringTable.GetString(1027667808), SET_TYP_DA))
                SET_TYP_OT = CBool(reg.GetValue(StringTable.GetString(1027667823), SET_TYP_OT))
                SET_TYP_HR = CBool(reg.GetValue(StringTable.GetString(1027667830), SET_TYP_HR))
                SET_NA_CAS = CBool(reg.GetValue(StringTable.GetString(1027667837), True))
                ' The minimum is read without a range check, while the maximum below is accepted
                ' only up to 7.
                SET_POCET_ODPOVEDI_MIN = CShort(reg.GetValue(StringTable.GetString(1027667785), 3))
                If reg.GetValue(StringTable.GetString(1027667801), 5) <= 7 Then
                    SET_POCET_ODPOVEDI_MAX = CShort(reg.GetValue(StringTable.GetString(1027667801), 5))
                End If
                ' The question count is accepted only from 1 to MAX_POCET_OTAZEK. A stored 0, or a
                ' value above the limit, keeps the current SET_POCET_OTAZEK.
                If reg.GetValue(StringTable.GetString(1027667881), 30) <= MAX_POCET_OTAZEK And reg.GetValue(StringTable.GetString(1027667881), 30) > 0 Then
                    SET_POCET_OTAZEK = CShort(reg.GetValue(StringTable.GetString(1027667881), 30))
                End If
                SET_JED_OTAZKY_AUT = CBool(reg.GetValue(StringTable.GetString(1027667903), False))
                SET_JED_OTAZKY_DIL = CBool(reg.GetValue(StringTable.GetString(1027667854), False))
                ' casMAX defaults to 300 and has no range check. SwitchScreen copies it into
                ' TimeRemaining each time the menu opens.
                casMAX = CInt(reg.GetValue(StringTable.GetString(1027667870), 300))
                SET_A_DOBY = CBool(reg.GetValue(StringTable.GetString(1027667947), True))
                SET_D_DOBY = CBool(reg.GetValue(StringTable.GetString(1027667967), True))
                SET_VYSLEDKY_UKLADAT = CBool(reg.GetValue(StringTable.GetString(1027667916), True))
                SET_VYSLEDKY_ZOBRAZIT = CBool(reg.GetValue(StringTable.GetString(1027666979), True))
                SET_VYSLEDKY_UKLADAT_NA_NET = CBool(reg.GetValue(StringTable.GetString(1027666994), True))
                ' Options writes 0 to 2 (by the clock, day, night). nacteni_doby runs only for an
                ' accepted value, but the background below is chosen from _doba in either case.
                If reg.GetValue(StringTable.GetString(1027666948), 0) <= 2 Then
                    SET_VZHLED = CByte(reg.GetValue(StringTable.GetString(1027666948), 0))
                    nacteni_doby()
                End If
                If _doba = denni_doba.Night Then
                    Me.BackgroundImage = Images.NightBackground
                Else
                    Me.BackgroundImage = Images.DayBackground
                End If
            End If
            ' The client area is fixed at 800 by 600 before centering, so centering uses the final
            ' size.
            SetClientSizeCore(800, 600)
            CenterToScreen()
            ' Both fonts must load before SwitchScreen below, because creating the menu buttons
            ' uses the button family and size offset.
            Helpers.LoadFont(_baseFontFamily, _baseSizeOffset, StringTable.GetString(1027657002), Helpers.LoadMode.Base, 0)
            Helpers.LoadFont(_buttonFamily, _buttonSizeOffset, StringTable.GetString(1027655407), Helpers.LoadMode.Button, 0)
            For i = 0 To CShort(arr_temata.GetUpperBound(0))
                ' Each item is added late-bound. Numbers below 10 get a prefix string, so i = 0
                ' gives the prefix and "1", while i = 9 gives "10" with none. A separator and the
                ' topic's column 0 follow, and the checked state uses the same selection test as
                ' SwitchScreen.
                CallByName(TopicsCheckList.Items, StringTable.GetString(1027666971), CallType.Method, IIf(i + 1 < 10, StringTable.GetString(1027667041) & CStr(i + 1), i + 1) & StringTable.GetString(1027667048) & arr_temata(i, 0), arr_temata(i, 1) = StringTable.GetString(1027653960))
            Next
            CasPicture.Left = 265
            CasPicture.Top = 10
            _banner.Left = 265
            _banner.Top = 10
            _banner.Height = 18
            _banner.Width = 200
            ' EnterScreen inside SwitchScreen hides every control, so the checklist and the test
            ' buttons styled below start hidden.
            SwitchScreen(obrazovky.hlavni_menu)
            TopicsCheckList.BackColor = Color.Black
            TopicsCheckList.ForeColor = Color.White
            ControlStyler.ApplyStyle(SubscreenOkButton, ControlStyle.Dialog)
            ControlStyler.ApplyStyle(SelectAllTopicsButton, ControlStyle.Dialog)
            ControlStyler.ApplyStyle(DeselectAllTopicsButton, ControlStyle.Dialog)
            ControlStyler.ApplyStyle(OtherQuestionsButton, ControlStyle.Action)
            ControlStyler.ApplyStyle(RestartButton, ControlStyle.Action)
            ControlStyler.ApplyStyle(MenuButton, ControlStyle.Action)
            ControlStyler.ApplyStyle(BadAnswerButton, ControlStyle.Action)
            ControlStyler.ApplyStyle(FirstButton, ControlStyle.Navigation)
            ControlStyler.ApplyStyle(LastButton, ControlStyle.Navigation)
            ControlStyler.ApplyStyle(PreviousButton, ControlStyle.Navigation)
            ControlStyler.ApplyStyle(NextButton, ControlStyle.Navigation)
            ResetScroll(True, True)
            _scroll._pulseStep = 0
        Catch ex As Exception
            ErrorLog.Write(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' SET_VZHLED 0 picks day or night by the current hour, 1 forces day, and any other value
    ''' forces night.
    ''' </summary>
    Public Sub nacteni_doby()
        If SET_VZHLED = 0 Then
            ' Night is the hours 20 to 23 and 0 to 6: 06:59 is night and 07:00 is day.
            If DateTime.Now.Hour >= 20 And DateTime.Now.Hour <= 23 Or DateTime.Now.Hour >= 0 And DateTime.Now.Hour <= 6 Then
                _doba = denni_doba.Night
            Else
                _doba = denni_doba.Day
            End If
        ElseIf SET_VZHLED = 1 Then
            _doba = denni_doba.Day
        Else
            _doba = denni_doba.Night
        End If
    End Sub

    ''' <summary>
    ''' The collection is accessed late-bound, with its count read through a property named by
    ''' StringTable. An empty collection yields False. The result is a Boolean returned as Object.
    ''' </summary>
    Public Function inArray(ByVal str As String, ByVal pole As Object) As Object
        Dim found As Boolean = False
        Dim i As Short
        ' The count is read twice through CallByName, once for the empty check and once for the
        ' loop bound.
        If CallByName(pole, StringTable.GetString(1027667063), CallType.Get) > 0 Then
            For i = 0 To CShort(CallByName(pole, StringTable.GetString(1027667063), CallType.Get) - 1)
                ' The comparison is late-bound on the element, and the loop stops at the first
                ' match.
                If pole(i) = str Then
                    found = True
                    Exit For
                End If
            Next
        End If
        Return found
    End Function

    Private Function ShortenText(ByVal text As String) As Object
        Dim result As String = text
        ' Text of 25 characters or fewer is returned unchanged. Longer text is cut at the first
        ' separator at or after index 25 and a suffix is added. For example, a 40-character text
        ' with a separator at index 30 keeps its first 30 characters plus the suffix. With no
        ' separator, the text is returned whole.
        If text.Length > 25 Then
            Dim cut As Integer = text.IndexOf(StringTable.GetString(1027656365), 25)
            If cut > -1 Then
                result = text.Substring(0, cut) & StringTable.GetString(1027667246)
            End If
        End If
        Return result
    End Function

    Public Sub odpoved(ByVal sender As Object, ByVal e As EventArgs)
        Dim btn As Button = CType(sender, Button)
        ' The clicked button's Tag, as a string, is stored as the answer to the current question
        ' before dalsi_otazka moves on.
        _answers(_currentQuestion) = CStr(btn.Tag)
        dalsi_otazka(False)
    End Sub

    Private Sub StartTest()
        Dim i As Short
        Try
            ResetScroll(False, False)
            If _anyTopicLoaded Then
                ' The loader's counters and cursor are zeroed before PrepareQuiz is called.
                _dataLoader.CurrentAuthor = 0
                _dataLoader.CurrentWork = 0
                _dataLoader.CurrentHero = 0
                _dataLoader.CurrentPlace = 0
                _dataLoader.CurrentCzechPlace = 0
                _dataLoader.ArtCount = 0
                _dataLoader.Cursor = 0
                _dataLoader.CenturyCount = 0
                _attemptNumber = 1
                PrepareQuiz()
                ' The arrays are sized from _questionCount after PrepareQuiz runs. A count of 0
                ' gives empty arrays and the loop below does not run.
                ReDim _answers(_questionCount - 1)
                ReDim _questionCorrect(_questionCount - 1)
                For i = 0 To CShort(_answers.Length - 1)
                    _answers(i) = String.Empty
                    _questionCorrect(i) = 0
                Next
                ' Navigation is shown only when _questions has items. PRACUJE_SE is not set
                ' otherwise, so F1 does nothing on that screen.
                If _questions.Count > 0 Then
                    PRACUJE_SE = True
                    ResetClock()
                    ShowQuestion()
                    UpdateNavigation()
                    PreviousButton.Visible = True
                    NextButton.Visible = True
                    FirstButton.Visible = True
                    LastButton.Visible = True
                    MenuButton.Visible = True
                    RestartButton.Visible = True
                    OtherQuestionsButton.Visible = True
                    Redraw()
                    PreviousButton.Enabled = True
                    NextButton.Enabled = True
                End If
                ' The clock is shown whenever SET_NA_CAS is set, even if no questions were
                ' prepared.
                If SET_NA_CAS Then
                    CasPicture.Visible = True
                End If
            Else
                ' SwitchScreen calls StartTest only after checking _anyTopicLoaded, so this branch
                ' is not reached from there.
                Redraw()
                PreviousButton.Enabled = False
                NextButton.Enabled = False
            End If
        Catch ex As Exception
            ErrorLog.Write(ex.ToString())
        End Try
    End Sub

End Class
