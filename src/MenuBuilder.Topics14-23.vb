' Builds the menu for two topics through long fixed runs of RegisterAuthor, AddEntry, RegisterHero
' and AddQuestion calls, with every text fetched from StringTable by a numeric id. Each LoadTopic
' method first stores the level number in CurrentTopic and clears CurrentAuthorKey and
' CurrentAuthor, and only then starts its calls. AddEntry and AddQuestion take no author or hero
' argument, so the only link shown between an entry and an author or hero is that the entry's call
' comes after theirs. Parts of each run happen only when the shared Form1.SET_OBTIZNOST equals the
' advanced Difficulty value, so one method builds a shorter or a longer list from that setting.
Partial Public NotInheritable Class MenuBuilder

    ''' <summary>
    ''' Loads topic e. The calls run in source order, so moving a line changes the order in
    ''' which RegisterAuthor, AddEntry, RegisterHero and AddQuestion are reached. Below the advanced
    ''' level this makes 12 RegisterAuthor calls, 25 AddEntry calls, 1 RegisterHero call and 2
    ''' AddQuestion calls. The advanced level adds 10 more authors and 23 more entries, for 22 and
    ''' 48 in total.
    ''' </summary>
    Public Sub LoadTopic14(ByVal levelNumber As Integer)
        ' CShort checks its range, so a levelNumber outside -32768 to 32767, such as 40000, throws
        ' an OverflowException here, before the two fields below are reset and before any call is
        ' made.
        CurrentTopic = CShort(levelNumber)
        ' Both fields are overwritten before the first RegisterAuthor call, so whatever a
        ' previously loaded topic left in them is gone by the time this topic's calls start.
        CurrentAuthorKey = String.Empty
        CurrentAuthor = -1
        ' Every author in this method passes String.Empty as the fifth argument and True as the
        ' last one. Only the Category and the two string ids change from one author to the next.
        RegisterAuthor(StringTable.GetString(1027733905), StringTable.GetString(1027734002), CType(3, Category), Gender.Male, String.Empty, True)
        ' Every entry in this method passes Category2 0, Variant 0, Nothing and String.Empty, so
        ' the string id is the only thing that sets one entry apart from another.
        AddEntry(StringTable.GetString(1027733968), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        ' The difficulty is read again from Form1 for each block. All blocks only agree if
        ' the setting stays the same for the whole build.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' This entry is made only at the advanced level, and it still lands directly after the
            ' first author's fixed entry, before the second author is registered.
            AddEntry(StringTable.GetString(1027704357), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        ' This is the only author followed directly by an AddQuestion call rather than by an
        ' entry.
        RegisterAuthor(StringTable.GetString(1027704327), StringTable.GetString(1027704344), CType(3, Category), Gender.Male, String.Empty, True)
        ' This question passes True and Nothing, whereas the later question passes False and an
        ' explicit string array. It is reached at every level, right after the second author is
        ' registered.
        AddQuestion(StringTable.GetString(1027704439), ChoiceKind.Author, True, Nothing, False)
        AddEntry(StringTable.GetString(1027704560), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027704523), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027704540), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        ' Below the advanced level this author has three entries. At the advanced level a fourth
        ' is added after them, before the next author.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027704579), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        ' This author has two entries at every level, and two more follow at the advanced level.
        RegisterAuthor(StringTable.GetString(1027704590), StringTable.GetString(1027704679), CType(3, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027704702), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027704741), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027704710), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027704733), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        ' This author has the longest run of entries in this method: five at every level, then
        ' three more at the advanced level.
        RegisterAuthor(StringTable.GetString(1027619248), StringTable.GetString(1027704811), CType(4, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027704774), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027703867), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027703816), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027703913), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027619284), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027619305), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027703886), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027703981), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        ' Here the author and its entry sit inside the block together, so below the advanced level
        ' this author is not registered at all.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027703966), StringTable.GetString(1027704049), CType(5, Category), Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027704010), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        ' The choice array holds four ids that are also passed to RegisterAuthor in this method,
        ' as first arguments, plus one id that is passed nowhere else here. It is built the same
        ' way at every level. Below the advanced level this question follows 4 authors and 11
        ' entries; at the advanced level it follows 5 authors and 19 entries.
        AddQuestion(StringTable.GetString(1027704027), ChoiceKind.Author, False, New String() {StringTable.GetString(1027733905), StringTable.GetString(1027704148), StringTable.GetString(1027619248), StringTable.GetString(1027703966), StringTable.GetString(1027704590)}, False)
        ' Any author added here is registered after the question above, so call order puts the
        ' question before this author at the advanced level.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027704238), StringTable.GetString(1027704199), CType(3, Category), Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027704223), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        ' This author has one entry at every level. A second entry is added only at the advanced
        ' level.
        RegisterAuthor(StringTable.GetString(1027704311), StringTable.GetString(1027704266), CType(3, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027703331), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027703356), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        ' This block and the next test the same condition separately. Merging them would keep the
        ' call order unchanged, because nothing runs between them.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027703403), StringTable.GetString(1027703421), CType(3, Category), Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027703382), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027703457), StringTable.GetString(1027703476), CType(5, Category), Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027703439), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        ' At every level this author gets two entries, and two more are added at the advanced
        ' level.
        RegisterAuthor(StringTable.GetString(1027703532), StringTable.GetString(1027703495), CType(5, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027703512), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027703611), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027703560), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027703619), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        ' Three authors follow one another here at every level, each with its own entries and none
        ' of them inside a difficulty block.
        RegisterAuthor(StringTable.GetString(1027703712), StringTable.GetString(1027703734), CType(4, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027703690), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        ' Category 2 appears here for the first time in this method. The values passed so far
        ' range from 1 to 5.
        RegisterAuthor(StringTable.GetString(1027703709), StringTable.GetString(1027703799), CType(2, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027703758), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        ' The three authors that pass Category 1 are this one and the two advanced-only authors
        ' just below it.
        RegisterAuthor(StringTable.GetString(1027702837), StringTable.GetString(1027702794), CType(1, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027725286), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027702813), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        ' Each of these two advanced-only blocks registers its own author with a single entry.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027702898), StringTable.GetString(1027702875), CType(1, Category), Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027702912), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027702928), StringTable.GetString(1027703033), CType(1, Category), Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027703078), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        ' This author has two entries at every level and three more at the advanced level, five in
        ' total.
        RegisterAuthor(StringTable.GetString(1027703097), StringTable.GetString(1027703057), CType(4, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027703151), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027703104), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027703209), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027703228), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027703271), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        ' Two entries follow at every level. The advanced-only author after them is registered
        ' only after both entries.
        RegisterAuthor(StringTable.GetString(1027703236), StringTable.GetString(1027706405), CType(5, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027706374), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027706391), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027706470), StringTable.GetString(1027706490), CType(4, Category), Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027706444), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        ' CType to an enum does no range check, so 17 is passed on as the raw value whether or not
        ' Category names a member for it. Every other author here passes a value from 1 to 5.
        RegisterAuthor(StringTable.GetString(1027706545), StringTable.GetString(1027706503), CType(17, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027706516), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        ' This is the only RegisterHero call in this method. It comes after the author's first
        ' entry, and two more entries follow it before the advanced-only authors.
        RegisterHero(StringTable.GetString(1027706599), StringTable.GetString(1027706608), True, True)
        AddEntry(StringTable.GetString(1027706560), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027706587), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' The last three blocks each register one author with one entry, and they run only at
            ' the advanced level, so the method ends on the hero's entries when the level is
            ' lower.
            RegisterAuthor(StringTable.GetString(1027706663), StringTable.GetString(1027706683), CType(5, Category), Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027706637), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        ' This author and the one below it both pass Category 2.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027706688), StringTable.GetString(1027706710), CType(2, Category), Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027706795), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' The only author in this menu passed Gender.Female, and only at the advanced level.
            RegisterAuthor(StringTable.GetString(1027706804), StringTable.GetString(1027706764), CType(2, Category), Gender.Female, String.Empty, True)
            AddEntry(StringTable.GetString(1027706852), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Loads topic e and resets CurrentTopic, CurrentAuthorKey and CurrentAuthor as LoadTopic14 does.
    ''' Every author here is passed Category 0. Author and hero calls are the same at every level:
    ''' 12 RegisterAuthor and 4 RegisterHero. Only three entries depend on difficulty, so there are
    ''' 30 AddEntry calls below the advanced level and 33 at it.
    ''' </summary>
    Public Sub LoadTopic23(ByVal levelNumber As Integer)
        ' The same CShort range rule applies here as in LoadTopic14: a level number outside the
        ' Short range throws before the fields are reset.
        CurrentTopic = CShort(levelNumber)
        CurrentAuthorKey = String.Empty
        CurrentAuthor = -1
        ' This is the only author in the file that passes a StringTable string as the fifth
        ' argument instead of String.Empty.
        RegisterAuthor(StringTable.GetString(1027652001), StringTable.GetString(1027652017), CType(0, Category), Gender.Male, StringTable.GetString(1027651968), True)
        ' Most entries in this method pass Category2 1 or 10, not the 0 used throughout
        ' LoadTopic14.
        AddEntry(StringTable.GetString(1027622439), CType(1, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027622527), CType(1, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027622584), CType(1, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027622540), CType(1, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' This is the first of only three advanced-only calls in this method, and each of them
            ' is an AddEntry.
            AddEntry(StringTable.GetString(1027622910), CType(1, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        AddEntry(StringTable.GetString(1027622557), CType(1, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027622622), CType(1, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        ' The array repeats the ids of six of the seven entries above, leaving out the first one
        ' and listing the rest in a different order. It is built the same way at every level.
        ' Changing an entry's id above therefore means changing it here too if both are to stay
        ' the same string. Below the advanced level this question follows 1 author and 6 entries;
        ' at the advanced level it follows 1 author and 7.
        AddQuestion(StringTable.GetString(1027622683), ChoiceKind.Work, False, New String() {StringTable.GetString(1027622540), StringTable.GetString(1027622527), StringTable.GetString(1027622622), StringTable.GetString(1027622557), StringTable.GetString(1027622910), StringTable.GetString(1027622584)}, False)
        ' Like the first author, this one passes Category 0, but it passes Gender.Female at every
        ' level.
        RegisterAuthor(StringTable.GetString(1027622871), StringTable.GetString(1027621940), CType(0, Category), Gender.Female, String.Empty, True)
        AddEntry(StringTable.GetString(1027621913), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        ' This hero follows the female author's single entry and comes before the next author's
        ' entries. It passes True for both flags.
        RegisterHero(StringTable.GetString(1027621996), StringTable.GetString(1027622014), True, True)
        RegisterAuthor(StringTable.GetString(1027706869), StringTable.GetString(1027706820), CType(0, Category), Gender.Male, String.Empty, True)
        ' A third entry joins these two only at the advanced level.
        AddEntry(StringTable.GetString(1027706842), CType(1, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027705915), CType(1, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027705874), CType(1, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        ' Category2 10 is used from here on, mixed with 1 and 0, so the value follows each entry
        ' rather than each author.
        RegisterAuthor(StringTable.GetString(1027609064), StringTable.GetString(1027609035), CType(0, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027725259), CType(10, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027725298), CType(10, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027723903), StringTable.GetString(1027723866), CType(0, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027705957), CType(10, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027706020), StringTable.GetString(1027705997), CType(0, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027706100), CType(1, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027706157), CType(1, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027706138), CType(1, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        ' This author has a single entry at every level.
        RegisterAuthor(StringTable.GetString(1027608832), StringTable.GetString(1027608943), CType(0, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027706237), CType(1, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        ' The entries of this author pass Category2 10, then 0. This is the second of only two
        ' Category2 0 entries in this method.
        RegisterAuthor(StringTable.GetString(1027612607), StringTable.GetString(1027612552), CType(0, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027706200), CType(10, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027612568), CType(0, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        ' Three heroes are registered in a row here. The first and third pass False as the last
        ' argument and the middle one passes True, so swapping their order changes which call
        ' follows which.
        RegisterHero(StringTable.GetString(1027612611), StringTable.GetString(1027612629), True, False)
        RegisterHero(StringTable.GetString(1027611694), StringTable.GetString(1027611651), True, True)
        RegisterHero(StringTable.GetString(1027611670), StringTable.GetString(1027611717), True, False)
        ' These three entries come after the three heroes and before the next author is
        ' registered.
        AddEntry(StringTable.GetString(1027706303), CType(10, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027706344), CType(10, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027705405), CType(10, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027705454), StringTable.GetString(1027705469), CType(0, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027705426), CType(10, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027705507), StringTable.GetString(1027705472), CType(0, Category), Gender.Male, String.Empty, True)
        ' This author has six entries at every level, all with Category2 10, the longest fixed run
        ' in this method.
        AddEntry(StringTable.GetString(1027705579), CType(10, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027705560), CType(10, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027705642), CType(10, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027705610), CType(10, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027705791), CType(10, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027705828), CType(10, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        ' A second entry is added after this one only at the advanced level, ahead of the last
        ' author.
        RegisterAuthor(StringTable.GetString(1027704839), StringTable.GetString(1027704854), CType(0, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027704932), CType(10, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027704950), CType(10, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
        End If
        ' This is the last author in the method, and its single entry is always the last call
        ' made.
        RegisterAuthor(StringTable.GetString(1027704913), StringTable.GetString(1027704998), CType(0, Category), Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027705017), CType(10, Category2), True, True, CType(0, [Variant]), Nothing, String.Empty)
    End Sub
End Class
