' Builds the content of four topics by making a fixed, hand-ordered sequence of calls to
' RegisterAuthor, AddEntry, AddQuestion, RegisterHero and RegisterCzechPlace, each fed with
' localized strings from StringTable. Each LoadTopic method first stores its argument in
' CurrentTopic and resets CurrentAuthorKey and CurrentAuthor, then makes its calls top to bottom.
' No AddEntry call names an author, so the position of a call is the only thing here that places
' an entry after a given author or hero. Many steps run only when Form1.SET_OBTIZNOST equals
' pokrocila, which makes each topic larger. LoadTopic03 alone also clears Pending before adding
' anything.
Partial Public NotInheritable Class MenuBuilder

    ''' <summary>
    ''' Loads topic e, which comes as an Object.
    ''' </summary>
    Public Sub LoadTopic03(ByVal e As Object)

        ' CurrentTopic is assigned first. If the conversion throws, CurrentAuthorKey and CurrentAuthor keep their old
        ' values and no items are added.
        CurrentTopic = CShort(e) : CurrentAuthorKey = String.Empty : CurrentAuthor = -1
        ' Položky zapsané předchozím tématem nepatří k otázkám níže, které se ptají z kontextu.
        Pending.Clear()

        ' This entry and two more below pass False as the fourth argument, where every other
        ' entry in the class passes True.
        AddEntry(StringTable.GetString(1027629643), Category2.Primary, True, False, [Variant].Default, Nothing, String.Empty)
        ' This is the first of three questions in LoadTopic03. All three are added at every
        ' setting, so unlike LoadTopic02 this method has no question that depends on
        ' SET_OBTIZNOST.
        AddQuestion(StringTable.GetString(1027629731), ChoiceKind.Work, True, Nothing, False)

        ' This is the first of six RegisterCzechPlace calls, all passing True, which run back to
        ' back with no entry or author between them. These six are the only RegisterCzechPlace
        ' calls in the class.
        RegisterCzechPlace(StringTable.GetString(1027629818), True)

        RegisterCzechPlace(StringTable.GetString(1027629766), True)

        RegisterCzechPlace(StringTable.GetString(1027629779), True)

        RegisterCzechPlace(StringTable.GetString(1027629858), True)

        RegisterCzechPlace(StringTable.GetString(1027629835), True)

        ' This is the last of the six places. The CzechPlace question follows it directly, with no
        ' author or entry in between.
        RegisterCzechPlace(StringTable.GetString(1027629851), True)

        ' This is the only question in the class with ChoiceKind.CzechPlace. The rest use Work or
        ' Author.
        AddQuestion(StringTable.GetString(1027629930), ChoiceKind.CzechPlace, True, Nothing, False)

        ' This entry and the question after it repeat the shape of the pair at the top of the
        ' method: an entry with False as the fourth argument, then a ChoiceKind.Work question.
        AddEntry(StringTable.GetString(1027629959), Category2.Primary, True, False, [Variant].Default, Nothing, String.Empty)
        AddQuestion(StringTable.GetString(1027629978), ChoiceKind.Work, True, Nothing, False)

        ' This is the first author of LoadTopic03. Counting every call, the method registers 7
        ' authors and 11 entries when SET_OBTIZNOST is not pokrocila, and 15 authors and 26
        ' entries when it is. The three questions and six places do not change with the setting.
        RegisterAuthor(StringTable.GetString(1027629201), StringTable.GetString(1027629274), Category.General, Gender.Male, String.Empty, True)

        ' Every entry in LoadTopic03 passes Category2.Primary, [Variant].Default, Nothing and
        ' String.Empty. Only the string and the fourth argument differ between them.
        AddEntry(StringTable.GetString(1027629413), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' An advanced-only entry under the author registered above. At other difficulties this
        ' author gets only the entry above.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027629378), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' This block registers two authors, each with one entry, and is skipped as a whole below
        ' pokrocila, so neither author exists at other settings. Keep each entry inside the same
        ' If as its author. Moved outside the block, it would come right after a different author.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027629445), StringTable.GetString(1027629544), Category.General, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027629521), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            RegisterAuthor(StringTable.GetString(1027632674), StringTable.GetString(1027632651), Category.General, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027632748), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        ' This entry has no RegisterAuthor of its own. Below pokrocila, the nearest author call
        ' before it is the first author of the method. At pokrocila, it is the second author of
        ' the block above.
        AddEntry(StringTable.GetString(1027632707), Category2.Primary, True, False, [Variant].Default, Nothing, String.Empty)

        ' This is a plain one-entry author registered at every setting. Like every author in
        ' LoadTopic03, it passes Category.General, Gender.Male and an empty fifth argument.
        RegisterAuthor(StringTable.GetString(1027632726), StringTable.GetString(1027632775), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027632890), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' The second argument uses the same string resource as the author above. Editing that string
        ' changes both authors.
        RegisterAuthor(StringTable.GetString(1027632933), StringTable.GetString(1027632924), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027632991), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' SET_OBTIZNOST is read again at each If rather than once at the start, so every guarded
        ' step uses the value it holds at that moment. This entry must stay above the next block,
        ' whose RegisterAuthor begins a new group.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027633106), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027632178), StringTable.GetString(1027632146), Category.General, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027632240), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027632291), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        ' Shares its second string resource with the author above.
        RegisterAuthor(StringTable.GetString(1027632358), StringTable.GetString(1027632924), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027632378), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        AddEntry(StringTable.GetString(1027632435), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' Four extra entries under the author above, added only at advanced difficulty. At other
        ' difficulties that author keeps just the two entries above.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027632406), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027632501), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027632465), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027632476), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        ' This author gets one entry at every setting. The two pokrocila blocks after it each
        ' start with their own author, so none of their entries comes directly after this one.
        RegisterAuthor(StringTable.GetString(1027632525), StringTable.GetString(1027632578), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027631669), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' This block and the next one are separate pokrocila blocks in a row. Each opens with its
        ' own RegisterAuthor, so merging them into one If would not change the order of calls.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027631636), StringTable.GetString(1027631699), Category.General, Gender.Male, String.Empty, True)
            ' This string resource is also used by an entry in LoadTopic04.
            AddEntry(StringTable.GetString(1027652592), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027631756), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027631841), StringTable.GetString(1027631815), Category.General, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027631915), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        ' From here to the end, the method alternates unconditional one-entry authors with the
        ' closing pokrocila block. Below pokrocila, LoadTopic03 therefore ends with the entry
        ' under the next author.
        RegisterAuthor(StringTable.GetString(1027631934), StringTable.GetString(1027631945), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027632024), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        RegisterAuthor(StringTable.GetString(1027631277), StringTable.GetString(1027631332), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027631399), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' This block holds the three authors that close LoadTopic03 at pokrocila. The first one
        ' reads the same string resource for both name arguments.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027631448), StringTable.GetString(1027631448), Category.General, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027631501), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

            RegisterAuthor(StringTable.GetString(1027634708), StringTable.GetString(1027634798), Category.General, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027634758), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            ' This is the last call in LoadTopic03 and is made only at advanced difficulty. It
            ' passes False as the final argument and no entry follows it.
            RegisterAuthor(StringTable.GetString(1027634845), StringTable.GetString(1027634906), Category.General, Gender.Male, String.Empty, False)
        End If

    End Sub

    ''' <summary>
    ''' Loads topic e.
    ''' </summary>
    Public Sub LoadTopic02(ByVal e As Integer)

        ' The Integer argument narrows to Short, so values from -32768 to 32767 pass. For example,
        ' e = 2 stores 2, while e = 40000 raises OverflowException. The statements run left to
        ' right, so in that case CurrentAuthorKey and CurrentAuthor are not reset either. Unlike
        ' LoadTopic03, this method does not clear Pending.
        CurrentTopic = CShort(e) : CurrentAuthorKey = String.Empty : CurrentAuthor = -1

        ' This is the first of ten authors that LoadTopic02 registers at every setting; pokrocila
        ' adds four more. Entries total 24 below pokrocila and 37 at it, and questions total 2 and
        ' 3.
        RegisterAuthor(StringTable.GetString(1027634969), StringTable.GetString(1027635059), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027635019), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' An advanced-only second entry under the author above.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027635112), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        RegisterAuthor(StringTable.GetString(1027635077), StringTable.GetString(1027635100), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027635195), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        RegisterAuthor(StringTable.GetString(1027635156), StringTable.GetString(1027634227), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027634185), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' An advanced-only entry under the author above. The advanced author right after it is a
        ' separate group.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027634201), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        ' Below pokrocila, this block and the single guarded entry before it are both skipped. The
        ' next unconditional author then follows the one entry of the author above.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027634298), StringTable.GetString(1027634256), Category.General, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027634348), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027634305), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        RegisterAuthor(StringTable.GetString(1027634320), StringTable.GetString(1027634410), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027634371), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' This is the second entry under this author at every setting. With the pokrocila entry
        ' after it, this author is the only one before the first question that can reach three
        ' entries.
        AddEntry(StringTable.GetString(1027634486), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' An advanced-only third entry under the author above.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027634449), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        ' This first question comes after the first group of authors. All three questions in
        ' LoadTopic02 use ChoiceKind.Author.
        AddQuestion(StringTable.GetString(1027634556), ChoiceKind.Author, True, Nothing, False)

        RegisterAuthor(StringTable.GetString(1027634611), StringTable.GetString(1027634571), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027634658), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        RegisterAuthor(StringTable.GetString(1027634685), StringTable.GetString(1027634651), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027633712), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' Three pokrocila blocks follow, interleaved with unconditional authors. Each block
        ' carries its own RegisterAuthor, so dropping a block removes that author and its entries
        ' together without moving any other entry to a different author.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027633724), StringTable.GetString(1027633689), Category.General, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027633781), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        RegisterAuthor(StringTable.GetString(1027633740), StringTable.GetString(1027633840), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027621011), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027621135), StringTable.GetString(1027621148), Category.General, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027621233), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027633819), StringTable.GetString(1027633901), Category.General, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027633863), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            ' This question is added only at advanced difficulty, together with its author and
            ' entry. At other difficulties the topic has only the two questions outside this block.
            AddQuestion(StringTable.GetString(1027633930), ChoiceKind.Author, True, Nothing, False)
        End If

        ' This is the last author that receives a Primary entry at every setting before the
        ' Tertiary part of the method.
        RegisterAuthor(StringTable.GetString(1027634059), StringTable.GetString(1027634076), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027634170), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' This author passes False as the last argument and gets no entry, because the next
        ' RegisterAuthor follows at once. The Tertiary entries below therefore come after that
        ' next author in call order.
        RegisterAuthor(StringTable.GetString(1027622330), StringTable.GetString(1027622288), Category.General, Gender.Male, String.Empty, False)

        ' The Tertiary run below belongs to this author: 15 Tertiary entries at every setting,
        ' plus four more Tertiary entries and one Primary entry at pokrocila, for 15 or 20 in all.
        RegisterAuthor(StringTable.GetString(1027622381), StringTable.GetString(1027622347), Category.General, Gender.Male, String.Empty, True)

        ' From here to 217, all entries use Category2.Tertiary. They are added at every difficulty
        ' and follow the author above.
        AddEntry(StringTable.GetString(1027621408), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027634135), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027621383), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027621399), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027621502), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027633201), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027621469), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027621551), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027621505), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027621624), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027621587), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027621672), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027621649), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027621742), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)

        ' This is the last unconditional Tertiary entry. Below pokrocila, the closing question
        ' follows it directly.
        AddEntry(StringTable.GetString(1027621723), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)

        ' Of the five entries added here, the first four use Category2.Tertiary and the last uses
        ' Category2.Primary. That last one is the only Primary entry after the author of the
        ' Tertiary run.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027621816), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027621772), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027621861), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027621826), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027621846), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        ' The closing question is added at every setting. It is the third question of the method
        ' at pokrocila and the second otherwise.
        AddQuestion(StringTable.GetString(1027620897), ChoiceKind.Author, True, Nothing, False)

    End Sub

    ''' <summary>
    ''' Loads topic e, which includes authors with Gender.Female.
    ''' </summary>
    Public Sub LoadTopic04(ByVal e As Integer)

        ' Counting every call, LoadTopic04 registers 14 authors and 18 entries below pokrocila,
        ' and 25 authors and 31 entries at pokrocila. The two questions and the one hero are added
        ' at every setting. Pending is not cleared here.
        CurrentTopic = CShort(e) : CurrentAuthorKey = String.Empty : CurrentAuthor = -1

        ' At advanced difficulty, the first call registers an author with Gender.Female and the same
        ' string resource for both names. False is passed and no entry follows.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then RegisterAuthor(StringTable.GetString(1027633262), StringTable.GetString(1027633262), Category.General, Gender.Female, String.Empty, False)

        ' This pokrocila author has one entry and comes right after the Gender.Female author that
        ' has none.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027633237), StringTable.GetString(1027633334), Category.General, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027633301), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' An advanced-only author with no entry of its own. The next entry follows
            ' the author before it.
            RegisterAuthor(StringTable.GetString(1027633381), StringTable.GetString(1027633350), Category.General, Gender.Male, String.Empty, True)
        End If

        ' This is the first author registered at every setting. Below pokrocila the three blocks
        ' above are all skipped, so the method effectively starts here.
        RegisterAuthor(StringTable.GetString(1027621296), StringTable.GetString(1027621271), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027633446), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' This is the only Category.Other author in LoadTopic04. It has one entry and is present
        ' only at pokrocila.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027633415), StringTable.GetString(1027633436), Category.Other, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027633528), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' An advanced-only Poetry author with False and no entry. At other difficulties the
            ' Poetry author comes right after the author above.
            RegisterAuthor(StringTable.GetString(1027633499), StringTable.GetString(1027633580), Category.Poetry, Gender.Male, String.Empty, False)
        End If

        ' Apart from the pokrocila Poetry author above, this is the only Poetry author in
        ' LoadTopic04. Besides the Category.Other author and the Prose author after this one,
        ' every author here uses Category.General.
        RegisterAuthor(StringTable.GetString(1027633543), StringTable.GetString(1027633655), Category.Poetry, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027636772), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' This is the only Prose author in LoadTopic04, registered at every setting with one
        ' entry.
        RegisterAuthor(StringTable.GetString(1027636859), StringTable.GetString(1027636809), Category.Prose, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027636829), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        RegisterAuthor(StringTable.GetString(1027636914), StringTable.GetString(1027636876), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027636973), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' An advanced-only second entry under the author above.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027636943), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        ' Two one-entry authors follow in a row at every setting. Their relative order matters
        ' only for which entry comes after which author.
        RegisterAuthor(StringTable.GetString(1027637092), StringTable.GetString(1027637065), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027637170), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        RegisterAuthor(StringTable.GetString(1027637141), StringTable.GetString(1027637231), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027637190), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' An author with Gender.Female added at every difficulty.
        RegisterAuthor(StringTable.GetString(1027636261), StringTable.GetString(1027636287), Category.General, Gender.Female, String.Empty, True)

        ' This is the entry for the Gender.Female author. Below pokrocila this is the only female
        ' author in the method, since the other one is registered only at pokrocila.
        AddEntry(StringTable.GetString(1027636241), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027636328), StringTable.GetString(1027636290), Category.General, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027636314), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        ' The three authors below all pass False. Only the last of them is followed by an
        ' entry.
        RegisterAuthor(StringTable.GetString(1027636401), StringTable.GetString(1027636368), Category.General, Gender.Male, String.Empty, False)

        ' This is the middle one of the three False authors. Below pokrocila only two of them
        ' remain, and the entry below still comes after the third one.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027636471), StringTable.GetString(1027636420), Category.General, Gender.Male, String.Empty, False)
        End If

        RegisterAuthor(StringTable.GetString(1027623604), StringTable.GetString(1027623667), Category.General, Gender.Male, String.Empty, False)

        AddEntry(StringTable.GetString(1027636447), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' This is the first of the two questions in LoadTopic04, both added at every setting. This
        ' one is ChoiceKind.Author; the one after the hero is ChoiceKind.Work.
        AddQuestion(StringTable.GetString(1027623720), ChoiceKind.Author, True, Nothing, False)

        ' This is the first author after the Author question, and it gets a second entry at
        ' pokrocila.
        RegisterAuthor(StringTable.GetString(1027636490), StringTable.GetString(1027636508), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027636596), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' An advanced-only second entry under the author above.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027636713), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027635718), StringTable.GetString(1027635813), Category.General, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027635790), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        RegisterAuthor(StringTable.GetString(1027635897), StringTable.GetString(1027635870), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027635911), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        RegisterAuthor(StringTable.GetString(1027636054), StringTable.GetString(1027636097), Category.General, Gender.Male, String.Empty, True)

        ' Reuses the string resource of an advanced entry in LoadTopic03.
        AddEntry(StringTable.GetString(1027652592), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' These two pokrocila authors pass False and receive no entry. The next unconditional
        ' author follows them, so below pokrocila nothing lies between that author and the entry
        ' above.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027636208), StringTable.GetString(1027636177), Category.General, Gender.Male, String.Empty, False)
            RegisterAuthor(StringTable.GetString(1027635254), StringTable.GetString(1027635219), Category.General, Gender.Male, String.Empty, False)
        End If

        RegisterAuthor(StringTable.GetString(1027635318), StringTable.GetString(1027635273), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027635362), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027635335), StringTable.GetString(1027635440), Category.General, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027635489), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        ' This is the last author in LoadTopic04. After its one entry, the hero, the question and
        ' the final entries follow without another RegisterAuthor.
        RegisterAuthor(StringTable.GetString(1027635513), StringTable.GetString(1027635473), Category.General, Gender.Male, String.Empty, True)

        AddEntry(StringTable.GetString(1027635565), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' The hero is registered before the question and the entries below it.
        RegisterHero(StringTable.GetString(1027635626), StringTable.GetString(1027635587), True, True)

        ' This ChoiceKind.Work question sits between the hero and the run of entries, so those
        ' entries come after it in call order.
        AddQuestion(StringTable.GetString(1027635610), ChoiceKind.Work, True, Nothing, False)

        ' Five entries here are added at every setting, and six more at pokrocila, so this final
        ' run holds 5 or 11 entries.
        AddEntry(StringTable.GetString(1027606145), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027606214), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027606307), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027606325), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027606346), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' Six more entries added only at advanced difficulty. At other difficulties the method
        ' ends after the entry above.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027606457), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027606428), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027606508), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027605549), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027605522), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027605629), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Loads topic e. Unlike the other loaders, most authors here get a
    ''' localized string as the fifth argument instead of String.Empty.
    ''' </summary>
    Public Sub LoadTopic05(ByVal e As Integer)

        ' Counting every call, LoadTopic05 registers 11 authors, 17 entries and 3 heroes below
        ' pokrocila, and 17 authors, 32 entries and 6 heroes at pokrocila. Unlike the other three
        ' loaders, it adds no question, and it leaves Pending as it is.
        CurrentTopic = CShort(e) : CurrentAuthorKey = String.Empty : CurrentAuthor = -1

        ' Of the 17 authors in this method, only one pokrocila author further down passes
        ' String.Empty as the fifth argument. Below pokrocila, all 11 authors therefore get a
        ' string resource there.
        RegisterAuthor(StringTable.GetString(1027624555), StringTable.GetString(1027624572), Category.Drama, Gender.Male, StringTable.GetString(1027624533), True)

        ' Every entry in this method uses Category2.Primary except five: one Tertiary entry under
        ' the Category.Other author, three Tertiary entries and one Secondary entry under a Poetry
        ' author further down.
        AddEntry(StringTable.GetString(1027645394), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027624613), StringTable.GetString(1027624635), Category.Drama, Gender.Male, StringTable.GetString(1027624584), True)
            AddEntry(StringTable.GetString(1027624600), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        ' This Drama author has four entries at every setting, the largest unconditional group in
        ' LoadTopic05.
        RegisterAuthor(StringTable.GetString(1027624683), StringTable.GetString(1027624692), Category.Drama, Gender.Male, StringTable.GetString(1027624645), True)

        AddEntry(StringTable.GetString(1027624661), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027624742), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027624758), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' This is the fourth entry of the author above. The hero comes right after it.
        AddEntry(StringTable.GetString(1027624776), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' The hero is registered between the author's entries and the advanced
        ' entries below. Keeping this order places those entries after the hero.
        RegisterHero(StringTable.GetString(1027624794), StringTable.GetString(1027624875), True, True)

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027624891), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027624851), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027624938), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        ' A Category.Other author. Its single entry uses Category2.Tertiary.
        RegisterAuthor(StringTable.GetString(1027624954), StringTable.GetString(1027624910), Category.Other, Gender.Male, StringTable.GetString(1027623968), True)

        AddEntry(StringTable.GetString(1027623984), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)

        ' Two heroes are added at every setting right after the Category.Other author's entry,
        ' with nothing between them.
        RegisterHero(StringTable.GetString(1027623963), StringTable.GetString(1027624041), True, True)
        RegisterHero(StringTable.GetString(1027624063), StringTable.GetString(1027624014), True, True)

        ' Three more heroes at advanced difficulty. The first of them uses the same string resource
        ' for both names.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterHero(StringTable.GetString(1027624029), StringTable.GetString(1027624029), True, True)
            RegisterHero(StringTable.GetString(1027624118), StringTable.GetString(1027624070), True, True)
            RegisterHero(StringTable.GetString(1027624084), StringTable.GetString(1027624173), True, True)
        End If

        ' This is the only entry after the run of heroes. No RegisterAuthor comes between, so it
        ' follows the last hero registered: the second of this run below pokrocila, or the fifth
        ' at pokrocila.
        AddEntry(StringTable.GetString(1027624132), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' This Drama author gets two entries, and the author and both entries exist only at
        ' pokrocila.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027605676), StringTable.GetString(1027605644), Category.Drama, Gender.Male, StringTable.GetString(1027605744), True)
            AddEntry(StringTable.GetString(1027605696), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027605795), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        RegisterAuthor(StringTable.GetString(1027605808), StringTable.GetString(1027605761), Category.Drama, Gender.Male, StringTable.GetString(1027605778), True)

        AddEntry(StringTable.GetString(1027605858), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        RegisterAuthor(StringTable.GetString(1027605826), StringTable.GetString(1027605846), Category.Drama, Gender.Male, StringTable.GetString(1027605928), True)

        AddEntry(StringTable.GetString(1027605944), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' This pokrocila-only entry gives the author above a second entry, so that author has 1 or
        ' 2.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027605905), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        ' This Prose author and the two after it, one of them pokrocila-only, are the only Prose
        ' authors in LoadTopic05. The rest are Drama, Poetry and one Category.Other author.
        RegisterAuthor(StringTable.GetString(1027606000), StringTable.GetString(1027605957), Category.Prose, Gender.Male, StringTable.GetString(1027605977), True)

        AddEntry(StringTable.GetString(1027605033), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027604995), StringTable.GetString(1027605014), Category.Prose, Gender.Male, StringTable.GetString(1027605102), True)
            AddEntry(StringTable.GetString(1027605118), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        RegisterAuthor(StringTable.GetString(1027605070), StringTable.GetString(1027605153), Category.Prose, Gender.Male, StringTable.GetString(1027605178), True)

        AddEntry(StringTable.GetString(1027605130), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' These are two more Drama authors, each with a string fifth argument and one entry at
        ' every setting.
        RegisterAuthor(StringTable.GetString(1027605218), StringTable.GetString(1027605189), Category.Drama, Gender.Male, StringTable.GetString(1027605295), True)

        AddEntry(StringTable.GetString(1027605311), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        RegisterAuthor(StringTable.GetString(1027605259), StringTable.GetString(1027605351), Category.Drama, Gender.Male, StringTable.GetString(1027605313), True)

        AddEntry(StringTable.GetString(1027605329), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' This is the only author in LoadTopic05 whose fifth argument is String.Empty, and it
            ' is registered only at pokrocila.
            RegisterAuthor(StringTable.GetString(1027605436), StringTable.GetString(1027605405), Category.Drama, Gender.Male, String.Empty, True)
            AddEntry(StringTable.GetString(1027605500), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        ' This block and the next add two Poetry authors, each with one entry, both
        ' pokrocila-only. Below pokrocila, the first Poetry author is the one registered after
        ' these blocks.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027605456), StringTable.GetString(1027604528), Category.Poetry, Gender.Male, StringTable.GetString(1027604501), True)
            AddEntry(StringTable.GetString(1027604581), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor(StringTable.GetString(1027604601), StringTable.GetString(1027604571), Category.Poetry, Gender.Male, StringTable.GetString(1027604666), True)
            AddEntry(StringTable.GetString(1027604618), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        RegisterAuthor(StringTable.GetString(1027624350), StringTable.GetString(1027624441), Category.Poetry, Gender.Male, StringTable.GetString(1027624410), True)

        ' Two Tertiary entries under the author above, added at every difficulty.
        AddEntry(StringTable.GetString(1027604695), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)
        ' This is the second unconditional Tertiary entry. Besides the Category.Other author, this
        ' Poetry author is the only one in the method with entries that are not Primary.
        AddEntry(StringTable.GetString(1027623466), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)

        ' This block adds one Tertiary entry and the only Category2.Secondary entry in the class.
        ' The author above ends up with 2 entries below pokrocila and 4 at it.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027604784), Category2.Tertiary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027604805), Category2.Secondary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

        ' This is the last author of the method, with two Primary entries at every setting and two
        ' more at pokrocila.
        RegisterAuthor(StringTable.GetString(1027623449), StringTable.GetString(1027623537), Category.Poetry, Gender.Male, StringTable.GetString(1027623503), True)

        AddEntry(StringTable.GetString(1027604820), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        AddEntry(StringTable.GetString(1027623519), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)

        ' Two advanced-only entries under the author above. They are the last items this method
        ' adds.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry(StringTable.GetString(1027604904), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
            AddEntry(StringTable.GetString(1027604867), Category2.Primary, True, True, [Variant].Default, Nothing, String.Empty)
        End If

    End Sub

End Class
