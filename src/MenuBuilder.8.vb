Imports scg = System.Collections.Generic

Partial Public NotInheritable Class MenuBuilder
    Public CurrentItem As Short
    Public TitleCount As Short
    Public PlaceCount As Short
    Public Phase As Short
    Public ItemCount As Short
    Public Anchor As Short

    ''' <summary>
    ''' Použité pouze pro místo (zjištení že je místo dáno v paměti a pokud ne tak se uloží)
    ''' </summary>
    ''' <param name="nazev">název místa</param>
    ''' <param name="tazane">jestli je toto místo tázané</param>
    Public Sub RegisterMistakeCz(ByVal nazev As String, ByVal tazane As Boolean)
        Dim index As Short = CShort(FindIndex(nazev, AppContext.qq().qy().arr_mistacz.ToArray))
        If index = -1 Then
            AppContext.qq().qy().arr_mistacz.Add(nazev)
            AppContext.qq().qy().mistaCZ.Add(New String() {nazev, tazane, Level})
            PlaceCount = AppContext.qq().qy().mistaCZ.Count
            If Not tazane Then AppContext.qq().qy().pocet_netazanych_mistcz += 1S
        Else
            ' A duplicate name only sets PlaceCount to its 1-based position. The stored flag,
            ' level and unasked counter stay as first registered.
            PlaceCount = index + 1S
        End If
    End Sub

    ''' <summary>
    ''' Zjistí, zda je místo dáno v paměti, a pokud ne, tak se uloží
    ''' </summary>
    ''' <param name="nazev">název místa</param>
    ''' <param name="tazane">jestli je toto místo tázané</param>
    Public Sub RegisterMistake(ByVal nazev As String, ByVal tazane As Boolean)
        Dim index As Short = CShort(FindIndex(nazev, AppContext.qq().qy().arr_mista.ToArray))
        If index = -1 Then
            AppContext.qq().qy().arr_mista.Add(nazev)
            AppContext.qq().qy().mista.Add(New String() {nazev, tazane, Level})
            TitleCount = AppContext.qq().qy().mista.Count
            If Not tazane Then AppContext.qq().qy().pocet_netazanych_mist += 1S
        Else
            TitleCount = index + 1S
        End If
    End Sub

    ''' <summary>
    ''' Přidá hrdinu, nebo ho propojí s dalším autorem a dílem
    ''' </summary>
    ''' <param name="jmeno"></param>
    ''' <param name="popis"></param>
    ''' <param name="tazany"></param>
    ''' <param name="priznak"></param>
    Public Sub RegisterHero(ByVal jmeno As String, ByVal popis As String, ByVal tazany As Boolean, ByVal priznak As Boolean)
        Dim index As Integer = Array.IndexOf(AppContext.qq().qy().arr_hrdinove.ToArray, jmeno)
        If index = -1 Then
            ' SelectedIndex and CurrentItem are 1-based, so subtracting 1 gives the autori and
            ' dila row. A value of 0 or less means no author or no work, which leaves columns 5
            ' and 6 empty.
            AppContext.qq().qy().hrdinove.Add(New String() {jmeno, popis, (SelectedIndex - 1).ToString & Localizer.dk(1027656205) & (CurrentItem - 1).ToString, tazany, Level, If(SelectedIndex - 1 > -1, (SelectedIndex - 1).ToString, String.Empty), If(CurrentItem - 1 > -1, (CurrentItem - 1).ToString, String.Empty), priznak.ToString})
            ' arr_hrdinove must keep the same order as hrdinove, because the index found in it is
            ' used to address hrdinove rows.
            AppContext.qq().qy().arr_hrdinove.Add(jmeno)
            ' Phase first holds the new hero's 0-based index so it can be written into the author
            ' and work link lists. It is raised to the 1-based position afterwards.
            Phase = AppContext.qq().qy().hrdinove.Count - 1
            If Not tazany Then AppContext.qq().qy().pocet_netazanych_hrdinu += 1S
            If SelectedIndex - 1 > -1 Then
                ' Each link list is split on "|", a number is added only if it is missing, and a
                ' separator goes before it only when the list is not empty.
                If Array.IndexOf(AppContext.qq().qy().autori(SelectedIndex - 1)(11).ToString.Split("|"c), Phase.ToString) = -1 Then AppContext.qq().qy().autori(SelectedIndex - 1)(11) &= IIf(AppContext.qq().qy().autori(SelectedIndex - 1)(11) <> String.Empty, Localizer.dk(1027667021), String.Empty) & Phase.ToString
            End If
            If CurrentItem - 1 > -1 Then
                If Array.IndexOf(AppContext.qq().qy().dila(CurrentItem - 1)(8).ToString.Split("|"c), Phase.ToString) = -1 Then AppContext.qq().qy().dila(CurrentItem - 1)(8) &= IIf(AppContext.qq().qy().dila(CurrentItem - 1)(8) <> String.Empty, Localizer.dk(1027667021), String.Empty) & Phase.ToString
            End If
            ' Phase ends as the hero's 1-based position in both branches. For example, with 4
            ' heroes already stored, the new one has index 4 and Phase becomes 5.
            Phase += 1
        Else
            Dim casti As String() = AppContext.qq().qy().hrdinove(index)(2).ToString.Split("|"c)
            Dim tgjr As String = SelectedIndex - 1 & Localizer.dk(1027656205) & (CurrentItem - 1).ToString
            ' Links are added only for an author-work pair not yet in column 2. Repeating a pair
            ' changes nothing.
            If Array.IndexOf(casti, tgjr) = -1 Then
                AppContext.qq().qy().hrdinove(index)(2) &= Localizer.dk(1027667021) & tgjr
                If SelectedIndex - 1 > -1 Then
                    If Array.IndexOf(AppContext.qq().qy().hrdinove(index)(5).ToString.Split("|"c), (SelectedIndex - 1).ToString) = -1 Then AppContext.qq().qy().hrdinove(index)(5) &= IIf(AppContext.qq().qy().hrdinove(index)(5) <> String.Empty, Localizer.dk(1027667021), String.Empty) & (SelectedIndex - 1).ToString
                    If Array.IndexOf(AppContext.qq().qy().autori(SelectedIndex - 1)(11).ToString.Split("|"c), index.ToString) = -1 Then AppContext.qq().qy().autori(SelectedIndex - 1)(11) &= IIf(AppContext.qq().qy().autori(SelectedIndex - 1)(11) <> String.Empty, Localizer.dk(1027667021), String.Empty) & index.ToString
                End If
                If CurrentItem - 1 > -1 Then
                    If Array.IndexOf(AppContext.qq().qy().hrdinove(index)(6).ToString.Split("|"c), (CurrentItem - 1).ToString) = -1 Then AppContext.qq().qy().hrdinove(index)(6) &= IIf(AppContext.qq().qy().hrdinove(index)(6) <> String.Empty, Localizer.dk(1027667021), String.Empty) & (CurrentItem - 1).ToString
                    If Array.IndexOf(AppContext.qq().qy().dila(CurrentItem - 1)(8).ToString.Split("|"c), index.ToString) = -1 Then AppContext.qq().qy().dila(CurrentItem - 1)(8) &= IIf(AppContext.qq().qy().dila(CurrentItem - 1)(8) <> String.Empty, Localizer.dk(1027667021), String.Empty) & index.ToString
                End If
            End If
            Phase = index + 1
        End If
    End Sub

    Public Sub RegisterArt(ByVal nazev As String)
        AppContext.qq().qy().umeni.Add(New String() {nazev, Level})
        ' Names are not checked for duplicates, so ItemCount counts calls.
        ItemCount += 1S
    End Sub

    ''' <summary>
    ''' Vrací index hledaného prvku v daném poli, nebo -1
    ''' </summary>
    Public Function FindIndex(ByVal hledany As String, ByVal pole As Object) As Object
        Dim index As Short = -1S
        ' CShort throws OverflowException if the list holds more than 32767 items.
        index = CShort(Array.IndexOf(CType(pole, Array), hledany))
        Return index
    End Function

    ''' <summary>
    ''' Nulifikuje název a vybraný index
    ''' </summary>
    Private Sub Reset()
        Hint = String.Empty
        ' Setting -1 means no author is selected.
        SelectedIndex = -1S
    End Sub

    Public Sub RegisterRiddle(ByVal text As String)
        AppContext.qq().qy().hadanky.Add(New String() {text, SelectedIndex - 1, Level})
    End Sub

    ''' <summary>
    ''' Uloží do Anchor index, který má vracet
    ''' </summary>
    Public Sub SelectIndex(ByVal volba As IndexChoice)
        ' Any other choice leaves Anchor unchanged.
        Select Case volba
            Case IndexChoice.žena
                Anchor = SelectedIndex
            Case IndexChoice.muž
                Anchor = CurrentItem
        End Select
    End Sub

#Region "Enumy"
    Public Enum Gender As Integer
        Male = 0
        zena = 1
    End Enum
#End Region
End Class
