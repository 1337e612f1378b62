''' <summary>
''' Tracks and draws the 52 cards by scanning the shared Cards array for each card's Position and
''' moving the matching TheCards picture controls on the table. DealCards runs a round. It hides
''' every card and calls DealNorth and DealSouth thirteen times each, in an order set by
''' PlayerDeals. It then turns one random stock card into the first discard, stacks the stock and
''' enters MainLoop. Each deal step picks a random stock card with GetSingleCard and changes its
''' Position. It then waits for a table timer to animate CardBeingMoved, re-lays the hand and
''' refreshes the shared counts. Hand counts and points are always recomputed by a full scan, so
''' they follow whatever Position values are set at that moment.
''' </summary>
Module ModDealingCards

    ''' <summary>
    ''' Counts the cards whose Position is Who's hand over indexes 1 to 52; a Players value other
    ''' than Player or Robot returns 0.
    ''' </summary>
    Function GetNumCardsHand(ByVal Who As Players) As Short
        Dim I As Short = 0
        Select Case Who

            Case Players.Player
                For K As Short = 1 To 52
                    If Cards(K).Position = CardPosition.PlayersHand Then
                        I = I + 1
                    End If
                Next K


            Case Players.Robot
                For K As Short = 1 To 52
                    If Cards(K).Position = CardPosition.BotsHand Then
                        I = I + 1
                    End If
                Next K
        End Select
        Return I
    End Function

    ''' <summary>
    ''' Full scan of Position, so after 26 cards are dealt and one is turned up as the discard, this
    ''' returns 25.
    ''' </summary>
    Function GetNumCardsStock() As Short
        Dim I As Short = 0
        For J As Short = 1 To 52
            If Cards(J).Position = CardPosition.InStock Then
                I = I + 1
            End If
        Next J
        Return I
    End Function

    ''' <summary>
    ''' Lays the player's hand face up in one row at top 513, 25 pixels apart from left 105, so a
    ''' 13-card hand runs from 105 to 405.
    ''' </summary>
    Sub SortSouth()
        RaisedCard1 = 0   ' resets any cards already raised to lowered
        RaisedCard2 = 0
        RaisedCard3 = 0
        Dim J As Short
        Dim SortLeft1 As Short = 105
        ' When SortSuits is True, cards go in array index order; otherwise they are grouped by
        ' Value 1 to 13, with ties kept in index order.
        If SortSuits = True Then
            For J = 1 To 52
                If Cards(J).Position = CardPosition.PlayersHand Then
                    TheCards(J).Image = Cards(J).CardImage
                    TheCards(J).Top = 513
                    TheCards(J).Left = SortLeft1
                    SortLeft1 = SortLeft1 + 25
                    ' Bringing each card forward as it is placed makes each card overlap the one
                    ' to its left.
                    TheCards(J).BringToFront()
                End If
            Next J
        Else
            For K As Byte = 1 To 13
                For J = 1 To 52
                    If Cards(J).Position = CardPosition.PlayersHand Then
                        If Cards(J).Value = K Then
                            TheCards(J).Image = Cards(J).CardImage
                            TheCards(J).Top = 513
                            TheCards(J).Left = SortLeft1
                            SortLeft1 = SortLeft1 + 25
                            TheCards(J).BringToFront()
                        End If
                    End If
                Next J
            Next K
        End If
        ' Any caller that changed DelayMS before this call gets the normal speed setting back from
        ' here on.
        DelayMS = My.Settings.Speed
    End Sub
    ''' <summary>
    ''' Sums ScoreValue over one hand; any Who other than Player counts the robot's hand.
    ''' </summary>
    Function GetPointsHand(ByVal Who As Players) As Short

        Dim I As Short = 0

        If Who = Players.Player Then
            For J As Short = 1 To 52
                If Cards(J).Position = CardPosition.PlayersHand Then
                    I = I + Cards(J).ScoreValue
                End If
            Next J
        Else
            For J As Short = 1 To 52
                If Cards(J).Position = CardPosition.BotsHand Then
                    I = I + Cards(J).ScoreValue
                End If
            Next J
        End If
        Return I

    End Function
    ''' <summary>
    ''' The robot's hand is drawn with the card-back image, 10 pixels apart from left 200 at top 27,
    ''' so only its size shows.
    ''' </summary>
    Sub SortNorth()

        Dim J As Short
        Dim SortLeft2 As Short = 200
        For J = 1 To 52
            If Cards(J).Position = CardPosition.BotsHand Then
                TheCards(J).Image = My.Resources.CB1
                TheCards(J).Top = 27
                TheCards(J).Left = SortLeft2
                TheCards(J).BringToFront()
                SortLeft2 = SortLeft2 + 10
            End If
        Next J

    End Sub
    Sub PlacePackStock()

        Dim SideToSidePos As Short = 0
        Dim TopPos As Short = 25
        For J As Short = 1 To 52
            If Cards(J).Position = CardPosition.InStock Then
                TheCards(J).Visible = True
                TheCards(J).Left = SideToSidePos
                TheCards(J).Top = TopPos
                ' The positions are Short, so each 0.51 step rounds to one whole pixel, and each
                ' stock card sits one pixel right of and below the last.
                SideToSidePos = SideToSidePos + 0.51
                TopPos = TopPos + 0.51
                'You need to do this 1 card is at times buried.
                TheCards(J).BringToFront()
            End If
        Next J

    End Sub

    ''' <summary>
    ''' Animates a taken discard in three hops with pauses, slowed by 100 ms over the speed setting,
    ''' then refreshes the player's points and count.
    ''' </summary>
    Sub MoveCardToPfromDiscard(ByVal WhichCard As Short)

        DelayMS = My.Settings.Speed + 100
        CardTakenP = True
        TheCards(WhichCard).Image = Cards(WhichCard).CardImage
        TheCards(WhichCard).Visible = True
        TheCards(WhichCard).Location = New Point(148, 243)
        TheCards(WhichCard).BringToFront()
        PauseIt()
        TheCards(WhichCard).Location = New Point(247, 386)
        TheCards(WhichCard).BringToFront()
        PauseIt()
        TheCards(WhichCard).Location = New Point(327, 518)
        TheCards(WhichCard).BringToFront()
        ' SortSouth moves the card from its last hop into its sorted place in the hand.
        SortSouth()
        CardSndSlow()
        PointsHand(Players.Player) = GetPointsHand(Players.Player)
        NCHand(Players.Player) = GetNumCardsHand(Players.Player)
        DelayMS = My.Settings.Speed

    End Sub

    ''' <summary>
    ''' Draws random card numbers until one is InStock, so at least one card must be in the stock or
    ''' the loop never ends.
    ''' </summary>
    Function GetSingleCard() As Short

        Randomize()
        Dim CardRv As Short
        Dim CardSel As Boolean = False
        Do Until CardSel = True
            ' Int gives 0 to 51, so each of the 52 card numbers is equally likely.
            CardRv = CType(Int(Rnd() * 52) + 1, Short)
            If Cards(CardRv).Position = CardPosition.InStock Then
                CardSel = True
            End If
        Loop
        Return CardRv
    End Function
    ''' <summary>
    ''' A new game picks the dealer by a random cut; later rounds pass the deal to the other side.
    ''' </summary>
    Sub GetDealer()
        Randomize()

        If GameStarted = False Then
            ' Int gives 0 or 1, so 1 and 2 are equally likely.
            Dim Cut As Byte = CType(Int(Rnd() * 2) + 1, Byte)
            ' A cut of 1 gives the robot the deal, so the player plays first.
            If Cut = 1 Then

                PlayerDeals = False
                Table.GenInfo.Text = My.Settings.RobotsName & " has got the deal from a cut of the pack. Your turn to play."
                PlayersTurn = True
                PauseIt()
            Else
                PlayerDeals = True
                Table.GenInfo.Text = My.Settings.PlayersName & " you have got the deal from a cut of the pack. " & My.Settings.RobotsName & " to play."
                PlayersTurn = False
                RobotsTurn = True

            End If

        Else
            ' Each later round flips PlayerDeals; for example, if the player dealt last round, the
            ' robot deals now and the player plays first.
            If PlayerDeals = True Then
                Table.GenInfo.Text = My.Settings.RobotsName & "'s turn to deal."
                PlayersTurn = True
                PlayerDeals = False
                RobotsTurn = False
            Else
                Table.GenInfo.Text = My.Settings.PlayersName & " it is your turn to deal."
                PlayerDeals = True
                PlayersTurn = False
                RobotsTurn = True

            End If
        End If
    End Sub
    Sub DealCards()
        For K As Short = 1 To 52
            TheCards(K).Visible = False
        Next K

        Table.BtnSortSame.Visible = False
        Table.BtnSortSuits.Visible = False

        ' GameStarted is still False only before the first deal, because it is set at the end of
        ' this method.
        If GameStarted = False Then

            RoundNumber = 1
        Else
            RoundNumber = RoundNumber + 1
        End If
        Table.LblRndNumber.Text = "Current Scores Rnd. No. " & CStr(RoundNumber)
        Table.PlayToolStripMenuItem.Enabled = False
        Table.BtnSortSame.Visible = False
        Table.BtnSortSuits.Visible = False
        ' The dealer's opponent gets the first card of each pass and also plays first.
        If PlayerDeals = True Then
            For K As Byte = 1 To 13

                DealNorth()

                DealSouth()

            Next K
            SortSouth()
            PlayersTurn = False
            RobotsTurn = True
            Table.GenInfo.Text = My.Settings.RobotsName & " is now playing."
        Else
            For K As Byte = 1 To 13

                DealSouth()

                DealNorth()

            Next K
            PlayersTurn = True
            RobotsTurn = False
            SortSouth()

            Table.GenInfo.Text = My.Settings.PlayersName & "  your turn to play. Click Discard or Stock to take a card."
        End If

        PointsHand(Players.Player) = GetPointsHand(Players.Player)
        ' After the deal, one random stock card is turned up. Its row position and HandDiscards
        ' slot are both set to the new discard count, so it joins the end of the discard row.
        Dim SingleCardNumber As Short = GetSingleCard()
        Cards(SingleCardNumber).Position = CardPosition.InDiscard
        NCInDiscard = GetNumCardsDiscard()
        Table.LblDiscards.Text = "Discards: " & CStr(NCInDiscard)
        Cards(SingleCardNumber).PosInRowDiscard = NCInDiscard
        NCInStock = GetNumCardsStock()
        Table.LblInstock.Text = "Stock: " & CStr(NCInStock)
        TheCards(SingleCardNumber).Image = Cards(SingleCardNumber).CardImage
        TheCards(SingleCardNumber).Visible = True
        HandDiscards(NCInDiscard).PositionInRow = NCInDiscard
        HandDiscards(NCInDiscard).OldPositionInRow = NCInDiscard
        Table.LblDiscards.Visible = True   ' show discard label
        HandDiscards(NCInDiscard).CardNumber = SingleCardNumber
        HandDiscards(NCInDiscard).TheSuit = Cards(SingleCardNumber).Suit
        HandDiscards(NCInDiscard).TheValue = Cards(SingleCardNumber).Value

        ' SortDiscard lays out row positions 1 to NCInDiscard, so the count must be refreshed
        ' first, as it is above.
        SortDiscard()

        Table.LblInstock.Visible = True

        PlacePackStock()

        Table.BtnSortSame.Visible = True
        Table.BtnSortSuits.Visible = True
        Table.PlayToolStripMenuItem.Enabled = True

        ' Set before MainLoop, so the next GetDealer and DealCards treat this as a later round.
        GameStarted = True
        MainLoop()

    End Sub
    ''' <summary>
    ''' Gives one stock card to the robot; DelayMS is 5 while it moves and 120 afterwards.
    ''' </summary>
    Private Sub DealNorth()
        DelayMS = 5

        Dim SingleCardNumber As Short = GetSingleCard()

        Cards(SingleCardNumber).Position = CardPosition.BotsHand

        TheCards(SingleCardNumber).Visible = True

        ' CardBeingMoved is the shared value that tells the timer which card to animate.
        CardBeingMoved = SingleCardNumber
        Table.Timer1.Enabled = True
        ' DoEvents lets timer ticks run; the wait ends only once Timer1 has been turned off.
        Do
            Application.DoEvents()
        Loop Until Table.Timer1.Enabled = False

        SortNorth()

        CardSndSlow()
        NCInStock = GetNumCardsStock()
        Table.LblInstock.Text = "Stock: " & CStr(NCInStock)
        NCHand(Players.Robot) = GetNumCardsHand(Players.Robot)
        DelayMS = 120
    End Sub
    ''' <summary>
    ''' Gives one stock card to the player; it works as DealNorth does, but with Timer2 and the
    ''' player's hand.
    ''' </summary>
    Sub DealSouth()
        DelayMS = 5

        Dim SingleCardNumber As Short = GetSingleCard()

        Cards(SingleCardNumber).Position = CardPosition.PlayersHand

        TheCards(SingleCardNumber).Visible = True

        CardBeingMoved = SingleCardNumber
        Table.Timer2.Enabled = True
        Do
            Application.DoEvents()
        Loop Until Table.Timer2.Enabled = False


        SortSouth()

        CardSndSlow()

        NCInStock = GetNumCardsStock()

        PointsHand(Players.Player) = GetPointsHand(Players.Player)
        NCHand(Players.Player) = GetNumCardsHand(Players.Player)
        DelayMS = 120
    End Sub
End Module
