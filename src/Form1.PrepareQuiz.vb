' Builds the quiz on Form1. PrepareQuiz fills index pools from the loaded tables, then draws up to
' SET_POCET_OTAZEK questions of randomly chosen kinds into _questions, and AnswerTexts turns each
' question's answer indexes into display texts. Two families of ArrayLists share the work. The
' ask_ lists hold row indexes not yet asked and only shrink. The ans_ lists hold indexes that may
' be offered as answers; a question takes out its right and related items only while it is being
' built, then puts them back. A kind leaves _questionKinds once its ask_ pool is spent, and each
' stored entry is a String array of kind, question text, offered answers, right answers and era,
' with text questions carrying one extra field before the era.
Partial Public Class Form1
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Rebuilds _questions from scratch and resets _currentQuestion. Almost every draw uses
  ''' Math.Round(Rnd() * (n - 1)) to pick an index from 0 to n - 1 of a pool, with Randomize()
  ''' reseeding from the system timer just before. Pool entries are index strings, and late binding
  ''' converts them to Short when they are assigned to the Short locals.
  ''' </summary>
  Private Sub PrepareQuiz()
    '===========================================================
    ' vytvoří otázky
    '===========================================================
    Dim workIndex, heroIndex, textAnswer As Short
    Dim authorIndex, placeIndex, placeCzIndex, questionIndex, textIndex, artIndex As Short
    Dim pick, era As Short
    Dim questionType As String
    Dim parts() As String
    Dim authorAnswer, answerCount, correctCount, otherHero, riddleIndex, choiceIndex As Short
    Dim maxCorrect As Byte
    Dim negated As Boolean
    Dim relatedItems() As Object
    Dim ids(), heroIds() As String
    Dim questionText, heroName, heroQuestionType, workId, authorId As String
    ' Per-question working lists: shownAnswers gathers what is offered and correctAnswers what
    ' counts as right. returnedAnswers, excludedAuthors, excludedWorks, drawnAuthors and
    ' drawnWorks record the indexes taken out of an ans_ pool, so that they can be put back once
    ' the entry is stored.
    Dim shownAnswers, correctAnswers, returnedAnswers, excludedAuthors, drawnAuthors As System.Collections.ArrayList
    Dim excludedWorks, drawnWorks, sameEraAuthors, sameEraWorks, authorWorks As System.Collections.ArrayList
    Dim heroQuestionTypes, candidates, heroCandidates As System.Collections.ArrayList
    Try
      '=== vyprázdní seznam otázek ===
      _questions.Clear()
      _currentQuestion = 0
      era = 0
      questionType = String.Empty
      mazani_policek(False)
      '=== vytvoří všechny možné otázky a zařadí je do seznamu ===
      '=== z každého autora řádek ===
      For i As Short = 0 To autori.Count - 1
        ' An author can be asked about only when column 8 is nonzero and column 6 converts to
        ' True; every author, askable or not, still enters the answer pool.
        If autori(i)(8) <> 0 And CBool(autori(i)(6)) Then
          ask_autori.Add(i.ToString)
        End If
        ans_autori.Add(i.ToString)
      Next
      '=== z každého díla řádek ===
      For i As Short = 0 To dila.Count - 1
        ' Column 4 of a work decides whether it is asked about; all works enter the answer pool.
        If dila(i)(4) Then ask_dila.Add(i.ToString)
        ans_dila.Add(i.ToString)
      Next
      '=== z každé otázky řádek ===
      For i As Integer = 0 To otazky.Count - 1
        ask_otazky.Add(i.ToString)
      Next
      '=== z každého textu řádek ===
      For i As Short = 0 To texty.Count - 1
        ask_texty.Add(i.ToString)
      Next
      '=== z každé hádanky řádek ===
      For i As Short = 0 To hadanky.Count - 1
        ask_hadanky.Add(i.ToString)
      Next
      ' mista, mistaCZ and umeni only ever serve as answers, for own questions whose answer kind
      ' in column 1 names them.
      For i As Short = 0 To mista.Count - 1
        ans_mista.Add(i.ToString)
      Next
      For i As Short = 0 To mistaCZ.Count - 1
        ans_mistaCZ.Add(i.ToString)
      Next
      For i As Short = 0 To umeni.Count - 1
        ans_umeni.Add(i.ToString)
      Next
      '=== z každého hrdiny řádek ===
      For i As Short = 0 To hrdinove.Count - 1
        ' A hero is askable when column 3 is true, and it also joins ask_hrdinove_s_autorem when
        ' its author list in column 5 is not empty, so at this point that list is a subset of
        ' ask_hrdinove.
        If hrdinove(i)(3) Then
          ask_hrdinove.Add(i.ToString)
          If hrdinove(i)(5) <> String.Empty Then
            ask_hrdinove_s_autorem.Add(i.ToString)
          End If
        End If
        ans_hrdinove.Add(i.ToString)
      Next
      '=== Výběr ===
      For i As Short = 0 To vyber.Count - 1
        ask_vyber.Add(i.ToString)
      Next
      '=== položky Výběru ===
      For i As Short = 0 To polozky_vyberu.Count - 1
        ans_vyber.Add(i.ToString)
      Next
      '=== hlavní cyklus vytváření otázek vybraným způsobem ===
      _questionKinds = New System.Collections.ArrayList
      'doplní druhy otázek do seznamu
      If ask_autori.Count > 0 AndAlso SET_TYP_AD And autori.Count > 0 Then _questionKinds.Add(StringTable.GetString(1027667737))
      If ask_dila.Count > 0 AndAlso SET_TYP_DA And dila.Count > 0 Then _questionKinds.Add(StringTable.GetString(1027667808))
      If SET_TYP_TX And texty.Count > 0 Then _questionKinds.Add(StringTable.GetString(1027667252))
      If SET_TYP_OT Then 'vlastní otázky
        If otazky.Count > 0 Then _questionKinds.Add(StringTable.GetString(1027667823))
        If ask_vyber.Count > 0 Then _questionKinds.Add(StringTable.GetString(1027667144))
        If ask_hadanky.Count > 0 Then _questionKinds.Add(StringTable.GetString(1027667137))
      End If
      ' The hero kind also needs more than three heroes in the answer pool, so at least four
      ' heroes are there to offer.
      If SET_TYP_HR AndAlso (ask_hrdinove.Count > 0 Or ask_hrdinove_s_autorem.Count > 0) And ans_hrdinove.Count > 3 Then _questionKinds.Add(StringTable.GetString(1027667830))
      ' Each pass adds exactly one entry to _questions, so _questions(questionNumber) at the end
      ' of the body is the entry just built.
      For questionNumber As Short = 0 To SET_POCET_OTAZEK - 1
        ' era goes back to -1 before each question; every branch below then sets it from the row
        ' it asks about.
        If era <> -1 Then era = -1
        ' Stops early once every kind's ask_ pool has been spent, leaving fewer questions than
        ' SET_POCET_OTAZEK.
        If _questionKinds.Count <= 0 Then Exit For
        ' With three kinds, Rnd() * 2 rounds to 0 up to 0.5, to 1 between 0.5 and 1.5 and to 2
        ' from 1.5 on, so the middle kind is drawn about twice as often as each end.
        Randomize() : questionType = _questionKinds(Math.Round(Rnd() * (_questionKinds.Count - 1))) 'náhodný druh otázky
        ' Select Case evaluates questionType once, so the text branch can overwrite questionType
        ' to record its sub-kind without leaving the branch.
        Select Case questionType
          ' Asks which author wrote a work: the one right answer is the work's author from column
          ' 6, and the other answers are authors drawn from ans_autori.
          Case StringTable.GetString(1027667808)
            '=== otázky na díla ===
            shownAnswers = New System.Collections.ArrayList
            Randomize() : pick = Math.Round(Rnd() * (ask_dila.Count - 1))
            ' The chosen work leaves ask_dila for good; its string index becomes a Short for
            ' workIndex and goes back to a string to find the pool entry to remove.
            workIndex = ask_dila(pick) : ask_dila.Remove(workIndex.ToString)
            ' Once the last askable work has been used, this kind can no longer be drawn in later
            ' passes.
            If ask_dila.Count = 0 Then _questionKinds.Remove(StringTable.GetString(1027667808))
            authorAnswer = 0
            authorAnswer = dila(workIndex)(6)
            shownAnswers.Add(authorAnswer.ToString)
            ' The era is that of the work's author, column 7, and it indexes pocet_vseho_dobe
            ' below.
            era = autori(authorAnswer)(7)
            ' answerCount falls between SET_POCET_ODPOVEDI_MIN and SET_POCET_ODPOVEDI_MAX; for
            ' example MIN 3 and MAX 5 give Rnd() * 2 + 3 rounded to 3, 4 or 5.
            Randomize() : answerCount = Math.Round(Rnd() * (SET_POCET_ODPOVEDI_MAX - SET_POCET_ODPOVEDI_MIN) + SET_POCET_ODPOVEDI_MIN)
            correctCount = 1
            ' answerCount includes the right answer. It is capped by the size of the author pool,
            ' and, when SET_A_DOBY keeps answers within the era, by one less than
            ' pocet_vseho_dobe(era)(0).
            If answerCount > ans_autori.Count Then answerCount = ans_autori.Count
            If SET_A_DOBY And answerCount > pocet_vseho_dobe(era)(0) - 1 Then answerCount = pocet_vseho_dobe(era)(0) - 1
            excludedAuthors = New System.Collections.ArrayList
            If SET_A_DOBY Then
              If pocet_vseho_dobe(era)(0) < answerCount Then answerCount = pocet_vseho_dobe(era)(0) - 1
            ElseIf ans_autori.Count < answerCount Then
              answerCount = ans_autori.Count - 1
            End If
            ' The right author leaves the pool so it can't be drawn again as a wrong answer;
            ' excludedAuthors remembers it for the restore after the entry is stored.
            ans_autori.Remove(authorAnswer.ToString)
            excludedAuthors.Add(authorAnswer.ToString)
            'odstraní z povolených odpovědí autory souvisejících děl
            If dila(workIndex)(7) <> String.Empty Then
              relatedItems = dila(workIndex)(7).ToString.Split("|")
              For i As Short = 1 To relatedItems.Length - 1
                If relatedItems(i) <> String.Empty Then
                  If CInt(dila(relatedItems(i))(6)) > -1 Then
                    ans_autori.Remove(dila(relatedItems(i))(6))
                    If Array.IndexOf(excludedAuthors.ToArray, dila(relatedItems(i))(6)) = -1 Then
                      excludedAuthors.Add(dila(relatedItems(i))(6))
                    End If
                  End If
                End If
              Next
            End If
            ' With SET_A_DOBY the wrong answers come from a separate list of the remaining authors
            ' of the same era, so drawing from it leaves ans_autori untouched.
            sameEraAuthors = New System.Collections.ArrayList
            If SET_A_DOBY Then
              For i As Integer = 0 To ans_autori.Count - 1
                If autori(ans_autori(i))(7) = era Then
                  sameEraAuthors.Add(ans_autori(i))
                End If
              Next
            End If
            drawnAuthors = New System.Collections.ArrayList
            ' Draws answerCount - 1 wrong authors; in the era case nothing is added once the era
            ' list is empty, so the question can offer fewer answers.
            For i As Short = 0 To answerCount - correctCount - 1
              If SET_A_DOBY Then
                If sameEraAuthors.Count > 0 Then
                  Randomize() : pick = Math.Round(Rnd() * (sameEraAuthors.Count - 1))
                  shownAnswers.Add(sameEraAuthors(pick))
                  sameEraAuthors.Remove(sameEraAuthors(pick))
                End If
              Else
                Randomize() : pick = Math.Round(Rnd() * (ans_autori.Count - 1))
                shownAnswers.Add(ans_autori(pick))
                ' Without the era limit each draw removes from ans_autori itself, so drawnAuthors
                ' records it for the restore.
                drawnAuthors.Add(ans_autori(pick))
                ans_autori.Remove(ans_autori(pick))
              End If
            Next
            questionText = String.Empty
            Randomize()
            ' Math.Round(Rnd() * 2) picks one of three phrasings, each built around the work's
            ' title in column 1.
            Select Case Math.Round(Rnd() * 2)
              Case 0
                questionText = StringTable.GetString(1027667203) & dila(workIndex)(1) & StringTable.GetString(1027667229)
              Case 1
                questionText = StringTable.GetString(1027667307) & dila(workIndex)(1) & StringTable.GetString(1027667229)
              Case 2
                questionText = StringTable.GetString(1027667328) & dila(workIndex)(1) & StringTable.GetString(1027656277)
            End Select
            ' SET_JED_OTAZKY_DIL replaces any phrasing with the single form of the title followed
            ' by a fixed suffix.
            If SET_JED_OTAZKY_DIL Then questionText = dila(workIndex)(1) & StringTable.GetString(1027667427)
            ' The right answer is the author index alone, which is also the first of the offered
            ' answers.
            _questions.Add(New String() {questionType, questionText, Join(shownAnswers.ToArray(), StringTable.GetString(1027667021)), authorAnswer.ToString, era})
            ' Restoring both lists gives ans_autori the same members for the next question,
            ' appended at the end in a new order.
            For i As Short = 0 To excludedAuthors.Count - 1
              ans_autori.Add(excludedAuthors(i))
            Next
            For i As Short = 0 To drawnAuthors.Count - 1
              ans_autori.Add(drawnAuthors(i))
            Next
          ' Asks which works an author wrote: the right answers come from the author's works in
          ' column 9; when the question is negated, the right answers are the drawn works that are
          ' not the author's.
          Case StringTable.GetString(1027667737)
            '=== otázky na autory ===
            Randomize() : pick = Math.Round(Rnd() * (ask_autori.Count - 1))
            ' The author leaves ask_autori by position, and the kind is dropped when none remains.
            authorIndex = ask_autori(pick) : ask_autori.RemoveAt(pick)
            If ask_autori.Count = 0 Then _questionKinds.Remove(StringTable.GetString(1027667737))
            excludedWorks = New System.Collections.ArrayList
            correctAnswers = New System.Collections.ArrayList
            shownAnswers = New System.Collections.ArrayList
            era = autori(authorIndex)(7)
            ' The author's works in column 9, read when column 8 is positive, and the works in
            ' column 10 leave ans_dila, so none of them turns up as a wrong answer; excludedWorks
            ' keeps them for the restore.
            If autori(authorIndex)(8) > 0 Then
              relatedItems = autori(authorIndex)(9).ToString.Split("|")
              For i As Short = 0 To relatedItems.Length - 1
                If relatedItems(i) <> String.Empty Then
                  ans_dila.Remove(relatedItems(i))
                  excludedWorks.Add(relatedItems(i).ToString)
                End If
              Next
            End If
            If autori(authorIndex)(10) <> String.Empty Then
              relatedItems = autori(authorIndex)(10).ToString.Split("|")
              For i As Short = 0 To relatedItems.Length - 1
                If relatedItems(i) <> String.Empty Then
                  ans_dila.Remove(relatedItems(i).ToString)
                  excludedWorks.Add(relatedItems(i).ToString)
                End If
              Next
            End If
            Randomize() : answerCount = Math.Round(Rnd() * (SET_POCET_ODPOVEDI_MAX - SET_POCET_ODPOVEDI_MIN) + SET_POCET_ODPOVEDI_MIN)
            correctCount = 1
            authorWorks = New System.Collections.ArrayList
            negated = False
            sameEraWorks = New System.Collections.ArrayList
            ' With SET_D_DOBY the wrong works come from a separate list of the remaining works of
            ' the author's era (column 5), and only the author's works of that era can be right.
            If SET_D_DOBY Then
              For i As Short = 0 To ans_dila.Count - 1
                If dila(ans_dila(i))(5) = era Then
                  sameEraWorks.Add(ans_dila(i))
                End If
              Next
              If autori(authorIndex)(8) > 0 Then
                ids = autori(authorIndex)(9).ToString.Split("|")
                For i As Short = 0 To ids.Length - 1
                  If ids(i) <> String.Empty Then
                    If dila(ids(i))(5) = era Then
                      authorWorks.Add(ids(i))
                    End If
                  End If
                Next
              End If
              ' Caps answerCount by the era's work count in pocet_vseho_dobe(era)(1) when too few
              ' of the era's works remain besides the author's own.
              If pocet_vseho_dobe(era)(1) - authorWorks.Count < answerCount Then answerCount = pocet_vseho_dobe(era)(1) - 1
            Else
              ' Without the era limit, answerCount is cut to one less than the pool size whenever
              ' the pool is smaller than it.
              If ans_dila.Count < answerCount Then answerCount = ans_dila.Count - 1
              If autori(authorIndex)(8) > 0 Then
                ids = autori(authorIndex)(9).ToString.Split("|")
                For i As Short = 0 To ids.Length - 1
                  If ids(i) <> String.Empty Then
                    authorWorks.Add(ids(i))
                  End If
                Next
              End If
            End If
            maxCorrect = 1
            ' With SET_VICE_ODPOVEDI several works can be right, and maxCorrect keeps at least one
            ' place for a wrong answer; for example answerCount 5 and seven works give maxCorrect
            ' 4 and correctCount from 1 to 4, while two works give maxCorrect 2.
            If SET_VICE_ODPOVEDI Then
              Randomize() : If authorWorks.Count > answerCount - 1 Then maxCorrect = answerCount - 1 Else maxCorrect = authorWorks.Count
              Randomize() : correctCount = Math.Round(Rnd() * (maxCorrect - 1)) + 1
            End If
            ' When right answers fill at least a third of the answers and the single-form setting
            ' is off, the question may be negated. Math.Round(Rnd() * 4) comes out 0, 2 or 4 about
            ' half the time; then the author's works are shown as the odd ones out and the other
            ' drawn works become the right answers.
            If Not SET_JED_OTAZKY_AUT And correctCount >= answerCount / 3 Then
              Randomize() : If Math.Round(Rnd() * 4) Mod 2 = 0 Then negated = True
            End If
            ' Each right work is drawn from authorWorks without replacement; when negated it is
            ' still shown but not recorded as right.
            For i As Short = 0 To correctCount - 1
              Randomize() : pick = Math.Round(Rnd() * (authorWorks.Count - 1))
              If Not negated Then correctAnswers.Add(authorWorks(pick))
              shownAnswers.Add(authorWorks(pick))
              authorWorks.Remove(authorWorks(pick))
            Next
            drawnWorks = New System.Collections.ArrayList
            workId = String.Empty
            ' Fills the remaining answerCount - correctCount places with works not by this author;
            ' without the era limit they leave ans_dila and are listed in drawnWorks for the
            ' restore.
            For i As Short = 0 To answerCount - correctCount - 1
              Randomize()
              If SET_D_DOBY Then
                If sameEraWorks.Count > 0 Then
                  Randomize() : pick = Math.Round(Rnd() * (sameEraWorks.Count - 1))
                  workId = sameEraWorks(pick)
                  sameEraWorks.Remove(workId)
                End If
              Else
                If ans_dila.Count > 0 Then
                  Randomize() : pick = Math.Round(Rnd() * (ans_dila.Count - 1))
                  workId = ans_dila(pick)
                  drawnWorks.Add(workId)
                  ans_dila.Remove(workId)
                End If
              End If
              ' When the pool has run out nothing is drawn, so the question offers fewer answers.
              If workId <> String.Empty Then
                shownAnswers.Add(workId)
                If negated Then correctAnswers.Add(workId)
              End If
              workId = String.Empty
            Next
            questionText = String.Empty
            ' Three phrasings are built from StringTable pieces. The pieces depend on whether more
            ' than one answer is right, an extra piece is added when negated, and further pieces
            ' depend on whether column 4 equals MenuBuilder.Gender.Female.
            If Not SET_JED_OTAZKY_AUT Then
              Randomize()
              Select Case CShort(Math.Round(Rnd() * 2))
                Case 0
                  questionText = StringTable.GetString(1027667434)
                  If correctAnswers.Count > 1 Then questionText &= StringTable.GetString(1027667447) Else questionText &= StringTable.GetString(1027667393)
                  questionText &= IIf(negated, StringTable.GetString(1027667411), String.Empty) & StringTable.GetString(1027667418)
                  ' The feminine suffix is appended only when column 4 of the author equals
                  ' MenuBuilder.Gender.Female.
                  If autori(authorIndex)(4) = MenuBuilder.Gender.Female Then questionText &= StringTable.GetString(1027656373)
                  questionText = questionText & Space(1) & StringTable.GetString(1027666469) & autori(authorIndex)(1) & StringTable.GetString(1027667229)
                Case 1
                  questionText = StringTable.GetString(1027666483)
                  If correctAnswers.Count > 1 Then questionText &= StringTable.GetString(1027666493) Else questionText &= StringTable.GetString(1027666442)
                  ' Phrasing 1 names the author by column 1 when negated and by column 2
                  ' otherwise, with its own pieces for each case.
                  If negated Then
                    If correctAnswers.Count > 1 Then questionText &= StringTable.GetString(1027666537) Else questionText &= StringTable.GetString(1027666508)
                    If autori(authorIndex)(4) = MenuBuilder.Gender.Female Then questionText &= StringTable.GetString(1027666611) Else questionText &= StringTable.GetString(1027666617)
                    questionText &= StringTable.GetString(1027666560)
                    questionText = questionText & Space(1) & StringTable.GetString(1027666469) & autori(authorIndex)(1) & StringTable.GetString(1027656277)
                  Else
                    questionText &= StringTable.GetString(1027666455)
                    If autori(authorIndex)(4) = MenuBuilder.Gender.Female Then questionText &= StringTable.GetString(1027666530) Else questionText &= StringTable.GetString(1027656373)
                    questionText = questionText & Space(1) & StringTable.GetString(1027666469) & autori(authorIndex)(2) & StringTable.GetString(1027656277)
                  End If
                Case 2 'rodově neutrální otázka
                  questionText = StringTable.GetString(1027667434)
                  If correctAnswers.Count > 1 Then questionText &= StringTable.GetString(1027656381) Else questionText &= StringTable.GetString(1027656443)
                  questionText &= StringTable.GetString(1027666572) & IIf(negated, StringTable.GetString(1027667411), String.Empty) & StringTable.GetString(1027667418)
                  If autori(authorIndex)(4) = MenuBuilder.Gender.Female Then questionText &= StringTable.GetString(1027656373)
                  questionText &= Space(1) & StringTable.GetString(1027666469) & autori(authorIndex)(1) & StringTable.GetString(1027656277)
              End Select
            Else
              ' The single-form setting uses the author's name plus a fixed suffix; negation was
              ' never drawn for it.
              questionText = autori(authorIndex)(1) & StringTable.GetString(1027667427)
            End If
            '=== přidání otázky do seznamu ===
            _questions.Add(New String() {questionType, questionText, Join(shownAnswers.ToArray, StringTable.GetString(1027667021)), Join(correctAnswers.ToArray, StringTable.GetString(1027667021)), era})
            '=== přidání odpovědí nazpět do seznamu ===
            For i As Short = 0 To excludedWorks.Count - 1
              ans_dila.Add(excludedWorks(i))
            Next
            For i As Short = 0 To drawnWorks.Count - 1
              ans_dila.Add(drawnWorks(i))
            Next
          ' Hero questions come in four sub-kinds chosen per question, and each stores its
          ' sub-kind as the entry's kind, so AnswerTexts can tell which table its answers index.
          Case StringTable.GetString(1027667830)
            '=== otázky na hrdiny ===
            If ask_hrdinove.Count = 0 Then _questionKinds.Remove(StringTable.GetString(1027667830))
            heroQuestionTypes = New System.Collections.ArrayList
            shownAnswers = New System.Collections.ArrayList
            correctAnswers = New System.Collections.ArrayList
            era = hrdinove(heroIndex)(4)
            Randomize() : answerCount = Math.Round(Rnd() * (SET_POCET_ODPOVEDI_MAX - SET_POCET_ODPOVEDI_MIN) + SET_POCET_ODPOVEDI_MIN)
            correctCount = 1
            questionText = String.Empty
            returnedAnswers = New System.Collections.ArrayList
            ' otherHero stays -1 unless a single right work turns out to have a second hero.
            otherHero = -1
            ' The two sub-kinds that start from any askable hero need more than three heroes in
            ' the answer pool. The sub-kinds that start from a hero with authors need
            ' ask_hrdinove_s_autorem, and the one that asks for an author's heroes needs more than
            ' three heroes in it.
            If ans_hrdinove.Count > 3 Then
              heroQuestionTypes.Add(StringTable.GetString(1027667122))
              heroQuestionTypes.Add(StringTable.GetString(1027667072))
            End If
            If ask_hrdinove_s_autorem.Count > 0 Then
              heroQuestionTypes.Add(StringTable.GetString(1027667115))
              If ask_hrdinove_s_autorem.Count > 3 Then heroQuestionTypes.Add(StringTable.GetString(1027667129))
            End If
            Randomize() : heroQuestionType = heroQuestionTypes(Math.Round(Rnd() * (heroQuestionTypes.Count - 1)))
            negated = False
            Select Case heroQuestionType
              ' Which works feature a hero: the hero's works in column 6 are the candidates, and
              ' all of them leave ans_dila while the question is built.
              Case StringTable.GetString(1027667122)
                Randomize() : pick = Math.Round(Rnd() * (ask_hrdinove.Count - 1))
                heroIndex = ask_hrdinove(pick)
                ask_hrdinove.RemoveAt(pick)
                ' A hero used here can't be asked again through the author-based sub-kinds either.
                ask_hrdinove_s_autorem.Remove(heroIndex.ToString)
                If ask_hrdinove.Count = 0 Then _questionKinds.Remove(StringTable.GetString(1027667830))
                era = hrdinove(heroIndex)(4)
                'povolená odpověď - díla
                ids = hrdinove(heroIndex)(6).ToString.Split("|")
                candidates = New System.Collections.ArrayList
                For i As Byte = 0 To ids.Length - 1
                  If ids(i) <> String.Empty Then
                    candidates.Add(ids(i)) : returnedAnswers.Add(ids(i))
                    ans_dila.Remove(ids(i))
                  End If
                Next
                ' With SET_VICE_ODPOVEDI several of the hero's works can be right, capped so that
                ' at least one answer is wrong; three works and answerCount 3 give a draw of 1 to
                ' 3 that is cut to at most 2.
                If SET_VICE_ODPOVEDI And candidates.Count > 1 Then
                  Randomize() : correctCount = Math.Round(Rnd() * (candidates.Count - 1)) + 1
                  If correctCount > answerCount - 1 Then correctCount = (answerCount - 1)
                End If
                ' Negation needs right answers filling at least half the answers and then happens
                ' when Math.Round(Rnd()) is 0, about half the time; the drawn wrong works then
                ' become the right answers.
                If correctCount >= answerCount / 2 Then
                  Randomize()
                  If Math.Round(Rnd() * 1) = 0 Then negated = True
                End If
                For i As Short = 0 To correctCount - 1
                  Randomize() : pick = Math.Round(Rnd() * (candidates.Count - 1))
                  If Not negated Then correctAnswers.Add(candidates(pick))
                  shownAnswers.Add(candidates(pick))
                  candidates.RemoveAt(pick)
                Next
                ' For a single right work, one of that work's heroes from column 8 may be named
                ' beside this hero; a pick that is empty or is this hero leaves otherHero at -1.
                If correctCount = 1 And Not negated Then
                  heroIds = dila(shownAnswers(0))(8).ToString.Split("|")
                  If heroIds.Length > 1 Then
                    Randomize() : pick = Math.Round(Rnd() * (heroIds.Length - 1))
                    If heroIds(pick) <> String.Empty Then
                      If CInt(heroIds(pick)) <> heroIndex Then otherHero = CInt(heroIds(pick))
                    End If
                  End If
                End If
                ' Wrong works come from the rest of ans_dila without replacement and join the
                ' candidates in returnedAnswers, so every work removed here goes back at the end
                ' of the sub-kind.
                For i As Short = 0 To (answerCount - correctCount - 1)
                  Randomize() : pick = Math.Round(Rnd() * (ans_dila.Count - 1))
                  If negated Then correctAnswers.Add(ans_dila(pick))
                  shownAnswers.Add(ans_dila(pick))
                  returnedAnswers.Add(ans_dila(pick))
                  ans_dila.RemoveAt(pick)
                Next
                heroName = String.Empty
                Randomize()
                ' Math.Round(Rnd() * 4) is even about half the time; together with column 7 that
                ' picks the hero's column 0 for heroName, otherwise column 1, each wrapped in
                ' fixed pieces.
                If Math.Round(Rnd() * 4) Mod 2 = 0 And CBool(hrdinove(heroIndex)(7)) Then
                  heroName = StringTable.GetString(1027666683) & hrdinove(heroIndex)(0) & StringTable.GetString(1027656277)
                Else
                  heroName = StringTable.GetString(1027666469) & hrdinove(heroIndex)(1) & StringTable.GetString(1027656277)
                End If
                If Not negated Then
                  Randomize()
                  ' A rounded value of 2 (Rnd() * 4 from 1.5 to 2.5, about a quarter of draws)
                  ' gives one phrasing ending in a suffix, and any other value gives the second.
                  Select Case Math.Round(Rnd() * 4)
                    Case 2
                      If correctAnswers.Count > 1 Then
                        questionText = StringTable.GetString(1027666639) & heroName & StringTable.GetString(1027667427)
                      Else
                        questionText = StringTable.GetString(1027666740) & heroName & StringTable.GetString(1027667427)
                      End If
                    Case Else
                      If correctAnswers.Count > 1 Then
                        If otherHero > -1 Then
                          questionText = StringTable.GetString(1027666716) & hrdinove(heroIndex)(1) & StringTable.GetString(1027666768) & hrdinove(otherHero)(1) & StringTable.GetString(1027656277)
                        Else
                          questionText = StringTable.GetString(1027666850) & heroName
                        End If
                      Else
                        ' With one right work and a second hero found, the text names both heroes
                        ' by column 1 instead of using heroName.
                        If otherHero > -1 Then
                          questionText = StringTable.GetString(1027666833) & hrdinove(heroIndex)(1) & StringTable.GetString(1027666768) & hrdinove(otherHero)(1) & StringTable.GetString(1027656277)
                        Else
                          questionText = StringTable.GetString(1027665920) & heroName
                        End If
                      End If
                  End Select
                Else
                  Randomize()
                  Select Case Math.Round(Rnd() * 4)
                    Case 2
                      If correctAnswers.Count > 1 Then
                        questionText = StringTable.GetString(1027666042) & heroName & StringTable.GetString(1027667427)
                      Else
                        questionText = StringTable.GetString(1027666065) & heroName & StringTable.GetString(1027667427)
                      End If
                    Case Else
                      If correctAnswers.Count > 1 Then
                        questionText = StringTable.GetString(1027666214) & heroName
                      Else
                        questionText = StringTable.GetString(1027666203) & heroName
                      End If
                  End Select
                End If
                For i As Short = 0 To returnedAnswers.Count - 1
                  ans_dila.Add(returnedAnswers(i))
                Next
              ' Which authors wrote about a hero: the distinct author indexes in column 5 are the
              ' candidates; the drawn ones and the wrong authors leave ans_autori and all return
              ' at the end.
              Case StringTable.GetString(1027667115)
                Randomize() : pick = Math.Round(Rnd() * (ask_hrdinove_s_autorem.Count - 1))
                heroIndex = ask_hrdinove_s_autorem(pick)
                ask_hrdinove_s_autorem.RemoveAt(pick)
                ask_hrdinove.Remove(heroIndex.ToString)
                If ask_hrdinove.Count = 0 Then _questionKinds.Remove(StringTable.GetString(1027667830))
                If ask_hrdinove_s_autorem.Count = 0 Then heroQuestionTypes.Remove(StringTable.GetString(1027667115))
                era = hrdinove(heroIndex)(4)
                'povolená odpověď - autoři
                ids = hrdinove(heroIndex)(5).ToString.Split("|")
                candidates = New System.Collections.ArrayList
                For i As Byte = 0 To ids.Length - 1
                  If ids(i) <> String.Empty And Array.IndexOf(candidates.ToArray, ids(i)) = -1 Then candidates.Add(ids(i))
                Next
                If SET_VICE_ODPOVEDI And candidates.Count > 1 Then
                  Randomize() : correctCount = Math.Round(Rnd() * (candidates.Count - 1)) + 1
                  If correctCount > answerCount - 1 Then correctCount = (answerCount - 1)
                End If
                ' Same negation rule as the works sub-kind: at least half the answers right, then
                ' about an even chance.
                If correctCount >= answerCount / 2 Then
                  Randomize()
                  If Math.Round(Rnd() * 1) = 0 Then negated = True
                End If
                For i As Short = 0 To correctCount - 1
                  Randomize() : pick = Math.Round(Rnd() * (candidates.Count - 1))
                  If Not negated Then correctAnswers.Add(candidates(pick))
                  shownAnswers.Add(candidates(pick))
                  returnedAnswers.Add(candidates(pick))
                  ans_autori.Remove(candidates(pick))
                  candidates.RemoveAt(pick)
                Next
                For i As Short = 0 To answerCount - correctCount - 1
                  Randomize() : pick = Math.Round(Rnd() * (ans_autori.Count - 1))
                  If negated Then correctAnswers.Add(ans_autori(pick))
                  shownAnswers.Add(ans_autori(pick))
                  returnedAnswers.Add(ans_autori(pick))
                  ans_autori.RemoveAt(pick)
                Next
                heroName = String.Empty
                Randomize()
                If Math.Round(Rnd() * 4) Mod 2 = 0 And CBool(hrdinove(heroIndex)(7)) Then
                  heroName = StringTable.GetString(1027666683) & hrdinove(heroIndex)(0) & StringTable.GetString(1027656277)
                Else
                  heroName = StringTable.GetString(1027666469) & hrdinove(heroIndex)(1) & StringTable.GetString(1027656277)
                End If
                If Not negated Then
                  Randomize()
                  Select Case Math.Round(Rnd() * 4)
                    Case 2
                      If correctAnswers.Count > 1 Then
                        questionText = StringTable.GetString(1027666259) & heroName & StringTable.GetString(1027667427)
                      Else
                        questionText = StringTable.GetString(1027666404) & heroName & StringTable.GetString(1027667427)
                      End If
                    Case Else
                      If correctAnswers.Count > 1 Then
                        questionText = StringTable.GetString(1027666389) & heroName
                      Else
                        questionText = StringTable.GetString(1027669630) & heroName
                      End If
                  End Select
                Else
                  Randomize()
                  Select Case Math.Round(Rnd() * 4)
                    Case 2
                      If correctAnswers.Count > 1 Then
                        questionText = StringTable.GetString(1027669731) & heroName & StringTable.GetString(1027667427)
                      Else
                        questionText = StringTable.GetString(1027669762) & heroName & StringTable.GetString(1027667427)
                      End If
                    Case Else
                      If correctAnswers.Count > 1 Then
                        questionText = StringTable.GetString(1027669873) & heroName
                      Else
                        questionText = StringTable.GetString(1027669986) & heroName
                      End If
                  End Select
                End If
                For i As Short = 0 To returnedAnswers.Count - 1
                  ans_autori.Add(returnedAnswers(i))
                Next
              ' Which heroes belong to an author: a hero with authors is chosen, then one of its
              ' authors at random, and that author's heroes from column 11 are the candidates,
              ' with the chosen hero first.
              Case StringTable.GetString(1027667129)
                Randomize() : pick = Math.Round(Rnd() * (ask_hrdinove_s_autorem.Count - 1))
                heroIndex = ask_hrdinove_s_autorem(pick)
                ask_hrdinove_s_autorem.RemoveAt(pick)
                ask_hrdinove.Remove(heroIndex.ToString)
                If ask_hrdinove.Count = 0 Then _questionKinds.Remove(StringTable.GetString(1027667830))
                era = hrdinove(heroIndex)(4)
                ids = hrdinove(heroIndex)(5).ToString.Split("|")
                candidates = New System.Collections.ArrayList
                For i As Byte = 0 To ids.Length - 1
                  If ids(i) <> String.Empty And Array.IndexOf(candidates.ToArray, ids(i)) = -1 Then candidates.Add(ids(i))
                Next
                Randomize() : pick = Math.Round(Rnd() * (candidates.Count - 1))
                authorIndex = candidates(pick)
                heroIds = autori(authorIndex)(11).ToString.Split("|")
                heroCandidates = New System.Collections.ArrayList
                heroCandidates.Add(heroIndex.ToString)
                For i As Short = 0 To heroIds.Length - 1
                  If heroIds(i) <> String.Empty Then
                    ' Every hero of the author leaves ans_hrdinove, the chosen hero among them, so
                    ' none of them can be drawn as a wrong answer; the check against heroIndex
                    ' compares by value through late binding.
                    If heroIds(i) <> heroIndex Then heroCandidates.Add(heroIds(i))
                    returnedAnswers.Add(heroIds(i))
                    ans_hrdinove.Remove(heroIds(i))
                  End If
                Next
                If SET_VICE_ODPOVEDI And heroCandidates.Count > 1 Then
                  Randomize() : correctCount = Math.Round(Rnd() * (heroCandidates.Count - 1)) + 1
                  If correctCount > (answerCount - 1) Then correctCount = (answerCount - 1)
                End If
                If correctCount >= answerCount / 2 Then
                  Randomize()
                  If Math.Round(Rnd() * 1) = 0 Then negated = True
                End If
                For i As Short = 0 To (correctCount - 1)
                  Randomize() : pick = Math.Round(Rnd() * (heroCandidates.Count - 1))
                  ' The first right answer is always heroCandidates(0), the chosen hero, so it is
                  ' shown whatever the rest of the draw gives.
                  If i = 0 Then pick = 0
                  If Not negated Then correctAnswers.Add(heroCandidates(pick))
                  shownAnswers.Add(heroCandidates(pick))
                  heroCandidates.RemoveAt(pick)
                Next
                ' Wrong heroes are drawn until answerCount is reached or ans_hrdinove runs out.
                For i As Short = 0 To (answerCount - correctCount - 1)
                  Randomize() : pick = Math.Round(Rnd() * (ans_hrdinove.Count - 1))
                  If negated Then correctAnswers.Add(ans_hrdinove(pick))
                  shownAnswers.Add(ans_hrdinove(pick))
                  returnedAnswers.Add(ans_hrdinove(pick))
                  ans_hrdinove.RemoveAt(pick)
                  If ans_hrdinove.Count = 0 Then Exit For
                Next
                ' The question texts name the chosen author by column 2.
                If Not negated Then
                  Randomize()
                  Select Case Math.Round(Rnd() * 4)
                    Case 2
                      If correctAnswers.Count > 1 Then
                        questionText = StringTable.GetString(1027669007) & autori(authorIndex)(2) & StringTable.GetString(1027667229)
                      Else
                        questionText = StringTable.GetString(1027669110) & autori(authorIndex)(2) & StringTable.GetString(1027667229)
                      End If
                    Case Else
                      If correctAnswers.Count > 1 Then
                        questionText = StringTable.GetString(1027669085) & autori(authorIndex)(2) & StringTable.GetString(1027656277)
                      Else
                        questionText = StringTable.GetString(1027669135) & autori(authorIndex)(2) & StringTable.GetString(1027656277)
                      End If
                  End Select
                Else
                  Randomize()
                  Select Case Math.Round(Rnd() * 4)
                    Case 2
                      If correctAnswers.Count > 1 Then
                        questionText = StringTable.GetString(1027669244) & autori(authorIndex)(2) & StringTable.GetString(1027667229)
                      Else
                        questionText = StringTable.GetString(1027669291) & autori(authorIndex)(2) & StringTable.GetString(1027667229)
                      End If
                    Case Else
                      If correctAnswers.Count > 1 Then
                        questionText = StringTable.GetString(1027669372) & autori(authorIndex)(2) & StringTable.GetString(1027656277)
                      Else
                        questionText = StringTable.GetString(1027669420) & autori(authorIndex)(2) & StringTable.GetString(1027656277)
                      End If
                  End Select
                End If
                For i As Short = 0 To returnedAnswers.Count - 1
                  ans_hrdinove.Add(returnedAnswers(i).ToString)
                Next
              ' Which heroes appear in a work: like the author sub-kind, but one of the hero's
              ' works from column 6 is chosen, its heroes in column 8 are the candidates, and the
              ' texts name the work by its title.
              Case StringTable.GetString(1027667072)
                Randomize() : pick = Math.Round(Rnd() * (ask_hrdinove.Count - 1))
                heroIndex = ask_hrdinove(pick)
                ask_hrdinove.RemoveAt(pick)
                ask_hrdinove_s_autorem.Remove(heroIndex.ToString)
                If ask_hrdinove.Count = 0 Then _questionKinds.Remove(StringTable.GetString(1027667830))
                era = hrdinove(heroIndex)(4)
                ids = hrdinove(heroIndex)(6).ToString.Split("|")
                candidates = New System.Collections.ArrayList
                For i As Byte = 0 To ids.Length - 1
                  If ids(i) <> String.Empty And Array.IndexOf(candidates.ToArray, ids(i)) = -1 Then candidates.Add(ids(i))
                Next
                Randomize() : pick = Math.Round(Rnd() * (candidates.Count - 1))
                workIndex = candidates(pick)
                heroIds = dila(workIndex)(8).ToString.Split("|")
                heroCandidates = New System.Collections.ArrayList
                heroCandidates.Add(heroIndex)
                For i As Short = 0 To heroIds.Length - 1
                  If heroIds(i) <> String.Empty Then
                    If heroIds(i) <> heroIndex Then
                      heroCandidates.Add(heroIds(i))
                    End If
                    returnedAnswers.Add(heroIds(i))
                    ans_hrdinove.Remove(heroIds(i))
                  End If
                Next
                ' Here the multiple-answer draw runs whenever there is any candidate; with one
                ' candidate, Math.Round(Rnd() * 0) + 1 always yields 1.
                If SET_VICE_ODPOVEDI And heroCandidates.Count > 0 Then
                  Randomize() : correctCount = Math.Round(Rnd() * (heroCandidates.Count - 1)) + 1
                  If correctCount > answerCount - 1 Then correctCount = (answerCount - 1)
                End If
                If correctCount >= answerCount / 2 Then
                  Randomize()
                  If Math.Round(Rnd() * 1) = 0 Then negated = True
                End If
                For i As Short = 0 To (correctCount - 1)
                  Randomize() : pick = Math.Round(Rnd() * (heroCandidates.Count - 1))
                  If i = 0 Then pick = 0
                  If Not negated Then correctAnswers.Add(heroCandidates(pick))
                  shownAnswers.Add(heroCandidates(pick))
                  heroCandidates.RemoveAt(pick)
                Next
                For i As Short = 0 To (answerCount - correctCount - 1)
                  Randomize() : pick = Math.Round(Rnd() * (ans_hrdinove.Count - 1))
                  If negated Then correctAnswers.Add(ans_hrdinove(pick))
                  shownAnswers.Add(ans_hrdinove(pick))
                  returnedAnswers.Add(ans_hrdinove(pick))
                  ans_hrdinove.RemoveAt(pick)
                  If ans_hrdinove.Count = 0 Then Exit For
                Next
                If Not negated Then
                  Randomize()
                  Select Case Math.Round(Rnd() * 4)
                    Case 2
                      If correctAnswers.Count > 1 Then
                        questionText = StringTable.GetString(1027669007) & dila(workIndex)(1) & StringTable.GetString(1027667229)
                      Else
                        questionText = StringTable.GetString(1027669110) & dila(workIndex)(1) & StringTable.GetString(1027667229)
                      End If
                    Case Else
                      If correctAnswers.Count > 1 Then
                        questionText = StringTable.GetString(1027669085) & dila(workIndex)(1) & StringTable.GetString(1027656277)
                      Else
                        questionText = StringTable.GetString(1027669135) & dila(workIndex)(1) & StringTable.GetString(1027656277)
                      End If
                  End Select
                Else
                  Randomize()
                  Select Case Math.Round(Rnd() * 4)
                    Case 2
                      If correctAnswers.Count > 1 Then
                        questionText = StringTable.GetString(1027669244) & dila(workIndex)(1) & StringTable.GetString(1027667229)
                      Else
                        questionText = StringTable.GetString(1027669291) & dila(workIndex)(1) & StringTable.GetString(1027667229)
                      End If
                    Case Else
                      If correctAnswers.Count > 1 Then
                        questionText = StringTable.GetString(1027669372) & dila(workIndex)(1) & StringTable.GetString(1027656277)
                      Else
                        questionText = StringTable.GetString(1027669420) & dila(workIndex)(1) & StringTable.GetString(1027656277)
                      End If
                  End Select
                End If
                For i As Short = 0 To (returnedAnswers.Count - 1)
                  ans_hrdinove.Add(returnedAnswers(i).ToString)
                Next
            End Select
            ' The entry takes heroQuestionType as its kind, not the general hero kind.
            _questions.Add(New String() {heroQuestionType, questionText, Join(shownAnswers.ToArray, StringTable.GetString(1027667021)), Join(correctAnswers.ToArray, StringTable.GetString(1027667021)), era})
            If ask_hrdinove.Count = 0 Then _questionKinds.Remove(StringTable.GetString(1027667830))
          ' Questions from texts ask which work a text comes from or, when the text has an author
          ' (column 0 not -1), sometimes who wrote it.
          Case StringTable.GetString(1027667252)
            '=== otázky z textů ===
            Randomize() : pick = Math.Round(Rnd() * (ask_texty.Count - 1))
            textIndex = ask_texty(pick)
            ask_texty.RemoveAt(pick)
            If ask_texty.Count = 0 Then _questionKinds.Remove(StringTable.GetString(1027667252))
            returnedAnswers = New System.Collections.ArrayList
            shownAnswers = New System.Collections.ArrayList
            ' Int truncates, so here answerCount runs from MIN up to MAX - 1 when MAX is larger;
            ' MIN 3 and MAX 5 give 3 or 4.
            answerCount = Int(Rnd() * (SET_POCET_ODPOVEDI_MAX - SET_POCET_ODPOVEDI_MIN) + SET_POCET_ODPOVEDI_MIN)
            correctCount = 1
            questionType = StringTable.GetString(1027667029)
            If CInt(texty(textIndex)(0)) > -1 Then
              ' Math.Round(Rnd() * 3) + 1 is 1 to 4 and even when the rounded value is 1 or 3,
              ' about half the draws, which switches to the author question; the stored kind
              ' follows questionType.
              Randomize() : If (Math.Round(Rnd() * 3) + 1) Mod 2 = 0 Then questionType = StringTable.GetString(1027667036)
            End If
            If questionType = StringTable.GetString(1027667029) Then
              ' The work question's answer is the text's work in column 1 and its era is the
              ' work's column 5; the works related to it in column 7 leave the pool, so they are
              ' not offered as wrong answers.
              textAnswer = texty(textIndex)(1)
              ans_dila.Remove(textAnswer.ToString)
              era = dila(textAnswer)(5)
              'povolené další odpovědi
              ids = dila(textAnswer)(7).ToString.Split("|")
              For i As Short = 0 To ids.Length - 1
                If ids(i) <> String.Empty Then
                  returnedAnswers.Add(ids(i))
                  ans_dila.Remove(ids(i))
                End If
              Next
              If answerCount > dila.Count Then answerCount = dila.Count
              ans_dila.Remove(textAnswer)
              For i As Short = 0 To answerCount - correctCount - 1
                Randomize() : pick = Math.Round(Rnd() * (ans_dila.Count - 1))
                returnedAnswers.Add(ans_dila(pick))
                shownAnswers.Add(ans_dila(pick))
                ans_dila.RemoveAt(pick)
              Next
            Else
              ' The authors of the related works of the text's work leave the author pool, each once
              ' and apart from the text's own author, and go back with the rest.
              ids = dila(texty(textIndex)(1))(7).ToString.Split("|")
              For i As Short = 0 To ids.Length - 1
                If ids(i) <> String.Empty AndAlso ans_autori.Contains(dila(ids(i))(6)) AndAlso dila(ids(i))(6) <> texty(textIndex)(0).ToString Then
                  authorId = dila(ids(i))(6)
                  returnedAnswers.Add(authorId)
                  ans_autori.Remove(authorId)
                End If
              Next
              ' The author question's answer is column 0, and its era comes from the text row
              ' itself (column 3).
              textAnswer = texty(textIndex)(0)
              ans_autori.Remove(textAnswer.ToString)
              era = texty(textIndex)(3)
              If answerCount > autori.Count Then answerCount = autori.Count
              ans_autori.Remove(textAnswer)
              For i As Short = 0 To answerCount - correctCount - 1
                Randomize() : pick = Math.Round(Rnd() * (ans_autori.Count - 1))
                returnedAnswers.Add(ans_autori(pick))
                shownAnswers.Add(ans_autori(pick))
                ans_autori.RemoveAt(pick)
              Next
            End If
            ' The right answer goes last among the offered answers and into returnedAnswers, so
            ' the pool gets it back with the rest.
            shownAnswers.Add(textAnswer) : returnedAnswers.Add(textAnswer)
            questionText = String.Empty
            ' The question text is one of two openings, chosen by the sub-kind, followed by the
            ' text from column 2 and a suffix.
            If questionType = StringTable.GetString(1027667029) Then questionText = StringTable.GetString(1027669479) Else questionText = StringTable.GetString(1027669452)
            questionText &= texty(textIndex)(2) & StringTable.GetString(1027656277)
            ' Unlike the other kinds, this entry has six fields: column 4 of the text sits at
            ' index 4 and the era moves to index 5; the right answer is the single index
            ' textAnswer.
            _questions.Add(New String() {questionType, questionText, Join(shownAnswers.ToArray, StringTable.GetString(1027667021)), textAnswer, texty(textIndex)(4), era})
            ' The sub-kind decides which pool the returned indexes belong to.
            If questionType = StringTable.GetString(1027667029) Then
              For i As Short = 0 To (returnedAnswers.Count - 1)
                ans_dila.Add(returnedAnswers(i).ToString)
              Next
            Else
              For i As Short = 0 To (returnedAnswers.Count - 1)
                ans_autori.Add(returnedAnswers(i))
              Next
            End If
          ' A riddle row gives its own question text (column 0), its author (column 1) as the one
          ' right answer and its era (column 2); wrong authors come from ans_autori and all return
          ' after the entry is stored.
          Case StringTable.GetString(1027667137)
            '--- hádanky: najdi autora ---
            shownAnswers = New System.Collections.ArrayList
            Randomize() : pick = Math.Round(Rnd() * (ask_hadanky.Count - 1))
            riddleIndex = ask_hadanky(pick)
            ask_hadanky.RemoveAt(pick)
            If ask_hadanky.Count = 0 Then _questionKinds.Remove(StringTable.GetString(1027667137))
            authorIndex = hadanky(riddleIndex)(1)
            returnedAnswers = New System.Collections.ArrayList
            returnedAnswers.Add(authorIndex.ToString)
            shownAnswers.Add(authorIndex.ToString)
            ans_autori.Remove(authorIndex.ToString)
            answerCount = Int(Rnd() * (SET_POCET_ODPOVEDI_MAX - SET_POCET_ODPOVEDI_MIN) + SET_POCET_ODPOVEDI_MIN)
            correctCount = 1
            If answerCount > autori.Count Then answerCount = autori.Count
            For i As Short = 0 To answerCount - correctCount - 1
              Randomize() : pick = Math.Round(Rnd() * (ans_autori.Count - 1))
              returnedAnswers.Add(ans_autori(pick))
              shownAnswers.Add(ans_autori(pick))
              ans_autori.RemoveAt(pick)
            Next
            era = hadanky(riddleIndex)(2)
            questionText = hadanky(riddleIndex)(0)
            _questions.Add(New String() {questionType, questionText, Join(shownAnswers.ToArray, StringTable.GetString(1027667021)), authorIndex, era})
            For i As Short = 0 To returnedAnswers.Count - 1
              ans_autori.Add(returnedAnswers(i))
            Next
          ' Choice rows carry their own text, offered answers and right answers in columns 1, 3
          ' and 4, which are stored as they are without touching any pool.
          Case StringTable.GetString(1027667144)
            '-- otázky z výběru --
            Randomize() : pick = Math.Round(Rnd() * (ask_vyber.Count - 1))
            choiceIndex = ask_vyber(pick)
            ask_vyber.RemoveAt(pick)
            If ask_vyber.Count = 0 Then _questionKinds.Remove(StringTable.GetString(1027667144))
            era = vyber(choiceIndex)(2)
            _questions.Add(New String() {questionType, vyber(choiceIndex)(1), vyber(choiceIndex)(3), vyber(choiceIndex)(4), era})
          ' Own questions list their right answer indexes in column 3 and name in column 1 the
          ' table those indexes belong to, which picks the pool for the wrong answers.
          Case StringTable.GetString(1027667823)
            'vlastní otázky
            correctAnswers = New System.Collections.ArrayList
            shownAnswers = New System.Collections.ArrayList
            returnedAnswers = New System.Collections.ArrayList
            Randomize() : pick = Math.Round(Rnd() * (ask_otazky.Count - 1))
            questionIndex = ask_otazky(pick)
            ask_otazky.RemoveAt(pick)
            era = otazky(questionIndex)(4)
            If ask_otazky.Count = 0 Then _questionKinds.Remove(StringTable.GetString(1027667823))
            Randomize() : answerCount = Math.Round(Rnd() * (SET_POCET_ODPOVEDI_MAX - SET_POCET_ODPOVEDI_MIN) + SET_POCET_ODPOVEDI_MIN)
            correctCount = 1
            ids = otazky(questionIndex)(3).ToString.Split("|")
            ' With column 5 true every listed index is right; otherwise correctCount is
            ' Math.Round(Rnd() * upper + 1), so three listed ids (upper 2) give 1, 2 or 3, and
            ' only the first correctCount ids are used.
            If otazky(questionIndex)(5) Then
              correctCount = ids.GetUpperBound(0) + 1
            Else
              Randomize() : correctCount = Math.Round(Rnd() * ids.GetUpperBound(0) + 1)
            End If
            Select Case otazky(questionIndex)(1)
              Case StringTable.GetString(1027656644), StringTable.GetString(1027655808), StringTable.GetString(1027655940)
                ' Author answers: all listed ids leave ans_autori first, so even right ids left
                ' unused are not drawn as wrong answers.
                If answerCount > ans_autori.Count Then answerCount = ans_autori.Count
                For i As Short = 0 To (ids.Length - 1)
                  returnedAnswers.Add(ids(i))
                  ans_autori.Remove(ids(i))
                Next
                For i As Short = 0 To (correctCount - 1)
                  correctAnswers.Add(ids(i))
                  shownAnswers.Add(ids(i))
                Next
                For i As Short = 0 To (answerCount - correctCount - 1)
                  pick = Math.Round(Rnd() * (ans_autori.Count - 1))
                  authorIndex = ans_autori(pick)
                  shownAnswers.Add(authorIndex.ToString)
                  returnedAnswers.Add(authorIndex.ToString)
                  ans_autori.Remove(authorIndex.ToString)
                Next
              Case StringTable.GetString(1027655731), StringTable.GetString(1027655753)
                ' Work answers: only the right ids that will be shown leave ans_dila.
                If answerCount > ans_dila.Count Then answerCount = ans_dila.Count
                For i As Short = 0 To (correctCount - 1)
                  returnedAnswers.Add(ids(i))
                  ans_dila.Remove(ids(i))
                Next
                For i As Short = 0 To (correctCount - 1)
                  correctAnswers.Add(ids(i))
                  shownAnswers.Add(ids(i))
                Next
                For i As Short = 0 To (answerCount - correctCount - 1)
                  pick = Math.Round(Rnd() * (ans_dila.Count - 1))
                  workIndex = ans_dila(pick)
                  shownAnswers.Add(workIndex.ToString)
                  returnedAnswers.Add(workIndex.ToString)
                  ans_dila.Remove(workIndex.ToString)
                Next
              Case StringTable.GetString(1027655769)
                ' Place answers: the shown right ids leave ans_mista, and wrong ones are removed
                ' by position as they are drawn.
                If answerCount > ans_mista.Count Then answerCount = ans_mista.Count
                For i As Short = 0 To (correctCount - 1)
                  correctAnswers.Add(ids(i))
                  shownAnswers.Add(ids(i))
                  returnedAnswers.Add(ids(i))
                  ans_mista.Remove(ids(i))
                Next
                For i As Short = 0 To (answerCount - correctCount - 1)
                  pick = Math.Round(Rnd() * (ans_mista.Count - 1))
                  placeIndex = ans_mista(pick)
                  shownAnswers.Add(placeIndex.ToString)
                  returnedAnswers.Add(placeIndex.ToString)
                  ans_mista.RemoveAt(pick)
                Next
              Case StringTable.GetString(1027656668)
                ' mistaCZ answers take every listed id out of the pool, as with authors.
                If answerCount > ans_mistaCZ.Count Then answerCount = ans_mistaCZ.Count
                For i As Short = 0 To (ids.Length - 1)
                  returnedAnswers.Add(ids(i))
                  ans_mistaCZ.Remove(ids(i))
                Next
                For i As Short = 0 To (correctCount - 1)
                  correctAnswers.Add(ids(i))
                  shownAnswers.Add(ids(i))
                Next
                For i As Short = 0 To (answerCount - correctCount - 1)
                  pick = Math.Round(Rnd() * (ans_mistaCZ.Count - 1))
                  placeCzIndex = ans_mistaCZ(pick)
                  shownAnswers.Add(placeCzIndex.ToString)
                  returnedAnswers.Add(placeCzIndex.ToString)
                  ans_mistaCZ.Remove(placeCzIndex.ToString)
                Next
              Case StringTable.GetString(1027655877)
                ' umeni answers take out only the right ids that are shown.
                If answerCount > ans_umeni.Count Then answerCount = ans_umeni.Count
                For i As Short = 0 To (correctCount - 1)
                  correctAnswers.Add(ids(i))
                  shownAnswers.Add(ids(i))
                  returnedAnswers.Add(ids(i))
                  ans_umeni.Remove(ids(i))
                Next
                For i As Short = 0 To (answerCount - correctCount - 1)
                  pick = Math.Round(Rnd() * (ans_umeni.Count - 1))
                  artIndex = ans_umeni(pick)
                  shownAnswers.Add(artIndex.ToString)
                  returnedAnswers.Add(artIndex.ToString)
                  ans_umeni.RemoveAt(pick)
                Next
            End Select
            ' A copy of the stored question text is given its plural or singular forms, so the text
            ' in otazky keeps its placeholders for a later quiz.
            questionText = otazky(questionIndex)(2).ToString
            ' More than one right answer replaces each of five placeholders with one set of forms;
            ' a single right answer uses the other set.
            If correctAnswers.Count > 1 Then
              questionText = questionText.Replace(StringTable.GetString(1027668529), StringTable.GetString(1027668484))
              questionText = questionText.Replace(StringTable.GetString(1027668497), StringTable.GetString(1027668508))
              questionText = questionText.Replace(StringTable.GetString(1027668587), StringTable.GetString(1027656381))
              questionText = questionText.Replace(StringTable.GetString(1027668599), StringTable.GetString(1027656373))
              questionText = questionText.Replace(StringTable.GetString(1027668547), StringTable.GetString(1027668563))
            Else
              questionText = questionText.Replace(StringTable.GetString(1027668529), StringTable.GetString(1027668568))
              questionText = questionText.Replace(StringTable.GetString(1027668497), StringTable.GetString(1027656450))
              questionText = questionText.Replace(StringTable.GetString(1027668587), StringTable.GetString(1027656443))
              questionText = questionText.Replace(StringTable.GetString(1027668599), StringTable.GetString(1027656545))
              questionText = questionText.Replace(StringTable.GetString(1027668547), StringTable.GetString(1027668647))
            End If
            ' The kind is a fixed StringTable prefix followed by the answer kind from column 1;
            ' AnswerTexts strips the prefix to find the table.
            _questions.Add(New String() {StringTable.GetString(1027655856) & otazky(questionIndex)(1), questionText, Join(shownAnswers.ToArray, StringTable.GetString(1027667021)), Join(correctAnswers.ToArray, StringTable.GetString(1027667021)), era})
            ' Each returned index goes back to the pool it came from, chosen again by column 1.
            For i As Short = 0 To (returnedAnswers.Count - 1)
              Select Case otazky(questionIndex)(1)
                Case StringTable.GetString(1027656644), StringTable.GetString(1027655808), StringTable.GetString(1027655940)
                  ans_autori.Add(returnedAnswers(i))
                Case StringTable.GetString(1027655731), StringTable.GetString(1027655753)
                  ans_dila.Add(returnedAnswers(i))
                Case StringTable.GetString(1027655769)
                  ans_mista.Add(returnedAnswers(i))
                Case StringTable.GetString(1027656668)
                  ans_mistaCZ.Add(returnedAnswers(i))
                Case StringTable.GetString(1027655877)
                  ans_umeni.Add(returnedAnswers(i))
              End Select
            Next
        End Select
        ' parts holds the offered answers of the entry just added, split on "|".
        parts = _questions(questionNumber)(2).ToString.Split("|")
        ' The offered and right answers are kept as the texts of what they index: the texts the
        ' answer boxes show, which SaveCurrentAnswer stores and ShowResults compares.
        Dim entry() As String = _questions(questionNumber)
        ' entry refers to the same array that _questions holds, so these assignments change the
        ' stored entry in place.
        entry(2) = AnswerTexts(entry(0), parts)
        entry(3) = AnswerTexts(entry(0), entry(3).Split("|"c))
      Next
      ' _questionCount can be below SET_POCET_OTAZEK when the kinds ran out early.
      _questionCount = _questions.Count
      '=== oznámení, že není dostatek otázek k dalšímu hraní ===
      If _questions.Count = 0 Then
        ' With no question at all the player is told so, and the main menu is shown once the
        ' message returns OK.
        If ShowMessage(StringTable.GetString(1027668654), MessageButtons.OK) = System.Windows.Forms.DialogResult.OK Then
          SwitchScreen(obrazovky.hlavni_menu)
        End If
      End If
      CountDuplicates()
    Catch ex As System.Exception
      ' A failure is logged. _questions keeps whatever questions were added before it, and the
      ' count follows them.
      ErrorLog.Write(ex.ToString)
      _questionCount = _questions.Count
    End Try
  End Sub

  ''' <summary>
  ''' The names or titles that the indexes of an entry's answers stand for, joined by "|". The
  ''' entry's kind tells what they index; a kind that holds no indexes keeps its answers.
  ''' </summary>
  Private Function AnswerTexts(ByVal kind As String, ByVal ids() As String) As String
    ' column stays 0 for hrdinove, mista, mistaCZ and umeni; authors and works are read from
    ' column 1.
    Dim source As ArrayList, column As Short = 0
    ' Own-question kinds carry a prefix before their answer kind; it is removed here so they match
    ' the same cases as the built-in kinds.
    If kind.StartsWith(StringTable.GetString(1027655856)) Then kind = kind.Substring(StringTable.GetString(1027655856).Length)
    Select Case kind
      ' Kinds whose answers are author indexes: the work question, the hero-to-author sub-kind,
      ' the text-author sub-kind, riddles and three own-question answer kinds.
      Case StringTable.GetString(1027667808), StringTable.GetString(1027667115), StringTable.GetString(1027667036), StringTable.GetString(1027667137), StringTable.GetString(1027656644), StringTable.GetString(1027655808), StringTable.GetString(1027655940)
        source = autori : column = 1
      ' Kinds whose answers are work indexes: the author question, the hero-to-work sub-kind, the
      ' text-work sub-kind and two own-question answer kinds.
      Case StringTable.GetString(1027667737), StringTable.GetString(1027667122), StringTable.GetString(1027667029), StringTable.GetString(1027655731), StringTable.GetString(1027655753)
        source = dila : column = 1
      ' Both sub-kinds that offer heroes index hrdinove.
      Case StringTable.GetString(1027667129), StringTable.GetString(1027667072)
        source = hrdinove
      Case StringTable.GetString(1027655769)
        source = mista
      Case StringTable.GetString(1027656668)
        source = mistaCZ
      Case StringTable.GetString(1027655877)
        source = umeni
      ' Any other kind is joined back unchanged, with no lookup.
      Case Else
        Return Join(ids, StringTable.GetString(1027667021))
    End Select
    For i As Short = 0 To ids.Length - 1
      ' Each non-empty id is replaced, in the caller's array, by the chosen column of its row; an
      ' id that is not a number or lies outside the table throws, and the handler in PrepareQuiz
      ' logs it.
      If ids(i) <> String.Empty Then ids(i) = source(CInt(ids(i)))(column)
    Next
    Return Join(ids, StringTable.GetString(1027667021))
  End Function

End Class
