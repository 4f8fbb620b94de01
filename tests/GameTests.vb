Imports SlingoHost

' The game, played through Form1's buttons and menus against the chat stand-in.
Public Class GameTests

    ''' <summary>
    ''' Started leaves the game just after Start. The card shown on Form1's grid must reach the chat
    ''' between the card header and the registration prompt.
    ''' </summary>
    <Fact>
    Public Sub Start_says_banner_host_welcome_and_the_new_card()
        Session.Run(Sub(s)
                        s.Started()
                        Assert.True(s.Said(" * Slingo Hoster by Marlowe v1.06 * "))
                        Assert.True(s.Said("Your Host for today is Hoster"))
                        Assert.True(s.Said("Welcome to a New Game of SLINGO!"))
                        ' The card is read back from grid cells 1 to 25 in order and joined with
                        ' dashes. Twenty-five numbers give 24 dashes, which is exactly what the
                        ' pattern on the next line demands, with only digits in every cell.
                        Dim card As String = String.Join("-", Enumerable.Range(1, 25).Select(Function(i) Form1.SlingoGrid(i).Text))
                        Assert.Matches("^(\d+-){24}\d+$", card)
                        ' Only the two ends of the card line are checked, so the card text between
                        ' them is not compared here.
                        Assert.Contains("The Slingo Card for Today is |", s.Chat())
                        Assert.Contains("| Please register now", s.Chat())
                    End Sub)
    End Sub

    <Fact>
    Public Sub Say_Card_says_the_card_and_jackpot_and_asks_after_round_0()
        Session.Run(Sub(s)
                        s.Started()
                        ' The token jackpot option is checked before the card is said, and that is
                        ' what adds the Token Jackpot line.
                        s.Form.RB_TokenJP.Checked = True
                        s.Form.Button_AskForRegs.PerformClick()
                        Assert.True(s.Said(" ** There is a Token Jackpot ** "))
                        ' RoundNumber is shared state on Form1. It is set straight to a round
                        ' after 0 so that the next click takes the closed-registration path.
                        Form1.RoundNumber = 2
                        ' Each queued answer must be in place before the click whose prompt takes
                        ' it. Here Yes confirms the re-say that the question below asks about.
                        s.Answers.Enqueue("Yes")
                        s.Form.Button_AskForRegs.PerformClick()
                        Assert.Contains("New players can not join, are you sure you want to re-say the Card ?", s.Messages)
                        ' After round 0 the card line ends with the closed notice instead of the
                        ' registration prompt.
                        Assert.Contains("| Sorry regs are closed", s.Chat())
                    End Sub)
    End Sub

    <Fact>
    Public Sub Get_Regs_registers_each_player_once()
        Session.Run(Sub(s)
                        ' Alice also sends the card-initialized line. The count below shows that
                        ' this extra line earns her no second acceptance.
                        s.Started("Alice", "Bob")
                        s.Player("Alice", "** Slingo Card Initialized **")
                        s.Form.Button_GetRegs.PerformClick()
                        Assert.Equal({"Alice", "Bob"}, s.Players())
                        Assert.True(s.Esped("Bob", "Registration Accepted"))
                        ' Splitting on the text gives one more piece than there are matches. One
                        ' acceptance yields two pieces, and 2 - 1 = 1.
                        Assert.Equal(1, Split(s.Chat(), "ESP to Alice: Registration Accepted").Length - 1)
                        ' Status bar panel 1 holds the player count, 2 for Alice and Bob.
                        Assert.Equal("2", s.Form.StatusBar1.Panels(1).Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub List_Players_says_the_count_and_each_name()
        Session.Run(Sub(s)
                        s.Started("Alice", "Bob")
                        s.Form.Button_ListPlayers.PerformClick()
                        ' Every said line carries the 'Hoster: ' prefix and a vbCrLf. Because the
                        ' list is the last thing said, EndsWith checks the count, both names in
                        ' order and the closing line together.
                        Assert.EndsWith("Hoster: There are 2 Players on the list :-" & vbCrLf & "Hoster: Alice" & vbCrLf & "Hoster: Bob" & vbCrLf & "Hoster:  + End of List + " & vbCrLf, s.Chat())
                    End Sub)
    End Sub

    <Fact>
    Public Sub Delete_Player_says_the_removal_and_drops_the_player_and_day_points()
        Session.Run(Sub(s)
                        s.Started("Alice", "Bob")
                        ' Slot 0 of both arrays is filled, the name in myarrday and 700 in
                        ' myarrday2, so the deletion can be seen to clear Alice's day entry.
                        Form1.myarrday(0) = "Alice" : Form1.myarrday2(0) = 700
                        ' The delete command acts on the selected row, and the queued Yes confirms
                        ' it.
                        s.Row("Alice").Selected = True
                        s.Answers.Enqueue("Yes")
                        s.Form.MI_DeletePlayer.PerformClick()
                        Assert.True(s.Said("Alice has been removed from the list"))
                        Assert.Equal({"Bob"}, s.Players())
                        ' IndexOf returns -1 only when no element of myarrday equals Alice.
                        Assert.Equal(-1, Array.IndexOf(Form1.myarrday, "Alice"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Send_Spins_counts_down_takes_late_registrations_and_ESPs_the_spins()
        Session.Run(Sub(s)
                        s.Started("Alice")
                        ' Bob was not given to Started. His initialization line, arriving before
                        ' the spins are sent, must still get him registered and sent spins.
                        s.Player("Bob", "** Slingo Card Initialized **")
                        ' Yes answers the prompt of the first send. The re-send click below is
                        ' given no answer.
                        s.Answers.Enqueue("Yes")
                        s.Form.Button_SendSpins.PerformClick()
                        Assert.True(s.Said(" * Sending The First Spins in 5 * "))
                        ' The countdown starts at 5 and must reach 1 before the spins go out.
                        Assert.True(s.Said(" * 1 * "))
                        Assert.Contains("ESP to Alice: SlingoSpin|", s.Chat())
                        Assert.Contains("ESP to Bob: SlingoSpin|", s.Chat())
                        ' The first send changes the button text, and that text selects the
                        ' re-send path on the next click.
                        Assert.Equal("ReSend Spins", s.Form.Button_SendSpins.Text)
                        ' Bob's five spins are captured from sub-items 1 to 5. The re-send must
                        ' repeat them, not draw new ones.
                        Dim spins As String = String.Join(",", Enumerable.Range(1, 5).Select(Function(i) s.Row("Bob").SubItems(i).Text))
                        s.Form.Button_SendSpins.PerformClick()
                        Assert.True(s.Said("Re-Sending Spins for Round 1, Please wait for timer to start"))
                        Assert.Equal(spins, String.Join(",", Enumerable.Range(1, 5).Select(Function(i) s.Row("Bob").SubItems(i).Text)))
                        ' Bob has now been sent spins twice: once by the first send and once by
                        ' the re-send.
                        Assert.Equal(2, Split(s.Chat(), "ESP to Bob: SlingoSpin|").Length - 1)
                        s.Row("Bob").Selected = True
                        s.Form.MI_ReSendSpin.PerformClick()
                        ' MI_ReSendSpin serves only the selected row, so Bob's count rises to 3
                        ' while Alice stays at 2.
                        Assert.Equal(3, Split(s.Chat(), "ESP to Bob: SlingoSpin|").Length - 1)
                        Assert.Equal(2, Split(s.Chat(), "ESP to Alice: SlingoSpin|").Length - 1)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Start_Timer_reads_the_spins_and_scores_the_round_at_times_up()
        Session.Run(Sub(s)
                        s.Spun(2, "Alice", "Bob")
                        ' Alice's five spins are fixed so that the day points asserted at time up
                        ' do not depend on a random draw.
                        s.SetSpins("Alice", "G", "J", "G", "G", "G")
                        ' A short interval lets the countdown finish quickly enough for WaitFor.
                        s.Form.CountdownTimer.Interval = 10
                        s.Form.Button_StartTimer.PerformClick()
                        ' Alice reports her spin taken while the timer runs, and that is what
                        ' marks her row Taken.
                        s.Player("Alice", "Slingo|Spin Taken")
                        ' The last line in the window has no line end yet.
                        File.AppendAllText(s.ChatFile, "ESP from Alice: SlingoGrid:7")
                        ' The button text returns to Send Spins when the round is scored, so the
                        ' test waits on that instead of on elapsed time.
                        s.WaitFor(Function() s.Form.Button_SendSpins.Text = "Send Spins")
                        Assert.True(s.Said("** Times Up **"))
                        ' Sub-item 9 of the row holds the spin-taken state.
                        Assert.Equal("Taken", s.Row("Alice").SubItems(9).Text)
                        Assert.Equal(4200, s.DayPoints("Alice"))
                        Assert.True(s.Said("No one got a Devil this round"))
                        Assert.True(s.Said("The Following people did not spin this round"))
                        ' Bob never reported a spin, so his name follows the not-spun header.
                        Assert.True(s.Said("Bob"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Player_view_shows_card_and_spins_with_tooltips()
        Session.Run(Sub(s)
                        s.Spun(2, "Alice")
                        Dim row As ListViewItem = s.Row("Alice")
                        ' Sub-item 6 is a 25-character string with a 1 only in its first position.
                        ' When Alice is selected, only cell 1 of the card should turn red.
                        row.SubItems(1).Text = "D" : row.SubItems(2).Text = "J" : row.SubItems(6).Text = "1" & New String("0"c, 24)
                        s.Form.Button_StartTimer.PerformClick()
                        row.Selected = True
                        Assert.Equal("Alice", s.Form.Label_SelectedPlayer.Text)
                        Assert.Equal(Color.Red, Form1.SlingoGrid(1).BackColor)
                        ' Until Alice reports her spin taken, her spin labels stay empty even
                        ' though her row holds D and J.
                        Assert.Equal("", s.Form.PlayersSpin1.Text)
                        s.Player("Alice", "Slingo|Spin Taken")
                        ' Clicking the label refreshes the view. Now that the spin is taken, the
                        ' labels show her spins.
                        s.Click(s.Form.Label_SelectedPlayer)
                        Assert.Equal("D", s.Form.PlayersSpin1.Text)
                        ' Each spin label's tooltip names its symbol: D gives Devil and J gives
                        ' Joker.
                        Assert.Equal("Devil", s.Form.ToolTip2.GetToolTip(s.Form.PlayersSpin1))
                        Assert.Equal("Joker", s.Form.ToolTip2.GetToolTip(s.Form.PlayersSpin2))
                        Assert.True(s.Form.MI_SayPlayersSpints.Visible)
                        s.Form.MI_SayPlayersSpints.PerformClick()
                        ' The menu's output lands in Messages with the spins joined by ' | '.
                        Assert.StartsWith("D | J | ", s.Messages.Last())
                    End Sub)
    End Sub

    <Fact>
    Public Sub Full_Cards_and_its_menu_say_their_lists()
        Session.Run(Sub(s)
                        s.Spun(2, "Alice", "Bob")
                        s.SetSpins("Alice", "D", "J", "S", "J", "1")
                        s.PlayRound("Alice: Slingo|Spin Taken")
                        ' Bob is marked as a full card by hand through sub-items 7 and 16. Full
                        ' Cards then lists only him.
                        s.Row("Bob").SubItems(7).Text = "111111111111"
                        s.Row("Bob").SubItems(16).Text = "FullCard"
                        s.Form.Button_FullCards.PerformClick()
                        Assert.EndsWith("Hoster: The following people have filled their card :-" & vbCrLf & "Hoster: Bob" & vbCrLf & "Hoster:  * End of List * " & vbCrLf, s.Chat())
                        s.Form.MI_ListDevils.PerformClick()
                        ' Alice's spins include a D, so she alone is listed with a Devil.
                        Assert.EndsWith("Hoster: The Following people got a Devil this round" & vbCrLf & "Hoster: Alice" & vbCrLf & "Hoster: End Of List" & vbCrLf, s.Chat())
                        s.Form.MI_JokerBonus.PerformClick()
                        Assert.EndsWith("Hoster: Alice received a bonus for 3 Jokers" & vbCrLf, s.Chat())
                        s.Form.MI_FullCards.PerformClick()
                        Assert.EndsWith("Hoster: Bob Filled their card. WTG !!" & vbCrLf, s.Chat())
                        s.Form.MI_ListAllDevilsForGame.PerformClick()
                        ' The game-wide list puts a count in parentheses: one Devil round for
                        ' Alice gives "Alice (1)".
                        Assert.EndsWith("Hoster: Alice (1)" & vbCrLf & "Hoster: End Of List" & vbCrLf, s.Chat())
                        s.Form.MI_ListNoRoundsNotSpun.PerformClick()
                        ' The round played carried only Alice's spin-taken line, so Bob shows one
                        ' missed round.
                        Assert.EndsWith("Hoster: The following Avie's have not spun in some rounds" & vbCrLf & "Hoster: Bob (1)" & vbCrLf & "Hoster: End Of List" & vbCrLf, s.Chat())
                        s.Form.MI_JackpotWinners.PerformClick()
                        ' No jackpot option was chosen, so the winners menu reports the jackpot
                        ' disabled.
                        Assert.Equal("JP Is Disabled", s.Messages.Last())
                    End Sub)
    End Sub

    <Fact>
    Public Sub DP_Caller_draws_each_player_once_then_asks_to_reset()
        Session.Run(Sub(s)
                        s.Started("Alice", "Bob")
                        ' Two draws with two players must call each of them once. Both get the
                        ' prize ESP whatever the order.
                        s.Form.Button_DP.PerformClick()
                        s.Form.Button_DP.PerformClick()
                        Assert.True(s.Esped("Alice", "You've won a Prize"))
                        Assert.True(s.Esped("Bob", "You've won a Prize"))
                        Assert.True(s.Said("The Winner Is - Alice"))
                        ' The third draw finds everyone already called and asks whether to reset.
                        ' No answers that prompt.
                        s.Answers.Enqueue("No")
                        s.Form.Button_DP.PerformClick()
                        ' The two lines of the question are joined with vbLf.
                        Assert.Equal("All current Players have been called" & vbLf & "Do you wish to Reset ?", s.Messages.Last())
                        s.Form.MI_ListAllDPs.PerformClick()
                        Assert.True(s.Said(" * The following have won a DP this hour * "))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Recover_brings_back_the_game_in_a_new_run()
        Session.Run(Sub(s)
                        ' Nothing has been played in this folder yet, so Recover reports that no
                        ' files are found.
                        s.Open()
                        s.Form.MI_Recover.PerformClick()
                        Assert.Equal("Error, No Recover Files Found", s.Messages.Last())
                        s.Close()
                        ' A new game is played to round 2 with a 300-token jackpot. The card and
                        ' Bob's third spin are then captured for comparison after reopening.
                        s.Spun(2, "Alice", "Bob")
                        s.Form.RB_TokenJP.Checked = True
                        s.Form.NUD_TokenAmount.Value = 300
                        s.Form.Button_AddToJP.PerformClick()
                        Dim card As String = Form1.GameCard
                        Dim spins As String = s.Row("Bob").SubItems(3).Text
                        s.Close()
                        s.Open()
                        s.Form.MI_Recover.PerformClick()
                        ' Recovery must restore more than players and spins. It brings back the
                        ' round, the card, the re-send state with the timer enabled, the jackpot
                        ' amount shown with a t suffix, and the jackpot option.
                        Assert.True(s.Said("Recovery complete"))
                        Assert.Equal({"Alice", "Bob"}, s.Players())
                        Assert.Equal(spins, s.Row("Bob").SubItems(3).Text)
                        Assert.Equal(2, Form1.RoundNumber)
                        Assert.Equal(card, Form1.GameCard)
                        Assert.Equal("ReSend Spins", s.Form.Button_SendSpins.Text)
                        Assert.True(s.Form.Button_StartTimer.Enabled)
                        Assert.Equal("300t", s.Form.TB_TokenAmount.Text)
                        Assert.True(s.Form.RB_TokenJP.Checked)
                    End Sub)
    End Sub

End Class
