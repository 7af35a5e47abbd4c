Option Strict On
Option Explicit On
Option Infer Off

Partial Public NotInheritable Class MenuBuilder

    ''' <summary>
    ''' Loads topic e. CurrentTopic, CurrentAuthorKey and CurrentAuthor are reset before any
    ''' registration, as in the other loaders. Worked count: 9 authors at basic difficulty and
    ''' 14 at advanced, because five guarded blocks each add one author.
    ''' </summary>
    Public Sub LoadTopic20(ByVal e As Integer)
        ' Stores the topic number as a Short. CShort throws OverflowException for any e outside
        ' -32768 to 32767, and it does so before CurrentAuthorKey and CurrentAuthor are assigned,
        ' so a failed call leaves all three fields as the previous loader left them.
        CurrentTopic = CShort(e)
        ' The three fields keep their values between loader calls. Without this reset, the first
        ' RegisterAuthor below would run with the key left by whichever loader ran last still in
        ' place.
        CurrentAuthorKey = String.Empty
        ' Every loader sets this to -1 before any entry is added.
        CurrentAuthor = -1
        ' This author is registered unconditionally, so the menu has at least one author at any
        ' difficulty.
        RegisterAuthor(StringTable.GetString(1027618024), StringTable.GetString(1027617993), Category.a, Gender.Male, StringTable.GetString(1027618090), True)
        ' The first author's single entry is unconditional. At basic difficulty the method adds 19
        ' entries in all, 1+1+5+1+1+2+4+2+2 across the nine unconditional authors in order.
        AddEntry(StringTable.GetString(1027618106), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' Each test reads the difficulty setting again from Form1. Any value other than
        ' pokrocila counts as basic, so only the unconditional calls run.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' This author and its five entries exist only at advanced difficulty. At basic
            ' difficulty the next author registered after the first is the one whose first entry
            ' key is 1027617720.
            RegisterAuthor(StringTable.GetString(1027618161), StringTable.GetString(1027618117), Category.a, Gender.Male, StringTable.GetString(1027618143), True)
            ' These five entries and the six in the next block make up 11 of the 34 entries that
            ' this method adds only at advanced difficulty.
            AddEntry(StringTable.GetString(1027618223), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027618194), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027618293), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027618248), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027618267), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' This block holds one author and six entries, the most of any advanced-only author here.
        ' Removing it would cut the advanced totals to 13 authors and 47 entries.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027617338), StringTable.GetString(1027617389), Category.a, Gender.Male, StringTable.GetString(1027617450), True)
            AddEntry(StringTable.GetString(1027617466), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027617429), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027617526), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027617485), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027617501), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027617556), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' Each AddEntry sits after the RegisterAuthor it is grouped with. When reordering authors,
        ' move the author's entries and its difficulty-guarded blocks together with it.
        RegisterAuthor(StringTable.GetString(1027617661), StringTable.GetString(1027617616), Category.a, Gender.Male, StringTable.GetString(1027617704), True)
        ' At basic difficulty this is the author's only entry. The block below adds three more at
        ' advanced difficulty, four in all.
        AddEntry(StringTable.GetString(1027617720), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027617680), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027617778), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027617747), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' At advanced difficulty this group adds one author and five entries: one directly under
        ' the author and four in the nested block.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027616824), StringTable.GetString(1027616793), Category.a, Gender.Male, StringTable.GetString(1027616894), True)
            AddEntry(StringTable.GetString(1027616846), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            ' This test sits inside an identical test on the enclosing block, so it always holds
            ' when reached. The four entries below appear exactly when the author above is
            ' registered.
            If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
                AddEntry(StringTable.GetString(1027616863), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
                AddEntry(StringTable.GetString(1027616952), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
                AddEntry(StringTable.GetString(1027616909), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
                AddEntry(StringTable.GetString(1027616920), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            End If
        End If
        ' This is the fourth of the five guarded RegisterAuthor calls that make the author count
        ' 14 at advanced difficulty instead of 9. It has four entries.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027616996), StringTable.GetString(1027616961), Category.a, Gender.Male, StringTable.GetString(1027617058), True)
            AddEntry(StringTable.GetString(1027617074), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027617051), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027617198), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027617255), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' This author has five entries at every difficulty and three more at advanced.
        RegisterAuthor(StringTable.GetString(1027617244), StringTable.GetString(1027620355), Category.a, Gender.Male, StringTable.GetString(1027620448), True)
        ' These five unconditional entries in a row supply 5 of the 19 entries present at basic
        ' difficulty.
        AddEntry(StringTable.GetString(1027620464), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027620435), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027620522), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027620503), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027620552), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027620665), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027620620), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027620708), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' This starts a pair of adjacent authors with one entry each. Both are unconditional, so
        ' they appear at every difficulty.
        RegisterAuthor(StringTable.GetString(1027620729), StringTable.GetString(1027620696), Category.a, Gender.Male, StringTable.GetString(1027620797), True)
        AddEntry(StringTable.GetString(1027620749), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' Passes the same fifth argument key (1027620797) as the author just above, so a change to
        ' that text affects both authors.
        RegisterAuthor(StringTable.GetString(1027620836), StringTable.GetString(1027620857), Category.a, Gender.Male, StringTable.GetString(1027620797), True)
        AddEntry(StringTable.GetString(1027620812), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' This is the fifth and last advanced-only author in this method, with two entries. At
            ' basic difficulty the author after it directly follows the single-entry author above.
            RegisterAuthor(StringTable.GetString(1027619889), StringTable.GetString(1027619848), Category.a, Gender.Male, StringTable.GetString(1027619945), True)
            AddEntry(StringTable.GetString(1027619961), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027619916), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' This author has two entries at basic difficulty and six at advanced.
        RegisterAuthor(StringTable.GetString(1027620023), StringTable.GetString(1027619979), Category.a, Gender.Male, StringTable.GetString(1027619997), True)
        ' These two entries are the author's whole list at basic difficulty. In call order, the
        ' four in the next block are added after them, never between them.
        AddEntry(StringTable.GetString(1027620077), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027620048), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027620136), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027620109), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027620208), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027620161), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' This author is registered at every difficulty with four unconditional entries. The
        ' single-line If after them adds a fifth at advanced difficulty only.
        RegisterAuthor(StringTable.GetString(1027620182), StringTable.GetString(1027620277), Category.a, Gender.Male, StringTable.GetString(1027620248), True)
        AddEntry(StringTable.GetString(1027620328), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027619381), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027619338), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027619435), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' This single-line If guards only this one AddEntry. The RegisterAuthor that follows runs
        ' at every difficulty.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027619449), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' This author is registered at every difficulty with two entries. The hero call just below
        ' it is guarded, while the hero call under the next author is not.
        RegisterAuthor(StringTable.GetString(1027619490), StringTable.GetString(1027619510), Category.a, Gender.Male, StringTable.GetString(1027619464), True)
        AddEntry(StringTable.GetString(1027619559), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027619580), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' At basic difficulty this author has two entries and no hero.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then RegisterHero(StringTable.GetString(1027619623), StringTable.GetString(1027619640), True, True)
        ' This is the last author of the topic. Its calls go entry, hero, entry, so it gets two
        ' entries and one hero at basic difficulty and three entries and one hero at advanced.
        RegisterAuthor(StringTable.GetString(1027619600), StringTable.GetString(1027619690), Category.a, Gender.Male, StringTable.GetString(1027619650), True)
        AddEntry(StringTable.GetString(1027619663), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' This RegisterHero runs at every difficulty, unlike the guarded one above. Basic
        ' difficulty therefore registers one hero in this method and advanced registers two.
        RegisterHero(StringTable.GetString(1027619672), StringTable.GetString(1027619771), True, True)
        AddEntry(StringTable.GetString(1027619734), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' This is the final call of the method. At advanced difficulty it brings the totals to 14
        ' authors, 53 entries and two heroes, against 9, 19 and one at basic.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027619820), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
    End Sub

    ''' <summary>
    ''' Loads topic e. Unlike the other three topics here, which use Category.a
    ''' only, it mixes Category values d, f, e, j, l, c, m and b. Worked count: 13 authors at basic
    ''' difficulty and 19 at advanced.
    ''' </summary>
    Public Sub LoadTopic19(ByVal e As Integer)
        ' This uses the same CShort conversion as the other loaders. An e above 32767 or below
        ' -32768 throws OverflowException here, before any author is registered for this topic.
        CurrentTopic = CShort(e)
        CurrentAuthorKey = String.Empty
        ' Without this reset, CurrentAuthor would still hold the value left by the previous loader
        ' when the first Category.d author below is registered.
        CurrentAuthor = -1
        ' This opens a run of Category.d authors. Category.d is the most frequent category here,
        ' with eight authors in all, five of them registered at basic difficulty.
        RegisterAuthor(StringTable.GetString(1027619797), StringTable.GetString(1027618856), Category.d, Gender.Male, StringTable.GetString(1027618817), True)
        AddEntry(StringTable.GetString(1027618833), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027618916), StringTable.GetString(1027618936), Category.d, Gender.Male, StringTable.GetString(1027618898), True)
        AddEntry(StringTable.GetString(1027618978), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' This guarded hero comes after the second author's entry. It is the only RegisterHero in
        ' this method, so basic difficulty registers no hero here at all.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then RegisterHero(StringTable.GetString(1027618992), StringTable.GetString(1027618944), True, True)
        ' Several authors pass String.Empty as the fifth argument instead of a StringTable id.
        RegisterAuthor(StringTable.GetString(1027618967), StringTable.GetString(1027619051), Category.d, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027619069), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' This Category.d author has a single entry, is registered only at advanced difficulty,
        ' and also passes String.Empty as its fifth argument.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027619026), StringTable.GetString(1027619111), Category.d, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027619130), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' This is the first Category.f author. Category.f occurs three times, but only this author
        ' and the one whose first entry key is 1027721113 run at basic difficulty.
        RegisterAuthor(StringTable.GetString(1027619081), StringTable.GetString(1027619101), Category.f, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027619184), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027619235), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' This is the only Category.e author in the method. It runs at every difficulty with two
        ' entries.
        RegisterAuthor(StringTable.GetString(1027619248), StringTable.GetString(1027619213), Category.e, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027619305), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027619284), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' This author has two entries at basic difficulty and four at advanced.
        RegisterAuthor(StringTable.GetString(1027720763), StringTable.GetString(1027720717), Category.j, Gender.Male, StringTable.GetString(1027720807), True)
        AddEntry(StringTable.GetString(1027720823), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027720778), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027720788), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027720865), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' This is the second Category.j author, with one entry at every difficulty. Both
        ' Category.j authors are unconditional.
        RegisterAuthor(StringTable.GetString(1027720838), StringTable.GetString(1027720852), Category.j, Gender.Male, StringTable.GetString(1027612783), True)
        AddEntry(StringTable.GetString(1027720938), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' This advanced-only Category.f author has five entries, the largest guarded block in this
        ' method.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027720903), StringTable.GetString(1027720920), Category.f, Gender.Male, StringTable.GetString(1027721014), True)
            AddEntry(StringTable.GetString(1027720966), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027720979), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027721063), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027721074), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027721043), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' This Category.f author has one entry at basic difficulty and three at advanced.
        RegisterAuthor(StringTable.GetString(1027721121), StringTable.GetString(1027721142), Category.f, Gender.Male, StringTable.GetString(1027721097), True)
        AddEntry(StringTable.GetString(1027721113), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027721195), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027721201), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' Category.l occurs only inside this guard, so no Category.l author is registered at basic
        ' difficulty. The same holds for Category.m further down.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' Passes the same key (1027721215) as both first and second argument. The Category.c
            ' author later in this method does the same with 1027720661.
            RegisterAuthor(StringTable.GetString(1027721215), StringTable.GetString(1027721215), Category.l, Gender.Male, StringTable.GetString(1027721170), True)
            AddEntry(StringTable.GetString(1027720226), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' This Category.d author has two entries and is registered only at advanced difficulty.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027720203), StringTable.GetString(1027720222), Category.d, Gender.Male, StringTable.GetString(1027720311), True)
            AddEntry(StringTable.GetString(1027720263), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027720273), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' This Category.d author has one unconditional entry. The two single-line Ifs after it
        ' bring it to three at advanced difficulty.
        RegisterAuthor(StringTable.GetString(1027720352), StringTable.GetString(1027720373), Category.d, Gender.Male, StringTable.GetString(1027720328), True)
        AddEntry(StringTable.GetString(1027720344), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' These two single-line Ifs each guard one entry. Together they give the author above two
        ' extra entries at advanced difficulty.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027720433), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027720384), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' This Category.d author has three entries and is registered only at advanced difficulty.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027720410), StringTable.GetString(1027720498), Category.d, Gender.Male, StringTable.GetString(1027613798), True)
            AddEntry(StringTable.GetString(1027720456), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027720479), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027720562), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' This author has one entry at every difficulty plus one guarded extra, so it has two at
        ' advanced difficulty.
        RegisterAuthor(StringTable.GetString(1027720521), StringTable.GetString(1027720610), Category.d, Gender.Male, StringTable.GetString(1027720632), True)
        AddEntry(StringTable.GetString(1027720584), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027720645), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' This is the only Category.c author in the method, registered at every difficulty with
        ' one entry.
        RegisterAuthor(StringTable.GetString(1027720661), StringTable.GetString(1027720661), Category.c, Gender.Male, StringTable.GetString(1027719721), True)
        AddEntry(StringTable.GetString(1027719737), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' This advanced-only author is the only one in the method that uses Category.m.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027719700), StringTable.GetString(1027719799), Category.m, Gender.Male, StringTable.GetString(1027615315), True)
            AddEntry(StringTable.GetString(1027719760), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' Passes the same fifth argument key (1027615315) as the advanced-only Category.m author
        ' just above.
        RegisterAuthor(StringTable.GetString(1027719867), StringTable.GetString(1027719820), Category.b, Gender.Male, StringTable.GetString(1027615315), True)
        AddEntry(StringTable.GetString(1027719915), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' The last author is Category.b with String.Empty as its fifth argument. At advanced
        ' difficulty the method ends with 19 authors and 36 entries, against 13 and 16 at basic.
        RegisterAuthor(StringTable.GetString(1027719932), StringTable.GetString(1027719983), Category.b, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027719966), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
    End Sub

    ''' <summary>
    ''' Loads topic e. Worked count: 10 authors at basic difficulty and 12 at
    ''' advanced.
    ''' </summary>
    Public Sub LoadTopic18(ByVal e As Integer)
        ' The reset follows the same sequence as the other loaders. The conversion runs first, so
        ' an out-of-range e throws OverflowException before either field below is changed.
        CurrentTopic = CShort(e)
        CurrentAuthorKey = String.Empty
        CurrentAuthor = -1
        ' Every author in this method passes String.Empty as the fifth argument, except the one
        ' whose first key is 1027612607.
        RegisterAuthor(StringTable.GetString(1027720027), StringTable.GetString(1027720126), Category.a, Gender.Male, String.Empty, True)
        ' This entry, the advanced one after it and the next author's first entry use Category2.a.
        ' Every other entry in this menu uses Category2.b.
        AddEntry(StringTable.GetString(1027720167), Category2.a, True, True, [Variant].a, Nothing, String.Empty)
        ' This advanced-only entry is also filed under Category2.a. Category2.a therefore has two
        ' entries at basic difficulty and three at advanced.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027720152), Category2.a, True, True, [Variant].a, Nothing, String.Empty)
        ' This author's first entry uses Category2.a and its next two use Category2.b, so entries
        ' of one author are not tied to a single Category2 value.
        RegisterAuthor(StringTable.GetString(1027719213), StringTable.GetString(1027719174), Category.a, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027719197), Category2.a, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027719246), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027719341), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027719310), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' This author has two entries at basic difficulty and three at advanced.
        RegisterAuthor(StringTable.GetString(1027719395), StringTable.GetString(1027719364), Category.a, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027605500), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027719473), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027719452), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027719539), StringTable.GetString(1027719496), Category.a, Gender.Male, String.Empty, True)
        ' At advanced difficulty an AddQuestion comes before this author's first entry. At basic
        ' difficulty the author goes straight to the AddEntry below.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddQuestion(StringTable.GetString(1027719599), ChoiceKind.Author, True, Nothing, False)
        ' At basic difficulty this is the author's only entry. At advanced difficulty two more
        ' entries follow it.
        AddEntry(StringTable.GetString(1027722800), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027722755), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027722854), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' This author is registered with Gender.Female; the results menu has the only other such
        ' call.
        RegisterAuthor(StringTable.GetString(1027722874), StringTable.GetString(1027722828), Category.a, Gender.Female, String.Empty, True)
        ' This author has one entry at every difficulty and no advanced extras.
        AddEntry(StringTable.GetString(1027722918), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' This advanced-only block adds one author and three entries.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' Uses the same author keys as the advanced-only author in LoadTopic20. Here the
            ' fifth argument is empty and only three of that author's entries are listed, in a
            ' different order. Editing the author in one menu leaves the other unchanged.
            RegisterAuthor(StringTable.GetString(1027616824), StringTable.GetString(1027616793), Category.a, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027616863), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027616952), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027616846), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' This author has one entry plus one advanced-only extra.
        RegisterAuthor(StringTable.GetString(1027722941), StringTable.GetString(1027722980), Category.a, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027722961), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027723041), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' Repeats the author keys registered in LoadTopic20. Here it passes String.Empty
        ' instead of a fifth key and has a single entry of its own.
        RegisterAuthor(StringTable.GetString(1027620023), StringTable.GetString(1027619979), Category.a, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027723063), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' This single-entry author is present at every difficulty.
        RegisterAuthor(StringTable.GetString(1027608832), StringTable.GetString(1027608943), Category.a, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027723032), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' This author has two entries at every difficulty, and the single-line If below adds a
        ' third at advanced difficulty.
        RegisterAuthor(StringTable.GetString(1027612537), StringTable.GetString(1027612495), Category.a, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027612579), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027723103), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027723185), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' This is the second and last advanced-only author in this method, which is why the author
        ' counts differ by two: 10 at basic difficulty and 12 at advanced.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027723145), StringTable.GetString(1027723244), Category.a, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027723221), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' This author carries the most calls in the method. At every difficulty it gets one
        ' question, four entries and three heroes. At advanced difficulty it also gets six Czech
        ' places, a second question and two more entries.
        RegisterAuthor(StringTable.GetString(1027612607), StringTable.GetString(1027612552), Category.a, Gender.Male, StringTable.GetString(1027722242), True)
        ' This is the only AddQuestion in this method that runs at every difficulty. Counting the
        ' two guarded ones, basic difficulty adds one question here and advanced adds three.
        AddQuestion(StringTable.GetString(1027722258), ChoiceKind.Author, True, Nothing, False)
        AddEntry(StringTable.GetString(1027722391), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027612568), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' These three RegisterHero calls pass False, True, False as the last argument. Every other
        ' RegisterHero call in the class passes True there.
        RegisterHero(StringTable.GetString(1027612611), StringTable.GetString(1027612629), True, False)
        RegisterHero(StringTable.GetString(1027611694), StringTable.GetString(1027611651), True, True)
        RegisterHero(StringTable.GetString(1027611670), StringTable.GetString(1027611717), True, False)
        ' In call order these two entries come after the three heroes. The heroes are therefore
        ' registered between this author's second and third entries.
        AddEntry(StringTable.GetString(1027722494), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027722461), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        ' These calls run at advanced difficulty only: six RegisterCzechPlace calls, then an
        ' AddQuestion with ChoiceKind.CzechPlace and two more entries. At basic difficulty this author's
        ' list ends with the entry just above.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' These are the only RegisterCzechPlace calls in these four loaders. All six are
            ' registered before the AddQuestion that passes ChoiceKind.CzechPlace.
            RegisterCzechPlace(StringTable.GetString(1027629858), True)
            RegisterCzechPlace(StringTable.GetString(1027722556), True)
            RegisterCzechPlace(StringTable.GetString(1027722517), True)
            RegisterCzechPlace(StringTable.GetString(1027616641), True)
            RegisterCzechPlace(StringTable.GetString(1027722592), True)
            RegisterCzechPlace(StringTable.GetString(1027722581), True)
            ' This question comes after the six RegisterCzechPlace calls in call order. Moving it
            ' above them would change the order in which the places and the question are added.
            AddQuestion(StringTable.GetString(1027722664), ChoiceKind.CzechPlace, True, Nothing, False)
            AddEntry(StringTable.GetString(1027721769), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
            ' This is the last call of the method. At advanced difficulty the topic ends with 12
            ' authors, 30 entries and three questions, against 10, 17 and one at basic.
            AddEntry(StringTable.GetString(1027721756), Category2.b, True, True, [Variant].a, Nothing, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Loads topic e, with every entry under Category2.c. Worked count: 10
    ''' authors at basic difficulty and 13 at advanced, added by three guarded blocks.
    ''' </summary>
    Public Sub LoadTopic17(ByVal e As Integer)
        ' The topic is converted and the fields are reset the same way as in the other topics. An
        ' e outside the Short range throws OverflowException here.
        CurrentTopic = CShort(e)
        CurrentAuthorKey = String.Empty
        CurrentAuthor = -1
        ' With eight unconditional entries, this author has the most entries of any author here at
        ' basic difficulty, and none of its entries depends on difficulty.
        RegisterAuthor(StringTable.GetString(1027626946), StringTable.GetString(1027626021), Category.a, Gender.Male, StringTable.GetString(1027625998), True)
        ' Category2.c appears in none of the other three loaders.
        AddEntry(StringTable.GetString(1027626014), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626057), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626300), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626254), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626339), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626362), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626317), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027626333), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        ' This author's first entry is advanced-only, so at basic difficulty it has two entries
        ' instead of three.
        RegisterAuthor(StringTable.GetString(1027626428), StringTable.GetString(1027626465), Category.a, Gender.Male, StringTable.GetString(1027626442), True)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027626458), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027625508), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027625479), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        ' This author has two entries at every difficulty, and a third is added last at advanced
        ' difficulty.
        RegisterAuthor(StringTable.GetString(1027625489), StringTable.GetString(1027625542), Category.a, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027625661), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027625628), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027625675), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        ' This author has two entries and no advanced extras. This method and LoadTopic18 each
        ' register one Gender.Female author, while the other two loaders register only
        ' Gender.Male.
        RegisterAuthor(StringTable.GetString(1027628654), StringTable.GetString(1027628613), Category.a, Gender.Female, String.Empty, True)
        AddEntry(StringTable.GetString(1027628636), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027628721), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        ' This is the only RegisterAuthor call in the class whose last argument is False; every
        ' other call passes True.
        RegisterAuthor(StringTable.GetString(1027625763), StringTable.GetString(1027625732), Category.a, Gender.Male, String.Empty, False)
        ' The author registered with False as the last argument has this one entry at every
        ' difficulty.
        AddEntry(StringTable.GetString(1027625833), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        ' This single-entry author is registered at every difficulty.
        RegisterAuthor(StringTable.GetString(1027607172), StringTable.GetString(1027607269), Category.a, Gender.Male, StringTable.GetString(1027721851), True)
        AddEntry(StringTable.GetString(1027721803), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027719395), StringTable.GetString(1027719364), Category.a, Gender.Male, StringTable.GetString(1027721902), True)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027721918), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        ' Uses the same entry key (1027605500) as LoadTopic18, but files it under Category2.c
        ' like the rest of this menu. The author above repeats that menu's keys too, here with a
        ' fifth argument where the level menu passes String.Empty.
        AddEntry(StringTable.GetString(1027605500), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        ' This author has three entries at every difficulty and four more at advanced, seven in
        ' all.
        RegisterAuthor(StringTable.GetString(1027612329), StringTable.GetString(1027612390), Category.a, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027612430), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027721879), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027721959), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027721922), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027721943), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027722022), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027722042), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' This is the first of three consecutive advanced-only authors. Together they account for
        ' the whole difference between 10 authors at basic difficulty and 13 at advanced.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027721992), StringTable.GetString(1027722085), Category.a, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027722050), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        End If
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027722161), StringTable.GetString(1027722130), Category.a, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027722231), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' This is the last advanced-only author in the method, with four entries.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027722190), StringTable.GetString(1027721257), Category.a, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027721224), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027721246), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027721341), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027721346), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        End If
        ' This single-entry author is present at every difficulty.
        RegisterAuthor(StringTable.GetString(1027615708), StringTable.GetString(1027614768), Category.a, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027614896), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        ' The final author has five entries at every difficulty and three more at advanced, the
        ' same split as the five-and-three author in LoadTopic20.
        RegisterAuthor(StringTable.GetString(1027721409), StringTable.GetString(1027721430), Category.a, Gender.Male, StringTable.GetString(1027721514), True)
        AddEntry(StringTable.GetString(1027721530), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027721483), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027721571), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027721587), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027721544), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' These entries close the method. At advanced difficulty it adds 42 entries in all,
            ' against 26 at basic.
            AddEntry(StringTable.GetString(1027721645), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027721661), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027721618), Category2.c, True, True, [Variant].a, Nothing, String.Empty)
        End If
    End Sub
End Class
