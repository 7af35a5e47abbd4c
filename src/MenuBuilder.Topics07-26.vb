' Fills shared menu state one topic at a time. Each LoadTopic method sets CurrentTopic, clears the
' current author, and then makes a fixed series of RegisterAuthor, AddEntry, AddQuestion,
' RegisterHero, RegisterCzechPlace and RegisterArt calls, with every text fetched from StringTable
' by number. RegisterAuthor finds or appends the author in Form1.autori and Form1.arr_autori and
' leaves CurrentAuthorKey and a 1-based CurrentAuthor set until the next registration or topic
' load. Blocks guarded by Form1.SET_OBTIZNOST run only at the pokrocila difficulty, so the
' difficulty at load time changes both the registered content and the per-topic author counts in
' Form1.pocet_vseho_dobe.
Partial Public NotInheritable Class MenuBuilder

    ''' <summary>
    ''' RegisterAuthor clears this list on every call, so it must already hold a list object before
    ''' the first registration, or Clear fails on Nothing.
    ''' </summary>
    Public Pending As ArrayList

    ''' <summary>
    ''' Loads topic e. CurrentTopic, CurrentAuthorKey and CurrentAuthor are shared fields, so
    ''' every call below runs against the topic set here and the author registered most recently
    ''' before it. Moving a call across a RegisterAuthor changes which author it follows.
    ''' </summary>
    Public Sub LoadTopic26(ByVal e As Integer)
        ' Must be set before any RegisterAuthor call, because that method stores CurrentTopic in
        ' each new author row and uses it as the index into Form1.pocet_vseho_dobe.
        CurrentTopic = e

        ' Resetting to an empty key and -1 keeps the previous topic's last author from carrying
        ' over. Here the first RegisterAuthor overwrites both values straight away.
        CurrentAuthorKey = String.Empty
        CurrentAuthor = -1

        ' This author gets an empty extra value, and its two entries use Category2.Secondary,
        ' while most entries in this topic use Primary.
        RegisterAuthor(StringTable.GetString(1027706020), StringTable.GetString(1027705997), Category.General, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027704972), Category2.Secondary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027705027), Category2.Secondary, True, True, [Variant].Normal, Nothing, String.Empty)

        ' Unlike the first author, this one passes a StringTable text as the extra value. The
        ' question that follows uses ChoiceKind.Author with no choice list.
        RegisterAuthor(StringTable.GetString(1027612607), StringTable.GetString(1027612552), Category.General, Gender.Male, StringTable.GetString(1027722242), True)
        AddQuestion(StringTable.GetString(1027722258), ChoiceKind.Author, True, Nothing, False)
        AddEntry(StringTable.GetString(1027722391), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027612568), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        ' These three heroes follow the entries of the author registered just above. The last flag
        ' is True only for the middle one, while later heroes in this topic pass True for both
        ' flags.
        RegisterHero(StringTable.GetString(1027612611), StringTable.GetString(1027612629), True, False)
        RegisterHero(StringTable.GetString(1027611694), StringTable.GetString(1027611651), True, True)
        RegisterHero(StringTable.GetString(1027611670), StringTable.GetString(1027611717), True, False)
        AddEntry(StringTable.GetString(1027722494), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027722461), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        ' At other difficulties this whole block is skipped, so its six places, its CzechPlace
        ' question and its two entries are never registered and the author above stays current.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then

            ' One of these six place texts uses the same StringTable number as a place in the
            ' unconditional place block further down, so at pokrocila that text is registered
            ' twice in this topic.
            RegisterCzechPlace(StringTable.GetString(1027629858), True)
            RegisterCzechPlace(StringTable.GetString(1027722556), True)
            RegisterCzechPlace(StringTable.GetString(1027722517), True)
            RegisterCzechPlace(StringTable.GetString(1027616641), True)
            RegisterCzechPlace(StringTable.GetString(1027722592), True)
            RegisterCzechPlace(StringTable.GetString(1027722581), True)

            ' The question comes after all six places of this block, and, like every other
            ' question here without a choice list, passes True as its third argument.
            AddQuestion(StringTable.GetString(1027722664), ChoiceKind.CzechPlace, True, Nothing, False)
            AddEntry(StringTable.GetString(1027721769), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027721756), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        End If

        ' From here on, entries and questions attach to this author until the next RegisterAuthor,
        ' including the three extra entries in the pokrocila block below.
        RegisterAuthor(StringTable.GetString(1027617244), StringTable.GetString(1027620355), Category.General, Gender.Male, StringTable.GetString(1027620448), True)
        AddEntry(StringTable.GetString(1027620464), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027620435), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027620522), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027620503), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027620552), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then 'pokrocile

            AddEntry(StringTable.GetString(1027620665), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027620620), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027620708), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        End If

        ' The three entries after the blank line still belong to this author, and so does the hero
        ' registered only at pokrocila.
        RegisterAuthor(StringTable.GetString(1027619490), StringTable.GetString(1027619510), Category.General, Gender.Male, StringTable.GetString(1027619464), True)

        AddEntry(StringTable.GetString(1027619559), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027619580), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027705120), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then 'pokrocile

            RegisterHero(StringTable.GetString(1027619623), StringTable.GetString(1027619640), True, True)

        End If

        ' The hero registered after this author's entry is added while this author is still
        ' current.
        RegisterAuthor(StringTable.GetString(1027619600), StringTable.GetString(1027619690), Category.General, Gender.Male, StringTable.GetString(1027619650), True)
        AddEntry(StringTable.GetString(1027619663), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero(StringTable.GetString(1027619672), StringTable.GetString(1027619771), True, True)

        ' Three entries are added at every difficulty. The pokrocila block below adds a fourth
        ' entry plus two questions that list choices explicitly.
        RegisterAuthor(StringTable.GetString(1027612675), StringTable.GetString(1027612694), Category.General, Gender.Male, StringTable.GetString(1027612783), True)
        AddEntry(StringTable.GetString(1027612788), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027612845), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027612807), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then 'pokrocile
            AddEntry(StringTable.GetString(1027612908), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            ' The three choices use the same StringTable numbers as three entry texts added above
            ' for this author: the one just added and two from the unconditional entries.
            AddQuestion(StringTable.GetString(1027612925), ChoiceKind.Work, False, New String() {StringTable.GetString(1027612908), StringTable.GetString(1027612807), StringTable.GetString(1027612845)}, False)
            ' The first choice uses the same number as this author's first entry. The other two
            ' use the numbers of two entries that the next pokrocila block adds only after this
            ' question.
            AddQuestion(StringTable.GetString(1027613098), ChoiceKind.Work, False, New String() {StringTable.GetString(1027612788), StringTable.GetString(1027616273), StringTable.GetString(1027616376)}, False)
        End If

        ' These entries are added after the two questions but still under the author registered
        ' above, because no RegisterAuthor comes in between.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027616337), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027616273), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027616376), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        End If

        ' These authors exist only at advanced difficulty. The new-author count for this CurrentTopic is
        ' therefore three higher there than at other difficulties.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then

            RegisterAuthor(StringTable.GetString(1027705105), StringTable.GetString(1027705202), Category.General, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027705169), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

            RegisterAuthor(StringTable.GetString(1027705259), StringTable.GetString(1027705216), Category.General, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027705313), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

            RegisterAuthor(StringTable.GetString(1027705304), StringTable.GetString(1027708466), Category.General, Gender.Female, String.Empty, True)
            AddEntry(StringTable.GetString(1027708420), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        End If

        ' At difficulties other than pokrocila, this registration comes straight after the Primary
        ' entries of the author above, since the three-author block is skipped.
        RegisterAuthor(StringTable.GetString(1027708446), StringTable.GetString(1027708525), Category.General, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027708483), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027708493), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        RegisterAuthor(StringTable.GetString(1027708590), StringTable.GetString(1027708546), Category.General, Gender.Female, String.Empty, True)
        AddEntry(StringTable.GetString(1027708566), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        ' The three entries after the blank line, and the pokrocila-only entry, still attach to
        ' this author, because the next registration comes later.
        RegisterAuthor(StringTable.GetString(1027620182), StringTable.GetString(1027620277), Category.General, Gender.Male, StringTable.GetString(1027620248), True)
        AddEntry(StringTable.GetString(1027620328), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027619381), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027619338), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027619435), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027619449), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        End If

        ' This author gets one entry. The next author follows immediately, so nothing else
        ' attaches here.
        RegisterAuthor(StringTable.GetString(1027615338), StringTable.GetString(1027615359), Category.General, Gender.Male, StringTable.GetString(1027615315), True)
        AddEntry(StringTable.GetString(1027615544), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        ' Two entries are added at every difficulty and five more at pokrocila, all under this
        ' author.
        RegisterAuthor(StringTable.GetString(1027615095), StringTable.GetString(1027615046), Category.General, Gender.Male, StringTable.GetString(1027615060), True)
        AddEntry(StringTable.GetString(1027615137), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027615166), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then

            AddEntry(StringTable.GetString(1027615131), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027615215), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027615169), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027615194), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027618355), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        End If

        ' The same pair of hero texts is registered twice under this author, once after the first
        ' entry and once after the next two entries.
        RegisterAuthor(StringTable.GetString(1027611861), StringTable.GetString(1027611960), Category.General, Gender.Male, StringTable.GetString(1027616424), True)
        AddEntry(StringTable.GetString(1027616440), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero(StringTable.GetString(1027612024), StringTable.GetString(1027611997), True, True)

        AddEntry(StringTable.GetString(1027616401), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027612005), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero(StringTable.GetString(1027612024), StringTable.GetString(1027611997), True, True)
        AddEntry(StringTable.GetString(1027616485), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027616496), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027616453), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027616547), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027616534), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027616597), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        End If

        ' These six places are registered at every difficulty, and the CzechPlace question follows
        ' only after the last one.
        RegisterCzechPlace(StringTable.GetString(1027616676), True)
        RegisterCzechPlace(StringTable.GetString(1027616695), True)
        RegisterCzechPlace(StringTable.GetString(1027629851), True)
        RegisterCzechPlace(StringTable.GetString(1027616641), True)

        RegisterCzechPlace(StringTable.GetString(1027616653), True)
        RegisterCzechPlace(StringTable.GetString(1027616664), True)

        AddQuestion(StringTable.GetString(1027616745), ChoiceKind.CzechPlace, True, Nothing, False)

        ' The question below lists as its two choices the names of the author registered before
        ' the place block and of this author, using the same StringTable numbers.
        RegisterAuthor(StringTable.GetString(1027615860), StringTable.GetString(1027615821), Category.General, Gender.Female, StringTable.GetString(1027615910), True)
        AddEntry(StringTable.GetString(1027615923), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This is the only question in the document that passes True as its last argument. Like
        ' the other questions with an explicit choice list, it passes False as its third argument.
        AddQuestion(StringTable.GetString(1027615932), ChoiceKind.Author, False, New String() {StringTable.GetString(1027611861), StringTable.GetString(1027615860)}, True)

        ' Three entries are added under this author before the next registration.
        RegisterAuthor(StringTable.GetString(1027615708), StringTable.GetString(1027614768), Category.General, Gender.Male, StringTable.GetString(1027614731), True)
        AddEntry(StringTable.GetString(1027614736), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027614817), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027614800), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        RegisterAuthor(StringTable.GetString(1027708619), StringTable.GetString(1027708628), Category.General, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027708715), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        ' The entries after the blank lines all attach to this author, because no RegisterAuthor
        ' comes between them.
        RegisterAuthor(StringTable.GetString(1027708690), StringTable.GetString(1027708793), Category.General, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027708838), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027708897), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027708888), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027707933), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        ' This author receives six consecutive Primary entries.
        RegisterAuthor(StringTable.GetString(1027707984), StringTable.GetString(1027708075), Category.General, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027708092), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027708141), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027708116), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027708217), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027708190), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027708241), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        RegisterAuthor(StringTable.GetString(1027708290), StringTable.GetString(1027708315), Category.General, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027708402), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        ' The single entry and the nine heroes that follow are all added while this author is
        ' current.
        RegisterAuthor(StringTable.GetString(1027708363), StringTable.GetString(1027708381), Category.General, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027707445), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        RegisterHero(StringTable.GetString(1027707406), StringTable.GetString(1027707497), True, True)
        RegisterHero(StringTable.GetString(1027707466), StringTable.GetString(1027707486), True, True)
        RegisterHero(StringTable.GetString(1027707570), StringTable.GetString(1027707527), True, True)
        RegisterHero(StringTable.GetString(1027707547), StringTable.GetString(1027707638), True, True)

        RegisterHero(StringTable.GetString(1027707601), StringTable.GetString(1027707694), True, True)

        RegisterHero(StringTable.GetString(1027707659), StringTable.GetString(1027707750), True, True)
        RegisterHero(StringTable.GetString(1027707717), StringTable.GetString(1027707739), True, True)

        RegisterHero(StringTable.GetString(1027707817), StringTable.GetString(1027707829), True, True)
        RegisterHero(StringTable.GetString(1027707777), StringTable.GetString(1027707798), True, True)

        ' This entry comes before the next RegisterAuthor, so it still runs while CurrentAuthorKey and
        ' CurrentAuthor point at the author registered above.
        AddEntry(StringTable.GetString(1027707881), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        ' The two entries below attach to this author. At difficulties other than pokrocila, this
        ' author stays current until the registration after the guarded block.
        RegisterAuthor(StringTable.GetString(1027707841), StringTable.GetString(1027707864), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027706935), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027706890), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' This block registers two authors with their entries. Whichever difficulty applies,
            ' the unconditional registration right after the block replaces the current author, so
            ' the difference does not carry into later calls.
            RegisterAuthor(StringTable.GetString(1027706909), StringTable.GetString(1027706992), Category.General, Gender.Female, String.Empty, True)
            AddEntry(StringTable.GetString(1027706955), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

            AddEntry(StringTable.GetString(1027707044), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027707029), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

            AddEntry(StringTable.GetString(1027707074), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

            AddEntry(StringTable.GetString(1027707170), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

            ' The three entries after the blank lines attach to this second author of the block,
            ' not to the female author registered above.
            RegisterAuthor(StringTable.GetString(1027707184), StringTable.GetString(1027707155), Category.General, Gender.Male, String.Empty, True)

            AddEntry(StringTable.GetString(1027707244), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

            AddEntry(StringTable.GetString(1027707262), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

            AddEntry(StringTable.GetString(1027707383), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        End If

        ' This author gets one Primary and one Secondary entry.
        RegisterAuthor(StringTable.GetString(1027611103), StringTable.GetString(1027614264), Category.General, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027614307), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027614296), Category2.Secondary, True, True, [Variant].Normal, Nothing, String.Empty)

        ' This is the last author of the topic, and it stays current after LoadTopic26 returns
        ' until another registration or topic load resets it.
        RegisterAuthor(StringTable.GetString(1027618603), StringTable.GetString(1027618621), Category.General, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027618580), Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero(StringTable.GetString(1027618633), StringTable.GetString(1027618718), True, True)

    End Sub

    ''' <summary>
    ''' Loads topic e: art items and one art question. No author is registered
    ''' here, so the question is added with CurrentAuthorKey empty and CurrentAuthor -1.
    ''' </summary>
    Public Sub LoadTopic07(ByVal e As Integer)
        ' CurrentTopic is set first, as in LoadTopic26, so that anything recorded during these
        ' calls uses this topic.
        CurrentTopic = e

        ' Here the reset matters: no RegisterAuthor runs in this method, so every art item and the
        ' question are added with an empty key and -1 rather than with an author left over from an
        ' earlier topic.
        CurrentAuthorKey = String.Empty
        CurrentAuthor = -1

        ' Twelve art texts are registered before the single art question.
        RegisterArt(StringTable.GetString(1027710506))
        RegisterArt(StringTable.GetString(1027710527))
        RegisterArt(StringTable.GetString(1027710479))
        RegisterArt(StringTable.GetString(1027710562))
        RegisterArt(StringTable.GetString(1027710577))
        RegisterArt(StringTable.GetString(1027710529))
        RegisterArt(StringTable.GetString(1027710546))
        RegisterArt(StringTable.GetString(1027710626))
        RegisterArt(StringTable.GetString(1027710637))
        RegisterArt(StringTable.GetString(1027710598))
        RegisterArt(StringTable.GetString(1027710613))
        RegisterArt(StringTable.GetString(1027710692))
        ' The question is added only after all twelve art items, with no explicit choice list and
        ' True as its third argument.
        AddQuestion(StringTable.GetString(1027710719), ChoiceKind.Art, True, Nothing, False)
    End Sub

    ''' <summary>
    ''' Looks the name up in Form1.arr_autori by exact position. A new name appends a row and counts
    ''' it. A known name only sets the current author. In both cases CurrentAuthorKey comes from
    ''' ControlStyler.MakeKey(name), so the same name always yields the same key. CurrentAuthor is
    ''' 1-based, unlike the found index.
    ''' </summary>
    Public Sub RegisterAuthor(ByVal name As String, ByVal fullName As String, ByVal category As Category, ByVal gender As Gender, ByVal extra As String, ByVal isAsked As Boolean)

        'hledej autora, pokud není, pak vytvoř

        Pending.Clear()

        'vyhledej
        Dim found As Short = FindIndex(name, Form1.arr_autori.ToArray)

        ' A result of -1 means the name is not in arr_autori. The new row holds twelve slots: key,
        ' name, fullName, category, gender, extra, isAsked, CurrentTopic, a 0 and three empty
        ' strings.
        If found = -1 Then

            'pridej autora
            Form1.autori.Add(New String() {ControlStyler.MakeKey(name), name, fullName, category, gender, extra, isAsked, CurrentTopic, 0, String.Empty, String.Empty, String.Empty})
            ' Only authors registered with isAsked False raise this counter. Every call in this
            ' document passes True.
            If isAsked = False Then Form1.pocet_netazanych_autoru += 1

            ' CurrentAuthor is taken as the row count after Add, so with 10 rows before, the new
            ' row is the 11th and CurrentAuthor becomes 11. This matches found + 1 in the other
            ' branch only while autori and arr_autori hold the same names in the same order.
            CurrentAuthorKey = ControlStyler.MakeKey(name)
            CurrentAuthor = Form1.autori.Count
            ' Appending the name after the row keeps arr_autori in step with autori and lets later
            ' calls with this name take the found branch.
            Form1.arr_autori.Add(name)

            ' Counts new authors per period at slot 0 for this CurrentTopic. CurrentTopic must be a valid index
            ' into pocet_vseho_dobe. Names that are already known never reach this line, so
            ' repeats are not counted twice.
            Form1.pocet_vseho_dobe(CurrentTopic)(0) = CInt(Form1.pocet_vseho_dobe(CurrentTopic)(0)) + 1

        Else

            'autor nalezen
            CurrentAuthorKey = ControlStyler.MakeKey(name)
            ' Converts the 0-based found index to the same 1-based form, so a name at index 0
            ' gives 1. The existing row is not updated, so its fullName, category, gender, extra,
            ' isAsked and topic stay as they were first registered.
            CurrentAuthor = (found + 1)

        End If

    End Sub

End Class
