' Fills in topics by making a fixed, ordered series of calls that register speakers and heroes and
' add entries and questions, with every piece of text fetched from StringTable.GetString by an
' integer key. Each loader first stores its topic number in CurrentTopic, clears CurrentAuthorKey
' and sets CurrentAuthor to -1. It then makes its calls strictly top to bottom, so the order of
' the lines is the order of the content. Many additions sit inside checks of Form1.SET_OBTIZNOST
' against Difficulty.pokrocila, so that setting decides how much each topic holds. LoadTopic25
' splits its topic into two parts with a Reset call, while LoadTopic06 adds one unbroken sequence.
' Two groups of calls appear with identical keys and arguments in both loaders.
Partial Public NotInheritable Class MenuBuilder

    ''' <summary>
    ''' This is cleared to String.Empty at the start of each loader. Nothing else in this class
    ''' sets it.
    ''' </summary>
    Public CurrentAuthorKey As String
    ''' <summary>
    ''' The 1-based position of the author registered last; each loader sets it to -1 first.
    ''' </summary>
    Public CurrentAuthor As Short
    ''' <summary>
    ''' The topic being loaded: the loader's argument e.
    ''' </summary>
    Public CurrentTopic As Short

    ''' <summary>
    ''' Loads topic e in two parts, the second after a Reset call. CurrentTopic takes e,
    ''' CurrentAuthorKey is cleared and CurrentAuthor is set to -1 before any author, work or question
    ''' is added. Those three fields are set only at the top, so anything that changes them during the
    ''' load keeps the change until the next call to a loader.
    ''' </summary>
    Public Sub LoadTopic25(ByVal e As Integer)
        ' CShort converts e with overflow checking under default project settings. For example, e
        ' = 25 stores 25, while e = 40000 lies outside the Short range of -32768 to 32767 and
        ' raises OverflowException. Because this is the first assignment, that exception leaves
        ' every field and item unchanged. The three assignments come before the first
        ' RegisterAuthor call, so these fields already hold their starting values when that call
        ' runs.
        CurrentTopic = CShort(e)
        CurrentAuthorKey = String.Empty
        ' The value -1 falls outside the 1-based range that the field's own documentation gives,
        ' so it cannot be mistaken for the position of a registered author.
        CurrentAuthor = -1

        ' Each text argument is looked up by key at the moment of the call, so changing what
        ' appears means changing the key or the table entry, not the code around it. The fifth
        ' argument is a looked-up string for some speakers, as here, and String.Empty for others.
        RegisterAuthor(StringTable.GetString(1027639990), StringTable.GetString(1027639943), Category.Mext, Gender.Male, StringTable.GetString(1027639953), True)
        ' Each AddEntry, AddQuestion or RegisterHero lands after the RegisterAuthor call above it.
        ' Moving a line into another block therefore places it after a different speaker.
        AddEntry(StringTable.GetString(1027640052), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' ChoiceKind.Work is passed here and in the first question after Reset. Every other
        ' AddQuestion in both loaders passes ChoiceKind.Author, and all of them pass True,
        ' Nothing, False as their trailing arguments.
        AddQuestion(StringTable.GetString(1027640009), ChoiceKind.Work, True, Nothing, False)
        AddEntry(StringTable.GetString(1027640248), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddQuestion(StringTable.GetString(1027640201), ChoiceKind.Author, True, Nothing, False)
        ' Form1.SET_OBTIZNOST is read afresh at every check rather than once per load, so what
        ' gets added follows its value at each point. At any other setting this block is skipped
        ' and the first speaker ends with the question above. At Difficulty.pokrocila one more
        ' entry follows that question.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027639298), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If

        ' For this speaker the optional entry sits between the two unconditional entries and the
        ' two questions. At Difficulty.pokrocila the order is entry, entry, extra entry, question,
        ' question; at other settings it is the same without the extra entry.
        RegisterAuthor(StringTable.GetString(1027639545), StringTable.GetString(1027639497), Category.Mext, Gender.Male, StringTable.GetString(1027639514), True)
        AddEntry(StringTable.GetString(1027639613), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027639566), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027639652), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        AddQuestion(StringTable.GetString(1027639679), ChoiceKind.Author, True, Nothing, False)
        AddQuestion(StringTable.GetString(1027639746), ChoiceKind.Author, True, Nothing, False)

        ' This registration and the next three pass String.Empty as the fifth argument, where the
        ' first two speakers passed a looked-up string. This speaker's single entry uses
        ' Category2.Error, unlike the Dashed_Vibrate entries around it.
        RegisterAuthor(StringTable.GetString(1027643377), StringTable.GetString(1027643335), Category.Mext, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027643350), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027643003), StringTable.GetString(1027642955), Category.Mext, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027642964), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027643047), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027643056), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        ' Three of this speaker's five entries are added only at Difficulty.pokrocila. The speaker
        ' therefore has two entries at other settings and five at pokrocila.
        RegisterAuthor(StringTable.GetString(1027643263), StringTable.GetString(1027643213), Category.Mext, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027643228), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027643309), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027643321), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027643280), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027643362), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If

        ' Category.Flicker_Z is passed by this registration and nowhere else in the class. The
        ' speaker has two entries at every setting and a third, conditional one inside the If
        ' below.
        RegisterAuthor(StringTable.GetString(1027642111), StringTable.GetString(1027642075), Category.Flicker_Z, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027642162), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027642133), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' This is the only AddEntry in LoadTopic25 with False as the third argument. All the
            ' others in this method pass True.
            AddEntry(StringTable.GetString(1027642223), Category2.Dashed_Vibrate, False, True, [Variant].[Nothing], Nothing, String.Empty)
        End If

        ' This call passes False as its last argument and is followed directly by another
        ' RegisterAuthor, with nothing added between the two. Two later registrations in
        ' LoadTopic25 also pass False; all the others pass True.
        RegisterAuthor(StringTable.GetString(1027622330), StringTable.GetString(1027622288), Category.Dots, Gender.Male, String.Empty, False)
        RegisterAuthor(StringTable.GetString(1027622381), StringTable.GetString(1027622347), Category.Dots, Gender.Male, String.Empty, True)
        ' Fifteen unconditional entries follow the speaker registered just above. This is the
        ' longest run for one speaker before the Reset call.
        AddEntry(StringTable.GetString(1027621408), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027621428), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027621383), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027621399), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027621502), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027621459), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027621469), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027621551), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027621505), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027621624), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027621587), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027621672), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027621649), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027621742), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027621723), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' At Difficulty.pokrocila five more entries are appended, the last of them with
        ' Category2.Error. That brings the run to twenty entries before the closing question,
        ' against fifteen at other settings.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027621816), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027621772), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027621861), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027621826), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027621846), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        ' The question comes after the conditional block, so it closes this group at every
        ' difficulty. The extra entries, when present, sit before it.
        AddQuestion(StringTable.GetString(1027620897), ChoiceKind.Author, True, Nothing, False)
        ' The single entry for this speaker is followed by a RegisterHero call. Every RegisterHero
        ' call in the class passes True, True as its last two arguments.
        RegisterAuthor(StringTable.GetString(1027620938), StringTable.GetString(1027621039), Category.Dots, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027621011), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        RegisterHero(StringTable.GetString(1027621158), StringTable.GetString(1027621179), True, True)
        ' The two If blocks here test the same condition one after the other. At
        ' Difficulty.pokrocila both run in source order: first the speaker and entry of this
        ' block, then the speaker and three entries of the next. At other settings neither runs,
        ' and the next group follows the hero directly.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027621135), StringTable.GetString(1027621148), Category.Dots, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027621233), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027621296), StringTable.GetString(1027621271), Category.Dots, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027621365), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027621332), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027624467), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If

        ' Every speaker registered from here to the Reset call passes a looked-up string as its
        ' fifth argument. All entries up to the Category.Flicker_R registration use
        ' Category2.Error.
        RegisterAuthor(StringTable.GetString(1027624555), StringTable.GetString(1027624572), Category.Corners_Drop_R, Gender.Male, StringTable.GetString(1027624533), True)
        AddEntry(StringTable.GetString(1027645394), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' Nested under the check, this speaker and its entry exist only at pokrocila. At other
            ' settings the next registration follows the entry above directly.
            RegisterAuthor(StringTable.GetString(1027624613), StringTable.GetString(1027624635), Category.Corners_Drop_R, Gender.Male, StringTable.GetString(1027624584), True)
            AddEntry(StringTable.GetString(1027624600), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027624683), StringTable.GetString(1027624692), Category.Corners_Drop_R, Gender.Male, StringTable.GetString(1027624645), True)
        AddEntry(StringTable.GetString(1027624661), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027624742), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' This is the only AddEntry call in the class that passes [Variant].LongScreenWait. It is
        ' also the only one whose sixth argument is a looked-up string rather than Nothing. Every
        ' AddEntry in the class passes String.Empty as its last argument.
        AddEntry(StringTable.GetString(1027624758), Category2.Error, True, True, [Variant].LongScreenWait, StringTable.GetString(1027624713), String.Empty)
        AddEntry(StringTable.GetString(1027624776), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' This hero is registered between the speaker's four unconditional entries and its three
        ' pokrocila-only entries. Those extra entries therefore come after the hero in the
        ' sequence.
        RegisterHero(StringTable.GetString(1027624794), StringTable.GetString(1027624875), True, True)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027624891), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027624851), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027624938), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        ' Category.Flicker_R appears only in this registration.
        RegisterAuthor(StringTable.GetString(1027624954), StringTable.GetString(1027624910), Category.Flicker_R, Gender.Male, StringTable.GetString(1027623968), True)
        AddEntry(StringTable.GetString(1027623984), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' Two heroes are always added after this speaker's entry, and three more at pokrocila.
        ' That makes five heroes at that setting and two otherwise.
        RegisterHero(StringTable.GetString(1027623963), StringTable.GetString(1027624041), True, True)
        RegisterHero(StringTable.GetString(1027624063), StringTable.GetString(1027624014), True, True)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterHero(StringTable.GetString(1027624029), StringTable.GetString(1027624029), True, True)
            RegisterHero(StringTable.GetString(1027624118), StringTable.GetString(1027624070), True, True)
            RegisterHero(StringTable.GetString(1027624084), StringTable.GetString(1027624173), True, True)
        End If
        ' This Category2.Error entry is the last item before the Reset call. It is added at every
        ' difficulty, after whichever heroes were registered above.
        AddEntry(StringTable.GetString(1027624132), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' Everything added before this call falls before it in sequence and everything below falls
        ' after it. Moving a line across this call moves its item into the other part of the
        ' topic.
        Reset()
        ' These two entries come right after Reset and before any speaker is registered in the
        ' second part. They are the only AddEntry calls in the class that pass False as the fourth
        ' argument; every other entry passes True there.
        AddEntry(StringTable.GetString(1027649286), Category2.Dashed_Vibrate, True, False, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027649309), Category2.Dashed_Vibrate, True, False, [Variant].[Nothing], Nothing, String.Empty)
        ' The second part opens, like the first, with a ChoiceKind.Work question, but here that
        ' question comes after two entries and before any registration.
        AddQuestion(StringTable.GetString(1027649396), ChoiceKind.Work, True, Nothing, False)
        ' This speaker is followed directly by a question with no entry between them. The same
        ' shape appears again further down in this part.
        RegisterAuthor(StringTable.GetString(1027624243), StringTable.GetString(1027624210), Category.Dots, Gender.Male, String.Empty, True)
        AddQuestion(StringTable.GetString(1027624315), ChoiceKind.Author, True, Nothing, False)
        ' Category.Dark_Rays_1 is passed by this registration, the one just after it, and one near
        ' the end of the method.
        RegisterAuthor(StringTable.GetString(1027624350), StringTable.GetString(1027624441), Category.Dark_Rays_1, Gender.Male, StringTable.GetString(1027624410), True)
        AddEntry(StringTable.GetString(1027623466), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        RegisterHero(StringTable.GetString(1027623478), StringTable.GetString(1027623435), True, True)
        RegisterAuthor(StringTable.GetString(1027623449), StringTable.GetString(1027623537), Category.Dark_Rays_1, Gender.Male, StringTable.GetString(1027623503), True)
        AddEntry(StringTable.GetString(1027623519), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' This is the second of the three registrations in LoadTopic25 that pass False, and here
        ' it is followed directly by a question.
        RegisterAuthor(StringTable.GetString(1027623604), StringTable.GetString(1027623667), Category.Dots, Gender.Male, String.Empty, False)
        AddQuestion(StringTable.GetString(1027623720), ChoiceKind.Author, True, Nothing, False)
        ' At any setting other than Difficulty.pokrocila, this speaker and its three entries are
        ' skipped and the shared block below follows the question directly. The fifth-argument key
        ' passed in this block is also passed by a differently keyed speaker in LoadTopic06.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' The same speaker and lines appear again in LoadTopic06 under the same difficulty
            ' check.
            RegisterAuthor(StringTable.GetString(1027623857), StringTable.GetString(1027623906), Category.Dots, Gender.Male, StringTable.GetString(1027651661), True)
            AddEntry(StringTable.GetString(1027623895), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027622922), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027623019), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        ' This block is repeated in LoadTopic06 with the same keys, so an edit here has to be
        ' repeated there.
        RegisterAuthor(StringTable.GetString(1027622980), StringTable.GetString(1027623002), Category.Dots, Gender.Male, String.Empty, True)
        ' Category2.Symbols_MusicNote is passed here, in the matching line of LoadTopic06, and by
        ' the three single-entry speakers near the end of this method.
        AddEntry(StringTable.GetString(1027623086), Category2.Symbols_MusicNote, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027623065), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027623104), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027623205), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        ' This speaker has one entry, then two heroes, then two more entries, and the
        ' blank-separated runs below continue after them.
        RegisterAuthor(StringTable.GetString(1027623192), StringTable.GetString(1027623280), Category.Dots, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027623245), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        RegisterHero(StringTable.GetString(1027623333), StringTable.GetString(1027623354), True, True)
        RegisterHero(StringTable.GetString(1027623311), StringTable.GetString(1027623320), True, True)
        AddEntry(StringTable.GetString(1027623401), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027623378), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)

        ' These two blank-separated runs add nine more entries with no new RegisterAuthor call. In
        ' sequence they all follow the speaker registered before the two heroes above.
        AddEntry(StringTable.GetString(1027626545), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626504), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626600), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626573), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027626724), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626807), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626828), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626935), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626911), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' All the additions for this speaker are unconditional: two entries, three heroes and six
        ' more entries, in that order.
        RegisterAuthor(StringTable.GetString(1027626946), StringTable.GetString(1027626021), Category.Dots, Gender.Male, StringTable.GetString(1027625998), True)
        AddEntry(StringTable.GetString(1027626014), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626057), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        RegisterHero(StringTable.GetString(1027626156), StringTable.GetString(1027626168), True, True)
        RegisterHero(StringTable.GetString(1027626123), StringTable.GetString(1027626226), True, True)
        RegisterHero(StringTable.GetString(1027626201), StringTable.GetString(1027626287), True, True)
        AddEntry(StringTable.GetString(1027626300), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626254), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626339), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626362), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626317), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626333), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' Only the first entry after this registration depends on difficulty, and the two entries
        ' after the If are added at every setting. The speaker therefore has three entries at
        ' pokrocila and two otherwise.
        RegisterAuthor(StringTable.GetString(1027626428), StringTable.GetString(1027626465), Category.Dots, Gender.Male, StringTable.GetString(1027626442), True)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027626458), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        AddEntry(StringTable.GetString(1027625508), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027625479), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' This is another registration followed only by a question, with no entry between them.
        RegisterAuthor(StringTable.GetString(1027652257), StringTable.GetString(1027652278), Category.Dots, Gender.Male, String.Empty, True)
        AddQuestion(StringTable.GetString(1027652235), ChoiceKind.Author, True, Nothing, False)
        ' This speaker always has two entries and gets a third only at pokrocila.
        RegisterAuthor(StringTable.GetString(1027625489), StringTable.GetString(1027625542), Category.Dots, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027625661), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027625628), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027625675), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        ' This is the third registration in LoadTopic25 that passes False. Unlike the other two,
        ' it is followed by an entry rather than by a question or another registration.
        RegisterAuthor(StringTable.GetString(1027625763), StringTable.GetString(1027625732), Category.Dots, Gender.Male, String.Empty, False)
        AddEntry(StringTable.GetString(1027625833), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027625854), StringTable.GetString(1027625805), Category.Dots, Gender.Male, StringTable.GetString(1027625891), True)
        AddEntry(StringTable.GetString(1027625914), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027625887), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027625971), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027624994), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027624973), StringTable.GetString(1027625072), Category.Dots, Gender.Male, StringTable.GetString(1027625049), True)
        AddEntry(StringTable.GetString(1027625129), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027625098), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027625205), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' The question is added before this speaker's three entries, so in sequence it directly
        ' follows the registration.
        RegisterAuthor(StringTable.GetString(1027625163), StringTable.GetString(1027625250), Category.Dots, Gender.Male, StringTable.GetString(1027625278), True)
        AddQuestion(StringTable.GetString(1027625230), ChoiceKind.Author, True, Nothing, False)
        AddEntry(StringTable.GetString(1027625295), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027625310), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027625349), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' Five unconditional entries follow this speaker, taken from keys in two separate numeric
        ' ranges.
        RegisterAuthor(StringTable.GetString(1027625446), StringTable.GetString(1027625466), Category.Dots, Gender.Male, StringTable.GetString(1027625421), True)
        AddEntry(StringTable.GetString(1027625437), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027628591), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027628550), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027648066), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027628573), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' This is the only speaker registered with Gender.Female. Every other RegisterAuthor call
        ' passes Gender.Male.
        RegisterAuthor(StringTable.GetString(1027628654), StringTable.GetString(1027628613), Category.Dots, Gender.Female, String.Empty, True)
        AddEntry(StringTable.GetString(1027628636), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027628721), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' The three registrations from here each add a single Category2.Symbols_MusicNote entry.
        ' The first uses Category.Corners_Drop_R and the other two use Category.Corners_Squeeze_R,
        ' which is passed nowhere else.
        RegisterAuthor(StringTable.GetString(1027628692), StringTable.GetString(1027628777), Category.Corners_Drop_R, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027628739), Category2.Symbols_MusicNote, True, True, [Variant].[Nothing], Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027628754), StringTable.GetString(1027628837), Category.Corners_Squeeze_R, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027628862), Category2.Symbols_MusicNote, True, True, [Variant].[Nothing], Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027628821), StringTable.GetString(1027628915), Category.Corners_Squeeze_R, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027628879), Category2.Symbols_MusicNote, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' The method returns after this speaker's two entries with no further step, so they are
        ' the last items of the second part at every difficulty.
        RegisterAuthor(StringTable.GetString(1027628895), StringTable.GetString(1027628978), Category.Dark_Rays_1, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027628939), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027629036), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
    End Sub

    ''' <summary>
    ''' This starts the same way as LoadTopic25, setting CurrentTopic, CurrentAuthorKey and CurrentAuthor, but it
    ''' makes no Reset call. Everything added here forms one continuous sequence.
    ''' </summary>
    Public Sub LoadTopic06(ByVal e As Integer)
        ' The same CShort conversion applies here. For example, e = 6 stores 6, and a value
        ' outside -32768 to 32767 raises OverflowException before any field changes.
        CurrentTopic = CShort(e)
        CurrentAuthorKey = String.Empty
        CurrentAuthor = -1
        ' The load opens with a registration passing False followed by a question, and at
        ' pokrocila a second such pair. These are the only registrations in LoadTopic06 that pass
        ' False, and all three of this method's questions come in this opening stretch.
        RegisterAuthor(StringTable.GetString(1027628071), StringTable.GetString(1027628089), Category.Dots, Gender.Male, String.Empty, False)
        AddQuestion(StringTable.GetString(1027628051), ChoiceKind.Author, True, Nothing, False)
        ' At other settings the method goes straight from the first question to the next speaker.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027628180), StringTable.GetString(1027628285), Category.Dots, Gender.Male, String.Empty, False)
            AddQuestion(StringTable.GetString(1027628322), ChoiceKind.Author, True, Nothing, False)
        End If
        ' Apart from the two blocks shared with LoadTopic25, every AddEntry in this method passes
        ' Category2.Error. In this method False as the third argument appears only on Error
        ' entries.
        RegisterAuthor(StringTable.GetString(1027628419), StringTable.GetString(1027628437), Category.Dots, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027628524), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027627573), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' A False entry can follow True ones for the same speaker, as here, so that argument
        ' varies from entry to entry rather than from speaker to speaker.
        AddEntry(StringTable.GetString(1027627620), Category2.Error, False, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027627695), Category2.Error, False, True, [Variant].[Nothing], Nothing, String.Empty)
        AddQuestion(StringTable.GetString(1027627764), ChoiceKind.Author, True, Nothing, False)
        RegisterAuthor(StringTable.GetString(1027627845), StringTable.GetString(1027627864), Category.Dots, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027627953), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027628000), Category2.Error, False, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027628023), Category2.Error, False, True, [Variant].[Nothing], Nothing, String.Empty)
        ' At pokrocila this speaker gets two more entries after its three, five in all.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027627992), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027627035), Category2.Error, False, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027627090), StringTable.GetString(1027627193), Category.Dots, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027627236), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' This registration passes the same fifth-argument key as the pokrocila-only speaker that
        ' is repeated in both loaders, while its first two keys differ from that speaker's.
        RegisterAuthor(StringTable.GetString(1027652549), StringTable.GetString(1027651588), Category.Dots, Gender.Male, StringTable.GetString(1027651661), True)
        AddEntry(StringTable.GetString(1027651677), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027651720), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' One False entry always follows the two True ones. At pokrocila three more False entries
        ' are added, giving this speaker six entries instead of three.
        AddEntry(StringTable.GetString(1027651814), Category2.Error, False, True, [Variant].[Nothing], Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027651843), Category2.Error, False, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027651958), Category2.Error, False, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027651925), Category2.Error, False, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        ' Category.Dark_Rays_2 is passed only by this registration and the one two blocks below,
        ' both in this method.
        RegisterAuthor(StringTable.GetString(1027627265), StringTable.GetString(1027627280), Category.Dark_Rays_2, Gender.Male, StringTable.GetString(1027627365), True)
        AddEntry(StringTable.GetString(1027627381), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' This pokrocila-only speaker sits between the two Dark_Rays_2 speakers. At other settings
        ' the second of them follows the first one's entry directly.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027627339), StringTable.GetString(1027627448), Category.Dots, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027627505), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027627486), StringTable.GetString(1027630601), Category.Dark_Rays_2, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027630712), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' At other settings the shared block below follows the Dark_Rays_2 speaker's entry
        ' directly.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027630771), StringTable.GetString(1027630816), Category.Dots, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027630811), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        ' This speaker, its two lines and its two advanced-only extras use the same keys and
        ' arguments as the block in LoadTopic25 after the Reset call. An edit to one copy has to
        ' be repeated in the other to keep them the same.
        RegisterAuthor(StringTable.GetString(1027622980), StringTable.GetString(1027623002), Category.Dots, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027623086), Category2.Symbols_MusicNote, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027623065), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027623104), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027623205), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        ' This speaker gets two entries at every setting and two False entries at pokrocila.
        RegisterAuthor(StringTable.GetString(1027630950), StringTable.GetString(1027630912), Category.Dots, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027631008), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027631039), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027631076), Category2.Error, False, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027631061), Category2.Error, False, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027630136), StringTable.GetString(1027630111), Category.Dots, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027630147), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        ' This If and the next test the same condition one after the other. At pokrocila the first
        ' adds one entry to the speaker above, and the second registers a new speaker with two
        ' entries followed by the speaker shared with LoadTopic25. At other settings the next
        ' speaker follows this speaker's single entry.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027630248), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027630231), StringTable.GetString(1027630272), Category.Dots, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027630395), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027630360), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
            ' These are the same speaker and three lines, with the same keys, as the advanced-only
            ' block in LoadTopic25 after the Reset call. Here they are also added only at
            ' Difficulty.pokrocila.
            RegisterAuthor(StringTable.GetString(1027623857), StringTable.GetString(1027623906), Category.Dots, Gender.Male, StringTable.GetString(1027651661), True)
            AddEntry(StringTable.GetString(1027623895), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027622922), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027623019), Category2.Dashed_Vibrate, True, True, [Variant].[Nothing], Nothing, String.Empty)
        End If
        ' The last two speakers are added at every difficulty, and the method returns after the
        ' final entry without calling Reset.
        RegisterAuthor(StringTable.GetString(1027630447), StringTable.GetString(1027630414), Category.Dots, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027630519), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027630469), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027630570), StringTable.GetString(1027630531), Category.Dots, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027630554), Category2.Error, True, True, [Variant].[Nothing], Nothing, String.Empty)
    End Sub
End Class
