Imports SlingoHost

' The rules the game rests on: what a round's ESPs score, and who may register.
Public Class ScoringTests

    ''' <summary>
    ''' Seeds a day total by writing the name into the first empty slot of Form1.myarrday and the
    ''' points into the same index of the parallel myarrday2. DayPoints reads the pair back through
    ''' the first matching name, so seeding a name twice leaves the second slot unread. A full array
    ''' gives index -1, and the write then fails.
    ''' </summary>
    Private Shared Sub SetDay(ByVal name As String, ByVal points As Integer)
        Dim i As Integer = Array.IndexOf(Form1.myarrday, Nothing)
        Form1.myarrday(i) = name
        Form1.myarrday2(i) = points
    End Sub

    <Fact>
    Public Sub Matched_squares_jokers_and_gold_coins_score_an_unmatched_square_does_not()
        ' Alice's first spin is a joker, her second copies the number on square 7, and her third
        ' is a gold coin, so both squares she claims can be marked. Bob's first spin is chosen to
        ' match nothing on squares 1 to 5.
        Session.Run(Sub(s)
                        s.Spun(2, "Alice", "Bob")
                        s.SetSpins("Alice", "J", Form1.SlingoGrid(7).Text, "G", "46", "61")
                        ' Picks the lowest number from 1 to 15 that no square 1 to 5 shows. For
                        ' example, if those squares show 2, 5, 9, 11 and 14, the result is "1".
                        Dim missing As String = Enumerable.Range(1, 15).Select(Function(n) n.ToString()).First(Function(n) Enumerable.Range(1, 5).All(Function(q) Form1.SlingoGrid(q).Text <> n))
                        s.SetSpins("Bob", missing, "16", "31", "46", "61")
                        ' Alice claims squares 3 and 7, and Bob claims square 1, which none of his
                        ' spins matches.
                        s.PlayRound("Alice: SlingoGrid:3", "Alice: SlingoGrid:7", "Bob: SlingoGrid:1")
                        Assert.Equal(1400, s.DayPoints("Alice"))
                        ' The card string holds one character per square in order, so the 1s at
                        ' positions 3 and 7 are Alice's two marked squares.
                        Assert.Equal("0010001000000000000000000", s.Row("Alice").SubItems(6).Text)
                        ' Bob's spin column still reads Taken although his claim scored nothing,
                        ' and column 10, which records an accepted square, stays empty.
                        Assert.Equal("Taken", s.Row("Bob").SubItems(9).Text)
                        Assert.Equal("", s.Row("Bob").SubItems(10).Text)
                        Assert.Equal(0, s.DayPoints("Bob"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub A_square_already_used_or_off_the_card_is_refused()
        Session.Run(Sub(s)
                        s.Spun(2, "Alice")
                        s.SetSpins("Alice", "S", "S", "31", "46", "61")
                        ' Square 0 lies outside 1 to 25, and the second claim of square 7 repeats
                        ' the first, so only the middle ESP should be accepted.
                        s.PlayRound("Alice: SlingoGrid:0", "Alice: SlingoGrid:7", "Alice: SlingoGrid:7")
                        ' Column 10 keeps the one accepted square and column 11 stays empty, so
                        ' neither refused claim was stored. No day total was seeded, so the 200
                        ' comes from this round alone.
                        Assert.Equal("7", s.Row("Alice").SubItems(10).Text)
                        Assert.Equal("", s.Row("Alice").SubItems(11).Text)
                        Assert.Equal(200, s.DayPoints("Alice"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub A_devil_halves_the_day_total_before_the_round_is_added()
        Session.Run(Sub(s)
                        s.Spun(2, "Alice")
                        ' Seeds 1000 so the halving shows. Halved, 1000 becomes 500, and the
                        ' asserted 1500 leaves 1000 for the round's own score.
                        SetDay("Alice", 1000)
                        s.SetSpins("Alice", "D", "G", "31", "46", "61")
                        s.PlayRound("Alice: Slingo|Spin Taken")
                        Assert.Equal(1500, s.DayPoints("Alice"))
                        ' Column 18 is expected to read 1 after this single devil.
                        Assert.Equal("1", s.Row("Alice").SubItems(18).Text)
                        ' The devil list is spoken as the last lines of the chat: a heading, one
                        ' line per name, and a closing line.
                        Assert.EndsWith("Hoster: The Following people got a Devil this round" & vbCrLf & "Hoster: Alice" & vbCrLf & "Hoster: End Of List" & vbCrLf, s.Chat())
                    End Sub)
    End Sub

    <Fact>
    Public Sub New_slingos_and_a_full_card_score_their_bonus()
        Session.Run(Sub(s)
                        s.Spun(2, "Alice", "Bob")
                        ' Squares 1 to 4 are already marked, so the joker on square 5 completes
                        ' the first line of five, which is the one the slingo string's first
                        ' character records.
                        s.Row("Alice").SubItems(6).Text = "1111" & New String("0"c, 21)
                        s.SetSpins("Alice", "J", "16", "31", "46", "61")
                        ' Bob's card lacks only square 25, and his slingo string has 0s at
                        ' positions 5, 10 and 11. The last square therefore completes three new
                        ' slingos and the full card at once.
                        s.Row("Bob").SubItems(6).Text = New String("1"c, 24) & "0"
                        s.Row("Bob").SubItems(7).Text = "111101111001"
                        s.SetSpins("Bob", "1", "16", "31", "46", "J")
                        s.PlayRound("Alice: SlingoGrid:5", "Bob: SlingoGrid:25")
                        Assert.Equal(1200, s.DayPoints("Alice"))
                        ' Twelve characters, one per line of five on the card, with only the first
                        ' set after this round.
                        Assert.Equal("100000000000", s.Row("Alice").SubItems(7).Text)
                        Assert.Equal(14200, s.DayPoints("Bob"))
                        Assert.Equal("FullCard", s.Row("Bob").SubItems(16).Text)
                        Assert.True(s.Said("Bob Filled their card. WTG !!"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub From_round_17_a_free_spin_or_a_paid_round_is_needed()
        Session.Run(Sub(s)
                        s.Spun(17, "Alice", "Bob", "Cat")
                        ' Bob goes from 600 to 1100, a gain of 500, while Cat's 100 is asserted to
                        ' stay 100 after the same answer.
                        SetDay("Bob", 600) : SetDay("Cat", 100)
                        ' Column 8 holds Alice's free spins. With 1 there she can answer FreeSpin
                        ' Used, after which column 9 reads Free and column 8 is still expected to
                        ' read 1.
                        s.Row("Alice").SubItems(8).Text = "1"
                        s.SetSpins("Alice", "F", "G", "33", "48", "63")
                        s.SetSpins("Bob", "G", "16", "31", "46", "61")
                        s.SetSpins("Cat", "G", "16", "31", "46", "61")
                        s.PlayRound("Alice: Slingo|FreeSpin Used", "Bob: Slingo|Paid For Round", "Cat: Slingo|Paid For Round")
                        Assert.Equal("Free", s.Row("Alice").SubItems(9).Text)
                        Assert.Equal("1", s.Row("Alice").SubItems(8).Text)
                        Assert.Equal(1000, s.DayPoints("Alice"))
                        Assert.Equal(1100, s.DayPoints("Bob"))
                        Assert.Equal(100, s.DayPoints("Cat"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub The_card_flags_the_jackpot_pattern_s_squares()
        Session.Run(Sub(s)
                        s.Open()
                        JackpotTests.Pattern(s, 2)
                        s.Form.Button_Start.PerformClick()
                        ' A GameCard character with a code above 100 flags a jackpot-pattern
                        ' square; with pattern 2 set, square 2 alone is flagged.
                        Assert.Equal({2}, Enumerable.Range(1, 25).Where(Function(q) Asc(Form1.GameCard(q - 1)) > 100))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Filling_the_jackpot_pattern_wins_the_jackpot()
        Session.Run(Sub(s)
                        s.Open()
                        s.Form.CB_JackPotGame.SelectedIndex = s.Form.CB_JackPotGame.Items.IndexOf("4 Corners")
                        s.Form.Button_Start.PerformClick()
                        ' The jackpot code has one character per square, and 4 Corners sets
                        ' squares 1, 5, 21 and 25.
                        Assert.Equal("1000100000000000000010001", Form1.JackPotCode)
                        s.Form.NUD_TokenAmount.Value = 300
                        s.Form.Button_AddToJP.PerformClick()
                        s.Player("Alice", "** Slingo Card Initialized **")
                        s.Form.Button_GetRegs.PerformClick()
                        ' RoundNumber is set directly, so the Send Spins click that follows starts
                        ' from round 1 as Spun would arrange.
                        Form1.RoundNumber = 1
                        s.Form.Button_SendSpins.PerformClick()
                        ' Alice already has three corners marked, so claiming square 25 with the
                        ' joker fills the pattern.
                        s.Row("Alice").SubItems(6).Text = "1000100000000000000010000"
                        s.SetSpins("Alice", "1", "16", "31", "46", "J")
                        s.PlayRound("Alice: SlingoGrid:25")
                        Assert.Equal("Yes", s.Row("Alice").SubItems(20).Text)
                        Assert.Equal(1, Form1.JackpotWinners)
                        Assert.Contains("Jackpot Has been won", s.Messages)
                        ' The 300 tokens added to the jackpot above appear in the announcement.
                        Assert.True(s.Said("!! The Jackpot has been won by Alice 300t !!"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Registration_rules()
        Session.Run(Sub(s)
                        s.Started("Alice", "Bob")
                        s.Row("Alice").Selected = True
                        ' Yes answers the confirmation that Delete Player raises.
                        s.Answers.Enqueue("Yes")
                        s.Form.MI_DeletePlayer.PerformClick()
                        ' Reading registrations again must not bring Alice back from her earlier
                        ' line in the chat, so only Bob remains.
                        s.Form.Button_GetRegs.PerformClick()
                        Assert.Equal({"Bob"}, s.Players())
                        ' A new registration line written after the deletion adds her back.
                        s.Player("Alice", "** Slingo Card Initialized **")
                        s.Form.Button_GetRegs.PerformClick()
                        Assert.Equal(2, s.Form.ListView1.Items.Count)
                        ' The last line in the window has no line end yet.
                        File.AppendAllText(s.ChatFile, "ESP from Dan: ** Slingo Card Initialized **")
                        s.Form.Button_GetRegs.PerformClick()
                        Assert.Contains("Dan", s.Players())
                        ' Once the round number is 1, a new registration is refused with a message
                        ' and the list stays at three.
                        Form1.RoundNumber = 1
                        s.Player("Cat", "** Slingo Card Initialized **")
                        s.Form.Button_GetRegs.PerformClick()
                        Assert.Equal("Error, Game has already started", s.Messages.Last())
                        Assert.Equal(3, s.Form.ListView1.Items.Count)
                        ' With the chat file gone, reopening and pressing Start reports that
                        ' VZones is not running and leaves Start enabled for another try.
                        File.Delete(s.ChatFile)
                        s.Form.Button_ListPlayers.PerformClick()
                        s.Close()
                        s.Open()
                        s.Form.RB_JPDisabled.Checked = True
                        s.Form.Button_Start.PerformClick()
                        Assert.Equal("VZones is not running", s.Messages.Last())
                        Assert.True(s.Form.Button_Start.Enabled)
                    End Sub)
    End Sub

End Class
