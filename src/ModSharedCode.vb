''' <summary>
''' The cards, the melds, the discard row and the game state that every other module and the
''' Table form share, with the routines that set up the pack, pause and play the card sounds.
''' </summary>
Module ModSharedCode

    ' Player and Robot index the two-element score and count arrays, so they start at 1.
    Public Enum Players
        Player = 1
        Robot = 2
    End Enum

    Public Enum CardPosition
        InStock
        PlayersHand
        BotsHand
        InDiscard
        InMeld
    End Enum

    ' The suits in card-number order: Clubs hold cards 1 to 13, Diamonds 14 to 26 and so on.
    Public Enum Suits
        NoSuit
        Clubs
        Diamonds
        Hearts
        Spades
    End Enum

    Public Enum Values
        Ace = 1
        Two
        Three
        Four
        Five
        Six
        Seven
        Eight
        Nine
        Ten
        Jack
        Queen
        King
    End Enum

    Public Structure CardDetails
        Dim Position As CardPosition
        Dim Suit As Suits
        Dim Value As Values
        Dim ScoreValue As Short
        Dim CardImage As Image
        Dim DisplayName As String
        Dim CardNumber As Short
        Dim InMeld() As Boolean    ' 1 to 15, one flag for each meld slot
        Dim MeldedP As Boolean
        Dim MeldedB As Boolean
        Dim InRun As Boolean
        Dim InSet As Boolean
        Dim PosInRowDiscard As Short
        Dim OldPosInRowDiscard As Short
    End Structure

    Public Structure MeldDetails
        Dim Started As Boolean
        Dim Finished As Boolean
        Dim MeldRuns As Boolean
        Dim MeldSets As Boolean
        Dim TheTopCard As Short
        Dim TheBottomCard As Short
        Dim TheMeldSuit As Suits
        Dim NumCardsMelded As Short
        Dim AllCards() As Short    ' 1 to 13
    End Structure

    Public Structure DiscardDetails
        Dim PositionInRow As Short
        Dim OldPositionInRow As Short
        Dim CardNumber As Short
        Dim TheSuit As Suits
        Dim TheValue As Values
    End Structure

    ' Index 0 of each array is not used.
    Public Cards(52) As CardDetails
    Public TheCards(52) As PictureBox
    Public Melds(15) As MeldDetails
    Public HandDiscards(52) As DiscardDetails

    ' Indexed by Players.
    Public NCHand(2) As Short
    Public PointsHand(2) As Short
    Public MeldPoints(2) As Short
    Public TotalPoints(2) As Short

    Public NCInStock As Short
    Public NCInDiscard As Short
    Public OldNCardsDiscard As Short
    Public RaisedCard1, RaisedCard2, RaisedCard3 As Short
    Public DiscardTaken As Short
    Public MultipleIndexTaken As Short
    Public MultipleIndexTakenR As Short
    Public CardBeingMoved As Short
    Public RoundNumber As Short
    Public DelayMS As Integer

    Public GameStarted, HandWon, PlayerDeals, PlayersTurn, RobotsTurn As Boolean
    Public CardTakenP, DiscardedP, DiscardedB, SortSuits As Boolean
    Public CardRunTaken, CardSetTaken, CardAddtaken As Boolean

    ''' <summary>
    ''' Fills the 52 cards, numbered 13 to a suit from Ace to King, and puts a picture box for each
    ''' on the Table, with the card number in its Tag.
    ''' </summary>
    Public Sub InitialiseCards()
        Dim N As Short
        For S As Short = 1 To 4
            For V As Short = 1 To 13
                N = (S - 1) * 13 + V
                Cards(N).CardNumber = N
                Cards(N).Suit = S
                Cards(N).Value = V
                ' An Ace scores 15, Ten to King 10, the rest their face value.
                If V = Values.Ace Then
                    Cards(N).ScoreValue = 15
                ElseIf V >= Values.Ten Then
                    Cards(N).ScoreValue = 10
                Else
                    Cards(N).ScoreValue = V
                End If
                Cards(N).CardImage = My.Resources.ResourceManager.GetObject(Mid("CDHS", S, 1) & V)
                Cards(N).DisplayName = CType(V, Values).ToString & " of " & CType(S, Suits).ToString
                Cards(N).Position = CardPosition.InStock
                ReDim Cards(N).InMeld(15)

                TheCards(N) = New PictureBox
                TheCards(N).Size = New Size(60, 88)
                TheCards(N).Tag = N
                TheCards(N).Image = My.Resources.CB1
                AddHandler TheCards(N).MouseDown, AddressOf Table.card_Mousedown
                Table.Controls.Add(TheCards(N))
            Next V
        Next S
        For M As Short = 1 To 15
            ReDim Melds(M).AllCards(13)
        Next M
    End Sub

    ''' <summary>
    ''' Waits DelayMS milliseconds while the form goes on handling its events and timers.
    ''' </summary>
    Public Sub PauseIt()
        Dim Finish As Date = Now.AddMilliseconds(DelayMS)
        Do While Now < Finish
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop
    End Sub

    Public Sub CardSndSlow()
        My.Computer.Audio.Play(My.Resources.CardDeal1, AudioPlayMode.WaitToComplete)
    End Sub

    Public Sub PlayCardSound()
        My.Computer.Audio.Play(My.Resources.CardDown, AudioPlayMode.Background)
    End Sub

End Module
