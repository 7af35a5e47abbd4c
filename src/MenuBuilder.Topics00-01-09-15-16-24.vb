Partial Public NotInheritable Class MenuBuilder

    ''' <summary>
    ''' Téma 1: starověk a středověk
    ''' </summary>
    Public Sub LoadTopic00(ByVal e As Integer)
        ' CurrentTopic is copied into every work, hero and question row added below. AddEntry also
        ' uses it to count each new work in pocet_vseho_dobe(CurrentTopic), so it must be set
        ' before any entry.
        CurrentTopic = e
        CurrentAuthorKey = String.Empty
        ' While CurrentAuthor is -1, AddEntry files works under author -1 and RegisterHero writes
        ' no author link. Nothing added before the first RegisterAuthor therefore joins the
        ' previous topic's last author.
        CurrentAuthor = -1

        ' Every AddEntry below passes True for autora, so each work is tied to whichever author is
        ' current at that moment, and the order of calls decides ownership.
        RegisterAuthor("Homér", "Homér", Category.Poetry, Gender.Male, String.Empty, True)
        ' AddEntry makes the work current by setting CurrentWork to its row index plus 1. The
        ' heroes registered next are linked to this work.
        AddEntry("Ilias", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        ' A new hero gets an author and work pair in column 2. Its own index is appended to the
        ' author's column 11 and to the work's column 8, and CurrentHero is set to its 1-based
        ' position.
        RegisterHero("Hektor", "Hektor, syn trojského krále Priama", True, True)
        RegisterHero("Odysseus", "Odysseus, král Ithaky", True, True)
        AddEntry("Odysseia", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        ' Odysseus is already stored, so this takes the existing-hero branch. The pair with
        ' Odysseia is new, so it is appended, Odysseia goes into column 6 and Odysseia's column 8
        ' gets the hero index. Author parts are added only where missing, so a second work by the
        ' same author leaves columns 5 and 11 as they were.
        RegisterHero("Odysseus", "Odysseus, král Ithaky", True, True)
        RegisterHero("Pénelopé", "Pénelopé, věrná manželka Odysseova", True, True)

        RegisterAuthor("Sofoklés", "Sofoklés", Category.Drama, Gender.Male, String.Empty, True)
        AddEntry("Král Oidipús", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero("Oidipús", "Oidipús, thébský král, který nevědomky zabil svého otce", True, True)
        RegisterHero("Kreón", "Kreón, bratr královny Iokasty", True, True)
        AddEntry("Antigona", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        ' Kreón keeps one hero row and gains the Antigona link. Repeating this exact call would
        ' change nothing, because the pair is then already in column 2.
        RegisterHero("Kreón", "Kreón, bratr královny Iokasty", True, True)
        RegisterHero("Haimón", "Haimón, Kreontův syn a Antigonin snoubenec", True, True)
        ' Works inside these blocks are stored only when SET_OBTIZNOST is pokrocila, so the dila
        ' row number of every later work depends on the difficulty setting.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry("Élektra", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        End If

        RegisterAuthor("Vergilius", "Publius Vergilius Maro", Category.Poetry, Gender.Male, String.Empty, True)
        AddEntry("Aeneis", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        ' Dido and Turnus are linked to Aeneis because CurrentWork still points at it. Moving them
        ' below Bukolika would attach them to Bukolika instead.
        RegisterHero("Dido", "Dido, královna Kartága", True, True)
        RegisterHero("Turnus", "Turnus, král Rutulů", True, True)
        ' With zKontextu True and ChoiceKind.Work, the answers are the work entries in Pending
        ' since it was last cleared. Aeneis, added above, is among them, while Bukolika, added
        ' after, is not; AddQuestion then clears Pending.
        AddQuestion("Který epos líčí cestu Trójanů z dobyté Tróje do Itálie?", ChoiceKind.Work, True, Nothing, True)
        AddEntry("Bukolika", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry("Georgika", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        End If

        RegisterAuthor("Ovidius", "Publius Ovidius Naso", Category.Poetry, Gender.Male, String.Empty, True)
        AddEntry("Proměny", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry("Umění milovat", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry("Žalozpěvy", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        End If

        RegisterAuthor("Dante Alighieri", "Dante Alighieri", Category.Poetry, Gender.Male, String.Empty, True)
        ' An author question from context takes its single answer from CurrentAuthor - 1, so it
        ' must follow the RegisterAuthor call it asks about. If CurrentAuthor is 0 or less, the
        ' question has no answers and is not added.
        AddQuestion("Který básník zemřel roku 1321 ve vyhnanství v Ravenně?", ChoiceKind.Author, True, Nothing, True)
        AddEntry("Božská komedie", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero("Beatrice", "Beatrice, Dantova milovaná", True, True)
        ' Nový život becomes current, so the second Beatrice call below adds only the Nový život
        ' link to her existing row.
        AddEntry("Nový život", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero("Beatrice", "Beatrice, Dantova milovaná", True, True)

        ' Two works with different titles by one author become two dila rows. A repeated title by
        ' the same author would only make the existing row current again.
        RegisterAuthor("Christine de Pizan", "Christine de Pizan", Category.Prose, Gender.Female, String.Empty, True)
        AddEntry("Kniha o Městě dam", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry("Kniha tří ctností", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry("Píseň o Johance z Arku", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        End If

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' Registering the whole author inside the difficulty block means that at lower levels
            ' Oresteia and Peršané are never stored either.
            RegisterAuthor("Aischylos", "Aischylos", Category.Drama, Gender.Male, String.Empty, True)
            AddEntry("Oresteia", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry("Peršané", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        End If

        ' Aischylos je jen u pokročilé obtížnosti, jinak se vynechá.
        AddQuestion("Kteří z uvedených autorů psali starořecky?", ChoiceKind.Author, False, New String() {"Homér", "Sofoklés", "Aischylos"}, True)
    End Sub

    ''' <summary>
    ''' Téma 2: renesance, klasicismus a osvícenství
    ''' </summary>
    Public Sub LoadTopic01(ByVal e As Integer)
        ' The same three assignments open every topic loader. e is stored as given, with no range
        ' check, and AddEntry uses it as the pocet_vseho_dobe index.
        CurrentTopic = e
        CurrentAuthorKey = String.Empty
        CurrentAuthor = -1

        RegisterAuthor("William Shakespeare", "William Shakespeare", Category.Drama, Gender.Male, String.Empty, True)
        ' Placing this before any of the author's works is fine for ChoiceKind.Author, which reads
        ' only CurrentAuthor. Clearing Pending here also drops work entries left from earlier
        ' calls.
        AddQuestion("Který dramatik psal hry pro londýnské divadlo Globe?", ChoiceKind.Author, True, Nothing, True)
        AddEntry("Hamlet", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        ' Hero names are searched only in arr_hrdinove, so a hero named Hamlet does not clash with
        ' the work Hamlet in arr_dila.
        RegisterHero("Hamlet", "Hamlet, dánský princ", True, True)
        RegisterHero("Ofélie", "Ofélie, Poloniova dcera", True, True)
        AddEntry("Romeo a Julie", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero("Romeo", "Romeo z rodu Montekových", True, True)
        ' Lady Macbeth is linked to Macbeth and Romeo to Romeo a Julie, because CurrentWork moves
        ' with every AddEntry.
        AddEntry("Macbeth", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero("Lady Macbeth", "Lady Macbeth, manželka skotského vojevůdce Macbetha", True, True)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry("Othello", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        End If

        RegisterAuthor("Miguel de Cervantes", "Miguel de Cervantes y Saavedra", Category.Prose, Gender.Male, String.Empty, True)
        AddEntry("Důmyslný rytíř don Quijote de la Mancha", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero("Don Quijote", "Don Quijote, chudý šlechtic, který se vydal hledat rytířská dobrodružství", True, True)
        RegisterHero("Sancho Panza", "Sancho Panza, zbrojnoš dona Quijota", True, True)
        ' The answers are the works in Pending since the last clear, which include the novel added
        ' just above. Příkladné novely is added after the question and so is not an answer.
        AddQuestion("Který román paroduje rytířské romány?", ChoiceKind.Work, True, Nothing, True)
        AddEntry("Příkladné novely", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        RegisterAuthor("Molière", "Jean-Baptiste Poquelin Molière", Category.Drama, Gender.Male, String.Empty, True)
        AddEntry("Lakomec", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero("Harpagon", "Harpagon, lakomý boháč", True, True)
        AddEntry("Tartuffe", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero("Tartuffe", "Tartuffe, pokrytecký svatoušek", True, True)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry("Misantrop", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        End If

        RegisterAuthor("Jean Racine", "Jean Racine", Category.Drama, Gender.Male, String.Empty, True)
        AddEntry("Faidra", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry("Britannicus", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        ' Works are keyed by title together with the author row, so Faust is a new dila row here,
        ' and it is kept apart from the hero Faust registered next.
        RegisterAuthor("Johann Wolfgang Goethe", "Johann Wolfgang von Goethe", Category.Drama, Gender.Male, String.Empty, True)
        AddEntry("Faust", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero("Faust", "Faust, učenec, který uzavřel smlouvu s ďáblem", True, True)
        RegisterHero("Mefistofeles", "Mefistofeles, ďábel", True, True)
        AddEntry("Utrpení mladého Werthera", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero("Werther", "Werther, mladík nešťastně zamilovaný do Lotty", True, True)

        RegisterAuthor("Madame de La Fayette", "Marie-Madeleine de La Fayette", Category.Prose, Gender.Female, String.Empty, True)
        AddEntry("Kněžna de Clèves", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry("Kněžna de Montpensier", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        ' This block adds a third work and two further authors only at pokrocila, so the closing
        ' question's answers shrink to the authors that were actually registered.
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry("Zayde", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

            RegisterAuthor("Pierre Corneille", "Pierre Corneille", Category.Drama, Gender.Male, String.Empty, True)
            AddEntry("Cid", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry("Horatius", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

            RegisterAuthor("Voltaire", "François-Marie Arouet Voltaire", Category.Prose, Gender.Male, String.Empty, True)
            AddEntry("Candide", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry("Zadig", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        End If

        ' Corneille je jen u pokročilé obtížnosti, jinak se vynechá.
        AddQuestion("Kteří z uvedených autorů byli francouzští dramatici 17. století?", ChoiceKind.Author, False, New String() {"Molière", "Jean Racine", "Pierre Corneille"}, True)
    End Sub

    ''' <summary>
    ''' Loads one more topic like the two above but asks no questions, so the work entries it adds
    ''' to Pending stay there until a later AddQuestion or Reset clears them.
    ''' </summary>
    Public Sub LoadTopic09(ByVal e As Integer)
        CurrentTopic = e
        CurrentAuthorKey = String.Empty
        CurrentAuthor = -1

        RegisterAuthor("Victor Hugo", "Victor Hugo", Category.Prose, Gender.Male, String.Empty, True)
        AddEntry("Chrám Matky Boží v Paříži", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero("Quasimodo", "Quasimodo, hrbatý zvoník", True, True)
        AddEntry("Bídníci", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        ' Mácha becomes the author for the following works, so Vilém is linked to Máj and not to
        ' Bídníci.
        RegisterAuthor("Karel Hynek Mácha", "Karel Hynek Mácha", Category.Poetry, Gender.Male, String.Empty, True)
        AddEntry("Máj", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero("Vilém", "Vilém, vůdce loupežníků", True, True)
        AddEntry("Cikáni", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor("George Gordon Byron", "George Gordon Byron", Category.Poetry, Gender.Male, String.Empty, True)
            AddEntry("Childe Haroldova pouť", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Two authors are loaded at every level and a third only at pokrocila. Each new work raises
    ''' column 1 of this topic's pocet_vseho_dobe row.
    ''' </summary>
    Public Sub LoadTopic15(ByVal e As Integer)
        CurrentTopic = e
        CurrentAuthorKey = String.Empty
        CurrentAuthor = -1

        RegisterAuthor("Honoré de Balzac", "Honoré de Balzac", Category.Prose, Gender.Male, String.Empty, True)
        AddEntry("Otec Goriot", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry("Evženie Grandetová", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        RegisterAuthor("Božena Němcová", "Božena Němcová", Category.Prose, Gender.Female, String.Empty, True)
        AddEntry("Babička", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        ' Barunka is linked to Babička and to Němcová's row. Divá Bára gets no hero, so its column
        ' 8 stays empty.
        RegisterHero("Barunka", "Barunka, babiččina vnučka", True, True)
        AddEntry("Divá Bára", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)

        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            RegisterAuthor("Lev Nikolajevič Tolstoj", "Lev Nikolajevič Tolstoj", Category.Prose, Gender.Male, String.Empty, True)
            AddEntry("Vojna a mír", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
            AddEntry("Anna Karenina", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Every work here passes True for tazane, so pocet_netazanych_del is not raised.
    ''' </summary>
    Public Sub LoadTopic16(ByVal e As Integer)
        CurrentTopic = e
        CurrentAuthorKey = String.Empty
        CurrentAuthor = -1

        RegisterAuthor("Franz Kafka", "Franz Kafka", Category.Prose, Gender.Male, String.Empty, True)
        AddEntry("Proces", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero("Josef K.", "Josef K., bankovní prokurista zatčený bez udání důvodu", True, True)
        AddEntry("Zámek", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            ' Proměna differs from Ovidius's Proměny by one letter. FindIndex matches whole
            ' strings exactly, so the two stay separate works.
            AddEntry("Proměna", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        End If

        RegisterAuthor("Ernest Hemingway", "Ernest Hemingway", Category.Prose, Gender.Male, String.Empty, True)
        AddEntry("Stařec a moře", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        RegisterHero("Santiago", "Santiago, starý kubánský rybář", True, True)
        AddEntry("Sbohem, armádo!", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
    End Sub

    ''' <summary>
    ''' After this returns, CurrentWork and CurrentAuthor still point at its final work and author.
    ''' </summary>
    Public Sub LoadTopic24(ByVal e As Integer)
        CurrentTopic = e
        CurrentAuthorKey = String.Empty
        CurrentAuthor = -1

        RegisterAuthor("Karel Čapek", "Karel Čapek", Category.Prose, Gender.Male, String.Empty, True)
        ' Column 0 of the row is derived from the title by ControlStyler.MakeKey, while column 1
        ' keeps the exact text, dots included.
        AddEntry("R.U.R.", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry("Válka s mloky", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        If Form1.SET_OBTIZNOST = Gilgameš.Form1.Difficulty.pokrocila Then
            AddEntry("Bílá nemoc", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        End If

        RegisterAuthor("Jaroslav Hašek", "Jaroslav Hašek", Category.Prose, Gender.Male, String.Empty, True)
        AddEntry("Osudy dobrého vojáka Švejka za světové války", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        ' Josef Švejk is linked to the single Hašek work, which is current at this point.
        RegisterHero("Josef Švejk", "Josef Švejk, dobrý voják", True, True)

        ' Hrabal's two works are added without heroes, so their dila column 8 stays empty.
        RegisterAuthor("Bohumil Hrabal", "Bohumil Hrabal", Category.Prose, Gender.Male, String.Empty, True)
        AddEntry("Ostře sledované vlaky", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
        AddEntry("Příliš hlučná samota", Category2.Primary, True, True, [Variant].Normal, Nothing, String.Empty)
    End Sub

End Class
