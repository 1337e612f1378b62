Public Class Table

    Sub card_Mousedown(ByVal sender As Object, _
ByVal e As System.Windows.Forms.MouseEventArgs)
        'Pick up a clicked card

        'has Player just ended turn
        If PlayersTurn = False Then Exit Sub
        'Has player taken a card then go on

        Dim C As Integer    ' Card taken from the Stock
        Dim P As Short    ' Position in row for Discard
        Dim B As Short  'Card clicked on

        ' The control's Tag holds the card number, and that number indexes both Cards and
        ' TheCards.
        B = sender.Tag  'The card number selected by player

        ' NCInDiscard must be fresh before the loops below, because it bounds them and identifies
        ' the top card.
        NCInDiscard = GetNumCardsDiscard() 'Re-check number of cards in Discard
        LblDiscards.Text = "Discards " & NCInDiscard
        'Can we go on
        If Cards(B).Position = CardPosition.BotsHand Then Exit Sub
        ' Once a card has been drawn this turn, clicks on the Stock or the Discard pile are
        ' ignored, so only one card can be taken per turn.
        If CardTakenP = True Then
            'Cannot take card from the Pack when card taken from Discard not yet Discarded or Melded
            If Cards(B).Position = CardPosition.InStock Then Exit Sub
            'Cannot take card from Discard pile when one already taken and not melded or discarded
            If Cards(B).Position = CardPosition.InDiscard Then Exit Sub
        End If

        ' Without this step, gaps left by earlier moves would stop the top-card test from
        ' matching.
        SortDiscard() ' Re-arrange cards to leave no gaps




        'We are here then to take a card, either from the Discard or from the Stock
        'Only take one card per turn.

        'Very difficult taking a card from middle of Discards.
        'Player may only take a card from the top of the Discard pile

        If CardTakenP = False Then


            If Cards(B).Position = CardPosition.InDiscard Then
                For P = 1 To NCInDiscard 'Find the card clicked on in discard pile

                    ' Only the last card in the row counts as the top of the discard pile.
                    ' SortDiscard has just closed any gaps, so PositionInRow = NCInDiscard picks
                    ' that card out.
                    If HandDiscards(P).CardNumber = B AndAlso HandDiscards(P).PositionInRow = NCInDiscard Then
                        'Yes, this card is last in row
                        DiscardTaken = B   'Record in Seperate variable the Discard taken.

                        MoveDiscardsHand(HandDiscards(P).PositionInRow, Players.Player) 'Put into Players hand
                        GenInfo.Text = "To Meld Select 3 Cards in Hand and click Meld button.To Discard raise 1 card and click Discard button."
                        'Make all buttons visible
                        LblDiscardsBack.Visible = True
                        LblDiscard.Visible = True
                        LblMakeMeld.Visible = True
                        Exit Sub '
                    End If

                Next P
                'However player can take a card not only from top but middle of Discard row BUT 
                'MUST meld the card IMMEDIATELY then
                For P = 1 To NCInDiscard 'find position of card in row of discard cards
                    If HandDiscards(P).CardNumber = B Then

                        'Now player really has taken a card!
                        LblDiscardsBack.Visible = True

                        'Must meld card now, mark it with a border
                        TheCards(B).BorderStyle = BorderStyle.FixedSingle

                        'If returned instead of Melded or Discarded then:-
                        'Record number of cards in Discard pile
                        OldNCardsDiscard = NCInDiscard

                        MoveDiscardsHand(HandDiscards(P).PositionInRow, Players.Player)

                        DiscardTaken = B
                        MultipleIndexTaken = B  'Store it
                        MessageBox.Show(" Card " & Cards(B).DisplayName & " must be Melded, else click Return button and Discard", "Must Meld or send back", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        GenInfo.Text = "To Meld Select 3 Cards in Hand and click Meld button.To Discard raise 1 card and click Discard button."
                        LblDiscardsBack.Visible = True
                        LblDiscard.Visible = True
                        LblMakeMeld.Visible = True
                        Exit Sub


                    End If
                Next P
            End If
            ' The card that was clicked is only the trigger here. GetSingleCard chooses which card
            ' C actually leaves the Stock, and B is not used again.
            If Cards(B).Position = CardPosition.InStock Then

                C = GetSingleCard() ' Get card from Stock
                Cards(C).Position = CardPosition.PlayersHand ' Only one card per play
                TheCards(C).Image = Cards(C).CardImage ' Face Player's card
                MoveCardToPfromDiscard(C)  'Take the clicked card from Discard to Players Hand
                SortSouth()  'Sort into suit or same
                'Re-calculate numbers and points 
                NCInStock = GetNumCardsStock()
                NCHand(Players.Player) = GetNumCardsHand(Players.Player)
                PointsHand(Players.Player) = GetPointsHand(Players.Player)
                'Refresh the stock
                PlacePackStock() 'Refresh the Stock after the  card has been removed
                ' This flag blocks a second draw and moves later clicks on to the raising branch
                ' below.
                CardTakenP = True
                'Make all buttons visible
                GenInfo.Text = "To Meld Select 3 Cards then click Meld button.To Discard select 1 card then Discard button. To Lay Off select 1 card and then Meld to add to."
                LblDiscard.Visible = True
                LblMakeMeld.Visible = True
                Exit Sub
            End If
        End If

        If CardTakenP = True Then  ' Player can now raise cards

            ' A slot value of 0 means empty, so card numbers start at 1. The fourth raise is
            ' refused here, which keeps the third ElseIf below from overwriting RaisedCard3.
            If (RaisedCard1 > 0 And RaisedCard2 > 0 And RaisedCard3 > 0) Then

                MessageBox.Show(My.Settings.PlayersName & " you have already raised 3 cards, click on the Meld button or Sort button to send them back", "Ready for Meld", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub

            Else
                'Raise up the clicked card and puts it in its own holder RaisedCard1,2 & 3
                If (Cards(B).Position = CardPosition.PlayersHand) Then ' Can only raise cards in own hand
                    ' 488 is the raised height. The Sort buttons lower the card again through
                    ' SortSouth, and the raise slots are cleared by the callers that reset them.
                    TheCards(B).Top = 488
                    If RaisedCard1 = 0 Then
                        RaisedCard1 = B
                    ElseIf RaisedCard1 > 0 And RaisedCard2 = 0 Then
                        RaisedCard2 = B
                    ElseIf RaisedCard1 > 0 And RaisedCard2 > 0 Then
                        RaisedCard3 = B

                    End If

                End If

            End If
            'Special case when laying off 1 card to Meld in hand

            If RaisedCard1 > 0 Then

                'Only one card was raised, must be one to add to a meld
                If RaisedCard2 = 0 And RaisedCard3 = 0 Then

                    ' Laying off works like this: one hand card is raised, then the player clicks
                    ' a card already in a meld. Each of the 15 meld slots that holds the clicked
                    ' card and has started as a run or a set is offered RaisedCard1.
                    If Cards(B).Position = CardPosition.InMeld Then
                        If Cards(B).InMeld(1) = True Then
                            If Melds(1).MeldRuns = True Or Melds(1).MeldSets = True Then
                                CheckCanAddToMeld(1, RaisedCard1)
                            End If
                        End If
                        If Cards(B).InMeld(2) = True Then
                            If Melds(2).MeldRuns = True Or Melds(2).MeldSets = True Then
                                CheckCanAddToMeld(2, RaisedCard1)
                            End If
                        End If
                        If Cards(B).InMeld(3) = True Then
                            If Melds(3).MeldRuns = True Or Melds(3).MeldSets = True Then
                                CheckCanAddToMeld(3, RaisedCard1)
                            End If
                        End If
                        If Cards(B).InMeld(4) = True Then
                            If Melds(4).MeldRuns = True Or Melds(4).MeldSets = True Then
                                CheckCanAddToMeld(4, RaisedCard1)
                            End If
                        End If
                        If Cards(B).InMeld(5) = True Then
                            If Melds(5).MeldRuns = True Or Melds(5).MeldSets = True Then
                                CheckCanAddToMeld(5, RaisedCard1)
                            End If
                        End If
                        If Cards(B).InMeld(6) = True Then
                            If Melds(6).MeldRuns = True Or Melds(6).MeldSets = True Then
                                CheckCanAddToMeld(6, RaisedCard1)
                            End If
                        End If
                        If Cards(B).InMeld(7) = True Then
                            If Melds(7).MeldRuns = True Or Melds(7).MeldSets = True Then
                                CheckCanAddToMeld(7, RaisedCard1)
                            End If
                        End If
                        If Cards(B).InMeld(8) = True Then
                            If Melds(8).MeldRuns = True Or Melds(8).MeldSets = True Then
                                CheckCanAddToMeld(8, RaisedCard1)
                            End If
                        End If
                        If Cards(B).InMeld(9) = True Then
                            If Melds(9).MeldRuns = True Or Melds(9).MeldSets = True Then
                                CheckCanAddToMeld(9, RaisedCard1)
                            End If
                        End If
                        If Cards(B).InMeld(10) = True Then
                            If Melds(10).MeldRuns = True Or Melds(10).MeldSets = True Then
                                CheckCanAddToMeld(10, RaisedCard1)
                            End If
                        End If
                        If Cards(B).InMeld(11) = True Then
                            If Melds(11).MeldRuns = True Or Melds(11).MeldSets = True Then
                                CheckCanAddToMeld(11, RaisedCard1)
                            End If
                        End If
                        If Cards(B).InMeld(12) = True Then
                            If Melds(12).MeldRuns = True Or Melds(12).MeldSets = True Then
                                CheckCanAddToMeld(12, RaisedCard1)
                            End If
                        End If
                        If Cards(B).InMeld(13) = True Then
                            If Melds(13).MeldRuns = True Or Melds(13).MeldSets = True Then
                                CheckCanAddToMeld(13, RaisedCard1)
                            End If
                        End If
                        If Cards(B).InMeld(14) = True Then
                            If Melds(14).MeldRuns = True Or Melds(14).MeldSets = True Then
                                CheckCanAddToMeld(14, RaisedCard1)
                            End If
                        End If
                        If Cards(B).InMeld(15) = True Then
                            If Melds(15).MeldRuns = True Or Melds(15).MeldSets = True Then
                                CheckCanAddToMeld(15, RaisedCard1)
                            End If
                        End If

                    End If 'InMeld



                End If 'RaisedCard2 and RaisedCard3

            End If 'RaisedCard1



        End If 'CardTakenP = true


    End Sub

    Private Sub Table_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Response As MsgBoxResult
        Response = MsgBox(My.Settings.PlayersName & " do you really wish to close the whole program?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirm closure")
        If Response = MsgBoxResult.Yes Then
            'code for closing the application
            Me.Dispose()
            Me.Close()
            Application.Exit()

        ElseIf Response = MsgBoxResult.No Then
            ' Cancelling the close keeps the form and the game open.
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    Private Sub Table_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        InitialiseCards() ' Should all be clear here apart from Im internals
        PlacePackDeal() 'Make things look pretty
        LblBotName.Text = My.Settings.RobotsName
        LblPName.Text = My.Settings.PlayersName
        LblNameB.Text = My.Settings.RobotsName
        LblNameP.Text = My.Settings.PlayersName
        If My.Settings.Registered = False Then
            Me.Text = " Unregisterd copy of Rummy 500"
        Else
            Me.Text = " Registered copy of Rummy 500"
        End If

        Dim Z As Short
        ' The 52 card pictures stay hidden until a game is dealt.
        For Z = 1 To 52
            TheCards(Z).Visible = False
        Next Z

        PlacePackDeal() 'Move Stock to Centre

        ' The speed is read once at load. A change from the Speed menu is saved to settings and
        ' takes effect in DelayMS only when this value is read again.
        DelayMS = My.Settings.Speed

        GenInfo.Visible = True
        GenInfo.Text = My.Settings.PlayersName & " Welcome to Rummy 500. Cards are shuffled and ready to deal. Press on F2, or use 'Play' menu to start game."

    End Sub

    'Start menu item

    Private Sub NewGameToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewGameToolStripMenuItem1.Click

        ' A game in progress needs confirmation. No and Cancel both leave the game untouched.
        If GameStarted = True Then

            Dim YesNo As DialogResult = MessageBox.Show(My.Settings.PlayersName & " You are in the middle of a game, are you sure you wish to start a new one?", "Start New Hame?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If YesNo = System.Windows.Forms.DialogResult.Yes Then

                GameStarted = False
                ' HandWon is set before ClearItAll, so the abandoned hand counts as ended.
                HandWon = True
                ClearItAll()
            Else
                Exit Sub
            End If
        Else
            ClearItAll()
        End If

    End Sub


    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        'This code makes the Picture move from one place to another
        Do

            ' Timer2 shows the moving card face up and ends it at the player's row at Top 473.
            ' Timer1 below shows the card back and ends at Top 98.
            TheCards(CardBeingMoved).Image = Cards(CardBeingMoved).CardImage ' Face Player's card
            TheCards(CardBeingMoved).Visible = True
            TheCards(CardBeingMoved).BringToFront()
            TheCards(CardBeingMoved).Location = New Point(299, 402)
            TheCards(CardBeingMoved).BringToFront()

            PauseIt()
            TheCards(CardBeingMoved).Location = New Point(289, 473)
            TheCards(CardBeingMoved).BringToFront()
            PauseIt()

        Loop Until TheCards(CardBeingMoved).Top >= 473
        Timer2.Enabled = False

    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'This code makes the Picture move from one place to another
        Do


            TheCards(CardBeingMoved).Image = My.Resources.CB1
            TheCards(CardBeingMoved).Visible = True
            TheCards(CardBeingMoved).BringToFront()
            TheCards(CardBeingMoved).Location = New Point(383, 440)
            TheCards(CardBeingMoved).BringToFront()
            PauseIt()
            TheCards(CardBeingMoved).Location = New Point(290, 98)
            TheCards(CardBeingMoved).BringToFront()
            PauseIt()
        Loop Until TheCards(CardBeingMoved).Top >= 98
        Timer1.Enabled = False


    End Sub

    'Draw the lines on animation path
    Private Sub Table_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        'Drawing Line subroutine 

        Dim G As System.Drawing.Graphics
        G = Me.CreateGraphics()

        Dim MyPen As System.Drawing.Pen
        MyPen = New System.Drawing.Pen(System.Drawing.Color.Aquamarine, 10)
        G.DrawLine(MyPen, 0, 147, 950, 147)
        G.DrawLine(MyPen, 0, 240, 950, 240)
        MyPen.Dispose()
        G.Dispose()
    End Sub
    'End menu select

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        'End the game

        If GameStarted = True Then

            Dim YesNo As DialogResult = MessageBox.Show(My.Settings.PlayersName & " You are in the middle of a game, are you sure you wish to exit?", "Really Leave", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If YesNo = System.Windows.Forms.DialogResult.Yes Then
                Me.Dispose()
                Me.Close()
                Application.Exit()
            Else
                Exit Sub
            End If

        Else
            Me.Dispose()
            Me.Close()
            Application.Exit()
        End If

    End Sub
    'Sort into suit
    Private Sub BtnSortSuits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSortSuits.Click

        SortSuits = True
        SortSouth()

    End Sub
    'Sort same cards together
    Private Sub BtnSortSame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSortSame.Click

        SortSuits = False
        SortSouth()

    End Sub

    'Meld button

    Private Sub LblMakeMeld_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMakeMeld.Click
        'Meld 3 cards 

        'Get number of cards selected
        Dim NumRaised As Short
        'confirm if the player has clicked on 3 cards
        DelayMS = My.Settings.Speed + 200
        NumRaised = CheckNumberCardsClicked()
        ' A meld needs exactly 3 raised cards. Any other count resets the selection instead of
        ' guessing which cards were meant.
        If NumRaised <> 3 Then
            MessageBox.Show(My.Settings.PlayersName & " you have not raised 3 cards. You must click 3 cards to meld. Any mistake on raising cards just click a sort button to put them back", "Too many cards raised", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                   MessageBoxDefaultButton.Button1)
            SortSouth()
            RaisedCard1 = 0
            RaisedCard2 = 0
            RaisedCard3 = 0
            Exit Sub
        End If

        'Ensure RaisedCard1 is lowest of the three
        Dim RC1 As Short
        Dim IsRun, IsSet, IsSameValue As Boolean
        Dim FreeMeld As Byte

        ' Three compare-and-swap steps sort the raised card numbers ascending, because the run
        ' tests below and the meld's top and bottom values assume that order. For example 30, 5,
        ' 17 becomes 5, 30, 17, then 5, 17, 30, and the third swap changes nothing.
        If RaisedCard1 > RaisedCard2 Then
            RC1 = RaisedCard2
            RaisedCard2 = RaisedCard1
            RaisedCard1 = RC1
        End If
        If RaisedCard2 > RaisedCard3 Then
            RC1 = RaisedCard3
            RaisedCard3 = RaisedCard2
            RaisedCard2 = RC1
        End If
        If RaisedCard1 > RaisedCard2 Then
            RC1 = RaisedCard2
            RaisedCard2 = RaisedCard1
            RaisedCard1 = RC1
        End If


        ' Must be trying to meld discard retrieved, no harm in trying

        If MultipleIndexTaken > 0 Then
            'Is it the MultipleIndexTaken

            If RaisedCard1 = MultipleIndexTaken Then
                LblDiscardsBack.Visible = False
                MultipleIndexTaken = 0
            ElseIf RaisedCard2 = MultipleIndexTaken Then
                LblDiscardsBack.Visible = False
                MultipleIndexTaken = 0
            ElseIf RaisedCard3 = MultipleIndexTaken Then
                LblDiscardsBack.Visible = False
                MultipleIndexTaken = 0
            Else
                MessageBox.Show(My.Settings.PlayersName & " you must first meld " & Cards(MultipleIndexTaken).DisplayName & ". If you cannot meld it then please click on 'Send Discard Back", "Must Meld Discard Taken", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        If Cards(RaisedCard1).Suit = Cards(RaisedCard2).Suit And Cards(RaisedCard2).Suit = Cards(RaisedCard3).Suit Then
            'Have three cards of the same suit, let's see if there is a meld
            If RaisedCard1 = RaisedCard2 - 1 And RaisedCard2 = RaisedCard3 - 1 Then
                IsRun = True
                FreeMeld = CheckMeldFree()
                IsSet = True
            End If
            ' The Not IsSet guard keeps a run already found from being tested again. Card numbers
            ' such as 14, 25, 26 pass this test, since 25 - 11 = 14 and 26 - 1 = 25.
            If Not IsSet AndAlso (RaisedCard1 = RaisedCard2 - 11 And RaisedCard2 = RaisedCard3 - 1) Then
                'Possibly have an ace high run, let's see
                FreeMeld = CheckMeldFree()
                IsRun = True
                IsSet = True
            End If
        End If
        ' IsSet serves as the "meld found" flag for runs and for same-value sets alike. IsRun
        ' alone decides below whether the meld is stored as a run or as a set.
        If Not IsSet AndAlso (Cards(RaisedCard1).Value = Cards(RaisedCard2).Value And Cards(RaisedCard3).Value = Cards(RaisedCard1).Value) Then
            'Have a possible set, check it
            FreeMeld = CheckMeldFree()
            IsSameValue = True
            IsSet = True
        End If
        ' When no meld is found, the raised cards are dropped and the hand is re-sorted so the
        ' player starts a fresh selection.
        If Not IsSet Then
            'yep, no meld
            MessageBox.Show(My.Settings.PlayersName & " you do not seem to have a meld in chosen cards, please try again", "No Meld", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RaisedCard1 = 0
            RaisedCard2 = 0
            RaisedCard3 = 0
            SortSouth()
            Exit Sub
        End If

        'Find a free meld
        FreeMeld = CheckMeldFree()
        ' The meld slot is marked started and finished at once, with exactly 3 cards. Lay-offs are
        ' added later through CheckCanAddToMeld.
        Melds(FreeMeld).Started = True
        Melds(FreeMeld).TheTopCard = Cards(RaisedCard1).Value
        Melds(FreeMeld).TheBottomCard = Cards(RaisedCard3).Value
        If IsRun Then
            Melds(FreeMeld).MeldRuns = True
            Melds(FreeMeld).TheMeldSuit = Cards(RaisedCard1).Suit
            Melds(FreeMeld).NumCardsMelded = 3
        Else
            Melds(FreeMeld).MeldSets = True
            Melds(FreeMeld).NumCardsMelded = 3
        End If
        Melds(FreeMeld).Finished = True
        Cards(RaisedCard1).InMeld(FreeMeld) = True
        Cards(RaisedCard2).InMeld(FreeMeld) = True
        Cards(RaisedCard3).InMeld(FreeMeld) = True

        Cards(RaisedCard1).Position = CardPosition.InMeld
        Cards(RaisedCard2).Position = CardPosition.InMeld
        Cards(RaisedCard3).Position = CardPosition.InMeld

        Cards(RaisedCard1).MeldedP = True
        Cards(RaisedCard2).MeldedP = True
        Cards(RaisedCard3).MeldedP = True
        NCHand(Players.Player) = GetNumCardsHand(Players.Player)
        MeldPoints(Players.Player) = GetMeldScores(Players.Player) 'Recalc Meld points
        PointsHand(Players.Player) = GetPointsHand(Players.Player)
        LblMeldScoresP.Text = "Meld Points: " & MeldPoints(Players.Player)


        ' The slots are cleared before SortSouth, so the melded cards are not treated as still
        ' raised.
        RaisedCard1 = 0
        RaisedCard2 = 0
        RaisedCard3 = 0
        'Clean up behind and sort out the cards in the meld
        SortMeldsRun(FreeMeld)

        SortSouth()

    End Sub

    'Discard button

    Private Sub LblDiscard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblDiscard.Click
        'Card to Discard pile
        Dim X As Short

        ' Discarding uses the same lengthened delay as melding, Speed + 200.
        DelayMS = My.Settings.Speed + 200
        If CheckNumberCardsClicked() = 0 Then 'Get number of cards selected
            MessageBox.Show(My.Settings.PlayersName & " first click on the card you wish to discard and then click here again", "No card clicked", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Only one raised card is allowed. More than one resets the selection.
        If CheckNumberCardsClicked() > 1 Then
            MessageBox.Show(My.Settings.PlayersName & " you have raised too many cards. Only the card to Discard should be raised. Any mistake on raising cards just click a sort button to put them back", "Too many cards raised", _
                                  MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                  MessageBoxDefaultButton.Button1)
            SortSouth()
            RaisedCard1 = 0
            RaisedCard2 = 0
            RaisedCard3 = 0
            Exit Sub
        End If

        X = RaisedCard1  ' RaisedCard1 really a card has been clicked
        If X > 0 Then 'Check nothing is there
            ' The card just taken from the discard pile cannot go straight back onto it.
            If X = DiscardTaken Then ' Cannot discard this one as just picked it up
                MessageBox.Show(My.Settings.PlayersName & " you cannot discard card taken from top of Discard Pile. Please click a different card.", "Cannot Discard card taken Discard Pile", MessageBoxButtons.OK, MessageBoxIcon.Error)
                SortSouth()
                RaisedCard1 = 0
                RaisedCard2 = 0
                RaisedCard3 = 0
                Exit Sub
            End If
            If MultipleIndexTaken > 0 Then
                MessageBox.Show(My.Settings.PlayersName & " you must meld discard taken which was " & Cards(MultipleIndexTaken).DisplayName & ". Either Meld it or send discards taken back by clicking 'Send Discards Back' button", "Must meld discard card taken.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                SortSouth()
                RaisedCard1 = 0
                RaisedCard2 = 0
                RaisedCard3 = 0
                Exit Sub
            End If
        End If

        If Cards(X).Position = CardPosition.PlayersHand Then
            AddDiscard(X, Players.Player)

            ' The discard can end the hand or the game. In that case the turn is not passed to the
            ' opponent.
            If GameStarted = False Or HandWon = True Then Exit Sub

            PointsHand(Players.Player) = GetPointsHand(Players.Player)
            NCHand(Players.Player) = GetNumCardsHand(Players.Player)

            ' Turn flags and per-turn state are reset before MainLoop, since the opponent's turn
            ' runs inside that call.
            PlayersTurn = False
            RobotsTurn = True
            RaisedCard1 = 0
            RaisedCard2 = 0
            RaisedCard3 = 0
            LblDiscard.Visible = False
            LblMakeMeld.Visible = False
            LblDiscardsBack.Visible = False
            DiscardTaken = 0
            MultipleIndexTaken = 0

            'Sort out the players hand during the main loop if bot discarded to players hand
            SortSouth()

            MainLoop()

        End If

    End Sub
    'Discards and laid Off back to Player

    Private Sub LblDiscardsBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblDiscardsBack.Click
        'Discard to be returned to Player's Hand

        Dim P As Short
        For P = 1 To 52
            ' A non-zero OldPosInRowDiscard marks a card that came from the middle of the Discard
            ' pile or was laid off. The card is put back into its old slot, and that slot's record
            ' is rebuilt from the card.
            If Cards(P).OldPosInRowDiscard > 0 Then ' This must be a card taken
                ' from middle of Discards or a card laid off
                TheCards(P).BorderStyle = BorderStyle.None
                Cards(P).PosInRowDiscard = Cards(P).OldPosInRowDiscard
                HandDiscards(Cards(P).PosInRowDiscard).PositionInRow = Cards(P).PosInRowDiscard 'Fix Discard
                HandDiscards(Cards(P).PosInRowDiscard).CardNumber = P
                HandDiscards(Cards(P).PosInRowDiscard).TheSuit = Cards(P).Suit
                HandDiscards(Cards(P).PosInRowDiscard).TheValue = Cards(P).Value
                Cards(P).MeldedP = False
                Cards(P).OldPosInRowDiscard = 0
                Cards(P).Position = CardPosition.InDiscard
                NCHand(Players.Player) = GetNumCardsHand(Players.Player)
                NCInDiscard = GetNumCardsDiscard()
                PointsHand(Players.Player) = GetPointsHand(Players.Player)
                ' Sending cards back undoes the draw, so the player may draw again this turn.
                CardTakenP = False
                LblDiscardsBack.Visible = False
            End If

        Next P

        'Reset as cards sent back to Discard 
        MultipleIndexTaken = 0
        DiscardTaken = 0

        SortSouth() 'Sort out the players hand
        ' SortDiscard runs after every returned card has its slot back, so the row closes up in
        ' one pass.
        SortDiscard() 'Place cards laid off in the Discard pile
    End Sub
    'Help!


    Private Sub RulesAndHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RulesAndHelpToolStripMenuItem.Click
        Help.ShowDialog()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click
        Help.ShowDialog()
    End Sub
    'Change names
    Private Sub ChangeYourNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeYourNameToolStripMenuItem.Click
        Dim NewName As String = InputBox("Please enter your name here", "Your Name")
        ' The name is saved straight away, so it persists across runs.
        My.Settings.PlayersName = NewName
        My.Settings.Save()
        LblPName.Text = My.Settings.PlayersName
        LblNameP.Text = My.Settings.PlayersName
    End Sub
    'Change name

    Private Sub ChangeOpponentNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeOpponentNameToolStripMenuItem.Click
        Dim NewName As String = InputBox("Please enter your opponent's name", "Opponent Name")
        My.Settings.RobotsName = NewName
        My.Settings.Save()
        LblBotName.Text = My.Settings.RobotsName
        LblNameB.Text = My.Settings.RobotsName
    End Sub

    Private Sub FastToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FastToolStripMenuItem.Click
        'Set speed to fast
        MessageBox.Show("This will make the game play quite quickly, depending of course on your computers speed", "Fast Speed", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        MediumToolStripMenuItem.Checked = False
        FastToolStripMenuItem.Checked = True
        SlowToolStripMenuItem.Checked = False
        ' Speed is a delay value, so lower means faster: Fast 25, Medium 120, Slow 300.
        My.Settings.Speed = 25
        My.Settings.Save()
    End Sub

    Private Sub MediumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MediumToolStripMenuItem.Click
        'Set speed to medium
        MessageBox.Show("This will make the game play at original speed, depending of course on your computers speed", "Medium Speed", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        MediumToolStripMenuItem.Checked = True
        FastToolStripMenuItem.Checked = False
        SlowToolStripMenuItem.Checked = False
        My.Settings.Speed = 120
        My.Settings.Save()
    End Sub

    Private Sub SlowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlowToolStripMenuItem.Click
        'Set speed to slow
        MessageBox.Show("This will make the game play quite slowly, depending of course on your computers speed", "slow Speed", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        MediumToolStripMenuItem.Checked = False
        FastToolStripMenuItem.Checked = False
        SlowToolStripMenuItem.Checked = True
        My.Settings.Speed = 300
        My.Settings.Save()
    End Sub


    'View stats
    Private Sub ViewGameStatsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewGameStatsToolStripMenuItem.Click
        ' The + is evaluated before the & joins, so the total is the sum of both win counts. For
        ' example 3 opponent wins + 5 player wins gives 8 games played, 5 of them won.
        MsgBox(My.Settings.PlayersName & " you have played a total of " & My.Settings.GamesWonB + My.Settings.GamesWonP & " games and you have won " & My.Settings.GamesWonP & " of them.", MsgBoxStyle.OkOnly, "Statistics.")
    End Sub
    'Erase stats
    Private Sub EraseGameStatsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EraseGameStatsToolStripMenuItem.Click
        'Erase all statistics
        Dim Response As Integer
        Response = MsgBox(My.Settings.PlayersName & " are you sure you wish to clear all the statistics?", MsgBoxStyle.YesNo, "Confirm erase statistics!")
        ' Only Yes resets the counters, and the reset is saved at once.
        If Response = vbYes Then
            My.Settings.GamesWonB = 0
            My.Settings.GamesWonP = 0
            My.Settings.Save()
        ElseIf Response = vbNo Then
            Exit Sub 'Change nothing    
        End If

    End Sub
End Class
