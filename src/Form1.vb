<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container that InitializeComponent fills with the two timers. Because the timers are created
    ''' with it, disposing it in Dispose also disposes both timers.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Built at the end of New and given an empty Pending list there, so its list is never Nothing
    ''' once the form exists.
    ''' </summary>
    Dim _dataLoader As MenuBuilder
    Public reg As Microsoft.Win32.RegistryKey

    Public PRACUJE_SE As Boolean
    ''' <summary>
    ''' Set to 30 in New, the same value as SET_POCET_OTAZEK, so the requested question count starts
    ''' at this ceiling.
    ''' </summary>
    Public MAX_POCET_OTAZEK As Short

    Private _scrollDragPoint As Point
    Private _baseFontFamily As FontFamily
    Private _baseSizeOffset As Short
    Private _buttonFamily As FontFamily
    Private _buttonSizeOffset As Short


    ''' <summary>
    ''' Ticks every 1000 ms. A WinForms timer is created disabled, so it does nothing until it is
    ''' started. HalfSecondTimer below works the same way at 500 ms.
    ''' </summary>
    Friend WithEvents SecondTimer As System.Windows.Forms.Timer
    Friend WithEvents HalfSecondTimer As System.Windows.Forms.Timer
    'Tlačítka
#Region "Buttony"
    Friend WithEvents NextButton As System.Windows.Forms.Button
    Friend WithEvents PreviousButton As System.Windows.Forms.Button
    Friend WithEvents MenuButton As System.Windows.Forms.Button
    Friend WithEvents SubscreenOkButton As System.Windows.Forms.Button
    Friend WithEvents RestartButton As System.Windows.Forms.Button
    Friend WithEvents OtherQuestionsButton As System.Windows.Forms.Button
    Friend WithEvents DeselectAllTopicsButton As System.Windows.Forms.Button
    Friend WithEvents SelectAllTopicsButton As System.Windows.Forms.Button
    Friend WithEvents FirstButton As System.Windows.Forms.Button
    Friend WithEvents LastButton As System.Windows.Forms.Button
    Friend WithEvents BadAnswerButton As System.Windows.Forms.Button
#End Region


    Friend WithEvents ScrollPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents CasPicture As System.Windows.Forms.PictureBox
    Friend WithEvents TopicsCheckList As System.Windows.Forms.CheckedListBox


#Region "deklarace polí"

    '***** zde se uchovávají všechny otázky *****
    Public arr_dila As Collections.ArrayList
    Public arr_aut_dila As Collections.ArrayList
    Public arr_mista As Collections.ArrayList
    Public arr_mistacz As Collections.ArrayList
    Public arr_hrdinove As Collections.ArrayList

    '***** Zde se uchovávají zatím položený otázky *****
    Public ask_autori As Collections.ArrayList
    Public ask_dila As Collections.ArrayList
    Public ask_otazky As Collections.ArrayList
    Public ask_vyber As Collections.ArrayList
    Public ans_vyber As Collections.ArrayList

    Public polozky_vyberu As System.Collections.ArrayList

    Public ans_mista As Collections.ArrayList
    Public ans_mistaCZ As Collections.ArrayList
    Public ans_umeni As Collections.ArrayList
    Public ans_autori As Collections.ArrayList
    Public ans_dila As ArrayList
    Public ask_hadanky As ArrayList
    Public ans_umelci As ArrayList
    Public ask_texty As ArrayList

    Public ask_hrdinove As ArrayList
    Public ask_hrdinove_s_autorem As ArrayList
    Public ans_hrdinove As ArrayList

    Public dila_autori As ArrayList
    Public autori As ArrayList
    Public dila As ArrayList
    Public otazky As ArrayList
    Public vyber As ArrayList
    Public texty As ArrayList
    Public stoleti As ArrayList
    Public datumy As ArrayList
    Public mista As ArrayList
    Public mistaCZ As Collections.ArrayList
    Public bordel As Collections.ArrayList
    Public hrdinove As ArrayList

    Public hadanky As ArrayList
    Public umeni As ArrayList
    Public umelci As ArrayList

#End Region


#Region "SETUP - výchozí nastavení"
    ' *** zde se nastavuje defaultní nastavení na začátku hry *** 
    Public SET_VICE_ODPOVEDI As Boolean
    Public SET_POCET_ODPOVEDI_MIN As Short
    Public SET_POCET_ODPOVEDI_MAX As Short
    Public SET_POCET_OTAZEK As Short
    Public SET_OBTIZNOST As Difficulty

    ''' <summary>
    ''' New sets four of these to True and leaves SET_TYP_TX at the Boolean default of False, so
    ''' that type is off on first run.
    ''' </summary>
    Public SET_TYP_AD, SET_TYP_DA, SET_TYP_TX, SET_TYP_OT, SET_TYP_HR As Boolean

    Public SET_NA_CAS As Boolean
    Public SET_A_DOBY As Boolean
    Public SET_D_DOBY As Boolean
    Public SET_JED_OTAZKY_AUT As Boolean
    Public SET_JED_OTAZKY_DIL As Boolean

    'Uložení výsledků
    Public SET_VYSLEDKY_UKLADAT As Boolean
    Public SET_VYSLEDKY_UKLADAT_NA_NET As Boolean
    Public SET_VYSLEDKY_ZOBRAZIT As Boolean


    'Zobrazení
    Public SET_VZHLED As Byte
#End Region


    ''' <summary>
    ''' Both start at 300 in New. TimeRemaining is copied from casMAX, so it begins equal to the
    ''' maximum.
    ''' </summary>
    Public casMAX As Integer
    Public TimeRemaining As Integer

#Region "deklarace proměnných"


    Private _isPaused As Boolean
    Private _bannerHovered As Short
    Private _banner As BannerLayout
    ''' <summary>
    ''' Its width of 200 matches the CasPicture control (200 by 17), which sits at 21,10 at the top
    ''' left of the form.
    ''' </summary>
    Private _timeBarBounds As Rectangle
    Private _pieBounds As Rectangle
    Private _textArea As RectangleF
    Private _answerBounds As Rectangle
    Private _answerPanelBounds As Rectangle
    Private _answerBoxNames As ArrayList

    Private _questionFontSize As Byte
    Private _textScrollOffset As Short
    Private _isAnswerLocked As Boolean
    Private _questionKinds As Collections.ArrayList
    Private _questionCount As Short

#End Region


    ' SHRNUTÍ NETAŽANÝCH POLOŽEK PO HRE ' 
    Public pocet_netazanych_autoru, pocet_netazanych_del, pocet_netazanych_datumu, pocet_netazanych_stoleti, pocet_netazanych_mist, pocet_netazanych_mistcz, pocet_netazanych_hrdinu As Short

#Region "obrazovky a jejich položky"
    ' *********************** PRO PRÁCI S OBRAZOVKAMI ******************************
    Public _screen As obrazovky
    Public podobrazovka As menu_tlacitka
    Private _frameBounds As Rectangle
    Private _questions As ArrayList
    Private _currentQuestion As Short
#End Region


    ''' <summary>
    ''' Sized 27 by 2 in New. Column 1 keeps the selection state as one of two StringTable strings
    ''' rather than as a Boolean, so any check of it must compare against those same strings.
    ''' </summary>
    Public arr_temata(,) As String
    Public pocet_vseho_dobe As Collections.ArrayList

    Dim _answers() As String
    Dim _questionCorrect() As Short
    Private _isReviewMode As Boolean


    Private _anyTopicLoaded As Boolean
    Private _wordLayout()() As String
    Private _currentTopicName As String


    Public vysledky_pole()() As String
    Public vysledky_pole_num As Short

    Dim _resultSummary As ResultData
    Dim _attemptNumber As Short

    Dim _scroll As PageScroll
    Dim _statusText As String
    Public _doba As denni_doba

    ''' <summary>
    ''' InitializeComponent runs first so the controls exist. The collections are allocated next, so
    ''' code that adds to or counts them finds empty lists rather than Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        arr_autori = New ArrayList : arr_dila = New ArrayList : arr_aut_dila = New ArrayList : arr_mista = New ArrayList : arr_mistacz = New ArrayList : arr_hrdinove = New ArrayList
        ask_autori = New ArrayList : ask_dila = New ArrayList : ask_otazky = New ArrayList : ask_vyber = New ArrayList : ask_hadanky = New ArrayList : ask_texty = New ArrayList
        ask_hrdinove = New ArrayList : ask_hrdinove_s_autorem = New ArrayList : ans_vyber = New ArrayList : ans_hrdinove = New ArrayList : polozky_vyberu = New ArrayList
        ans_mista = New ArrayList : ans_mistaCZ = New ArrayList : ans_umeni = New ArrayList : ans_autori = New ArrayList : ans_dila = New ArrayList : ans_umelci = New ArrayList
        dila_autori = New ArrayList : autori = New ArrayList : dila = New ArrayList : otazky = New ArrayList : vyber = New ArrayList : texty = New ArrayList : stoleti = New ArrayList
        datumy = New ArrayList : mista = New ArrayList : mistaCZ = New ArrayList : bordel = New ArrayList : hrdinove = New ArrayList : hadanky = New ArrayList : umeni = New ArrayList
        umelci = New ArrayList : pocet_vseho_dobe = New ArrayList : _answerBoxNames = New ArrayList : _questions = New ArrayList : _questionKinds = New ArrayList
        ' 27 topics: a name and the selection flag; the unregistered version starts with the first
        ' two selected.
        ReDim arr_temata(26, 1)
        ' A Short counter from 0 to 26 visits exactly the 27 rows that ReDim created.
        For i As Short = 0 To 26
            arr_temata(i, 0) = String.Empty
            ' IIf evaluates both GetString calls on every pass and returns an Object, which is
            ' converted to String on assignment. Rows 0 and 1 take the first value and rows 2 to
            ' 26 take the second.
            arr_temata(i, 1) = IIf(i < 2, StringTable.GetString(1027653960), StringTable.GetString(1027653912))
        Next
        ' First-run settings; OnFormLoad replaces them with the stored ones.
        SET_OBTIZNOST = Difficulty.Basic
        SET_VICE_ODPOVEDI = True
        SET_POCET_ODPOVEDI_MIN = 3
        SET_POCET_ODPOVEDI_MAX = 5
        MAX_POCET_OTAZEK = 30
        SET_POCET_OTAZEK = 30
        SET_TYP_AD = True : SET_TYP_DA = True : SET_TYP_OT = True : SET_TYP_HR = True
        SET_NA_CAS = True
        SET_A_DOBY = True : SET_D_DOBY = True
        SET_VYSLEDKY_UKLADAT = True : SET_VYSLEDKY_ZOBRAZIT = True : SET_VYSLEDKY_UKLADAT_NA_NET = True
        ' Zero is already the Byte default, so this line only restates the starting appearance.
        SET_VZHLED = 0
        casMAX = 300
        TimeRemaining = casMAX
        ' Layout of the test screen: question text above the navigation buttons, answer boxes in
        ' the panel below them, the progress pie on the right and the subscreen frame in the middle.
        _questionFontSize = 14
        ' Spans x 21 to 536 and y 56 to 284. Its bottom edge matches ScrollPictureBox (y 134 + 150
        ' = 284), which stands just to its right at x 542, and it ends above the navigation
        ' buttons at y 290.
        _textArea = New RectangleF(21, 56, 515, 228)
        ' Covers x 15 to 560 and y 318 to 518, so it starts below the navigation buttons, whose
        ' bottom edges are at y 311 and 312.
        _answerPanelBounds = New Rectangle(15, 318, 545, 200)
        ' A 160-pixel square from x 610 to 770 and y 60 to 220, clear of the text area and answer
        ' panel, which end by x 560.
        _pieBounds = New Rectangle(610, 60, 160, 160)
        ' Occupies x 300 to 700 and y 110 to 490 within the 799 by 568 client area set in
        ' InitializeComponent, so it overlaps the text area, the answer panel and the pie.
        _frameBounds = New Rectangle(300, 110, 400, 380)
        _timeBarBounds = New Rectangle(0, 0, 200, 18)
        _dataLoader = New MenuBuilder
        _dataLoader.Pending = New ArrayList
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only when disposing is True, the explicit path. On the
        ' finalizer path managed objects are left alone, and the base Form is disposed in both
        ' cases.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.NextButton = New System.Windows.Forms.Button()
        Me.PreviousButton = New System.Windows.Forms.Button()
        Me.SecondTimer = New System.Windows.Forms.Timer(Me._components)
        Me.MenuButton = New System.Windows.Forms.Button()
        Me.DeselectAllTopicsButton = New System.Windows.Forms.Button()
        Me.SelectAllTopicsButton = New System.Windows.Forms.Button()
        Me.TopicsCheckList = New System.Windows.Forms.CheckedListBox()
        Me.SubscreenOkButton = New System.Windows.Forms.Button()
        Me.RestartButton = New System.Windows.Forms.Button()
        Me.OtherQuestionsButton = New System.Windows.Forms.Button()
        Me.FirstButton = New System.Windows.Forms.Button()
        Me.LastButton = New System.Windows.Forms.Button()
        Me.BadAnswerButton = New System.Windows.Forms.Button()
        Me.HalfSecondTimer = New System.Windows.Forms.Timer(Me._components)
        Me.ScrollPictureBox = New System.Windows.Forms.PictureBox()
        Me.CasPicture = New System.Windows.Forms.PictureBox()
        CType(Me.ScrollPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CasPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NextButton
        '
        Me.NextButton.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.NextButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.NextButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NextButton.Font = New System.Drawing.Font(StringTable.GetString(1027655239), 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NextButton.Location = New System.Drawing.Point(448, 290)
        Me.NextButton.Name = StringTable.GetString(1027664792)
        Me.NextButton.Size = New System.Drawing.Size(75, 21)
        Me.NextButton.TabIndex = 10
        Me.NextButton.Text = StringTable.GetString(1027664873)
        Me.NextButton.UseVisualStyleBackColor = False
        '
        'PreviousButton
        '
        Me.PreviousButton.Font = New System.Drawing.Font(StringTable.GetString(1027655239), 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PreviousButton.Location = New System.Drawing.Point(56, 291)
        Me.PreviousButton.Name = StringTable.GetString(1027664892)
        Me.PreviousButton.Size = New System.Drawing.Size(84, 21)
        Me.PreviousButton.TabIndex = 12
        Me.PreviousButton.Text = StringTable.GetString(1027664849)
        Me.PreviousButton.UseVisualStyleBackColor = True
        '
        'SecondTimer
        '
        Me.SecondTimer.Interval = 1000
        '
        'MenuButton
        '
        Me.MenuButton.AutoSize = True
        Me.MenuButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MenuButton.BackColor = System.Drawing.Color.Peru
        Me.MenuButton.FlatAppearance.BorderColor = System.Drawing.Color.Goldenrod
        Me.MenuButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.MenuButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MenuButton.Font = New System.Drawing.Font(StringTable.GetString(1027655239), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MenuButton.Location = New System.Drawing.Point(692, 6)
        Me.MenuButton.Margin = New System.Windows.Forms.Padding(1)
        Me.MenuButton.Name = StringTable.GetString(1027663916)
        Me.MenuButton.Size = New System.Drawing.Size(105, 22)
        Me.MenuButton.TabIndex = 16
        Me.MenuButton.Text = StringTable.GetString(1027663934)
        Me.MenuButton.UseVisualStyleBackColor = False
        '
        'DeselectAllTopicsButton
        '
        Me.DeselectAllTopicsButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.DeselectAllTopicsButton.Font = New System.Drawing.Font(StringTable.GetString(1027655239), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DeselectAllTopicsButton.Location = New System.Drawing.Point(878, 52)
        Me.DeselectAllTopicsButton.Name = StringTable.GetString(1027663975)
        Me.DeselectAllTopicsButton.Size = New System.Drawing.Size(84, 21)
        Me.DeselectAllTopicsButton.TabIndex = 4
        Me.DeselectAllTopicsButton.Text = StringTable.GetString(1027663996)
        Me.DeselectAllTopicsButton.UseVisualStyleBackColor = True
        '
        'SelectAllTopicsButton
        '
        Me.SelectAllTopicsButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.SelectAllTopicsButton.Font = New System.Drawing.Font(StringTable.GetString(1027655239), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SelectAllTopicsButton.Location = New System.Drawing.Point(796, 50)
        Me.SelectAllTopicsButton.Name = StringTable.GetString(1027663965)
        Me.SelectAllTopicsButton.Size = New System.Drawing.Size(84, 21)
        Me.SelectAllTopicsButton.TabIndex = 3
        Me.SelectAllTopicsButton.Text = StringTable.GetString(1027664052)
        Me.SelectAllTopicsButton.UseVisualStyleBackColor = True
        '
        'TopicsCheckList
        '
        Me.TopicsCheckList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TopicsCheckList.CheckOnClick = True
        Me.TopicsCheckList.Font = New System.Drawing.Font(StringTable.GetString(1027655239), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TopicsCheckList.FormattingEnabled = True
        Me.TopicsCheckList.Location = New System.Drawing.Point(725, 145)
        Me.TopicsCheckList.Name = StringTable.GetString(1027664017)
        Me.TopicsCheckList.Size = New System.Drawing.Size(331, 315)
        Me.TopicsCheckList.TabIndex = 2
        '
        'SubscreenOkButton
        '
        Me.SubscreenOkButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.SubscreenOkButton.Font = New System.Drawing.Font(StringTable.GetString(1027655239), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SubscreenOkButton.Location = New System.Drawing.Point(968, 52)
        Me.SubscreenOkButton.Name = StringTable.GetString(1027655260)
        Me.SubscreenOkButton.Size = New System.Drawing.Size(75, 21)
        Me.SubscreenOkButton.TabIndex = 2
        Me.SubscreenOkButton.Text = StringTable.GetString(1027655347)
        Me.SubscreenOkButton.UseVisualStyleBackColor = True
        '
        'RestartButton
        '
        Me.RestartButton.AutoSize = True
        Me.RestartButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.RestartButton.BackColor = System.Drawing.Color.Peru
        Me.RestartButton.FlatAppearance.BorderColor = System.Drawing.Color.Goldenrod
        Me.RestartButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.RestartButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RestartButton.Font = New System.Drawing.Font(StringTable.GetString(1027655239), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RestartButton.Location = New System.Drawing.Point(585, 6)
        Me.RestartButton.Margin = New System.Windows.Forms.Padding(1)
        Me.RestartButton.Name = StringTable.GetString(1027664097)
        Me.RestartButton.Size = New System.Drawing.Size(99, 22)
        Me.RestartButton.TabIndex = 23
        Me.RestartButton.Text = StringTable.GetString(1027664112)
        Me.RestartButton.UseVisualStyleBackColor = False
        '
        'OtherQuestionsButton
        '
        Me.OtherQuestionsButton.AutoSize = True
        Me.OtherQuestionsButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.OtherQuestionsButton.BackColor = System.Drawing.Color.Peru
        Me.OtherQuestionsButton.FlatAppearance.BorderColor = System.Drawing.Color.Goldenrod
        Me.OtherQuestionsButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.OtherQuestionsButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OtherQuestionsButton.Font = New System.Drawing.Font(StringTable.GetString(1027655239), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.OtherQuestionsButton.Location = New System.Drawing.Point(479, 6)
        Me.OtherQuestionsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.OtherQuestionsButton.Name = StringTable.GetString(1027664073)
        Me.OtherQuestionsButton.Size = New System.Drawing.Size(106, 22)
        Me.OtherQuestionsButton.TabIndex = 24
        Me.OtherQuestionsButton.Text = StringTable.GetString(1027664093)
        Me.OtherQuestionsButton.UseVisualStyleBackColor = False
        '
        'FirstButton
        '
        Me.FirstButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FirstButton.Font = New System.Drawing.Font(StringTable.GetString(1027655239), 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FirstButton.Location = New System.Drawing.Point(21, 291)
        Me.FirstButton.Name = StringTable.GetString(1027664138)
        Me.FirstButton.Size = New System.Drawing.Size(29, 21)
        Me.FirstButton.TabIndex = 25
        Me.FirstButton.Text = StringTable.GetString(1027664155)
        Me.FirstButton.UseVisualStyleBackColor = True
        '
        'LastButton
        '
        Me.LastButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.LastButton.Font = New System.Drawing.Font(StringTable.GetString(1027655239), 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LastButton.Location = New System.Drawing.Point(529, 290)
        Me.LastButton.Name = StringTable.GetString(1027664226)
        Me.LastButton.Size = New System.Drawing.Size(29, 21)
        Me.LastButton.TabIndex = 26
        Me.LastButton.Text = StringTable.GetString(1027664236)
        Me.LastButton.UseVisualStyleBackColor = True
        '
        'BadAnswerButton
        '
        Me.BadAnswerButton.AutoSize = True
        Me.BadAnswerButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BadAnswerButton.BackColor = System.Drawing.Color.Peru
        Me.BadAnswerButton.FlatAppearance.BorderColor = System.Drawing.Color.Goldenrod
        Me.BadAnswerButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.BadAnswerButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BadAnswerButton.Font = New System.Drawing.Font(StringTable.GetString(1027655239), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BadAnswerButton.Location = New System.Drawing.Point(304, 6)
        Me.BadAnswerButton.Margin = New System.Windows.Forms.Padding(1)
        Me.BadAnswerButton.Name = StringTable.GetString(1027664251)
        Me.BadAnswerButton.Size = New System.Drawing.Size(169, 22)
        Me.BadAnswerButton.TabIndex = 28
        Me.BadAnswerButton.Text = StringTable.GetString(1027664200)
        Me.BadAnswerButton.UseVisualStyleBackColor = False
        '
        'HalfSecondTimer
        '
        Me.HalfSecondTimer.Interval = 500
        '
        'ScrollPictureBox
        '
        Me.ScrollPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ScrollPictureBox.Location = New System.Drawing.Point(542, 134)
        Me.ScrollPictureBox.Name = StringTable.GetString(1027664265)
        Me.ScrollPictureBox.Size = New System.Drawing.Size(16, 150)
        Me.ScrollPictureBox.TabIndex = 34
        Me.ScrollPictureBox.TabStop = False
        '
        'CasPicture
        '
        Me.CasPicture.BackColor = System.Drawing.Color.DimGray
        Me.CasPicture.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CasPicture.Location = New System.Drawing.Point(21, 10)
        Me.CasPicture.Name = StringTable.GetString(1027664283)
        Me.CasPicture.Size = New System.Drawing.Size(200, 17)
        Me.CasPicture.TabIndex = 35
        Me.CasPicture.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(799, 568)
        Me.Controls.Add(Me.CasPicture)
        Me.Controls.Add(Me.ScrollPictureBox)
        Me.Controls.Add(Me.BadAnswerButton)
        Me.Controls.Add(Me.LastButton)
        Me.Controls.Add(Me.FirstButton)
        Me.Controls.Add(Me.DeselectAllTopicsButton)
        Me.Controls.Add(Me.SelectAllTopicsButton)
        Me.Controls.Add(Me.SubscreenOkButton)
        Me.Controls.Add(Me.TopicsCheckList)
        Me.Controls.Add(Me.OtherQuestionsButton)
        Me.Controls.Add(Me.RestartButton)
        Me.Controls.Add(Me.MenuButton)
        Me.Controls.Add(Me.PreviousButton)
        Me.Controls.Add(Me.NextButton)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font(StringTable.GetString(1027655239), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject(StringTable.GetString(1027657295)), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = StringTable.GetString(1027664358)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = StringTable.GetString(1027664358)
        CType(Me.ScrollPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CasPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
