' Builds the author and entry lists for three topics: each LoadTopic method records its topic
' number, clears the current author key and index, and then makes a fixed series of
' RegisterAuthor, AddEntry and AddQuestion calls whose text comes from StringTable.GetString by
' numeric id. The methods share CurrentTopic, CurrentAuthorKey and CurrentAuthor, and each one
' resets them before its first RegisterAuthor. Form1.SET_OBTIZNOST decides whether the
' pokrocila-only blocks are added. Every AddEntry call here passes the same trailing arguments
' (True, True, [Variant].Normal, Nothing, String.Empty), so only the string id and the Category2
' value vary. None of the three methods calls another, and nothing here requires them to run in a
' particular order.
Partial Public NotInheritable Class MenuBuilder

    ''' <summary>
    ''' Loads topic e. The calls run strictly in order, and each entry or question follows the
    ''' author it belongs to. Moving a line therefore moves that item to a different author. The
    ''' difficulty is read again before each gated block. At basic level 17 authors are registered;
    ''' at advanced level there are 19.
    ''' </summary>
    Public Sub LoadTopic10(e As Integer)
        ' CShort checks the range, so with VB's default integer overflow checking a topic number
        ' outside -32768..32767 (for example 40000) throws an OverflowException before any author
        ' is registered.
        CurrentTopic = CShort(e)
        CurrentAuthorKey = String.Empty
        ' -1 lies outside any zero-based index range. CurrentAuthorKey and CurrentAuthor are reset at the
        ' start of every section load, so values from a previously loaded section do not carry
        ' over.
        CurrentAuthor = -1
        RegisterAuthor(StringTable.GetString(1027625446), StringTable.GetString(1027625466), Category.Basic, Gender.Male, StringTable.GetString(1027625421), True)
        AddEntry(StringTable.GetString(1027728237), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        ' Special entries are mixed in among the Standard ones in call order, so their position in
        ' the author's list depends on where they sit in this sequence and not on their category.
        AddEntry(StringTable.GetString(1027625437), Category2.Special, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027728253), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027728218), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027728296), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027728308), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027728271), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027648066), Category2.Special, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027628591), Category2.Special, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027728287), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027728363), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027728373), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027728321), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027628550), Category2.Special, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027628573), Category2.Special, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027727404), Category2.Special, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027727417), StringTable.GetString(1027727470), Category.Basic, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027727531), Category2.Extra, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        ' This author gets two entries at every level and four more at the pokrocila level. One of
        ' the ungated entries and two of the gated ones are Extra.
        RegisterAuthor(StringTable.GetString(1027727551), StringTable.GetString(1027727506), Category.Basic, Gender.Male, StringTable.GetString(1027727595), True)
        AddEntry(StringTable.GetString(1027727611), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027727566), Category2.Extra, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027727648), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027727715), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027727708), Category2.Extra, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027727749), Category2.Extra, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027727761), StringTable.GetString(1027727851), Category.Basic, Gender.Female, StringTable.GetString(1027625278), True)
        AddEntry(StringTable.GetString(1027727869), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027727821), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027730990), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027730947), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        ' This author differs from its neighbours: it passes an empty fifth argument and False as
        ' the last argument. It owns the single entry on the next line.
        RegisterAuthor(StringTable.GetString(1027625763), StringTable.GetString(1027625732), Category.Basic, Gender.Male, String.Empty, False)
        AddEntry(StringTable.GetString(1027731050), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        ' Five ungated entries (two of them Extra) and three gated ones (two Extra) give this
        ' author 5 entries at basic level and 8 at advanced.
        RegisterAuthor(StringTable.GetString(1027731065), StringTable.GetString(1027731025), Category.Basic, Gender.Male, StringTable.GetString(1027731119), True)
        AddEntry(StringTable.GetString(1027731135), Category2.Extra, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027731094), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027731182), Category2.Extra, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027731149), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027731161), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027731202), Category2.Extra, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027731225), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027731264), Category2.Extra, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        ' This author is followed by two gated blocks in a row with nothing registered between
        ' them. It therefore has 1 entry at basic level and 1 + 2 + 3 = 6 at advanced.
        RegisterAuthor(StringTable.GetString(1027731367), StringTable.GetString(1027731391), Category.Basic, Gender.Male, StringTable.GetString(1027731350), True)
        AddEntry(StringTable.GetString(1027731430), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027731407), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027730465), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027730454), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027730555), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027730512), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        ' This author has four ungated entries plus three gated ones, so 4 entries at basic level
        ' and 7 at advanced.
        RegisterAuthor(StringTable.GetString(1027730597), StringTable.GetString(1027730576), Category.Basic, Gender.Male, StringTable.GetString(1027730629), True)
        AddEntry(StringTable.GetString(1027730645), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027730742), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027730692), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027730797), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027730759), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027730856), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027730818), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027624973), StringTable.GetString(1027625072), Category.Basic, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027725418), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027725387), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        ' This female author has three entries at every level and a fourth at the pokrocila level.
        RegisterAuthor(StringTable.GetString(1027725724), StringTable.GetString(1027725767), Category.Basic, Gender.Female, StringTable.GetString(1027728938), True)
        AddEntry(StringTable.GetString(1027728954), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027728909), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027729070), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027729038), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027730835), StringTable.GetString(1027730930), Category.Basic, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027730903), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027652798), StringTable.GetString(1027652758), Category.Basic, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027653112), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027625854), StringTable.GetString(1027625805), Category.Basic, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027726226), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027729952), StringTable.GetString(1027729922), Category.Basic, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027730017), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027729990), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027730014), StringTable.GetString(1027730097), Category.Basic, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027730058), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027730127), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027628654), StringTable.GetString(1027628613), Category.Basic, Gender.Female, String.Empty, True)
        AddEntry(StringTable.GetString(1027628636), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027628721), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027730230), StringTable.GetString(1027730283), Category.Basic, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027730268), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027730350), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027730315), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027730332), StringTable.GetString(1027730429), Category.Basic, Gender.Male, String.Empty, True)
        ' The question and one entry are gated together. The question is added before that entry,
        ' so at the pokrocila level it comes first in this author's sequence.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddQuestion(StringTable.GetString(1027730396), ChoiceKind.Author, True, Nothing, False)
            AddEntry(StringTable.GetString(1027729506), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        AddEntry(StringTable.GetString(1027729583), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This is the last author of the topic, with 4 entries at basic level and 6 at advanced.
        ' Across the method that makes 41 entries at basic level and 75 at the pokrocila level,
        ' and the single question exists only at the pokrocila level.
        RegisterAuthor(StringTable.GetString(1027729186), StringTable.GetString(1027729200), Category.Basic, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027729277), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027729233), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027729334), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027729289), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027729390), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027729566), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Loads topic e, with the same ordering rule as topic 10. 11 authors are registered at
    ''' every level. The Rare author, the Bonus author and the two Hidden authors are added only at
    ''' advanced difficulty, for 15 in all.
    ''' </summary>
    Public Sub LoadTopic08(e As Integer)
        ' The conversion has the same Short range limit as in LoadTopic10.
        CurrentTopic = CShort(e)
        CurrentAuthorKey = String.Empty
        CurrentAuthor = -1
        RegisterAuthor(StringTable.GetString(1027729652), StringTable.GetString(1027729613), Category.Major, Gender.Male, StringTable.GetString(1027729701), True)
        AddEntry(StringTable.GetString(1027729717), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027729675), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027729694), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027729787), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027729738), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027729847), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027729818), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027729919), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        AddQuestion(StringTable.GetString(1027729864), ChoiceKind.Author, True, Nothing, False)
        AddQuestion(StringTable.GetString(1027733053), ChoiceKind.Work, False, New String() {StringTable.GetString(1027729717), StringTable.GetString(1027729675), StringTable.GetString(1027729694)}, True)
        RegisterAuthor(StringTable.GetString(1027733154), StringTable.GetString(1027733179), Category.Major, Gender.Male, StringTable.GetString(1027733139), True)
        AddEntry(StringTable.GetString(1027733219), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027733238), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027733193), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027733211), StringTable.GetString(1027733291), Category.Major, Gender.Male, StringTable.GetString(1027733306), True)
        AddEntry(StringTable.GetString(1027733258), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027733270), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027733351), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027733318), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027733335), StringTable.GetString(1027733423), Category.Major, Gender.Male, StringTable.GetString(1027733381), True)
        AddEntry(StringTable.GetString(1027733397), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027733480), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This is the only Special-category author in this topic. It has three ungated entries and
        ' no gated ones.
        RegisterAuthor(StringTable.GetString(1027733443), StringTable.GetString(1027733461), Category.Special, Gender.Male, StringTable.GetString(1027732525), True)
        AddEntry(StringTable.GetString(1027732541), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027732498), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027732586), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027653132), StringTable.GetString(1027653189), Category.Extended, Gender.Male, StringTable.GetString(1027732555), True)
        AddEntry(StringTable.GetString(1027653248), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027653324), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027732571), StringTable.GetString(1027732620), Category.Extended, Gender.Male, StringTable.GetString(1027732687), True)
        AddEntry(StringTable.GetString(1027732703), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027732785), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027732752), StringTable.GetString(1027732811), Category.Extended, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027732866), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027732880), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterAuthor(StringTable.GetString(1027732970), StringTable.GetString(1027732013), Category.Extended, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027732090), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027732063), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027732139), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027732114), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027732195), StringTable.GetString(1027732178), Category.Extended, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027732235), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027732324), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027732289), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027732301), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' This is the only entry in LoadTopic08 that does not use Category2.Standard, and it
            ' is added only at the pokrocila level.
            AddEntry(StringTable.GetString(1027732392), Category2.Special, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027732409), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027732382), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' The Rare author and its three entries are gated together, so at basic level none of
            ' them exists.
            RegisterAuthor(StringTable.GetString(1027732465), StringTable.GetString(1027732424), Category.Rare, Gender.Male, StringTable.GetString(1027731493), True)
            AddEntry(StringTable.GetString(1027731509), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027731476), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027731556), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027731583), StringTable.GetString(1027731532), Category.Bonus, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027731623), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027731628), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027731644), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027731600), StringTable.GetString(1027731688), Category.Hidden, Gender.Female, StringTable.GetString(1027731648), True)
            AddEntry(StringTable.GetString(1027731664), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027731748), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027731764), StringTable.GetString(1027731734), Category.Hidden, Gender.Male, StringTable.GetString(1027731829), True)
            AddEntry(StringTable.GetString(1027731781), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027731886), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027731865), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027731908), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027735087), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027735060), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027735149), StringTable.GetString(1027735164), Category.Minor, Gender.Male, StringTable.GetString(1027735121), True)
        AddEntry(StringTable.GetString(1027735201), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027735198), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
    End Sub

    ''' <summary>
    ''' Loads topic e, with the same ordering rule as topics 8 and 10. Most entries here
    ''' use Category2.Alternate, unlike those two. 14 authors are registered at every
    ''' level and 17 at advanced difficulty.
    ''' </summary>
    Public Sub LoadTopic12(e As Integer)
        ' The reset here works the same way as in the other two loaders, so topic 12 starts with
        ' no current author.
        CurrentTopic = CShort(e)
        CurrentAuthorKey = String.Empty
        CurrentAuthor = -1
        ' This Major author has two ungated Alternate entries and one more at the pokrocila level.
        RegisterAuthor(StringTable.GetString(1027735333), StringTable.GetString(1027735356), Category.Major, Gender.Male, StringTable.GetString(1027735322), True)
        AddEntry(StringTable.GetString(1027735402), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027735361), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027735382), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027735427), StringTable.GetString(1027735427), Category.Major, Gender.Male, String.Empty, False)
        End If
        RegisterAuthor(StringTable.GetString(1027735444), StringTable.GetString(1027735528), Category.Major, Gender.Male, StringTable.GetString(1027735491), True)
        AddEntry(StringTable.GetString(1027735507), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027734582), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027734553), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027734640), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027734611), StringTable.GetString(1027734694), Category.Major, Gender.Male, StringTable.GetString(1027734719), True)
        AddEntry(StringTable.GetString(1027734671), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027734685), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027734782), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' This fourth Major author and its one entry exist only at the pokrocila level.
            RegisterAuthor(StringTable.GetString(1027734734), StringTable.GetString(1027734823), Category.Major, Gender.Male, StringTable.GetString(1027734847), True)
            AddEntry(StringTable.GetString(1027734799), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        AddQuestion(StringTable.GetString(1027734887), ChoiceKind.Author, False, New String() {StringTable.GetString(1027735427), StringTable.GetString(1027735333), StringTable.GetString(1027734734), StringTable.GetString(1027734611), StringTable.GetString(1027735444)}, False)
        ' This Minor author has one Alternate entry and a second one at the pokrocila level.
        RegisterAuthor(StringTable.GetString(1027735014), StringTable.GetString(1027735035), Category.Minor, Gender.Male, StringTable.GetString(1027734990), True)
        AddEntry(StringTable.GetString(1027735006), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027734067), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        ' This Special-category author's two ungated entries are Category2.Special. Its gated
        ' third entry is Standard.
        RegisterAuthor(StringTable.GetString(1027734023), StringTable.GetString(1027734037), Category.Special, Gender.Male, StringTable.GetString(1027734122), True)
        AddEntry(StringTable.GetString(1027734138), Category2.Special, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027734111), Category2.Special, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027734170), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        ' This Side author has three Alternate entries at basic level and six at the pokrocila
        ' level.
        RegisterAuthor(StringTable.GetString(1027734256), StringTable.GetString(1027734223), Category.Side, Gender.Male, StringTable.GetString(1027734309), True)
        AddEntry(StringTable.GetString(1027734325), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027734281), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027734378), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027734397), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027734352), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027734447), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027734462), StringTable.GetString(1027734523), Category.Side, Gender.Male, StringTable.GetString(1027733562), True)
            AddEntry(StringTable.GetString(1027733514), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027607746), StringTable.GetString(1027607767), Category.Basic, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027733621), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027607838), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027607923), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027608316), StringTable.GetString(1027608353), Category.Basic, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027608324), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027608435), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027608463), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027607622), StringTable.GetString(1027607723), Category.Basic, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027607777), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027607688), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This author mixes categories in call order: Alternate, Alternate, Standard, Special,
        ' Alternate, plus a gated Special entry. So it has 5 entries at basic level and 6 at
        ' advanced.
        RegisterAuthor(StringTable.GetString(1027607172), StringTable.GetString(1027607269), Category.Basic, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027607250), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027607238), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027733590), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027721803), Category2.Special, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027607335), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027733685), Category2.Special, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        RegisterAuthor(StringTable.GetString(1027604890), StringTable.GetString(1027604981), Category.Basic, Gender.Male, String.Empty, False)
        AddQuestion(StringTable.GetString(1027733634), ChoiceKind.Author, True, Nothing, False)
        RegisterAuthor(StringTable.GetString(1027607392), StringTable.GetString(1027607369), Category.Basic, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027607472), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027607531), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027608875), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        ' All three entries are ungated, so this author's list is the same at both levels.
        RegisterAuthor(StringTable.GetString(1027607067), StringTable.GetString(1027607146), Category.Basic, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027607127), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027733821), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027607167), Category2.Alternate, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This final Side author has one Standard entry. The method adds 28 entries at basic level
        ' and 44 at the pokrocila level, and its two questions are added at every level.
        RegisterAuthor(StringTable.GetString(1027733868), StringTable.GetString(1027733843), Category.Side, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027733942), Category2.Standard, True, True, [Variant].Normal, Nothing, String.Empty)
    End Sub

End Class
