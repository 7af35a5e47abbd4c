Partial Public NotInheritable Class MenuBuilder

    ''' <summary>
    ''' Loads topic e: its authors and their works. Every entry here is Category2.Important with
    ''' [Variant].Normal. Items after a SET_OBTIZNOST check are added only when it equals
    ''' Difficulty.pokrocila, so any other setting gives a shorter list with the remaining calls in
    ''' the same order.
    ''' </summary>
    Public Sub LoadTopic13(ByVal e As Integer)
        ' CShort narrows e, so a value outside -32768 to 32767, such as 40000, throws
        ' OverflowException before CurrentTopic is assigned. Clearing CurrentAuthorKey and
        ' CurrentAuthor means no author from an earlier loader call is still current when this
        ' topic starts. Counting the calls below, pokrocila gives 11 authors and 38 entries, and
        ' any other setting gives 10 authors and 23 entries.
        CurrentTopic = CShort(e) : CurrentAuthorKey = String.Empty : CurrentAuthor = -1
        ' No argument ties an entry to an author. In this code the only link is call order, so
        ' moving a call changes which RegisterAuthor it follows.
        RegisterAuthor(StringTable.GetString(1027604890), StringTable.GetString(1027604981), Category.Standard, Gender.Male, String.Empty, True)
        ' These three unconditional entries follow the first author. At pokrocila the next line
        ' adds five more to the same author, so that author has 8 entries at pokrocila and 3
        ' otherwise.
        AddEntry(StringTable.GetString(1027604949), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027608116), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027608169), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' A single-line If covers every colon-separated statement after Then, so all five AddEntry
        ' calls are skipped together. Splitting this line would leave only the first call under
        ' the condition.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027608128), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027608144), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027608253), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027608205), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027608306), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This is the second author. Its two entries here are kept at every setting, and the next
        ' line adds three more only at pokrocila, so it has 5 entries at pokrocila and 2
        ' otherwise.
        RegisterAuthor(StringTable.GetString(1027608316), StringTable.GetString(1027608353), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027608324), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027608435), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' All three entries depend on the one condition at the start of the line.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027608404), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027608488), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027608463), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This author has two entries and no conditional follow-up, so its list is the same at
        ' every setting.
        RegisterAuthor(StringTable.GetString(1027608468), StringTable.GetString(1027608521), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027607554), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027607651), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This group continues onto the next line. The AddEntry that opens that line runs before
        ' its RegisterAuthor, so it belongs here and gives this author two entries.
        RegisterAuthor(StringTable.GetString(1027607622), StringTable.GetString(1027607723), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027607688), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' The RegisterAuthor in the middle starts a group that runs through the next line and the
        ' conditional line after it. That group has 1 + 2 entries at every setting, plus 5 at
        ' pokrocila.
        AddEntry(StringTable.GetString(1027607777), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : RegisterAuthor(StringTable.GetString(1027607746), StringTable.GetString(1027607767), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027607851), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' These two calls finish the unconditional entries of the author registered mid-line
        ' above.
        AddEntry(StringTable.GetString(1027607838), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027607923), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' The setting is read again through Form1 at each check, so every
        ' conditional line sees the value current at that moment.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027607885), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027607996), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027608037), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027608022), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027607045), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' These author and entry ids reappear in LoadTopic11 with Category2.Normal. Here they are
        ' Important, like the rest of this method.
        RegisterAuthor(StringTable.GetString(1027607067), StringTable.GetString(1027607146), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027607167), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027607127), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This author has two entries here, and the AddEntry that opens the next line comes before
        ' that line's RegisterAuthor, so the group has three entries.
        RegisterAuthor(StringTable.GetString(1027607172), StringTable.GetString(1027607269), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027607238), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027607250), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' The RegisterAuthor at the end of this line has no entry on it. Its entries are the first
        ' two calls on the next line. LoadTopic11 uses the same author and entry ids, but there
        ' the second entry is added only at pokrocila.
        AddEntry(StringTable.GetString(1027607335), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : RegisterAuthor(StringTable.GetString(1027607392), StringTable.GetString(1027607369), Category.Standard, Gender.Male, String.Empty, True)
        ' RegisterAuthor closes this line, so its group is the single AddEntry that opens the next
        ' line.
        AddEntry(StringTable.GetString(1027607472), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027607531), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : RegisterAuthor(StringTable.GetString(1027607496), StringTable.GetString(1027606571), Category.Standard, Gender.Male, String.Empty, True)
        ' The RegisterAuthor in the middle passes one StringTable id as both its first and second
        ' argument, while the other RegisterAuthor calls in this file pass two different ids. It
        ' then gets the three entries after it on this line.
        AddEntry(StringTable.GetString(1027606538), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : RegisterAuthor(StringTable.GetString(1027606633), StringTable.GetString(1027606633), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027606602), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027606659), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027606680), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' RegisterAuthor itself sits inside the condition here. At any other setting this author
        ' and both of its entries are absent, not just the entries.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then RegisterAuthor(StringTable.GetString(1027606773), StringTable.GetString(1027606724), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027606745), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027606824), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
    End Sub

    ''' <summary>
    ''' Loads topic e. Unlike LoadTopic13, it interleaves AddQuestion calls.
    ''' Their option arrays reuse the exact StringTable ids of entries added just before them.
    ''' </summary>
    Public Sub LoadTopic11(ByVal e As Integer)
        ' The same CShort conversion and reset open this loader. The first eight entries and three
        ' questions below run before any RegisterAuthor call in this method. Counting the calls,
        ' pokrocila gives 13 authors and 52 entries, and any other setting gives 12 authors and 40
        ' entries.
        CurrentTopic = CShort(e) : CurrentAuthorKey = String.Empty : CurrentAuthor = -1
        ' These first entries pass False as the fourth argument, unlike the later entries in this
        ' method and in the other sections.
        AddEntry(StringTable.GetString(1027606793), Category2.Normal, True, False, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027646398), Category2.Normal, True, False, [Variant].Normal, Nothing, String.Empty)
        ' The option array repeats the two ids added on the line above. Changing an entry id
        ' without changing it here breaks the match.
        AddQuestion(StringTable.GetString(1027606906), ChoiceKind.Work, False, New String() {StringTable.GetString(1027606793), StringTable.GetString(1027646398)}, False)
        ' The entries are added in the same order as their ids in the next question's option
        ' array. The first question has two options, and this one and the next have three each.
        AddEntry(StringTable.GetString(1027645986), Category2.Normal, True, False, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027646904), Category2.Normal, True, False, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027646957), Category2.Normal, True, False, [Variant].Normal, Nothing, String.Empty)
        ' The options are the three entries added just above. This question passes True as its
        ' last argument, where the one before passes False.
        AddQuestion(StringTable.GetString(1027646057), ChoiceKind.Work, False, New String() {StringTable.GetString(1027645986), StringTable.GetString(1027646904), StringTable.GetString(1027646957)}, True)
        ' This is the last of the entries that pass False as the fourth argument. Every later
        ' AddEntry in this method passes True there.
        AddEntry(StringTable.GetString(1027646080), Category2.Normal, True, False, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027646189), Category2.Normal, True, False, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027646168), Category2.Normal, True, False, [Variant].Normal, Nothing, String.Empty)
        ' The options are the three ids from the line above, in the same order.
        AddQuestion(StringTable.GetString(1027646270), ChoiceKind.Work, False, New String() {StringTable.GetString(1027646080), StringTable.GetString(1027646189), StringTable.GetString(1027646168)}, True)
        ' Across this file, AddQuestion gets True as its third argument exactly when the option
        ' array is Nothing, and False when an array is given.
        RegisterAuthor(StringTable.GetString(1027607005), StringTable.GetString(1027610128), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027610191), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddQuestion(StringTable.GetString(1027610273), ChoiceKind.Work, True, Nothing, False)
        ' These are two more entries for the author registered on the line above. That line's
        ' question therefore sits between this author's first and second entries.
        AddEntry(StringTable.GetString(1027610436), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027610459), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This conditional entry sits between unconditional ones, so at other settings the two
        ' entries on the next line move up one place in this author's list. The author has 6
        ' entries at pokrocila and 5 otherwise.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027610536), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' The two entries that open this line still belong to the author registered three lines
        ' up. The RegisterAuthor at the end starts a new group whose entries are on the next line.
        AddEntry(StringTable.GetString(1027610521), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027610602), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : RegisterAuthor(StringTable.GetString(1027610589), StringTable.GetString(1027609602), Category.Standard, Gender.Male, String.Empty, True)
        ' These three entries belong to the author registered at the end of the line above. The
        ' next line adds a fourth only at pokrocila.
        AddEntry(StringTable.GetString(1027609707), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027609776), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027609905), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This is the only conditional entry of this author, so the group has 4 entries at
        ' pokrocila and 3 otherwise.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027609859), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' Same author and entry ids as in LoadTopic13, but with Category2.Normal. The two
        ' sections keep separate copies, so editing one does not change the other.
        RegisterAuthor(StringTable.GetString(1027607067), StringTable.GetString(1027607146), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027607167), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027607127), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This author has three entries here, and the next line adds three more at pokrocila, so 6
        ' against 3.
        RegisterAuthor(StringTable.GetString(1027609882), StringTable.GetString(1027609983), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027610018), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027610051), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027610078), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This is a single-line If, so all three entries are added or none.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027609195), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027609172), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027609331), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' The category changes within this group: the first entry is Normal and the next three are
        ' Important.
        RegisterAuthor(StringTable.GetString(1027609384), StringTable.GetString(1027609359), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027609454), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027609431), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027609526), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027609499), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' The third argument is True for these heroes and False only for the last hero on the next
        ' line.
        RegisterHero(StringTable.GetString(1027609588), StringTable.GetString(1027609547), True, True) : RegisterHero(StringTable.GetString(1027609561), StringTable.GetString(1027608634), True, True) : RegisterHero(StringTable.GetString(1027608601), StringTable.GetString(1027608687), True, True) : RegisterHero(StringTable.GetString(1027608700), StringTable.GetString(1027608663), True, True)
        ' These two heroes finish the run of six hero registrations that follow the last author's
        ' four entries.
        RegisterHero(StringTable.GetString(1027608744), StringTable.GetString(1027608712), True, True) : RegisterHero(StringTable.GetString(1027608815), StringTable.GetString(1027608831), False, True)
        ' This conditional entry comes after the heroes, as that author's fifth entry at
        ' pokrocila. At other settings the author has four.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027608781), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' The author and first entry ids are the same as in LoadTopic13, where the entry on the
        ' next line is also added at every setting. Here this is the only unconditional entry for
        ' this author.
        RegisterAuthor(StringTable.GetString(1027607392), StringTable.GetString(1027607369), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027607472), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' These entries are added only at pokrocila. The second id does not appear in LoadTopic13,
        ' so this author has 3 entries at pokrocila and 1 otherwise.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027607531), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027608875), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' The author, one entry and one hero sit on one line. No conditional step follows, so this
        ' group is the same at every setting.
        RegisterAuthor(StringTable.GetString(1027608832), StringTable.GetString(1027608943), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027608916), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : RegisterHero(StringTable.GetString(1027609000), StringTable.GetString(1027608969), True, True)
        ' RegisterAuthor stands alone on this line. Its entries come from the next two lines: 4
        ' always, and a fifth at pokrocila.
        RegisterAuthor(StringTable.GetString(1027609064), StringTable.GetString(1027609035), Category.Standard, Gender.Male, String.Empty, True)
        ' Category2.Important continues here. The switch back to Normal comes with the author two
        ' lines down.
        AddEntry(StringTable.GetString(1027612198), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027612169), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027612256), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027612284), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This is the fifth entry for this author, added only at pokrocila.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027612248), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' From this author to the end of the method, every AddEntry passes Category2.Normal.
        RegisterAuthor(StringTable.GetString(1027612329), StringTable.GetString(1027612390), Category.Standard, Gender.Male, String.Empty, True)
        ' The second entry alone passes [Variant].None. Every other AddEntry in this file passes
        ' [Variant].Normal.
        AddEntry(StringTable.GetString(1027612459), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027612419), Category2.Normal, True, True, [Variant].None, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027653066), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' These two entries complete this author's group of five, all unconditional.
        AddEntry(StringTable.GetString(1027612430), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027612525), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This RegisterAuthor has its single entry on the next line.
        RegisterAuthor(StringTable.GetString(1027612537), StringTable.GetString(1027612495), Category.Standard, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027612579), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' RegisterHero gets False as its last argument here and for the second hero on the next
        ' line. The other heroes nearby pass True.
        RegisterAuthor(StringTable.GetString(1027612607), StringTable.GetString(1027612552), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027612568), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : RegisterHero(StringTable.GetString(1027612611), StringTable.GetString(1027612629), True, False)
        ' These are two of the three heroes that follow the single entry of the author registered
        ' on the line above.
        RegisterHero(StringTable.GetString(1027611694), StringTable.GetString(1027611651), True, True) : RegisterHero(StringTable.GetString(1027611670), StringTable.GetString(1027611717), True, False)
        ' The AddEntry before RegisterAuthor still belongs to the previous author. The new author
        ' and the entry after it reuse ids that LoadTopic21 registers again with a fifth argument.
        AddEntry(StringTable.GetString(1027611834), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : RegisterAuthor(StringTable.GetString(1027611861), StringTable.GetString(1027611960), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027612005), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' LoadTopic21 also uses this hero's id pair, twice in a row.
        RegisterHero(StringTable.GetString(1027612024), StringTable.GetString(1027611997), True, True)
        ' In this multi-line If block, the last author of the topic and all three of its entries
        ' are present only at pokrocila.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' The calls in this block run in order, and the three entries attach to this author by
            ' call order.
            RegisterAuthor(StringTable.GetString(1027612042), StringTable.GetString(1027612141), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027612122), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027611195), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027611160), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Applies the same three-field reset that opens every loader, without adding anything.
    ''' If the reset changes, the four loaders here and this one must change together.
    ''' </summary>
    Public Sub ResetState(ByVal e As Integer)
        ' CShort is used here as well, so an e outside the Short range throws before anything is
        ' set.
        CurrentTopic = CShort(e) : CurrentAuthorKey = String.Empty : CurrentAuthor = -1
    End Sub

    ''' <summary>
    ''' Has no SET_OBTIZNOST check, so this topic comes out the same at every difficulty.
    ''' </summary>
    Public Sub LoadTopic22(ByVal e As Integer)
        ' The same CShort conversion and reset open this loader. Counting the calls, this topic
        ' always has 7 authors and 25 entries.
        CurrentTopic = CShort(e) : CurrentAuthorKey = String.Empty : CurrentAuthor = -1
        ' The first author has two entries, both Category2.Important.
        RegisterAuthor(StringTable.GetString(1027611250), StringTable.GetString(1027611215), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027611310), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027611270), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This author has no entry on its own line. The six entries on the next line and the first
        ' two of the line after give it eight, the largest group in this method.
        RegisterAuthor(StringTable.GetString(1027611367), StringTable.GetString(1027611380), Category.Standard, Gender.Male, String.Empty, True)
        AddEntry(StringTable.GetString(1027611343), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027611454), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027611402), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027611418), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027611503), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027611462), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' The RegisterAuthor in the middle starts a group of four entries: one on this line and
        ' three on the next.
        AddEntry(StringTable.GetString(1027611573), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027611540), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : RegisterAuthor(StringTable.GetString(1027611627), StringTable.GetString(1027611588), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027610665), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' From the author registered at the end of this line onward, each author's first entry is
        ' Category2.Normal and the rest are Important. The authors before it have only Important
        ' entries.
        AddEntry(StringTable.GetString(1027610654), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027610689), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027610713), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : RegisterAuthor(StringTable.GetString(1027610852), StringTable.GetString(1027610879), Category.Standard, Gender.Male, String.Empty, True)
        ' This line holds two groups. The first author gets the Normal entry and two Important
        ' ones, and the RegisterAuthor in the middle gets one Normal and one Important entry here
        ' plus two Important entries on the next line.
        AddEntry(StringTable.GetString(1027610832), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027610929), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027610896), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : RegisterAuthor(StringTable.GetString(1027611005), StringTable.GetString(1027610956), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027611041), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027611016), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
        ' The author at the end of this line takes the two entries that open the next line.
        AddEntry(StringTable.GetString(1027611033), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027611122), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : RegisterAuthor(StringTable.GetString(1027611103), StringTable.GetString(1027614264), Category.Standard, Gender.Male, String.Empty, True)
        ' The second RegisterAuthor here has one Normal entry on this line and one Important entry
        ' on the next.
        AddEntry(StringTable.GetString(1027614307), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027614296), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : RegisterAuthor(StringTable.GetString(1027614392), StringTable.GetString(1027614351), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027614365), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This last Important entry closes the final author's group of two.
        AddEntry(StringTable.GetString(1027614420), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
    End Sub

    ''' <summary>
    ''' Loads topic e. Most authors here get a StringTable id as the fifth
    ''' RegisterAuthor argument instead of String.Empty. The last two authors pass String.Empty, as
    ''' the other topics do.
    ''' </summary>
    Public Sub LoadTopic21(ByVal e As Integer)
        ' The same CShort conversion and reset open this loader. Unlike LoadTopic11, a question
        ' here can come right after a RegisterAuthor, before that author's first entry.
        CurrentTopic = CShort(e) : CurrentAuthorKey = String.Empty : CurrentAuthor = -1
        ' The ChoiceKind.Author question is added straight after the first author, before any
        ' AddEntry, and passes Nothing with True.
        RegisterAuthor(StringTable.GetString(1027614513), StringTable.GetString(1027614465), Category.Standard, Gender.Male, StringTable.GetString(1027614481), True) : AddQuestion(StringTable.GetString(1027614561), ChoiceKind.Author, True, Nothing, False)
        ' These are the first two entries for that author.
        AddEntry(StringTable.GetString(1027614625), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027614604), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' Both entries depend on the setting, so this author has 4 entries at pokrocila and 2
        ' otherwise.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027614697), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027614661), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This author's single entry on the line is followed by a run of heroes, with some entries
        ' between them, up to the next RegisterAuthor.
        RegisterAuthor(StringTable.GetString(1027613754), StringTable.GetString(1027613709), Category.Standard, Gender.Male, StringTable.GetString(1027613798), True) : AddEntry(StringTable.GetString(1027613814), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This first hero passes True as its last argument. The six heroes over the next two lines
        ' pass False there.
        RegisterHero(StringTable.GetString(1027613791), StringTable.GetString(1027613872), True, True)
        ' The entry comes after these three heroes in call order.
        RegisterHero(StringTable.GetString(1027613843), StringTable.GetString(1027613940), True, False) : RegisterHero(StringTable.GetString(1027613985), StringTable.GetString(1027614007), True, False) : RegisterHero(StringTable.GetString(1027613956), StringTable.GetString(1027613979), True, False) : AddEntry(StringTable.GetString(1027614056), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' Heroes and entries alternate on this line, so reordering the calls changes which call
        ' each one follows.
        RegisterHero(StringTable.GetString(1027614021), StringTable.GetString(1027614043), True, False) : RegisterHero(StringTable.GetString(1027614127), StringTable.GetString(1027614137), True, False) : AddEntry(StringTable.GetString(1027614090), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : RegisterHero(StringTable.GetString(1027614201), StringTable.GetString(1027613218), True, False)
        ' These are three more unconditional entries for the same author.
        AddEntry(StringTable.GetString(1027613199), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027613300), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027613347), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This block and the next line test the same setting separately. Either both are added or
        ' neither is.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' Inside the block the question comes first and then its three entries. The question
            ' follows this author's entries and heroes, not a RegisterAuthor call.
            AddQuestion(StringTable.GetString(1027613324), ChoiceKind.Author, True, Nothing, False) : AddEntry(StringTable.GetString(1027613507), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027613606), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027613623), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        ' These are two more entries for the same author, added only at pokrocila.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027613638), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027612709), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' These three entry ids also appear in the option arrays of the questions in the next
        ' block, so a change to one of them must be made in both places.
        RegisterAuthor(StringTable.GetString(1027612675), StringTable.GetString(1027612694), Category.Standard, Gender.Male, StringTable.GetString(1027612783), True) : AddEntry(StringTable.GetString(1027612788), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027612845), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027612807), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' In this multi-line If, the entry and both questions inside are added together, only at
        ' pokrocila.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' This is the fourth entry for the author above, and it is also the first option of
            ' the next question.
            AddEntry(StringTable.GetString(1027612908), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
            ' The options are entry ids from this section. The first comes from the line above,
            ' the other two from the author group just before this block.
            AddQuestion(StringTable.GetString(1027612925), ChoiceKind.Work, False, New String() {StringTable.GetString(1027612908), StringTable.GetString(1027612807), StringTable.GetString(1027612845)}, False)
            ' The first option id is an entry of that same author group. The other two are ids
            ' that the next conditional line adds as entries.
            AddQuestion(StringTable.GetString(1027613098), ChoiceKind.Work, False, New String() {StringTable.GetString(1027612788), StringTable.GetString(1027616273), StringTable.GetString(1027616376)}, False)
        End If
        ' These AddEntry calls run after that earlier question has been added, so its option
        ' entries are not present yet during its AddQuestion call. Both depend on the same
        ' setting, so once the method returns they exist together or not at all.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027616337), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027616273), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027616376), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' Same author ids as in LoadTopic11, here with a fifth argument. The hero and one
        ' entry below also repeat ids from that section.
        RegisterAuthor(StringTable.GetString(1027611861), StringTable.GetString(1027611960), Category.Standard, Gender.Male, StringTable.GetString(1027616424), True) : AddEntry(StringTable.GetString(1027616440), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This hero sits between the author's first entry and the two entries that follow it.
        RegisterHero(StringTable.GetString(1027612024), StringTable.GetString(1027611997), True, True) : AddEntry(StringTable.GetString(1027616401), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027612005), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This RegisterHero call passes exactly the same pair of ids as the one on the line above,
        ' so this pair is registered twice on each load. Keep both calls in mind when changing
        ' either one.
        RegisterHero(StringTable.GetString(1027612024), StringTable.GetString(1027611997), True, True) : AddEntry(StringTable.GetString(1027616485), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027616496), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' These four entries are added only at pokrocila, so this author has 5 entries at every
        ' setting and 9 at pokrocila.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027616453), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027616547), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027616534), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027616597), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' All six calls run before the AddQuestion below them, in this fixed order, at every
        ' setting.
        RegisterCzechPlace(StringTable.GetString(1027616676), True) : RegisterCzechPlace(StringTable.GetString(1027616695), True) : RegisterCzechPlace(StringTable.GetString(1027629851), True)
        ' Unlike the RegisterPlace calls further down, these registrations are not under any
        ' difficulty check.
        RegisterCzechPlace(StringTable.GetString(1027616641), True) : RegisterCzechPlace(StringTable.GetString(1027616653), True) : RegisterCzechPlace(StringTable.GetString(1027616664), True)
        ' Follows the six RegisterCzechPlace calls and passes Nothing with True, in line with the
        ' rule for questions without an option array.
        AddQuestion(StringTable.GetString(1027616745), ChoiceKind.CzechPlace, True, Nothing, False)
        ' The option array holds two author ids: the author registered earlier in this method and
        ' the one registered at the start of this line. Both RegisterAuthor ids must stay as they
        ' are for the options to match.
        RegisterAuthor(StringTable.GetString(1027615860), StringTable.GetString(1027615821), Category.Standard, Gender.Female, StringTable.GetString(1027615910), True) : AddEntry(StringTable.GetString(1027615923), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddQuestion(StringTable.GetString(1027615932), ChoiceKind.Author, False, New String() {StringTable.GetString(1027611861), StringTable.GetString(1027615860)}, True)
        ' The eight mistakes and their question sit in one block. At any other setting, neither
        ' the mistakes nor the question is added.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' Each of these two lines makes four RegisterPlace calls, all passing True, ahead of
            ' the ChoiceKind.Place question.
            RegisterPlace(StringTable.GetString(1027616119), True) : RegisterPlace(StringTable.GetString(1027616066), True) : RegisterPlace(StringTable.GetString(1027616076), True) : RegisterPlace(StringTable.GetString(1027616095), True)
            RegisterPlace(StringTable.GetString(1027616168), True) : RegisterPlace(StringTable.GetString(1027616185), True) : RegisterPlace(StringTable.GetString(1027616132), True) : RegisterPlace(StringTable.GetString(1027616151), True)
            ' This question uses ChoiceKind.Place after the RegisterPlace calls, just as the
            ' earlier ChoiceKind.CzechPlace question follows the RegisterCzechPlace calls.
            AddQuestion(StringTable.GetString(1027616225), ChoiceKind.Place, True, Nothing, False)
        End If
        ' This author's first entry is Category2.Important and the second is Normal. The block
        ' below also starts with an Important entry.
        RegisterAuthor(StringTable.GetString(1027615338), StringTable.GetString(1027615359), Category.Standard, Gender.Male, StringTable.GetString(1027615315), True) : AddEntry(StringTable.GetString(1027615320), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027615423), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' These five entries are added only at pokrocila, giving this author 7 entries there
            ' and 2 otherwise.
            AddEntry(StringTable.GetString(1027615372), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027615477), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027615544), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027615501), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027615588), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        ' This author has two entries at every setting.
        RegisterAuthor(StringTable.GetString(1027615555), StringTable.GetString(1027615574), Category.Standard, Gender.Male, StringTable.GetString(1027615663), True) : AddEntry(StringTable.GetString(1027615668), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027615623), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' These two conditional entries make it four at pokrocila.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027615730), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027615689), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This author has three entries at every setting. The block below adds seven more at
        ' pokrocila.
        RegisterAuthor(StringTable.GetString(1027615708), StringTable.GetString(1027614768), Category.Standard, Gender.Male, StringTable.GetString(1027614731), True) : AddEntry(StringTable.GetString(1027614736), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027614817), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027614800), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' Category2.Key appears only here and in the last author group of this method.
            AddEntry(StringTable.GetString(1027614896), Category2.Key, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027614869), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027614954), Category2.Important, True, True, [Variant].Normal, Nothing, String.Empty)
            ' These four Normal entries close the block, so this author has 10 entries at
            ' pokrocila.
            AddEntry(StringTable.GetString(1027614971), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027615020), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027614977), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027614994), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
        ' This author has two entries at every setting, and the next line adds five at pokrocila,
        ' so seven in all.
        RegisterAuthor(StringTable.GetString(1027615095), StringTable.GetString(1027615046), Category.Standard, Gender.Male, StringTable.GetString(1027615060), True) : AddEntry(StringTable.GetString(1027615137), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027615166), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This is a single-line If, so all five entries are added or none.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027615131), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027615215), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027615169), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027615194), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027618355), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' Gender.Female appears only here and on the author named in the two-author question
        ' above.
        RegisterAuthor(StringTable.GetString(1027618311), StringTable.GetString(1027618404), Category.Standard, Gender.Female, StringTable.GetString(1027618377), True) : AddEntry(StringTable.GetString(1027618390), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' Two separate checks of the same setting, each adding one entry. Either both entries are
        ' added or neither is.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027618447), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then AddEntry(StringTable.GetString(1027618550), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This is the first of the two authors that pass String.Empty as the fifth argument. Its
        ' hero comes after its single entry.
        RegisterAuthor(StringTable.GetString(1027618603), StringTable.GetString(1027618621), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027618580), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : RegisterHero(StringTable.GetString(1027618633), StringTable.GetString(1027618718), True, True)
        ' This is the last author of the topic. Its third entry passes Category2.Key, the second
        ' use in this method, and this time it is added at every setting.
        RegisterAuthor(StringTable.GetString(1027617847), StringTable.GetString(1027617814), Category.Standard, Gender.Male, String.Empty, True) : AddEntry(StringTable.GetString(1027617913), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027617980), Category2.Normal, True, True, [Variant].Normal, Nothing, String.Empty) : AddEntry(StringTable.GetString(1027617951), Category2.Key, True, True, [Variant].Normal, Nothing, String.Empty)
    End Sub
End Class
