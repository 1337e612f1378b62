''' <summary>
''' Keeps the discard row in two places: in Cards, as Position InDiscard with PosInRowDiscard, and
''' in HandDiscards slots holding card number, suit and value. MoveDiscardsHand gives the run of
''' cards from one row position to the end to either side and then redraws the row and that hand.
''' SortDiscard draws the row in PosInRowDiscard order, and PlacePackDeal stacks the stock face
''' down. The discard count always comes from a scan of Position.
''' </summary>
Module ModDealingDiscards

    ''' <summary>
    ''' Stacks the stock face down from (368,255), one pixel right and down per card after rounding,
    ''' without changing visibility.
    ''' </summary>
    Sub PlacePackDeal()

        Dim TopPos As Short = 255
        Dim SideToSidePos As Short = 368
        For J As Short = 1 To 52
            If Cards(J).Position = CardPosition.InStock Then
                TheCards(J).Location = New Point(SideToSidePos, TopPos)
                SideToSidePos = SideToSidePos + 0.51
                TopPos = TopPos + 0.51
                TheCards(J).Image = My.Resources.CB1
            End If
        Next J

    End Sub
    ''' <summary>
    ''' Takes slots CardPosRow to the end; with 5 discards and CardPosRow 3, slots 3, 4 and 5 move.
    ''' The For bound is read once, so later recounts do not shorten the loop.
    ''' </summary>
    Sub MoveDiscardsHand(ByVal CardPosRow As Short, ByVal Who As Players)

        NCInDiscard = GetNumCardsDiscard()

        For K As Short = CardPosRow To NCInDiscard
            HandDiscards(K).PositionInRow = 0
            ' The card's old row position is kept before its slot is cleared.
            Cards(HandDiscards(K).CardNumber).OldPosInRowDiscard = K
            ' The robot's cards are shown face down at one spot, and its hand is redrawn after
            ' each card.
            If Who = Players.Robot Then
                TheCards(HandDiscards(K).CardNumber).Image = My.Resources.CB1
                TheCards(HandDiscards(K).CardNumber).Location = New Point(246, 165)
                TheCards(HandDiscards(K).CardNumber).BringToFront()
                Cards(HandDiscards(K).CardNumber).Position = CardPosition.BotsHand
                SortDiscard()
                NCHand(Players.Robot) = ModDealingCards.GetNumCardsHand(Players.Robot)
                NCInDiscard = GetNumCardsDiscard()
                Table.LblDiscards.Text = "Discards: " & CStr(NCInDiscard)
                PointsHand(Players.Robot) = ModDealingCards.GetPointsHand(Players.Robot)
                ModDealingCards.SortNorth()

            End If
            If Who = Players.Player Then
                TheCards(HandDiscards(K).CardNumber).Location = New Point(148, 243)
                TheCards(HandDiscards(K).CardNumber).BringToFront()
                PauseIt()
                TheCards(HandDiscards(K).CardNumber).Location = New Point(247, 500)
                TheCards(HandDiscards(K).CardNumber).BringToFront()
                PauseIt()
                Cards(HandDiscards(K).CardNumber).Position = CardPosition.PlayersHand
                NCHand(Players.Player) = ModDealingCards.GetNumCardsHand(Players.Player)
                NCInDiscard = GetNumCardsDiscard()
                Table.LblDiscards.Text = "Discards: " & CStr(NCInDiscard)
                PointsHand(Players.Player) = ModDealingCards.GetPointsHand(Players.Player)
                ModDealingCards.SortSouth()
                CardTakenP = True
            End If
        Next K

        SortDiscard()
        DelayMS = My.Settings.Speed

    End Sub
    Function GetNumCardsDiscard() As Short
        Dim I As Short = 0
        For J As Short = 1 To 52
            If Cards(J).Position = CardPosition.InDiscard Then
                I = I + 1
            End If
        Next J
        Return I
    End Function
    ''' <summary>
    ''' For each row position from 1 to NCInDiscard, finds the InDiscard card with that
    ''' PosInRowDiscard and places it 25 pixels right of the last, from left 1 at top 150. A row
    ''' position with no card leaves no gap.
    ''' </summary>
    Sub SortDiscard()
        Dim J As Short
        Dim SortLeft As Short = 1
        Dim SortTop As Short = 150
        For L As Short = 1 To NCInDiscard
            For J = 1 To 52
                If Cards(J).Position = CardPosition.InDiscard Then
                    If Cards(J).PosInRowDiscard = L Then
                        TheCards(J).Image = Cards(J).CardImage
                        TheCards(J).Left = SortLeft
                        TheCards(J).Top = SortTop
                        TheCards(J).BringToFront()
                        SortLeft = SortLeft + 25
                    End If
                End If
            Next J
        Next L
        PauseIt()
    End Sub

End Module
