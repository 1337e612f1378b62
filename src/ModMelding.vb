Module ModMelding

    'No longer replaces 0 entry Melds.Start returned as True/False indicating
    'if there is another available to use
    Public Function CheckMeldFree() As Byte
        ' WhichOne starts at 0, so 0 comes back when all 15 meld slots are already started.
        ' Callers must treat 0 as "no free meld".
        Dim i, WhichOne As Byte
        For i = 1 To 15 Step 1
            If Melds(i).Started = False Then
                WhichOne = i
                Exit For
            End If
        Next i
        Return WhichOne
    End Function

    'Take the card the Discarding players just played and put it into the
    'Discards array of cards.
    'Realize the Discards array of structures can not be redimmed
    'and if a Suit or value string is present as part of same structure
    'values can not be assigned between the two. ie Discards(x).CardNumber=y 
    'is allowed but Discards(x)=Cards(y) is NOT allowed.
    Public Sub AddDiscard(ByVal WhatCard As Int16, ByVal Who As Players)
        'Remove the discarded card from either players hand
        Cards(WhatCard).Position = CardPosition.InDiscard

        'Get number of cards in discard pile from sub call and display it.
        'Number of cards in discard pile counts from 1 to X
        'Position in row 1 is to the left and goes right as number of cards increases
        NCInDiscard = GetNumCardsDiscard()
        With Table
            .LblDiscards.Text = "Discards: " & NCInDiscard
        End With

        'Pass card into discards arrays
        Cards(WhatCard).PosInRowDiscard = NCInDiscard
        'Change the discard pictureboxes image to this card
        TheCards(WhatCard).Image = Cards(WhatCard).CardImage
        'Set attributes of all other structures and arrays as well
        HandDiscards(NCInDiscard).PositionInRow = NCInDiscard
        ' HandDiscards is indexed by the pile count, so the newest discard always lands in the
        ' last slot.
        HandDiscards(NCInDiscard).OldPositionInRow = NCInDiscard
        HandDiscards(NCInDiscard).CardNumber = WhatCard
        HandDiscards(NCInDiscard).TheSuit = Cards(WhatCard).Suit
        HandDiscards(NCInDiscard).TheValue = Cards(WhatCard).Value

        'Sort and re-display the current iteration of the discards array.
        SortDiscard()

        'Set flags for reference by anyone who wants to use that discard
        If Who = Players.Player Then
            ' At zero cards AnyWinner runs and DiscardedP is left unset. The flag only blocks a
            ' pickup while the game goes on.
            NCHand(Players.Player) = GetNumCardsHand(Players.Player)
            'chcek last card and if it has been played, see if go out yet
            If NCHand(Players.Player) = 0 Then
                AnyWinner()
            Else
                'If flag is set the human Discarded a card and can not pick up a discard
                DiscardedP = True
            End If
        End If

        If Who = Players.Robot Then
            'Quickly drag the card into the Discard Pile. My Settings
            'information. Not copied into the currently running variable
            '(Speed.Tag) initially by design in ModSharedCode.
            DelayMS = My.Settings.Speed + 200
            ' This moves the robot's card picture onto the discard pile spot before the pile is
            ' sorted again.
            TheCards(WhatCard).Location = New Point(274, 84)
            TheCards(WhatCard).BringToFront()
            'Re-Sort the discards
            SortDiscard()
            PauseIt()
            'Check if you just discarded the last card in your hand and completed play
            NCHand(Players.Robot) = GetNumCardsHand(Players.Robot)
            'chcek last card and if it has been played, see if go out yet
            If NCHand(Players.Robot) = 0 Then
                AnyWinner()
            Else
                'If flag is set the Robot Discarded a card and can not pick up a discard
                DiscardedB = True
                'Reset the timer to the original setting.
                DelayMS = My.Settings.Speed
            End If
        End If
    End Sub

    Public Sub SortMeldsRun(ByVal WhichMeld As Byte)

        Dim II As Int16 'for loop index
        Dim MeldPieces() As Int16
        Dim Temp As Integer 'temp storage for sort
        Dim Jj As Integer 'second loops index for sort while-loop
        Dim KK As Integer 'vars to hold base values and increments
        Dim BaseLeft As Int16 'Left most X axis
        Dim TopOffSet As Int16 'Cards stacked vertically forming a row of sets
        Dim NumCards As Int16
        NumCards = 0
        'Get number of cards in meld
        ReDim MeldPieces(Melds(WhichMeld).NumCardsMelded)

        For II = 1 To 52 Step 1
            If Cards(II).InMeld(WhichMeld) Then
                NumCards += 1
                MeldPieces(NumCards) = II
            End If
        Next

        'Starting top and left and number in meld will vary
        'for each meld but other assignments will be constant
        TopOffSet = 240

        ' Each meld column sits 64 pixels right of the previous one, at (WhichMeld - 1) * 64. Meld
        ' 3 starts at 128 and meld 15 at 896. Any other index leaves BaseLeft at 0.
        Select Case WhichMeld
            Case 1
                BaseLeft = 0
            Case 2
                BaseLeft = 64
            Case 3
                BaseLeft = 128
            Case 4
                BaseLeft = 192
            Case 5
                BaseLeft = 256
            Case 6
                BaseLeft = 320
            Case 7
                BaseLeft = 384
            Case 8
                BaseLeft = 448
            Case 9
                BaseLeft = 512
            Case 10
                BaseLeft = 576
            Case 11
                BaseLeft = 640
            Case 12
                BaseLeft = 704
            Case 13
                BaseLeft = 768
            Case 14
                BaseLeft = 832
            Case 15
                BaseLeft = 896
        End Select

        ' This pass sorts by Value, lowest first. With N cards it makes N - 1 passes over the
        ' pairs 1..N-1. Ties keep their order because only a strictly greater value swaps.
        For Jj = 1 To UBound(MeldPieces) - 1 Step 1
            For KK = 1 To UBound(MeldPieces) - 1 Step 1
                If Cards(MeldPieces(KK)).Value > _
                Cards(MeldPieces(KK + 1)).Value Then
                    Temp = MeldPieces(KK)
                    MeldPieces(KK) = MeldPieces(KK + 1)
                    MeldPieces(KK + 1) = Temp
                End If
            Next KK
        Next Jj

        For II = 1 To (UBound(MeldPieces)) Step 1
            If II = 1 Then
                'The top card always has the smallest # Value
                Melds(WhichMeld).TheTopCard = MeldPieces(II)
            End If

            TheCards(MeldPieces(II)).Image = Cards(MeldPieces(II)).CardImage
            TheCards(MeldPieces(II)).Visible = True
            TheCards(MeldPieces(II)).Top = TopOffSet
            TheCards(MeldPieces(II)).Left = BaseLeft
            TheCards(MeldPieces(II)).BringToFront()
            TheCards(MeldPieces(II)).Update()
            ' Cards step down 15 pixels from 240, so a four card run sits at tops 240, 255, 270
            ' and 285. BringToFront in sort order lets each higher card overlap the one above it.
            TopOffSet += 15
            If II = UBound(MeldPieces) Then
                'The bottom card always has the largest # Value
                Melds(WhichMeld).TheBottomCard = MeldPieces(II)
            End If
        Next
        PlayCardSound()
        'Redo the cards order display on the screen (North)
        SortNorth()
        ' Either player can go out by melding their last card, so both hands are checked. For each
        ' hand that is empty, its meld score is posted and AnyWinner runs.
        If GetNumCardsHand(Players.Player) = 0 Then
            MeldPoints(Players.Player) = GetMeldScores(Players.Player)
            Table.LblMeldScoresP.Text = "Meld Scores: " & MeldPoints(Players.Player)
            AnyWinner()
        End If

        If GetNumCardsHand(Players.Robot) = 0 Then
            MeldPoints(Players.Robot) = GetMeldScores(Players.Robot)
            'Display the robot's meld score.
            Table.LblMeldScoresB.Text = "Meld Scores: " & MeldPoints(Players.Robot)
            AnyWinner()
        End If
        'Reset the timer to the original setting.
        DelayMS = My.Settings.Speed
    End Sub

    Public Function GetMeldScores(ByVal Who As Players) As Int16 'Function Passes back numeric value
        Dim I As Int16
        Dim J As Byte
        Dim MeldScore As Int16
        MeldScore = 0

        Select Case Who
            'Begin Player Code
            Case Players.Player
                For I = 1 To 52 Step 1
                    If Cards(I).MeldedP = True Then
                        MeldScore += Cards(I).ScoreValue
                    End If 'is melded
                Next 'II Cards array

                For J = 1 To 15 Step 1
                    ' The loop stops at 51 so that I + 1 stays within the 52 cards.
                    For I = 1 To 51 Step 1
                        'If a card is an Ace and if Melded and if next card is 2
                        'Look for ace-2 combination
                        If Cards(I).Value = Values.Ace Then
                            If Cards(I).MeldedP = True Then
                                If Cards(I).InMeld(J) = True Then
                                    ' Only the card at the next index of Cards is checked. The 14
                                    ' is taken off only when the Ace and a Two sit in adjacent
                                    ' slots and both belong to meld J.
                                    If Cards(I + 1).InMeld(J) And _
                                    Cards(I + 1).Value = Values.Two Then
                                        ' Each Ace followed by a Two in the same meld lowers the
                                        ' score by 14. For example, two such melds take 28 off the
                                        ' sum of ScoreValue.
                                        MeldScore = MeldScore - 14
                                    End If
                                End If
                            End If
                        End If
                    Next I
                Next J

                'Begin Robot Code
            Case Players.Robot
                For I = 1 To 52 Step 1
                    If Cards(I).MeldedB = True Then
                        MeldScore = MeldScore + Cards(I).ScoreValue
                    End If 'is melded
                Next I 'II Cards array
                For J = 1 To 15 Step 1
                    For I = 1 To 51 Step 1
                        'If a card is an Ace and if Melded and if next card is 2
                        'Look for ace-2 combination
                        If Cards(I).Value = Values.Ace Then
                            If Cards(I).MeldedB = True Then
                                If Cards(I).InMeld(J) = True Then
                                    If Cards(I + 1).InMeld(J) And _
                                    Cards(I + 1).Value = Values.Two Then
                                        MeldScore = MeldScore - 14
                                    End If
                                End If
                            End If
                        End If
                    Next I
                Next J
        End Select
        Return MeldScore
    End Function

    'Sub links Meld(Start).Top and Left to picturebox array positions
    'What I previously called Meld(Start).Top is actually the height
    'Set visible property for all cards in Melds(x).MeldIndex array to true
    'and pass theirs numbers (Meldindex val and num cards) to
    'a variable and then from the variable into picture boxes array
    Public Sub SortMeldsSet(ByVal MeldsIndex As Byte)
        ' Same column layout as SortMeldsRun. Cards are placed in Cards index order with no value
        ' sort, since a set shares one value.
        Dim BaseLeft As Int16  'left coordinate - module level var
        Dim TopOffSet As Int16 'top coordinate or starting point moving down is
        Dim I As Int16   'for loop index
        Dim MeldPieces() As Int32  'points to array of cards in sort order
        Dim Cnt As Int32 'local counter is set to Melds(x).NumCardsMelded
        TopOffSet = 240
        Select Case MeldsIndex
            Case 1
                BaseLeft = 0
            Case 2
                BaseLeft = 64
            Case 3
                BaseLeft = 128
            Case 4
                BaseLeft = 192
            Case 5
                BaseLeft = 256
            Case 6
                BaseLeft = 320
            Case 7
                BaseLeft = 384
            Case 8
                BaseLeft = 448
            Case 9
                BaseLeft = 512
            Case 10
                BaseLeft = 576
            Case 11
                BaseLeft = 640
            Case 12
                BaseLeft = 704
            Case 13
                BaseLeft = 768
            Case 14
                BaseLeft = 832
            Case 15
                BaseLeft = 896
        End Select

        ' MeldPieces is sized from NumCardsMelded and is filled from index 1, leaving index 0
        ' unused. If fewer cards carry InMeld(MeldsIndex) than the count says, the trailing
        ' entries stay 0.
        ReDim MeldPieces(Melds(MeldsIndex).NumCardsMelded)
        For I = 1 To 52 Step 1
            If Cards(I).InMeld(MeldsIndex) = True Then
                'The card from the Cards array will always need to go back to the
                'hand - The position (1-52) the card has in the hand is 
                'PosInRowHand because i is the subcript of the arrray Cards() the
                'hand is represented by. So set PosInRowHand equal to Cards(I)
                Cnt = Cnt + 1
                MeldPieces(Cnt) = I
                ' Stop once NumCardsMelded cards are found, so further cards flagged for this
                ' meld cannot write past the end of MeldPieces.
                If Cnt = Melds(MeldsIndex).NumCardsMelded Then
                    Exit For
                End If
            End If
        Next

        For I = 1 To UBound(MeldPieces) Step 1
            If I = 1 Then
                ' For a set, top and bottom are just the first and last cards found in index
                ' order.
                Melds(MeldsIndex).TheTopCard = MeldPieces(I)
            End If
            TheCards(MeldPieces(I)).Top = TopOffSet
            TheCards(MeldPieces(I)).Left = BaseLeft
            '64 pixel offset to the right as new sets meld
            TheCards(MeldPieces(I)).Image = Cards(MeldPieces(I)).CardImage
            TheCards(MeldPieces(I)).Visible = True
            TheCards(MeldPieces(I)).BringToFront()
            TopOffSet += 15
            If I = UBound(MeldPieces) Then
                Melds(MeldsIndex).TheBottomCard = MeldPieces(I)
            End If
        Next
        'Redo the cards order display on the screen(North)
        SortSouth()
        SortNorth()
    End Sub


    'All dropped cards are compared against the open melds
    Public Sub CheckCanAddToMeld(ByVal MeldsIndex As Byte, ByVal TheRaisedCard As Int16)
        ' All cards in a set share one value, so matching either the top or the bottom card is
        ' enough.
        If Melds(MeldsIndex).MeldSets = True AndAlso _
        (Cards(TheRaisedCard).Value = Cards(Melds(MeldsIndex).TheTopCard).Value Or _
        Cards(TheRaisedCard).Value = Cards(Melds(MeldsIndex).TheBottomCard).Value) Then
            ' The count is raised before SortMeldsSet, so the array it sizes from NumCardsMelded
            ' has room for this card.
            Melds(MeldsIndex).NumCardsMelded += 1 'Point at next empty Barrel in array
            ' Only the human's drop comes through here, so MeldedP is set and only the player's
            ' scores are refreshed.
            Cards(TheRaisedCard).MeldedP = True
            Cards(TheRaisedCard).Position = CardPosition.InMeld   'array structure
            Cards(TheRaisedCard).InMeld(MeldsIndex) = True 'array structure
            ' The dropped card was the one held in MultipleIndexTaken, so that marker is released.
            If TheRaisedCard = MultipleIndexTaken Then
                MultipleIndexTaken = 0
            End If
            SortMeldsSet(MeldsIndex)
            'Make all change page invisible and reset raisedcards
            Table.LblDiscardsBack.Visible = False 'Make sure this is not disp after edit
            ' The raised-card slots are cleared so that the next drop starts with nothing
            ' selected.
            RaisedCard1 = 0
            RaisedCard2 = 0
            RaisedCard3 = 0

            MeldPoints(Players.Player) = GetMeldScores(Players.Player)
            PointsHand(Players.Player) = GetPointsHand(Players.Player)
            Table.LblMeldScoresP.Text = "Meld Points: " & MeldPoints(Players.Player)
            If GetNumCardsHand(Players.Player) = 0 Then
                AnyWinner()
            End If
            'Test for only Run melds
        ElseIf Melds(MeldsIndex).MeldRuns = True AndAlso _
        Cards(TheRaisedCard).Suit = Melds(MeldsIndex).TheMeldSuit AndAlso _
        Cards(TheRaisedCard).Value = Cards(Melds(MeldsIndex).TheBottomCard).Value + 1 Then
            Melds(MeldsIndex).NumCardsMelded += 1 'Point at next empty Barrel in array
            Cards(TheRaisedCard).MeldedP = True
            Cards(TheRaisedCard).Position = CardPosition.InMeld   'array structure
            Cards(TheRaisedCard).InMeld(MeldsIndex) = True 'array structure
            ' SortMeldsRun re-sorts by value and sets the new bottom card from the sorted order.
            SortMeldsRun(MeldsIndex)
            Table.LblDiscardsBack.Visible = False 'Make sure this is not disp after edit
            If TheRaisedCard = MultipleIndexTaken Then
                MultipleIndexTaken = 0
            End If
            'Make all change page invisible and reset raisedcards
            RaisedCard1 = 0
            RaisedCard2 = 0
            RaisedCard3 = 0
            SortSouth()
            MeldPoints(Players.Player) = GetMeldScores(Players.Player)
            PointsHand(Players.Player) = GetPointsHand(Players.Player)
            Table.LblMeldScoresP.Text = "Meld Points: " & MeldPoints(Players.Player)
            If GetNumCardsHand(Players.Player) = 0 Then
                AnyWinner()
            End If
        ElseIf Melds(MeldsIndex).MeldRuns = True AndAlso _
        Cards(TheRaisedCard).Suit = Melds(MeldsIndex).TheMeldSuit AndAlso _
        Cards(TheRaisedCard).Value = Cards(Melds(MeldsIndex).TheTopCard).Value - 1 Then
            Table.LblMeldScoresP.Text = "Meld Points " & MeldPoints(Players.Player)
            'If the raised card's numeric value is Less than number of top by one
            'So the top card (3) is greater by the raised card (2)
            If Cards(TheRaisedCard).Value = _
            Cards(Melds(MeldsIndex).TheTopCard).Value - 1 Then
                Melds(MeldsIndex).NumCardsMelded += 1 'Point at next empty Barrel in array
                'Adjust new top card to raisedcard
                Melds(MeldsIndex).TheTopCard = Cards(TheRaisedCard).CardNumber
                Cards(TheRaisedCard).MeldedP = True
                Cards(TheRaisedCard).Position = CardPosition.InMeld   'array structure
                Cards(TheRaisedCard).InMeld(MeldsIndex) = True 'array structure
            End If
            SortMeldsRun(MeldsIndex)
            Table.LblDiscardsBack.Visible = False 'Make sure this is not disp after edit
            If TheRaisedCard = MultipleIndexTaken Then
                MultipleIndexTaken = 0
            End If
            'Make all change page invisible and reset raisedcards
            RaisedCard1 = 0
            RaisedCard2 = 0
            RaisedCard3 = 0
            SortSouth()
            MeldPoints(Players.Player) = GetMeldScores(Players.Player)
            PointsHand(Players.Player) = GetPointsHand(Players.Player)
            Table.LblMeldScoresP.Text = "Meld Points: " & MeldPoints(Players.Player)
            If GetNumCardsHand(Players.Player) = 0 Then
                AnyWinner()
            End If
            'If Same suit and if it is an ace on the bottom card greater by 12
        ElseIf Melds(MeldsIndex).MeldRuns = True AndAlso _
        Cards(TheRaisedCard).Suit = Melds(MeldsIndex).TheMeldSuit AndAlso _
        ((Cards(TheRaisedCard).Value = Values.Ace And _
        Cards(Melds(MeldsIndex).TheBottomCard).Value - 12 = Values.Ace) Or _
        (Cards(TheRaisedCard).Value = Values.Ace And _
        Cards(Melds(MeldsIndex).TheTopCard).Value - 11 = Values.Ace)) Then
            Melds(MeldsIndex).NumCardsMelded += 1
            Cards(TheRaisedCard).MeldedP = True
            Cards(TheRaisedCard).Position = CardPosition.InMeld   'array structure
            Cards(TheRaisedCard).InMeld(MeldsIndex) = True 'array structure
            SortMeldsRun(MeldsIndex)
            Table.LblDiscardsBack.Visible = False 'Make sure this is not disp after edit
            If TheRaisedCard = MultipleIndexTaken Then
                MultipleIndexTaken = 0
            End If
            'Make all change page invisible and reset raisedcards
            RaisedCard1 = 0
            RaisedCard2 = 0
            RaisedCard3 = 0
            SortSouth()
            MeldPoints(Players.Player) = GetMeldScores(Players.Player)
            PointsHand(Players.Player) = GetPointsHand(Players.Player)
            Table.LblMeldScoresP.Text = "Meld Points: " & MeldPoints(Players.Player)
            If GetNumCardsHand(Players.Player) = 0 Then
                AnyWinner()
            End If
            'If a J dropped on a run with the K on the bottom
        ElseIf Melds(MeldsIndex).MeldRuns = True AndAlso _
        Cards(TheRaisedCard).Suit = Melds(MeldsIndex).TheMeldSuit AndAlso _
        ((Cards(TheRaisedCard).Value = Values.Jack And _
        Cards(Melds(MeldsIndex).TheBottomCard).Value = Values.King) And _
        Cards(Melds(MeldsIndex).TheTopCard).Value = Values.Ace) Then
            Melds(MeldsIndex).NumCardsMelded += 1
            Cards(TheRaisedCard).MeldedP = True
            Cards(TheRaisedCard).Position = CardPosition.InMeld   'array structure
            Cards(TheRaisedCard).InMeld(MeldsIndex) = True 'array structure
            SortMeldsRun(MeldsIndex)
            Table.LblDiscardsBack.Visible = False 'Make sure this is not disp after edit
            If TheRaisedCard = MultipleIndexTaken Then
                MultipleIndexTaken = 0
            End If
            'Make all change page invisible and reset raisedcards
            RaisedCard1 = 0
            RaisedCard2 = 0
            RaisedCard3 = 0
            SortSouth()
            MeldPoints(Players.Player) = GetMeldScores(Players.Player)
            PointsHand(Players.Player) = GetPointsHand(Players.Player)
            Table.LblMeldScoresP.Text = "Meld Points: " & MeldPoints(Players.Player)
            If GetNumCardsHand(Players.Player) = 0 Then
                AnyWinner()
            End If
        Else
            ' The card is not added and no counts change. The message only tells the player to try
            ' another meld or order.
            MessageBox.Show(My.Settings.PlayersName & " Sorry, this card will not Meld with the cards already placed - perhaps in wrong order.", _
            "Please try again", MessageBoxButtons.OK, _
            MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' The south row is redrawn so that the rejected card is shown with the hand again.
            SortSouth()
        End If
    End Sub


End Module
