''' <summary>
''' The robot's turn. MainLoop calls PlayRobot after it has cleared the per-turn flags, so the
''' robot draws, melds, lays off and discards under the same limits as the player.
''' </summary>
Module ModRobot

    ''' <summary>
    ''' One turn: draw a card, meld at most one run and one set, lay off at most one card, discard,
    ''' then give the player the turn through MainLoop.
    ''' </summary>
    Public Sub PlayRobot()
        Dim Meld(2) As Short
        Dim Pass As Byte

        RobotsTurn = True
        RobotDraws()

        ' A discard taken from below the top is held in MultipleIndexTakenR, and FindMeld then
        ' looks only for melds holding it, so it is melded on the first pass.
        For Pass = 1 To 2
            If CheckMeldFree() = 0 Then Exit For
            If Not CardRunTaken AndAlso FindMeld(True, MultipleIndexTakenR, Meld) Then
                CardRunTaken = True
                RobotMelds(Meld, True)
            ElseIf Not CardSetTaken AndAlso FindMeld(False, MultipleIndexTakenR, Meld) Then
                CardSetTaken = True
                RobotMelds(Meld, False)
            End If
            If TurnEnded() Then Exit Sub
        Next Pass

        If Not CardAddtaken Then
            RobotLaysOff()
            If TurnEnded() Then Exit Sub
        End If

        If GetNumCardsHand(Players.Robot) > 0 Then
            Dim C As Short = LoosestCard()
            If C > 0 Then AddDiscard(C, Players.Robot)
            If TurnEnded() Then Exit Sub
        End If

        RobotsTurn = False
        PlayersTurn = True
        MainLoop()
    End Sub

    ''' <summary>
    ''' True when the game is over, or when a hand emptied and AnyWinner has already dealt the next
    ''' round and played on from there, which leaves RobotsTurn False.
    ''' </summary>
    Private Function TurnEnded() As Boolean
        Return GameStarted = False Or HandWon = True Or RobotsTurn = False
    End Function

    ''' <summary>
    ''' Takes the highest discard that melds with two cards in the robot's hand, with every card
    ''' above it; otherwise the robot draws from the stock.
    ''' </summary>
    Private Sub RobotDraws()
        Dim Meld(2) As Short
        Dim P As Short
        Dim C As Short

        NCInDiscard = GetNumCardsDiscard()
        If CheckMeldFree() > 0 Then
            For P = NCInDiscard To 1 Step -1
                C = HandDiscards(P).CardNumber
                If FindMeld(True, C, Meld) OrElse FindMeld(False, C, Meld) Then
                    ' A card below the top must be melded this turn.
                    If P < NCInDiscard Then MultipleIndexTakenR = C
                    DiscardTaken = C
                    MoveDiscardsHand(P, Players.Robot)
                    Exit Sub
                End If
            Next P
        End If

        C = GetSingleCard()
        Cards(C).Position = CardPosition.BotsHand
        CardSndSlow()
        SortNorth()
        NCInStock = GetNumCardsStock()
        NCHand(Players.Robot) = GetNumCardsHand(Players.Robot)
        PointsHand(Players.Robot) = GetPointsHand(Players.Robot)
        Table.LblInstock.Text = "Stock: " & CStr(NCInStock)
        PlacePackStock()
    End Sub

    ''' <summary>
    ''' Finds three cards in the robot's hand that make a run (one suit in sequence, A-2-3 up to
    ''' Q-K-A) or a set (one value). A card Needed above 0 counts as held and must be in the meld.
    ''' </summary>
    Private Function FindMeld(ByVal IsRun As Boolean, ByVal Needed As Short, ByVal Meld() As Short) As Boolean
        Dim S, V, S1, S2, S3 As Short
        If IsRun Then
            For S = 0 To 3
                For V = 1 To 12
                    ' The third card of Q-K-A wraps round to the suit's Ace.
                    If Usable(S * 13 + V, S * 13 + V + 1, S * 13 + (V + 1) Mod 13 + 1, Needed, Meld) Then Return True
                Next V
            Next S
        Else
            ' Each choice of three suits out of four, for each value.
            For V = 1 To 13
                For S1 = 0 To 1
                    For S2 = S1 + 1 To 2
                        For S3 = S2 + 1 To 3
                            If Usable(V + 13 * S1, V + 13 * S2, V + 13 * S3, Needed, Meld) Then Return True
                        Next S3
                    Next S2
                Next S1
            Next V
        End If
        Return False
    End Function

    Private Function Usable(ByVal C1 As Short, ByVal C2 As Short, ByVal C3 As Short, ByVal Needed As Short, ByVal Meld() As Short) As Boolean
        If Needed > 0 AndAlso C1 <> Needed AndAlso C2 <> Needed AndAlso C3 <> Needed Then Return False
        For Each C As Short In New Short() {C1, C2, C3}
            If C <> Needed AndAlso Cards(C).Position <> CardPosition.BotsHand Then Return False
        Next C
        Meld(0) = C1
        Meld(1) = C2
        Meld(2) = C3
        Return True
    End Function

    ''' <summary>
    ''' Puts three cards into a free meld slot as LblMakeMeld_Click does for the player, but marked
    ''' MeldedB and scored for the robot.
    ''' </summary>
    Private Sub RobotMelds(ByVal Meld() As Short, ByVal IsRun As Boolean)
        Dim FreeMeld As Byte = CheckMeldFree()
        Melds(FreeMeld).Started = True
        Melds(FreeMeld).TheTopCard = Cards(Meld(0)).Value
        Melds(FreeMeld).TheBottomCard = Cards(Meld(2)).Value
        If IsRun Then
            Melds(FreeMeld).MeldRuns = True
            Melds(FreeMeld).TheMeldSuit = Cards(Meld(0)).Suit
        Else
            Melds(FreeMeld).MeldSets = True
        End If
        Melds(FreeMeld).NumCardsMelded = 3
        Melds(FreeMeld).Finished = True
        For Each C As Short In Meld
            Cards(C).InMeld(FreeMeld) = True
            Cards(C).Position = CardPosition.InMeld
            Cards(C).MeldedB = True
            If C = MultipleIndexTakenR Then MultipleIndexTakenR = 0
        Next C
        RecountRobot()
        ' SortMeldsRun lays out sets too, and it ends the round when this meld empties the hand.
        SortMeldsRun(FreeMeld)
    End Sub

    Private Sub RecountRobot()
        NCHand(Players.Robot) = GetNumCardsHand(Players.Robot)
        MeldPoints(Players.Robot) = GetMeldScores(Players.Robot)
        PointsHand(Players.Robot) = GetPointsHand(Players.Robot)
        Table.LblMeldScoresB.Text = "Meld Points: " & MeldPoints(Players.Robot)
    End Sub

    ''' <summary>
    ''' Lays off the first card that fits a started meld, by the rules of CheckCanAddToMeld: a set
    ''' takes its value, a run the next card of its suit below its top or above its bottom.
    ''' </summary>
    Private Sub RobotLaysOff()
        Dim M, C As Short
        Dim Fits As Boolean
        For M = 1 To 15
            If Melds(M).Started Then
                For C = 1 To 52
                    If Cards(C).Position = CardPosition.BotsHand Then
                        If Melds(M).MeldSets Then
                            Fits = Cards(C).Value = Cards(Melds(M).TheTopCard).Value
                        Else
                            Fits = Cards(C).Suit = Melds(M).TheMeldSuit AndAlso _
                                (Cards(C).Value = Cards(Melds(M).TheBottomCard).Value + 1 Or _
                                 Cards(C).Value = Cards(Melds(M).TheTopCard).Value - 1)
                        End If
                        If Fits Then
                            CardAddtaken = True
                            Melds(M).NumCardsMelded += 1
                            Cards(C).MeldedB = True
                            Cards(C).Position = CardPosition.InMeld
                            Cards(C).InMeld(M) = True
                            RecountRobot()
                            SortMeldsRun(M)
                            Exit Sub
                        End If
                    End If
                Next C
            End If
        Next M
    End Sub

    ''' <summary>
    ''' The card to throw away: the one with fewest partners in the hand (same value, or same suit
    ''' within two), the highest scoring of those, never the discard just taken.
    ''' </summary>
    Private Function LoosestCard() As Short
        Dim Best As Short = 0
        Dim BestPartners As Short = 99
        Dim Partners As Short
        For C As Short = 1 To 52
            If Cards(C).Position = CardPosition.BotsHand And C <> DiscardTaken Then
                Partners = 0
                For O As Short = 1 To 52
                    If O <> C And Cards(O).Position = CardPosition.BotsHand Then
                        If Cards(O).Value = Cards(C).Value Or _
                        (Cards(O).Suit = Cards(C).Suit And Math.Abs(Cards(O).Value - Cards(C).Value) <= 2) Then
                            Partners += 1
                        End If
                    End If
                Next O
                If Partners < BestPartners OrElse _
                (Partners = BestPartners AndAlso Cards(C).ScoreValue > Cards(Best).ScoreValue) Then
                    Best = C
                    BestPartners = Partners
                End If
            End If
        Next C
        Return Best
    End Function

End Module
