''' <summary>
''' The first screen and the player's side of the game, through the Table's own handlers.
''' </summary>
<Collection("Table")>
Public Class PlayerTests

    <Fact>
    Public Sub Registration_counts_the_five_free_sessions_then_blocks_play()
        OnTable(
            Sub()
                Rummy500.My.Settings.HasEntered = False
                Rummy500.My.Settings.Registered = False
                Rummy500.My.Settings.TimesRun = 3
                Dim Screen As New Registration()
                Screen.Show()
                ' Showing the screen counts a session, so TimesRun goes from 3 to 4, and the
                ' caption says one session is left after this one.
                Assert.Equal(4, CInt(Rummy500.My.Settings.TimesRun))
                Assert.Equal("You have 1 more playing sessions after this one.", Screen.Text)
                Assert.True(Screen.BtnTrials.Enabled)
                Screen.Close()

                Screen = New Registration()
                Screen.Show()
                ' The second show takes TimesRun to 5, which leaves none after it, but the trial
                ' button stays usable for this session.
                Assert.Equal("You have 0 more playing sessions after this one.", Screen.Text)
                Screen.Close()

                Screen = New Registration()
                Screen.Show()
                ' The third show takes TimesRun to 6, beyond the five free sessions, so the screen
                ' shows the "Free games over" message and turns the trial button off.
                Assert.True(SeenAny("Free games over"))
                Assert.Equal("Sorry, your free games have been played", Screen.Text)
                Assert.False(Screen.BtnTrials.Enabled)
                Assert.Equal(6, CInt(Rummy500.My.Settings.TimesRun))
                Screen.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Registration_refuses_a_wrong_code()
        OnTable(
            Sub()
                Rummy500.My.Settings.Registered = False
                Dim Screen As New Registration()
                Screen.Show()
                ' Any text other than the right code is refused with a message, and Registered
                ' stays False.
                Screen.RegText.Text = "NOT-THE-CODE"
                Screen.BtnRegister.PerformClick()
                Assert.True(SeenAny("Incorrectly entered code"))
                Assert.False(Rummy500.My.Settings.Registered)
                Screen.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub New_game_deals_thirteen_each_one_discard_and_the_stock()
        OnTable(
            Sub()
                ' The deal accounts for all 52 cards: 13 + 13 in the hands, 1 face up in the
                ' discard row and 25 left in the stock.
                NewGamePlayerFirst()
                Assert.Equal(13, GetNumCardsHand(Players.Player))
                Assert.Equal(13, GetNumCardsHand(Players.Robot))
                Assert.Equal(1, GetNumCardsDiscard())
                Assert.Equal(25, GetNumCardsStock())
                Assert.Equal("Stock: 25", TheTable.LblInstock.Text)
                Assert.Equal("Discards: 1", TheTable.LblDiscards.Text)
                Assert.True(GameStarted And PlayersTurn)
                Assert.Equal(1, CInt(RoundNumber))
            End Sub)
    End Sub

    <Fact>
    Public Sub Drawing_from_the_stock_takes_one_card_only()
        OnTable(
            Sub()
                NewGamePlayerFirst()
                ' Clicking a stock card draws it: the hand goes from 13 to 14 and the stock from
                ' 25 to 24.
                ClickCard(AnyCardAt(CardPosition.InStock))
                Assert.Equal(14, GetNumCardsHand(Players.Player))
                Assert.Equal(24, GetNumCardsStock())
                ' Once a card is drawn, neither another stock card nor the discard can be taken,
                ' so the counts stay at 14 and 1.
                ClickCard(AnyCardAt(CardPosition.InStock))
                ClickCard(HandDiscards(1).CardNumber)
                Assert.Equal(14, GetNumCardsHand(Players.Player))
                Assert.Equal(1, GetNumCardsDiscard())
            End Sub)
    End Sub

    <Fact>
    Public Sub The_top_discard_can_be_taken_but_not_thrown_straight_back()
        OnTable(
            Sub()
                NewGamePlayerFirst()
                ' Straight after the deal the only discard sits at index 1 of the row.
                Dim Top As Short = HandDiscards(1).CardNumber
                ClickCard(Top)
                Assert.Equal(CardPosition.PlayersHand, Cards(Top).Position)
                Assert.Equal(0, GetNumCardsDiscard())

                ' The second click on the taken card raises it, and the discard is then refused
                ' with a message, leaving the card in the hand.
                ClickCard(Top)
                ClickOn("LblDiscard_Click")
                Assert.True(SeenAny("Cannot Discard card taken Discard Pile"))
                Assert.Equal(CardPosition.PlayersHand, Cards(Top).Position)
            End Sub)
    End Sub

    <Fact>
    Public Sub A_card_from_deep_in_the_pile_must_be_melded_or_sent_back()
        OnTable(
            Sub()
                NewGamePlayerFirst()
                Dim Bottom As Short = HandDiscards(1).CardNumber
                ' With two more discards the row holds three cards, with Bottom at index 1 and
                ' Second at index 2.
                AddDiscard(AnyCardAt(CardPosition.InStock), Players.Robot)
                AddDiscard(AnyCardAt(CardPosition.InStock), Players.Robot)
                Dim Second As Short = HandDiscards(2).CardNumber

                ' Taking the lowest card brings every card above it into the hand, 13 + 3 = 16,
                ' and MultipleIndexTaken records it as the card that must be melded.
                ClickCard(Bottom)
                Assert.True(SeenAny("Must Meld or send back"))
                Assert.Equal(16, GetNumCardsHand(Players.Player))
                Assert.Equal(Bottom, MultipleIndexTaken)

                ' Discarding instead of melding it is refused.
                ClickCard(Enumerable.Range(1, 52).First(Function(N) Cards(N).Position = CardPosition.PlayersHand AndAlso N <> Bottom))
                ' Any other raised card is refused as a discard while the taken card is still
                ' unmelded.
                ClickOn("LblDiscard_Click")
                Assert.True(SeenAny("Must meld discard card taken."))

                ' Sending the cards back puts all three in the row in their old order, returns the
                ' hand to 13, clears MultipleIndexTaken and clears the draw flag.
                ClickOn("LblDiscardsBack_Click")
                Assert.Equal(13, GetNumCardsHand(Players.Player))
                Assert.Equal(3, GetNumCardsDiscard())
                Assert.Equal(Bottom, HandDiscards(1).CardNumber)
                Assert.Equal(Second, HandDiscards(2).CardNumber)
                Assert.Equal(0, MultipleIndexTaken)
                Assert.False(CardTakenP)
            End Sub)
    End Sub

    <Fact>
    Public Sub Three_raised_cards_of_a_run_meld_and_a_fourth_lays_off()
        OnTable(
            Sub()
                NewGamePlayerFirst()
                Arrange(CardPosition.PlayersHand, 1, 2, 3, 4)    ' Ace to Four of Clubs
                ' After the draw the hand holds 14 cards, so the three-card meld leaves 11.
                ClickCard(AnyCardAt(CardPosition.InStock))
                ' The cards are raised out of order, three then Ace then Two, and are still seen
                ' as a run.
                ClickCard(3)
                ClickCard(1)
                ClickCard(2)
                ClickOn("LblMakeMeld_Click")
                Dim Meld As Byte = 1
                Assert.True(Melds(Meld).MeldRuns)
                Assert.True(Cards(1).InMeld(Meld) And Cards(2).InMeld(Meld) And Cards(3).InMeld(Meld))
                Assert.True(Cards(2).MeldedP)
                ' The Ace leading a Two counts 1: 1 + 2 + 3.
                Assert.Equal(6, CInt(MeldPoints(1)))
                Assert.Equal("Meld Points: 6", TheTable.LblMeldScoresP.Text)
                Assert.Equal(11, GetNumCardsHand(Players.Player))

                ' Clicking the Four and then a card of the meld lays it off, taking the meld to
                ' four cards and the points from 6 to 10.
                ClickCard(4)
                ClickCard(3)
                Assert.True(Cards(4).InMeld(Meld))
                Assert.Equal(4, CInt(Melds(Meld).NumCardsMelded))
                Assert.Equal(10, CInt(MeldPoints(1)))
            End Sub)
    End Sub

    <Theory>
    <InlineData(25S, 26S, 14S, True)>       ' Queen, King and Ace of Diamonds
    <InlineData(13S, 26S, 39S, False)>      ' three Kings
    Public Sub Queen_King_Ace_is_a_run_and_three_of_a_value_a_set(ByVal A As Short, ByVal B As Short, ByVal C As Short, ByVal IsRun As Boolean)
        OnTable(
            Sub()
                NewGamePlayerFirst()
                Arrange(CardPosition.PlayersHand, A, B, C)
                ClickCard(AnyCardAt(CardPosition.InStock))
                ClickCard(A)
                ClickCard(B)
                ClickCard(C)
                ClickOn("LblMakeMeld_Click")
                ' A meld is marked as either a run or a set, never both.
                Assert.Equal(IsRun, Melds(1).MeldRuns)
                Assert.Equal(Not IsRun, Melds(1).MeldSets)
                Assert.Equal(CardPosition.InMeld, Cards(A).Position)
            End Sub)
    End Sub

    <Fact>
    Public Sub A_wrong_meld_or_lay_off_is_refused()
        OnTable(
            Sub()
                NewGamePlayerFirst()
                ' Ace, Two and Four of Clubs leave a gap, so they make no meld.
                Arrange(CardPosition.PlayersHand, 1, 2, 4, 5, 6, 7, 36)   ' 36 is the Ten of Hearts
                ClickCard(AnyCardAt(CardPosition.InStock))
                ClickCard(1)
                ClickCard(2)
                ClickCard(4)
                ClickOn("LblMakeMeld_Click")
                Assert.True(SeenAny("No Meld"))
                ' A refused meld starts no slot and lowers the raised cards, leaving RaisedCard1
                ' at 0.
                Assert.False(Melds(1).Started)
                Assert.Equal(0, RaisedCard1)

                ClickCard(5)
                ClickCard(6)
                ClickCard(7)
                ' The Five, Six and Seven of Clubs make a run in slot 1.
                ClickOn("LblMakeMeld_Click")
                ' Seen is cleared so that only the lay-off's own messages count.
                Seen.Clear()
                ' The Ten of Hearts is not of the run's suit, so laying it off on the Six is
                ' refused and the meld keeps three cards.
                ClickCard(36)
                ClickCard(6)
                Assert.True(SeenAny("Please try again"))
                Assert.Equal(CardPosition.PlayersHand, Cards(36).Position)
                Assert.Equal(3, CInt(Melds(1).NumCardsMelded))

                ' The Two and the Ace of Clubs are of the run's suit but fit at neither end.
                For Each C As Short In New Short() {2, 1}
                    ' Seen is cleared for each card, so each refusal is checked on its own.
                    Seen.Clear()
                    ClickCard(C)
                    ClickCard(6)
                    Assert.True(SeenAny("Please try again"))
                    Assert.Equal(CardPosition.PlayersHand, Cards(C).Position)
                Next C
                Assert.Equal(3, CInt(Melds(1).NumCardsMelded))
            End Sub)
    End Sub

    <Fact>
    Public Sub An_Ace_lays_off_above_a_King_and_a_Jack_below_Queen_King_Ace()
        OnTable(
            Sub()
                NewGamePlayerFirst()
                Arrange(CardPosition.PlayersHand, 11, 12, 13, 1, 25, 26, 14, 24)
                ClickCard(AnyCardAt(CardPosition.InStock))
                ' Jack, Queen and King of Clubs, then the Ace; Queen, King and Ace of Diamonds, then the Jack.
                Dim Runs As Short()() = {New Short() {11, 12, 13, 1}, New Short() {25, 26, 14, 24}}
                ' M is also the meld slot each run should land in: the Clubs run takes slot 1 and
                ' the Diamonds run slot 2.
                For M As Integer = 1 To 2
                    Dim Meld As Short() = Runs(M - 1)
                    ClickCard(Meld(0))
                    ClickCard(Meld(1))
                    ClickCard(Meld(2))
                    ClickOn("LblMakeMeld_Click")
                    ' The fourth card is laid off by clicking it and then the meld's first card.
                    ClickCard(Meld(3))
                    ClickCard(Meld(0))
                    Assert.Equal(CardPosition.InMeld, Cards(Meld(3)).Position)
                    Assert.True(Cards(Meld(3)).InMeld(M))
                Next M
                ' Neither lay-off was refused, so a run can go on past the King to the Ace and
                ' start below a Queen that leads King and Ace.
                Assert.False(SeenAny("Please try again"))
            End Sub)
    End Sub

    <Fact>
    Public Sub A_raised_card_is_discarded_and_the_robot_plays_before_the_player_again()
        OnTable(
            Sub()
                NewGamePlayerFirst()
                ' The robot is given a hand in which nothing melds, so its turn after the discard
                ' changes no melds.
                Arrange(CardPosition.BotsHand, RobotTests.NoPartners)
                ' A discard with no raised card is refused.
                ClickOn("LblDiscard_Click")
                Assert.True(SeenAny("No card clicked"))

                ClickCard(AnyCardAt(CardPosition.InStock))
                Dim Hand = Enumerable.Range(1, 52).Where(Function(N) Cards(N).Position = CardPosition.PlayersHand).ToArray()
                ClickCard(Hand(0))
                ClickCard(Hand(1))
                ' Two raised cards are refused as a discard, and the hand keeps its 14 cards.
                ClickOn("LblDiscard_Click")
                Assert.True(SeenAny("Too many cards raised"))
                Assert.Equal(14, GetNumCardsHand(Players.Player))

                ClickCard(Hand(5))
                ClickOn("LblDiscard_Click")
                ' Once the one card is discarded, the robot plays its whole turn within this click
                ' and hands back, so the player has the turn again with 13 cards.
                Assert.Equal(CardPosition.InDiscard, Cards(Hand(5)).Position)
                Assert.Equal(13, GetNumCardsHand(Players.Player))
                Assert.True(PlayersTurn)
                Assert.False(RobotsTurn)
                Assert.False(CardTakenP)
                ' The stored stock count and the discard label must agree with a fresh count after
                ' the robot's draw and discard.
                Assert.Equal(GetNumCardsStock(), NCInStock)
                Assert.Equal("Discards: " & GetNumCardsDiscard(), TheTable.LblDiscards.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Sort_Suits_lays_the_hand_out_by_card_and_Sort_Same_by_value()
        OnTable(
            Sub()
                NewGamePlayerFirst()
                Dim Hand = Enumerable.Range(1, 52).Where(Function(N) Cards(N).Position = CardPosition.PlayersHand)
                TheTable.BtnSortSuits.PerformClick()
                ' Sort Suits lays the cards out left to right in card-number order, which is suit
                ' by suit from Ace to King.
                Assert.Equal(Hand.ToArray(), Hand.OrderBy(Function(N) TheCards(N).Left).ToArray())
                TheTable.BtnSortSame.PerformClick()
                ' Sort Same orders them by value and then by card number, so for example the Aces
                ' of Clubs, Diamonds, Hearts and Spades, 1, 14, 27 and 40, sit side by side.
                Assert.Equal(Hand.OrderBy(Function(N) Cards(N).Value).ThenBy(Function(N) N).ToArray(),
                             Hand.OrderBy(Function(N) TheCards(N).Left).ToArray())
                ' Both sorts keep the whole hand in one row at a Top of 513.
                Assert.True(Hand.All(Function(N) TheCards(N).Top = 513))
            End Sub)
    End Sub

    <Fact>
    Public Sub Rules_help_and_about_open_and_close()
        OnTable(
            Sub()
                TheTable.RulesAndHelpToolStripMenuItem.PerformClick()
                ' The rules text must mention the winning line of over 500 points.
                Assert.True(SeenAny("Rummy 500 Rules and Help: "))
                Assert.True(SeenAny("over 500 points"))
                TheTable.AboutToolStripMenuItem.PerformClick()
                ' The About box caption and its version label are built from the assembly's title
                ' and version.
                Assert.True(SeenAny("About Rummy 500"))
                Assert.True(SeenAny("Version 1.0.0"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Names_and_speed_are_changed_and_saved()
        OnTable(
            Sub()
                ' With the answer OK, the text in Typed becomes the new name, saved in the
                ' settings and shown on the Table's label.
                Answer = DialogResult.OK
                Typed = "Alice"
                TheTable.ChangeYourNameToolStripMenuItem.PerformClick()
                Typed = "Robbie"
                TheTable.ChangeOpponentNameToolStripMenuItem.PerformClick()
                Assert.Equal("Alice", Rummy500.My.Settings.PlayersName)
                Assert.Equal("Alice", TheTable.LblPName.Text)
                Assert.Equal("Robbie", Rummy500.My.Settings.RobotsName)
                Assert.Equal("Robbie", TheTable.LblBotName.Text)

                ' Slow sets the saved speed to 300 and Fast to 25, and only the chosen speed's
                ' menu item stays checked.
                TheTable.SlowToolStripMenuItem.PerformClick()
                Assert.Equal(300, CInt(Rummy500.My.Settings.Speed))
                TheTable.FastToolStripMenuItem.PerformClick()
                Assert.Equal(25, CInt(Rummy500.My.Settings.Speed))
                Assert.True(TheTable.FastToolStripMenuItem.Checked)
                Assert.False(TheTable.SlowToolStripMenuItem.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub Exit_and_closing_ask_first_and_No_keeps_the_game_open()
        OnTable(
            Sub()
                NewGamePlayerFirst()
                ' Answering No to both the Exit menu's question and the closing question keeps the
                ' form open, undisposed and the game still in play.
                Answer = DialogResult.No
                TheTable.ExitToolStripMenuItem1.PerformClick()
                Assert.True(SeenAny("Really Leave"))
                TheTable.Close()
                Assert.True(SeenAny("Confirm closure"))
                Assert.True(TheTable.Visible)
                Assert.False(TheTable.IsDisposed)
                Assert.True(GameStarted)
            End Sub)
    End Sub

    <Fact>
    Public Sub Statistics_are_shown_and_erased_only_on_Yes()
        OnTable(
            Sub()
                Rummy500.My.Settings.GamesWonP = 5
                Rummy500.My.Settings.GamesWonB = 3
                TheTable.ViewGameStatsToolStripMenuItem.PerformClick()
                ' The total shown is the sum of both win counts, 5 + 3 = 8.
                Assert.True(SeenAny("played a total of 8 games and you have won 5 of them"))

                Answer = DialogResult.No
                ' Erasing asks first: No keeps the counts, and Yes sets both to 0.
                TheTable.EraseGameStatsToolStripMenuItem.PerformClick()
                Assert.Equal(5, CInt(Rummy500.My.Settings.GamesWonP))
                Answer = DialogResult.Yes
                TheTable.EraseGameStatsToolStripMenuItem.PerformClick()
                Assert.Equal(0, CInt(Rummy500.My.Settings.GamesWonP))
                Assert.Equal(0, CInt(Rummy500.My.Settings.GamesWonB))
            End Sub)
    End Sub

End Class
