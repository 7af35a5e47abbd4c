Partial Public NotInheritable Class MenuBuilder
    Public CurrentWork As Short
    Public CurrentPlace As Short
    Public CurrentCzechPlace As Short
    Public CurrentHero As Short
    Public ArtCount As Short
    Public Anchor As Short
    Public Cursor As Short
    Public CenturyCount As Short

    ''' <summary>
    ''' Použité pouze pro místo (zjištení že je místo dáno v paměti a pokud ne tak se uloží)
    ''' </summary>
    ''' <param name="nazev">název místa</param>
    ''' <param name="tazane">jestli je toto místo tázané</param>
    Public Sub RegisterCzechPlace(ByVal nazev As String, ByVal tazane As Boolean)
        Dim index As Short = CShort(FindIndex(nazev, Form1.arr_mistacz.ToArray))
        If index = -1 Then
            Form1.arr_mistacz.Add(nazev)
            Form1.mistaCZ.Add(New String() {nazev, tazane, CurrentTopic})
            CurrentCzechPlace = Form1.mistaCZ.Count
            If Not tazane Then Form1.pocet_netazanych_mistcz += 1S
        Else
            ' A duplicate name only sets CurrentCzechPlace to its 1-based position. The stored flag,
            ' level and unasked counter stay as first registered.
            CurrentCzechPlace = index + 1S
        End If
        Pending.Add(New String() {StringTable.GetString(1027656668), (CurrentCzechPlace - 1).ToString})
    End Sub

    ''' <summary>
    ''' Zjistí, zda je místo dáno v paměti, a pokud ne, tak se uloží
    ''' </summary>
    ''' <param name="nazev">název místa</param>
    ''' <param name="tazane">jestli je toto místo tázané</param>
    Public Sub RegisterPlace(ByVal nazev As String, ByVal tazane As Boolean)
        Dim index As Short = CShort(FindIndex(nazev, Form1.arr_mista.ToArray))
        If index = -1 Then
            Form1.arr_mista.Add(nazev)
            Form1.mista.Add(New String() {nazev, tazane, CurrentTopic})
            CurrentPlace = Form1.mista.Count
            If Not tazane Then Form1.pocet_netazanych_mist += 1S
        Else
            CurrentPlace = index + 1S
        End If
        Pending.Add(New String() {StringTable.GetString(1027655769), (CurrentPlace - 1).ToString})
    End Sub

    ''' <summary>
    ''' Přidá hrdinu, nebo ho propojí s dalším autorem a dílem
    ''' </summary>
    ''' <param name="jmeno"></param>
    ''' <param name="popis"></param>
    ''' <param name="tazany"></param>
    ''' <param name="priznak"></param>
    Public Sub RegisterHero(ByVal jmeno As String, ByVal popis As String, ByVal tazany As Boolean, ByVal priznak As Boolean)
        Dim index As Integer = Array.IndexOf(Form1.arr_hrdinove.ToArray, jmeno)
        If index = -1 Then
            ' CurrentAuthor and CurrentWork are 1-based, so subtracting 1 gives the autori and
            ' dila row. A value of 0 or less means no author or no work, which leaves columns 5
            ' and 6 empty.
            Form1.hrdinove.Add(New String() {jmeno, popis, (CurrentAuthor - 1).ToString & StringTable.GetString(1027656205) & (CurrentWork - 1).ToString, tazany, CurrentTopic, If(CurrentAuthor - 1 > -1, (CurrentAuthor - 1).ToString, String.Empty), If(CurrentWork - 1 > -1, (CurrentWork - 1).ToString, String.Empty), priznak.ToString})
            ' arr_hrdinove must keep the same order as hrdinove, because the index found in it is
            ' used to address hrdinove rows.
            Form1.arr_hrdinove.Add(jmeno)
            ' CurrentHero first holds the new hero's 0-based index so it can be written into the author
            ' and work link lists. It is raised to the 1-based position afterwards.
            CurrentHero = Form1.hrdinove.Count - 1
            If Not tazany Then Form1.pocet_netazanych_hrdinu += 1S
            If CurrentAuthor - 1 > -1 Then
                ' Each link list is split on "|", a number is added only if it is missing, and a
                ' separator goes before it only when the list is not empty.
                If Array.IndexOf(Form1.autori(CurrentAuthor - 1)(11).ToString.Split("|"c), CurrentHero.ToString) = -1 Then Form1.autori(CurrentAuthor - 1)(11) &= IIf(Form1.autori(CurrentAuthor - 1)(11) <> String.Empty, StringTable.GetString(1027667021), String.Empty) & CurrentHero.ToString
            End If
            If CurrentWork - 1 > -1 Then
                If Array.IndexOf(Form1.dila(CurrentWork - 1)(8).ToString.Split("|"c), CurrentHero.ToString) = -1 Then Form1.dila(CurrentWork - 1)(8) &= IIf(Form1.dila(CurrentWork - 1)(8) <> String.Empty, StringTable.GetString(1027667021), String.Empty) & CurrentHero.ToString
            End If
            ' CurrentHero ends as the hero's 1-based position in both branches. For example, with 4
            ' heroes already stored, the new one has index 4 and CurrentHero becomes 5.
            CurrentHero += 1
        Else
            Dim casti As String() = Form1.hrdinove(index)(2).ToString.Split("|"c)
            Dim autorDilo As String = CurrentAuthor - 1 & StringTable.GetString(1027656205) & (CurrentWork - 1).ToString
            ' Links are added only for an author-work pair not yet in column 2. Repeating a pair
            ' changes nothing.
            If Array.IndexOf(casti, autorDilo) = -1 Then
                Form1.hrdinove(index)(2) &= StringTable.GetString(1027667021) & autorDilo
                If CurrentAuthor - 1 > -1 Then
                    If Array.IndexOf(Form1.hrdinove(index)(5).ToString.Split("|"c), (CurrentAuthor - 1).ToString) = -1 Then Form1.hrdinove(index)(5) &= IIf(Form1.hrdinove(index)(5) <> String.Empty, StringTable.GetString(1027667021), String.Empty) & (CurrentAuthor - 1).ToString
                    If Array.IndexOf(Form1.autori(CurrentAuthor - 1)(11).ToString.Split("|"c), index.ToString) = -1 Then Form1.autori(CurrentAuthor - 1)(11) &= IIf(Form1.autori(CurrentAuthor - 1)(11) <> String.Empty, StringTable.GetString(1027667021), String.Empty) & index.ToString
                End If
                If CurrentWork - 1 > -1 Then
                    If Array.IndexOf(Form1.hrdinove(index)(6).ToString.Split("|"c), (CurrentWork - 1).ToString) = -1 Then Form1.hrdinove(index)(6) &= IIf(Form1.hrdinove(index)(6) <> String.Empty, StringTable.GetString(1027667021), String.Empty) & (CurrentWork - 1).ToString
                    If Array.IndexOf(Form1.dila(CurrentWork - 1)(8).ToString.Split("|"c), index.ToString) = -1 Then Form1.dila(CurrentWork - 1)(8) &= IIf(Form1.dila(CurrentWork - 1)(8) <> String.Empty, StringTable.GetString(1027667021), String.Empty) & index.ToString
                End If
            End If
            CurrentHero = index + 1
        End If
    End Sub

    Public Sub RegisterArt(ByVal nazev As String)
        Form1.umeni.Add(New String() {nazev, CurrentTopic})
        ' Names are not checked for duplicates, so ArtCount counts calls.
        ArtCount += 1S
        Pending.Add(New String() {StringTable.GetString(1027655877), (Form1.umeni.Count - 1).ToString})
    End Sub

    ''' <summary>
    ''' Přidá dílo, nebo najde znovu stejné dílo téhož autora, a udělá ho aktuálním (CurrentWork)
    ''' </summary>
    Public Sub AddEntry(ByVal nazev As String, ByVal kategorie As Category2, ByVal tazane As Boolean, ByVal autora As Boolean, ByVal varianta As [Variant], ByVal souvisejici As String, ByVal extra As String)
        ' Dílo patří aktuálnímu autorovi, jen když se o to žádá a nějaký autor je vybrán.
        Dim autor As Short = If(autora AndAlso CurrentAuthor > 0, CurrentAuthor - 1S, -1S)
        ' arr_aut_dila drží "název|autor" ve stejném pořadí jako dila: stejný název téhož autora
        ' (nebo stejný název bez autora) je totéž dílo.
        Dim index As Short = FindIndex(nazev & StringTable.GetString(1027667021) & autor, Form1.arr_aut_dila.ToArray)
        If index = -1 Then
            index = Form1.dila.Count
            Form1.dila.Add(New String() {ControlStyler.MakeKey(nazev), nazev, String.Empty, String.Empty, tazane, CurrentTopic, autor, String.Empty, String.Empty})
            Form1.arr_dila.Add(nazev)
            Form1.arr_aut_dila.Add(nazev & StringTable.GetString(1027667021) & autor)
            If autor > -1 Then
                Form1.autori(autor)(8) = CInt(Form1.autori(autor)(8)) + 1
                Form1.autori(autor)(9) &= StringTable.GetString(1027667021) & index
            End If
            Form1.pocet_vseho_dobe(CurrentTopic)(1) = CInt(Form1.pocet_vseho_dobe(CurrentTopic)(1)) + 1
            If Not tazane Then Form1.pocet_netazanych_del += 1S
        End If
        CurrentWork = index + 1S
        Pending.Add(New String() {StringTable.GetString(1027655731), index.ToString})
        ' Související dílo se propojí oběma směry (i u autorů, aby nebylo mezi špatnými odpověďmi),
        ' jen když už je zapsané.
        Dim druhe As Short = If(souvisejici Is Nothing, -1S, FindIndex(souvisejici, Form1.arr_dila.ToArray))
        If druhe > -1 AndAlso druhe <> index Then
            For Each dvojice As Short() In New Short()() {New Short() {index, druhe}, New Short() {druhe, index}}
                If Array.IndexOf(Form1.dila(dvojice(0))(7).ToString.Split("|"c), dvojice(1).ToString) = -1 Then Form1.dila(dvojice(0))(7) &= StringTable.GetString(1027667021) & dvojice(1)
                autor = Form1.dila(dvojice(0))(6)
                If autor > -1 AndAlso Array.IndexOf(Form1.autori(autor)(10).ToString.Split("|"c), dvojice(1).ToString) = -1 Then Form1.autori(autor)(10) &= StringTable.GetString(1027667021) & dvojice(1)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Přidá vlastní otázku. Správné odpovědi jsou vyjmenované (jména autorů nebo názvy děl), nebo
    ''' z kontextu: aktuální autor, jinak to, co bylo daného druhu zapsáno od minulé otázky či autora.
    ''' </summary>
    Public Sub AddQuestion(ByVal text As String, ByVal druh As ChoiceKind, ByVal zKontextu As Boolean, ByVal odpovedi As String(), ByVal vsechny As Boolean)
        ' Druhy odpovědí, jak je rozlišuje PrepareQuiz: autoři, díla, místa, místa v ČR, umění.
        Dim typy As String() = {StringTable.GetString(1027656644), StringTable.GetString(1027655731), StringTable.GetString(1027655769), StringTable.GetString(1027656668), StringTable.GetString(1027655877)}
        Dim ids As New ArrayList
        If zKontextu Then
            If druh = ChoiceKind.Author Then
                If CurrentAuthor > 0 Then ids.Add((CurrentAuthor - 1).ToString)
            Else
                For Each polozka As String() In Pending
                    If polozka(0) = typy(druh) AndAlso Not ids.Contains(polozka(1)) Then ids.Add(polozka(1))
                Next
            End If
        Else
            ' Název, který ještě není zapsaný (dílo přidané až po otázce), se vynechá.
            For Each odpoved As String In odpovedi
                Dim index As Short = FindIndex(odpoved, If(druh = ChoiceKind.Author, Form1.arr_autori, Form1.arr_dila).ToArray)
                If index > -1 AndAlso Not ids.Contains(index.ToString) Then ids.Add(index.ToString)
            Next
        End If
        Pending.Clear()
        ' Otázka bez jediné platné odpovědi se nepřidá.
        If ids.Count > 0 Then Form1.otazky.Add(New String() {String.Empty, typy(druh), text, Join(ids.ToArray, StringTable.GetString(1027667021)), CurrentTopic, vsechny})
    End Sub

    ''' <summary>
    ''' Vrací index hledaného prvku v daném poli, nebo -1
    ''' </summary>
    Public Function FindIndex(ByVal hledany As String, ByVal pole As Object) As Object
        Dim index As Short = -1S
        index = CShort(Array.IndexOf(CType(pole, Array), hledany))
        Return index
    End Function

    ''' <summary>
    ''' Nulifikuje název a vybraný index
    ''' </summary>
    Private Sub Reset()
        CurrentAuthorKey = String.Empty
        ' Setting -1 means no author is selected.
        CurrentAuthor = -1S
        Pending.Clear()
    End Sub

    Public Sub RegisterRiddle(ByVal text As String)
        Form1.hadanky.Add(New String() {text, CurrentAuthor - 1, CurrentTopic})
    End Sub

    ''' <summary>
    ''' Uloží do Anchor index, který má vracet
    ''' </summary>
    Public Sub SelectIndex(ByVal volba As IndexChoice)
        ' Any other choice leaves Anchor unchanged.
        Select Case volba
            Case IndexChoice.Author
                Anchor = CurrentAuthor
            Case IndexChoice.Work
                Anchor = CurrentWork
        End Select
    End Sub

#Region "Enumy"
    Public Enum Gender As Integer
        Male = 0
        Female = 1
    End Enum

    Public Enum IndexChoice As Integer
        Work = 0
        Author = 1
    End Enum

    ''' <summary>
    ''' Druh odpovědi vlastní otázky: 0 autoři, 1 díla, 2 místa, 3 místa v ČR, 4 umění.
    ''' </summary>
    Public Enum ChoiceKind As Integer
        Author = 0
        Work = 1
        Place = 2
        CzechPlace = 3
        Art = 4
    End Enum

    Public Enum Category As Integer
        General = 0
        Standard
        Basic
        Major
        Minor
        Drama
        Poetry
        Prose
        Special
        Other
        Side
        Hidden
        Extended
        Bonus
        Rare
        Dots
        Mext
        Dark_Rays_1
        Dark_Rays_2
        Corners_Drop_R
        Corners_Squeeze_R
        Flicker_R
        Flicker_Z
        a
        b
        c
        d
        e
        f
        j
        l
        m
    End Enum

    Public Enum Category2 As Integer
        Primary = 0
        Secondary
        Tertiary
        Normal
        Standard
        Special
        Important
        Alternate
        Extra
        Key
        [Error]
        Dashed_Vibrate
        Symbols_MusicNote
        a
        b
        c
    End Enum

    Public Enum [Variant] As Integer
        Normal = 0
        [Default]
        None
        [Nothing]
        LongScreenWait
        a
    End Enum
#End Region
End Class
