''' <summary>
''' Tests that MenuBuilder's topic loaders fill the form's lists with cross-references that agree,
''' and that building questions over those lists gives well-formed questions. Load clears the form
''' the way SwitchScreen does and then calls the chosen loaders by name. AssertConsistent then walks
''' the links between lists: each author row holds its works as "|"-joined indices, each work row
''' points back to its author, each question's column 3 indexes the list named in its column 1, and
''' the per-topic counters in pocet_vseho_dobe match the rows. Other tests register a few authors,
''' works, places, art or riddles by hand on an empty form. Rebuild then sets the form's SET_ fields
''' and clicks OtherQuestionsButton, and the tests check the questions that come out.
''' </summary>
Public Class DataTests

    ''' <summary>
    ''' The loader of each topic, as SwitchScreen calls them.
    ''' </summary>
    Private Shared ReadOnly Loaders() As String = {"LoadTopic00", "LoadTopic01", "LoadTopic02", "LoadTopic03", "LoadTopic04", "LoadTopic05", "LoadTopic06", "LoadTopic07", "LoadTopic08", "LoadTopic09", "LoadTopic10", "LoadTopic11", "LoadTopic12", "LoadTopic13", "LoadTopic14", "LoadTopic15", "LoadTopic16", "LoadTopic17", "LoadTopic18", "LoadTopic19", "LoadTopic20", "LoadTopic21", "LoadTopic22", "LoadTopic23", "LoadTopic24", "LoadTopic25", "LoadTopic26"}

    ''' <summary>
    ''' Empties the lists as SwitchScreen does and loads the topics with the program's MenuBuilder.
    ''' </summary>
    Private Shared Function Load(ByVal form As Form1, ByVal ParamArray topics() As Integer) As MenuBuilder
        ' AssertConsistent reads one counter pair per topic index: counts(0) for authors and
        ' counts(1) for works. So each of the 27 topics gets a zeroed pair, even the topics that
        ' are not loaded.
        form.mazani_policek(True)
        For topic As Integer = 0 To 26
            form.pocet_vseho_dobe.Add(New Short() {0, 0})
        Next
        Dim loader As MenuBuilder = CType(Ui.Field(form, "_dataLoader"), MenuBuilder)
        For Each topic As Integer In topics
            ' CallByName finds the loader method by name at run time and passes the topic index as
            ' its one argument. Loaders must therefore list the names in topic order. With no
            ' topics given, Load only clears the form, and the hand-built tests rely on that.
            CallByName(loader, Loaders(topic), CallType.Method, topic)
        Next
        Return loader
    End Function

    Private Shared Function Ids(ByVal joined As Object) As List(Of Integer)
        ' Splits on "|" and drops empty pieces, so "" gives an empty list and "0|2|" gives {0, 2}.
        ' A non-numeric piece makes CInt throw and fails the test.
        Return CStr(joined).Split("|"c).Where(Function(id) id <> String.Empty).Select(Function(id) CInt(id)).ToList()
    End Function

    Private Shared Sub AssertConsistent(ByVal form As Form1)
        Assert.Equal(form.autori.Count, form.arr_autori.Count)
        Assert.Equal(form.dila.Count, form.arr_dila.Count)
        For work As Integer = 0 To form.dila.Count - 1
            ' Boolean.Parse throws unless column 4 reads as True or False, so a malformed flag
            ' fails the test here.
            Boolean.Parse(CStr(form.dila(work)(4)))
            Dim author As Integer = CInt(form.dila(work)(6))
            ' An author index of -1 marks a work with no author. Any other value must be an author
            ' whose column 9 lists this work.
            If author > -1 Then Assert.Contains(work, Ids(form.autori(author)(9)))
        Next
        For row As Integer = 0 To form.autori.Count - 1
            Dim author As Integer = row
            Dim works As List(Of Integer) = Ids(form.autori(author)(9))
            ' Column 8 is the author's stored work count and must equal the length of the list.
            ' The next line checks the reverse link, so every listed work must point back to this
            ' author.
            Assert.Equal(CInt(form.autori(author)(8)), works.Count)
            Assert.All(works, Sub(work) Assert.Equal(author, CInt(form.dila(work)(6))))
        Next
        ' Maps each kind name that a question's column 1 may carry to the size of the list that
        ' its column-3 ids index into.
        Dim sizes As New Dictionary(Of String, Integer) From {
            {StringTable.GetString(1027656644), form.autori.Count}, {StringTable.GetString(1027655731), form.dila.Count},
            {StringTable.GetString(1027655769), form.mista.Count}, {StringTable.GetString(1027656668), form.mistaCZ.Count},
            {StringTable.GetString(1027655877), form.umeni.Count}}
        For Each question As String() In form.otazky
            ' The question's column 2 serves as the failure message, so an unknown kind reports
            ' which question carried it.
            Assert.True(sizes.ContainsKey(question(1)), question(2))
            Assert.NotEmpty(Ids(question(3)))
            Assert.All(Ids(question(3)), Sub(id) Assert.InRange(id, 0, sizes(question(1)) - 1))
        Next
        For Each hero As String() In form.hrdinove
            ' Heroes may list no authors or works, but any ids they list must lie within the
            ' lists.
            Assert.All(Ids(hero(5)), Sub(author) Assert.InRange(author, 0, form.autori.Count - 1))
            Assert.All(Ids(hero(6)), Sub(work) Assert.InRange(work, 0, form.dila.Count - 1))
        Next
        For level As Integer = 0 To form.pocet_vseho_dobe.Count - 1
            Dim topic As Integer = level
            Dim counts As Short() = CType(form.pocet_vseho_dobe(topic), Short())
            ' For example, two authors with column 7 = 1 require pocet_vseho_dobe(1)(0) = 2. The
            ' level and the topic coincide because there is one pair per topic.
            Assert.Equal(form.autori.Cast(Of String()).Count(Function(row) CInt(row(7)) = topic), CInt(counts(0)))
            Assert.Equal(form.dila.Cast(Of String()).Count(Function(row) CInt(row(5)) = topic), CInt(counts(1)))
        Next
    End Sub

    <Fact>
    Public Sub TopicsOneAndTwoLoadThroughSwitchScreenAndGiveEveryQuestionKind()
        Ui.Run(Sub(form)
                   Dim kinds As New HashSet(Of String)
                   Ui.StartTest(form, 30)
                   Assert.NotEmpty(form.autori)
                   ' Only topics 0 and 1 are loaded here, so no author may carry another topic.
                   Assert.All(form.autori.Cast(Of String()), Sub(row) Assert.InRange(CInt(row(7)), 0, 1))
                   AssertConsistent(form)
                   For run As Integer = 1 To 5
                       For Each question As String() In Ui.Questions(form)
                           ' Kinds that start with the same prefix collapse into that prefix, so
                           ' the variants of that kind count as one.
                           kinds.Add(If(question(0).StartsWith(StringTable.GetString(1027655856)), StringTable.GetString(1027655856), question(0)))
                           Dim offered As String() = question(2).Split("|"c)
                           ' Every expected answer in column 3 must be among the offered answers
                           ' in column 2.
                           Assert.All(question(3).Split("|"c).Where(Function(text) text <> String.Empty), Sub(text) Assert.Contains(text, offered))
                       Next
                       ' Questions are drawn at random, so five rounds give the less frequent
                       ' kinds more chances to appear.
                       form.OtherQuestionsButton.PerformClick()
                   Next
                   Assert.Contains(StringTable.GetString(1027667808), kinds)
                   Assert.Contains(StringTable.GetString(1027667737), kinds)
                   Assert.Contains(StringTable.GetString(1027655856), kinds)
                   ' Any one of these four kinds is enough. The test does not require all of them.
                   Assert.True(kinds.Overlaps({StringTable.GetString(1027667122), StringTable.GetString(1027667115), StringTable.GetString(1027667129), StringTable.GetString(1027667072)}))
               End Sub)
    End Sub

    <Fact>
    Public Sub EveryLoaderLeavesConsistentDataAloneAndTogether()
        Ui.Run(Sub(form)
                   For Each difficulty As Form1.Difficulty In {Form1.Difficulty.Basic, Form1.Difficulty.pokrocila}
                       form.SET_OBTIZNOST = difficulty
                       For topic As Integer = 0 To 26
                           Load(form, topic)
                           ' A topic may hold only art, so authors and umeni together must be
                           ' non-empty.
                           Assert.NotEmpty(form.autori.Cast(Of Object).Concat(form.umeni.Cast(Of Object)))
                           AssertConsistent(form)
                       Next
                       ' Loading all 27 topics at once checks that the indices stay correct when
                       ' the topics fill the same lists one after another.
                       Load(form, Enumerable.Range(0, 27).ToArray())
                       AssertConsistent(form)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub ARepeatedAuthorOrWorkIsFoundAgain()
        Ui.Run(Sub(form)
                   Dim loader As MenuBuilder = Load(form)
                   loader.CurrentTopic = 0
                   ' Homér is registered twice, and each pass adds Ilias twice. The result
                   ' expected below is two authors and two works: the repeats are found again,
                   ' while Ilias under Vergilius becomes a new work with index 1.
                   For Each author As String In {"Homér", "Homér", "Vergilius"}
                       loader.RegisterAuthor(author, author, MenuBuilder.Category.General, MenuBuilder.Gender.Male, String.Empty, True)
                       loader.AddEntry("Ilias", MenuBuilder.Category2.Primary, True, True, MenuBuilder.Variant.Normal, Nothing, String.Empty)
                       loader.AddEntry("Ilias", MenuBuilder.Category2.Primary, True, True, MenuBuilder.Variant.Normal, Nothing, String.Empty)
                   Next
                   Assert.Equal(2, form.autori.Count)
                   Assert.Equal(2, form.dila.Count)
                   Assert.Equal({0}, Ids(form.autori(0)(9)))
                   Assert.Equal({1}, Ids(form.autori(1)(9)))
                   ' CurrentWork must end equal to the number of distinct works registered.
                   Assert.Equal(2S, loader.CurrentWork)
                   AssertConsistent(form)
               End Sub)
    End Sub

    <Fact>
    Public Sub AdvancedItemsAreAddedOnlyAtTheAdvancedDifficulty()
        Ui.Run(Sub(form)
                   Load(form, 0)
                   Dim basicWorks As Integer = form.dila.Count
                   ' At the default difficulty this work is absent. Reloading at pokrocila (Load
                   ' clears first) must add it along with more works.
                   Assert.DoesNotContain("Élektra", form.arr_dila.Cast(Of String))
                   form.SET_OBTIZNOST = Form1.Difficulty.pokrocila
                   Load(form, 0)
                   Assert.Contains("Élektra", form.arr_dila.Cast(Of String))
                   Assert.True(form.dila.Count > basicWorks)
               End Sub)
    End Sub

    ''' <summary>
    ''' Builds new questions, as the new questions button does, over what the loader registered,
    ''' with only the given kinds of question, every question offering the given number of answers.
    ''' </summary>
    Private Shared Function Rebuild(ByVal form As Form1, ByVal questions As Short, ByVal answers As Short, ByVal authors As Boolean, ByVal works As Boolean, ByVal own As Boolean) As List(Of String())
        ' The three flags choose which kinds of question are built. SET_TYP_HR is always off here.
        form.SET_TYP_AD = authors : form.SET_TYP_DA = works : form.SET_TYP_OT = own : form.SET_TYP_HR = False
        ' Equal minimum and maximum fix every question at exactly answers offered answers.
        form.SET_POCET_ODPOVEDI_MIN = answers : form.SET_POCET_ODPOVEDI_MAX = answers
        form.SET_VICE_ODPOVEDI = False
        form.SET_POCET_OTAZEK = questions
        form.OtherQuestionsButton.PerformClick()
        Return Ui.Questions(form)
    End Function

    <Fact>
    Public Sub AnAuthorQuestionInTheEraModeOffersEachWorkOnceWhenTheEraRunsOut()
        Ui.Run(Sub(form)
                   Ui.StartTest(form, 1)
                   Dim loader As MenuBuilder = Load(form)
                   loader.CurrentTopic = 0
                   ' Five works in total against five answers per question leaves no spare work.
                   ' Any repeat or blank slot would therefore show up in the check below.
                   For Each works As String() In {New String() {"Homér", "Ilias", "Odysseia", "Margites"}, New String() {"Vergilius", "Aeneis", "Georgica"}}
                       loader.RegisterAuthor(works(0), works(0), MenuBuilder.Category.General, MenuBuilder.Gender.Male, String.Empty, True)
                       For Each title As String In works.Skip(1)
                           loader.AddEntry(title, MenuBuilder.Category2.Primary, True, True, MenuBuilder.Variant.Normal, Nothing, String.Empty)
                       Next
                   Next
                   form.SET_D_DOBY = True
                   Dim questions As List(Of String()) = Rebuild(form, 2, 5, True, False, False)
                   Assert.Equal(2, questions.Count)
                   For Each question As String() In questions
                       Dim offered As String() = question(2).Split("|"c)
                       Assert.Equal(offered.Distinct().Count(), offered.Length)
                       Assert.DoesNotContain(String.Empty, offered)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub OwnQuestionsOnPlacesAndArtPutTheirAnswersBackForTheNextQuestion()
        Ui.Run(Sub(form)
                   Ui.StartTest(form, 1)
                   Dim loader As MenuBuilder = Load(form)
                   loader.CurrentTopic = 0
                   loader.RegisterAuthor("Homér", "Homér", MenuBuilder.Category.General, MenuBuilder.Gender.Male, String.Empty, True)
                   For Each name As String In {"Ithaka", "Trója", "Sparta", "Athény"}
                       loader.RegisterPlace(name, True)
                       ' Three place questions over four places, with Athény as an extra. The art
                       ' loop does the same with Diskobolos.
                       If name <> "Athény" Then loader.AddQuestion("Kde?", MenuBuilder.ChoiceKind.Place, True, Nothing, False)
                   Next
                   For Each name As String In {"Laokoón", "Niké", "Venuše", "Diskobolos"}
                       loader.RegisterArt(name)
                       If name <> "Diskobolos" Then loader.AddQuestion("Co?", MenuBuilder.ChoiceKind.Art, True, Nothing, False)
                   Next
                   Dim questions As List(Of String()) = Rebuild(form, 6, 3, False, False, True)
                   Assert.Equal(6, questions.Count)
                   ' Six questions of three answers each use the few places and art items many
                   ' times over. The check only passes if each question still offers three
                   ' distinct answers.
                   Assert.All(questions, Sub(question) Assert.Equal(3, question(2).Split("|"c).Distinct().Count()))
               End Sub)
    End Sub

    <Fact>
    Public Sub ARegisteredRiddleIsAskedAboutItsAuthor()
        Ui.Run(Sub(form)
                   Ui.StartTest(form, 1)
                   Dim loader As MenuBuilder = Load(form)
                   loader.CurrentTopic = 0
                   For Each author As String In {"Homér", "Vergilius", "Ovidius"}
                       loader.RegisterAuthor(author, author, MenuBuilder.Category.General, MenuBuilder.Gender.Male, String.Empty, True)
                       loader.AddEntry(author & " I", MenuBuilder.Category2.Primary, True, True, MenuBuilder.Variant.Normal, Nothing, String.Empty)
                   Next
                   loader.RegisterRiddle("Proměny jsou mé.")
                   Ui.AnswerMessage(New List(Of String))
                   Dim questions As List(Of String()) = Rebuild(form, 1, 3, False, False, True)
                   ' Columns 0, 1 and 3 are compared, and column 2 is skipped because the offered
                   ' answers come in random order. The riddle's answer is Ovidius, the last author
                   ' registered before it.
                   Assert.Equal({StringTable.GetString(1027667137), "Proměny jsou mé.", "Ovidius"}, questions.Single().Take(4).Where(Function(column, index) index <> 2))
                   Assert.Contains("Ovidius", questions.Single()(2).Split("|"c))
               End Sub)
    End Sub

    <Fact>
    Public Sub AFailureWhileBuildingKeepsTheQuestionsBuiltWithTheirCount()
        Ui.Run(Sub(form)
                   Ui.StartTest(form, 3)
                   Dim loader As MenuBuilder = Load(form)
                   loader.CurrentTopic = 0
                   loader.RegisterAuthor("Homér", "Homér", MenuBuilder.Category.General, MenuBuilder.Gender.Male, String.Empty, True)
                   loader.AddEntry("Ilias", MenuBuilder.Category2.Primary, True, True, MenuBuilder.Variant.Normal, Nothing, String.Empty)
                   ' A work with no author can't be asked about its author.
                   loader.AddEntry("Gilgameš", MenuBuilder.Category2.Primary, True, False, MenuBuilder.Variant.Normal, Nothing, String.Empty)
                   ' Of the two works, Gilgameš has no author, so between zero and two questions
                   ' can be built. The test then requires the count and the answers array to match
                   ' exactly what was built.
                   Dim built As Integer = Rebuild(form, 2, 3, False, True, False).Count
                   Assert.InRange(built, 0, 1)
                   Assert.Equal(CShort(built), Ui.Field(form, "_questionCount"))
                   Assert.Equal(built, CType(Ui.Field(form, "_answers"), String()).Length)
               End Sub)
    End Sub

End Class
