''' <summary>
''' The robot's turn, started by MainLoop as the Discard button starts it, and the end of a round.
''' </summary>
<Collection("Table")>
Public Class RobotTests

    ' Thirteen cards of thirteen values, no two of one suit within two of each other: nothing in
    ' them, or with one more card, melds.
    Public Shared ReadOnly NoPartners As Short() = {1, 4, 7, 10, 15, 18, 21, 24, 29, 32, 35, 38, 52}

    ' The Five, Six and Seven of Hearts, or the Kings of Clubs, Diamonds and Hearts, with ten cards
    ' that meld with nothing.
    Private Shared ReadOnly WithRun As Short() = {31, 32, 33, 1, 4, 10, 15, 21, 24, 38, 42, 48, 52}
    Private Shared ReadOnly WithSet As Short() = {13, 26, 39, 2, 5, 8, 16, 19, 22, 30, 33, 36, 50}

    Private Sub RobotsTurnNow()
        PlayersTurn = False
        RobotsTurn = True
        MainLoop()
    End Sub

    <Fact>
    Public Sub After_a_deal_the_robot_draws_from_the_stock_discards_and_the_player_moves()
        OnTable(
            Sub()
                NewGamePlayerFirst()
                Arrange(CardPosition.BotsHand, NoPartners)
                RobotsTurnNow()
                Dim Held As Integer = Enumerable.Range(1, 52).Count(Function(N) Cards(N).Position = CardPosition.BotsHand Or Cards(N).MeldedB)
                Assert.Equal(13, Held)
                Assert.Equal(2, GetNumCardsDiscard())
                Assert.Equal(24, GetNumCardsStock())
                Assert.Equal("Stock: 24", TheTable.LblInstock.Text)
                Assert.Equal("Discards: 2", TheTable.LblDiscards.Text)
                Assert.True(PlayersTurn)
                Assert.False(RobotsTurn)
            End Sub)
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub A_robot_holding_a_run_or_a_set_melds_it_and_scores_it(ByVal IsRun As Boolean)
        OnTable(
            Sub()
                Dim Hand As Short() = If(IsRun, WithRun, WithSet)
                NewGamePlayerFirst()
                Arrange(CardPosition.BotsHand, Hand)
                RobotsTurnNow()
                For Each C As Short In Hand.Take(3)
                    Assert.Equal(CardPosition.InMeld, Cards(C).Position)
                    Assert.True(Cards(C).MeldedB)
                Next C
                Dim Meld As Integer = Enumerable.Range(1, 15).First(Function(M) Cards(Hand(0)).InMeld(M))
                Assert.Equal(IsRun, Melds(Meld).MeldRuns)
                Assert.Equal(Not IsRun, Melds(Meld).MeldSets)
                Assert.True(MeldPoints(2) >= If(IsRun, 18, 30))
                Assert.Equal(GetMeldScores(Players.Robot), MeldPoints(2))
                Assert.Equal("Meld Points: " & MeldPoints(2), TheTable.LblMeldScoresB.Text)
                Assert.Equal(0, CInt(MeldPoints(1)))
            End Sub)
    End Sub

    <Fact>
    Public Sub The_robot_takes_a_deep_discard_that_melds_with_the_cards_above_it_and_melds_it()
        OnTable(
            Sub()
                NewGamePlayerFirst()
                Arrange(CardPosition.InDiscard, 33)                   ' the Seven of Hearts
                Arrange(CardPosition.InStock, 7, 44)
                Arrange(CardPosition.BotsHand, 31, 32, 45, 1, 4, 10, 15, 21, 24, 38, 42, 48, 52)
                AddDiscard(7, Players.Robot)
                AddDiscard(44, Players.Robot)
                Dim Stock As Integer = GetNumCardsStock()
                ' Where the Seven stands at each move: once taken face down, it is not laid back in the row.
                Dim Tops As New List(Of Integer)
                Dim Moved As EventHandler = Sub(S, E) Tops.Add(TheCards(33).Top)
                AddHandler TheCards(33).LocationChanged, Moved
                RobotsTurnNow()
                RemoveHandler TheCards(33).LocationChanged, Moved
                Assert.DoesNotContain(150, Tops.SkipWhile(Function(T) T <> 165))
                Assert.True(Cards(33).MeldedB)
                Assert.Equal(CardPosition.InMeld, Cards(33).Position)
                Assert.Equal(0, CInt(MultipleIndexTakenR))
                Assert.Equal(Stock, GetNumCardsStock())
                Assert.Equal(1, GetNumCardsDiscard())
                Assert.True(PlayersTurn)
            End Sub)
    End Sub

    <Fact>
    Public Sub The_robot_melds_nothing_when_every_meld_slot_is_taken()
        OnTable(
            Sub()
                NewGamePlayerFirst()
                Arrange(CardPosition.BotsHand, WithRun)
                For M As Integer = 1 To 15
                    Melds(M).Started = True
                Next M
                RobotsTurnNow()
                Assert.Equal(0, CheckMeldFree())
                Assert.True(WithRun.Take(3).All(Function(C) Cards(C).Position = CardPosition.BotsHand))
                Assert.Equal(0, CInt(MeldPoints(2)))
                Assert.True(PlayersTurn)
            End Sub)
    End Sub

    <Fact>
    Public Sub When_the_stock_runs_out_the_round_is_scored_and_the_next_dealt()
        OnTable(
            Sub()
                NewGamePlayerFirst()
                Dim Player As Integer = GetMeldScores(Players.Player) - GetPointsHand(Players.Player)
                Dim Robot As Integer = GetMeldScores(Players.Robot) - GetPointsHand(Players.Robot)
                For N As Integer = 1 To 52
                    If Cards(N).Position = CardPosition.InStock Then Cards(N).Position = CardPosition.InMeld
                Next N
                MainLoop()
                Assert.True(SeenAny("Another Round."))
                Assert.Equal(Player, CInt(TotalPoints(1)))
                Assert.Equal(Robot, CInt(TotalPoints(2)))
                Assert.Equal("Game Score: " & TotalPoints(1), TheTable.LblGameScoreP.Text)
                Assert.Equal(2, CInt(RoundNumber))
                Assert.True(GameStarted)
                Assert.Equal(13, GetNumCardsHand(Players.Player))
            End Sub)
    End Sub

    ' Each player melds 25 and holds 5, so 20 is added to each total.
    <Theory>
    <InlineData(490, 100, True, 1, 0)>      ' the player passes 500 and wins
    <InlineData(100, 490, True, 0, 1)>      ' the robot passes 500 and wins
    <InlineData(600, 490, True, 1, 0)>      ' both pass 500: the higher total, the player's, wins
    <InlineData(490, 600, True, 0, 1)>      ' both pass 500: the higher total, the robot's, wins
    <InlineData(490, 490, True, 0, 0)>      ' both reach 510: tied, so another round
    <InlineData(480, 100, False, 0, 0)>     ' exactly 500 is not over 500
    Public Sub A_game_is_won_over_500_by_the_higher_total_and_a_tie_plays_on(ByVal Player As Short, ByVal Robot As Short, ByVal RoundWon As Boolean, ByVal WinsP As Integer, ByVal WinsB As Integer)
        OnTable(
            Sub()
                Dim WonP As Integer = Rummy500.My.Settings.GamesWonP
                Dim WonB As Integer = Rummy500.My.Settings.GamesWonB
                GameStarted = True
                HandWon = False
                TotalPoints(1) = Player
                TotalPoints(2) = Robot
                MeldPoints(1) = 25
                MeldPoints(2) = 25
                PointsHand(1) = 5
                PointsHand(2) = 5
                ActualCheckWinner()
                Assert.Equal(Player + 20, CInt(TotalPoints(1)))
                Assert.Equal(RoundWon, HandWon)
                Assert.Equal(WinsP + WinsB = 0, GameStarted)
                Assert.Equal(WonP + WinsP, CInt(Rummy500.My.Settings.GamesWonP))
                Assert.Equal(WonB + WinsB, CInt(Rummy500.My.Settings.GamesWonB))
            End Sub)
    End Sub

End Class
