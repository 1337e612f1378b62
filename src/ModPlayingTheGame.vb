''' <summary>
''' Shared game-flow routines. Each one reads and writes the global card, meld and score state and
''' the Table form directly, so the order of calls between them matters.
''' </summary>
Module ModPlayingTheGame
    '******************************************************************************
    ' CheckNumberCardClicked counts how many cards the player has raised in his hand,
    'which determines if we have the right number of cards To meld.
    '*****************************************************************************
    Public Function CheckNumberCardsClicked() As Byte
        ' A Byte is enough because at most 52 cards are checked.
        Dim BCounter As Byte
        Dim CCounter As Short
        BCounter = 0
        'set counter which registers how many cards have been clicked by the player
        For CCounter = 1 To 52
            'Cycle through the cards to be clicked.
            With Cards(CCounter)
                If .Position = CardPosition.PlayersHand Then
                    'Is the card in the players hand?
                    With TheCards(CCounter)
                        ' Any card in the player's hand whose Top is not 513 counts as raised. The
                        ' count relies on unraised cards sitting at exactly that Top.
                        If .Top <> 513 Then
                            'the card is raised in the players hand ?
                            BCounter = BCounter + 1
                            'if so add one to the counter.
                        End If
                    End With
                End If
            End With
        Next CCounter
        Return BCounter
    End Function

    ''' <summary>
    ''' Resets state for the next deal and then deals it. When GameStarted is False the game totals
    ''' and round number are zeroed too; otherwise TotalPoints carries over into the next round.
    ''' </summary>
    Public Sub ClearItAll()
        'Cleardown after each round, setting variables to original values to start
        'again.
        Dim BCounter, Counter As Byte
        Dim CCounter As Short
        Table.LblMakeMeld.Visible = False
        Table.LblDiscardsBack.Visible = False
        Table.BtnSortSame.Visible = False
        Table.BtnSortSuits.Visible = False
        ' AnyWinner calls this after a game is won (GameStarted False) and after an unfinished
        ' round (GameStarted True), so this flag alone decides whether TotalPoints survives.
        If GameStarted = False Then
            'If the game has finished we then set all the relavant variables to
            'original values to start another game.
            RoundNumber = 0
            'Reset current round Points to 0
            Table.LblRndNumber.Text = "Current Scores Rnd. No " & CStr(RoundNumber)
            For BCounter = 1 To 2
                'New game with two players so cycle through twice.
                TotalPoints(BCounter) = 0
                MeldPoints(BCounter) = 0
                PointsHand(BCounter) = 0
                NCHand(BCounter) = 0
            Next BCounter
            Table.LblGameScoreB.Text = "Game Score: " & CStr(TotalPoints(Players.Robot))
            Table.LblGameScoreP.Text = "Game Score: " & CStr(TotalPoints(Players.Player))
            Table.LblMeldScoresP.Text = "Meld Score: " & CStr(MeldPoints(Players.Player))
            Table.LblMeldScoresB.Text = "Meld Score: " & CStr(MeldPoints(Players.Robot))
        Else
            'if we are just in the middle of a game then we only set the current hand 
            'information back to starting values. 
            For Counter = 1 To 2
                'Reset Current meld points 0 New Hand
                MeldPoints(Counter) = 0
                PointsHand(Counter) = 0
                'Reset on hand points to be Zero again and
                'Set NC in hand back to 0.
                NCHand(Counter) = 0
            Next Counter
            Table.LblMeldScoresP.Text = "Meld Score: " & CStr(MeldPoints(Players.Player))
            Table.LblMeldScoresB.Text = "Meld Score: " & CStr(MeldPoints(Players.Robot))
            Table.LblGameScoreB.Text = "Game Score: " & CStr(TotalPoints(Players.Robot))
            Table.LblGameScoreP.Text = "Game Score: " & CStr(TotalPoints(Players.Player))
        End If
        'Set global variables back to original values.
        HandWon = False
        CardTakenP = False
        CardBeingMoved = 0
        DiscardTaken = 0
        DiscardedP = False
        DiscardedB = False
        NCInDiscard = 0
        NCInStock = 0
        OldNCardsDiscard = 0
        PlayerDeals = False
        PlayersTurn = False
        RobotsTurn = False
        RaisedCard1 = 0
        RaisedCard2 = 0
        RaisedCard3 = 0
        Table.LblDiscards.Text = "Discards: " & CStr(NCInDiscard)
        Table.LblInstock.Text = "Stock: " & CStr(NCInStock)
        DiscardTaken = 0
        MultipleIndexTaken = 0
        MultipleIndexTakenR = 0
        ' Every card goes back to the stock with its meld flags and discard-row positions cleared.
        ' This has to happen before the deal below.
        For CCounter = 1 To 52
            'Set all cards back to original settings with
            'regards to the melds they are in, the down pile there in and if in a run or set.
            Cards(CCounter).MeldedB = False
            Cards(CCounter).MeldedP = False
            Cards(CCounter).OldPosInRowDiscard = 0
            Cards(CCounter).PosInRowDiscard = 0
            Cards(CCounter).InRun = False
            Cards(CCounter).InSet = False
            Cards(CCounter).Position = CardPosition.InStock
            TheCards(CCounter).Enabled = True
            TheCards(CCounter).Image = My.Resources.CB1
        Next CCounter
        For Counter = 1 To 15
            'set all meld values back to original variables , start
            'again so blank melds etc.
            Melds(Counter).TheTopCard = 0
            Melds(Counter).TheBottomCard = 0
            Melds(Counter).NumCardsMelded = 0
            Melds(Counter).Started = False
            Melds(Counter).Finished = False
            Melds(Counter).MeldRuns = False
            Melds(Counter).MeldSets = False
            Melds(Counter).TheMeldSuit = Suits.NoSuit
        Next Counter
        ' InMeld is indexed by meld number 1 to 15 for each of the 52 cards.
        For CCounter = 1 To 52
            'Say whether the cards are in the right meld set to original state NO.
            For Counter = 1 To 15
                Cards(CCounter).InMeld(Counter) = False
            Next Counter
        Next CCounter
        ' AllCards holds up to 13 card slots for each of the 15 melds. A zero marks an empty slot.
        For Counter = 1 To 13
            'Clean out the melds value whether they have any cards in them.
            For BCounter = 1 To 15
                'so set all the AllCards values to Zero again. So that it
                'Has no cards in it.
                Melds(BCounter).AllCards(Counter) = 0
            Next BCounter
        Next Counter
        For CCounter = 1 To 52
            'Hide all the cards.
            TheCards(CCounter).Visible = False
        Next CCounter
        ' Dealing comes last, after all cards are back InStock, hidden, and every meld is emptied.
        PlacePackDeal()
        GetDealer()
        DealCards()
    End Sub

    ''' <summary>
    ''' Adds this round's result to both totals, then settles the game. A win needs one total over
    ''' 500 and the other under 500, or both over 500 and this one the higher. Equal totals over 500
    ''' mean another round. In all other cases GameStarted is left unchanged.
    ''' </summary>
    Public Sub ActualCheckWinner()
        'The game Is not over just because one player reaches 500 points.
        ' So only if a player has made more than 500 points and the other player has
        'less than 500, or more than 500 but fewer than the first, is the game over.
        Dim CCounter As Short
        ' Round result is meld points minus the points still held in hand, added to the running
        ' total. For example, 85 melded with 20 left in hand adds 65. The result can be negative.
        ' Each call adds the round again, so this must run only once per round.
        TotalPoints(Players.Player) = TotalPoints(Players.Player) + (MeldPoints(Players.Player) - PointsHand(Players.Player))
        TotalPoints(Players.Robot) = TotalPoints(Players.Robot) + (MeldPoints(Players.Robot) - PointsHand(Players.Robot))

        ' Both tests are strict, so a total of exactly 500 satisfies neither the "> 500" nor the
        ' "< 500" side.
        If TotalPoints(Players.Player) > 500 And (TotalPoints(Players.Robot) < 500 Or TotalPoints(Players.Robot) > 500 And TotalPoints(Players.Player) > TotalPoints(Players.Robot)) Then
            'Players Total score > 500 and Robot has < 500, or less than the player's
            'Player Wins this hand  and Game.
            For CCounter = 1 To 52
                With Cards(CCounter)
                    If .Position = CardPosition.BotsHand Then
                        TheCards(CCounter).Image = .CardImage
                        TheCards(CCounter).Visible = True
                        TheCards(CCounter).BringToFront()
                    End If
                End With
            Next CCounter
            HandWon = True
            'Game Is won so Game hasn't
            GameStarted = False
            'started.
            My.Settings.GamesWonP = My.Settings.GamesWonP + 1
            My.Settings.Save()
            'statistics saved for player playing.
            Table.LblGameScoreP.Text = "Game Score: " & CStr(TotalPoints(Players.Player))
            'Display the two final Scores.
            Table.LblGameScoreB.Text = "Game Score: " & CStr(TotalPoints(Players.Robot))
            MessageBox.Show(My.Settings.PlayersName & " well done, you won that game and the win will be recorded in the statistics.See final scores at top right of screen. ", " Congratulations", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf TotalPoints(Players.Robot) > 500 And (TotalPoints(Players.Player) < 500 Or TotalPoints(Players.Player) > 500 And TotalPoints(Players.Robot) > TotalPoints(Players.Player)) Then
            'Robot's Total > 500 and Players < 500, or less than the robot's, ie
            'The robot Wins
            HandWon = True
            'Possible Game Win for Robot
            GameStarted = False
            'player's Lost.
            My.Settings.GamesWonB = My.Settings.GamesWonB + 1
            My.Settings.Save()
            'Loss recorded by incrementing by one the GameWonB
            'variable.
            Table.LblGameScoreP.Text = "Game Score: " & CStr(TotalPoints(Players.Player))
            'Display the two final Scores.
            Table.LblGameScoreB.Text = "Game Score: " & CStr(TotalPoints(Players.Robot))
            MessageBox.Show(My.Settings.PlayersName & " sadly you lost that game. The loss will be recorded in the statistics.See final scores at top right of screen.", " Oops, you lost that one", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf TotalPoints(Players.Player) > 500 And TotalPoints(Players.Robot) > 500 And TotalPoints(Players.Player) = TotalPoints(Players.Robot) Then
            'Player and Robot both > 500 But are the same.
            ' There is no winner at the moment as they are the same.
            '  So don't change game started and play another round
            'to decide the winner.
            HandWon = True
            Table.LblGameScoreP.Text = "Game Score: " & CStr(TotalPoints(Players.Player))
            'Display the two final Scores.
            Table.LblGameScoreB.Text = "Game Score: " & CStr(TotalPoints(Players.Robot))
            MessageBox.Show(My.Settings.PlayersName & " you have both scored more than 500 but the scores are the same. We will therefore play another round to decide the winner.", " Game Tied", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub


    ''' <summary>
    ''' Recounts hands, melds, hand points and stock, then ends the round when the stock or either
    ''' hand is empty. A round that ends this way either finishes the game or deals the next hand.
    ''' </summary>
    Public Sub AnyWinner()
        'Declaration

        Dim DResult As DialogResult
        Dim CCounter As Short
        ' These counts must be refreshed before the end-of-round test and before
        ' ActualCheckWinner, which reads MeldPoints and PointsHand.
        NCHand(Players.Player) = GetNumCardsHand(Players.Player)
        'Get Player/Bot Number of cards in hand 
        NCHand(Players.Robot) = GetNumCardsHand(Players.Robot)
        MeldPoints(Players.Player) = GetMeldScores(Players.Player)
        MeldPoints(Players.Robot) = GetMeldScores(Players.Robot)
        Table.LblMeldScoresB.Text = "Meld Points: " & CStr(MeldPoints(Players.Robot))
        Table.LblMeldScoresP.Text = "Meld Points: " & CStr(MeldPoints(Players.Player))
        PointsHand(Players.Robot) = GetPointsHand(Players.Robot)
        PointsHand(Players.Player) = GetPointsHand(Players.Player)
        NCInStock = GetNumCardsStock
        'Update the number of cards in stock.

        If NCInStock > 0 And NCHand(Players.Player) > 0 And NCHand(Players.Robot) > 0 Then
            'Continue the Game.
        ElseIf NCInStock = 0 Or NCHand(Players.Player) = 0 Or NCHand(Players.Robot) = 0 Then
            'The game is over because
            'there are no cards left at all in the stock,
            'the player has run out of cards in his hand or
            'the bot has run out of the cards in his hand.
            HandWon = True
            'Anyway the round of play is over so
            Table.GenInfo.Text = My.Settings.PlayersName & "This round is over."
            'player has won that round.
            ActualCheckWinner()
            'Yes he may have won that round but there may be more rounds to come if
            'he/she hasn't yet reached 500 Points even if he has reached more than the bot.
            If GameStarted = False And HandWon = True Then
                'if GameStarted=false Then this last round has finished the game
                'and Handwon = true.
                'Ask player if he wants another Game.
                DResult = MessageBox.Show(My.Settings.PlayersName & " " & "That game is over. Would you like to play another or exit the game", "Click Yes to play again or No to exit.", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                ' Only Yes starts a new game. No and Cancel both fall to the Else branch and exit
                ' the program.
                If DResult = DialogResult.Yes Then
                    'If player wants another Game.
                    For CCounter = 1 To 52
                        'Clear up the table completely, make all cards invisible.
                        TheCards(CCounter).Visible = False
                    Next CCounter
                    ' GameStarted is False here, so ClearItAll also zeroes the totals and the
                    ' round number.
                    ClearItAll()
                    'Then set all the Global variables etc. to start again.
                Else
                    'Not player want to play so end the program.
                    Application.Exit()
                End If
            Else
                'The game hasn't finished yet as GameStarted = True
                Table.LblGameScoreP.Text = "Game Score: " & CStr(TotalPoints(Players.Player))
                Table.LblGameScoreB.Text = "Game Score: " & CStr(TotalPoints(Players.Robot))
                'Display the two final Scores.
                For CCounter = 1 To 52
                    With Cards(CCounter)
                        If .Position = CardPosition.BotsHand Then
                            'Show face up each card in the robot's hand.
                            TheCards(CCounter).Image = .CardImage
                            TheCards(CCounter).BringToFront()
                        End If
                    End With
                Next CCounter
                MessageBox.Show(My.Settings.PlayersName & "Game is not over. See hand scores above right and click OK to deal the next hand.", "Another Round.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                For CCounter = 1 To 52
                    'Clear up the table completely, make all cards invisible.
                    TheCards(CCounter).Visible = False
                Next CCounter
                ' GameStarted is still True, so the totals carry into the next round.
                ClearItAll()
                'Then set all the Global variables etc. to start again
                'with the next deal and round.
            End If
        End If

    End Sub

    ''' <summary>
    ''' Starts one turn. With an empty stock it ends the round instead. Otherwise it refreshes meld
    ''' scores, clears the per-turn discard and take flags, and then either waits for the player's
    ''' click or runs the robot.
    ''' </summary>
    Public Sub MainLoop()
        'Main back bone of the game. Does most of the work.
        Dim CCounter As Short
        'Variables Used
        Table.LblDiscardsBack.Visible = False
        Table.LblMakeMeld.Visible = False
        Table.LblDiscard.Visible = False
        'Make sure all these labels aren't visible
        If GameStarted = False Then
            'Error trap as shouldn't decide these four lines. But Just in case.
            Exit Sub
        End If


        ' This is checked before any per-turn reset, so an empty stock ends the round without
        ' starting another turn.
        If GetNumCardsStock() = 0 Then
            'Main First->Check the stock isn't empty,then 
            'Check for Winners: BeginningOf a rUN Of play. 
            AnyWinner()
            'We check for winners(Player 1 /Robot).
            Exit Sub
            'If there are no cards In That stock now, we have
            'a winner but dependent on their being enough cards in the hands
            'or whether a player has used up all his cards: only relevant if the
            'Game had The capabilities to use this but it doesn't.
        End If
        'main second-if all OK, we get the meld points.
        MeldPoints(Players.Player) = GetMeldScores(Players.Player)
        'The points for the player.
        Table.LblMeldScoresP.Text = "Meld Points: " & CStr(MeldPoints(Players.Player))
        MeldPoints(Players.Robot) = GetMeldScores(Players.Robot)
        'Again for Robot but after.
        Table.LblMeldScoresB.Text = "Meld Points: " & CStr(MeldPoints(Players.Robot))
        'Now end of the last turn played so no-one can discard until end of this go.
        'ClearDown the Discards ready for the next go by both players.
        'Added 10.01.2012
        'The problem has been because these two variables hadn't been set to false
        'from a previous turn of play so the cards up form the previous turn could be discarded.
        'This is clearly a bug and simple when it has been worked out the solution. Code below.
        For CCounter = 1 To 52
            ' -1 here differs from the 0 that ClearItAll uses, so it marks "start of a turn"
            ' rather than "start of a round".
            Cards(CCounter).OldPosInRowDiscard = -1
            ' Set each cards OldPosinRowDiscard.
            TheCards(CCounter).BorderStyle = BorderStyle.None
            'Set to the style of the board have no border Or be raised up as fresh state.
        Next CCounter

        ' Neither side has discarded yet in this turn. These flags are what gate the next discard.
        DiscardedP = False
        DiscardedB = False
        'Making Runs. Only one run.
        CardRunTaken = False
        'Can always add a card but only One card,
        CardSetTaken = False
        CardAddtaken = False
        DiscardTaken = 0
        MultipleIndexTaken = 0
        'If it is the persons turn.
        If PlayersTurn = True Then
            'Change mouse pointer to usual with hand image.
            Table.Cursor = Cursors.Hand
            'Tell player to take discard or stock card.
            Table.GenInfo.Text = My.Settings.PlayersName & "Take Discard or Stock card by clicking the one you want."
            ' The player's turn goes on in the click handlers, so this routine returns here and
            ' does not call PlayRobot.
            CardTakenP = False
            'Set Player has Not taken card prior To meld
            Exit Sub
        End If
        'This is the Robot's go.
        'Change the cursor.
        Table.Cursor = Cursors.No
        ' The flag is cleared before PlayRobot runs, so player clicks are not treated as the
        ' player's turn while the robot plays.
        PlayersTurn = False
        'It is the Robot's turn
        Table.GenInfo.Text = " " & My.Settings.RobotsName & " 's turn to play."
        'Tell the player whose go it is.
        PlayRobot()
        'The Bot to play his turn.
    End Sub

End Module
