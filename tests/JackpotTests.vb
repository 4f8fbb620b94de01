Imports SlingoHost

' The jackpot panel and the jackpot games.
Public Class JackpotTests

    <Fact>
    Public Sub Jackpot_panel_gets_tokens_adds_removes_and_says_them()
        Session.Run(Sub(s)
                        s.Started()
                        s.Form.MI_Jackpot.PerformClick()
                        ' No token line is in the chat yet, so Get Ts shows that nothing was
                        ' handed.
                        s.Form.Button_GetTs.PerformClick()
                        Assert.Equal("You have not been handed anything", s.Messages.Last())
                        ' The singular "token" wording is read too, giving donor Bob and amount 1.
                        s.Append("<system>: You've received 1 token from Bob.")
                        s.Form.Button_GetTs.PerformClick()
                        Assert.Equal("Bob", s.Form.TB_Donator.Text)
                        Assert.Equal(1D, s.Form.NUD_TokenAmount.Value)
                        s.Append("<system>: You've received 250 tokens from Alice Smith.")
                        ' Get Ts reads the latest token line, so the plural line with the two-word
                        ' name replaces Bob's. It gives Alice Smith and 250.
                        s.Form.Button_GetTs.PerformClick()
                        Assert.Equal("Alice Smith", s.Form.TB_Donator.Text)
                        Assert.Equal(250D, s.Form.NUD_TokenAmount.Value)
                        s.Form.Button_AddToJP.PerformClick()
                        Assert.True(s.Said("Alice Smith Donates 250t To the Jackpot, The JackPot is now 250t"))
                        ' A negative amount removes tokens: 250 - 20 leaves 230, said in the
                        ' host's removal wording.
                        s.Form.NUD_TokenAmount.Value = -20
                        s.Form.Button_AddToJP.PerformClick()
                        Assert.True(s.Said("Your Host, 'Hoster' Has Removed 20t From the Jackpot, Making it now 230t"))
                        s.Form.Button_SayTokens.PerformClick()
                        Assert.True(s.Said("The Jackpot is currently 230t"))
                    End Sub)
    End Sub

    ' Clicks the jackpot grid's cells so that exactly the given ones are set.
    Friend Shared Sub Pattern(ByVal s As Session, ByVal ParamArray cells() As Integer)
        ' Black marks a set cell. A cell is clicked only when its state differs from the wanted
        ' set, so each click flips one mismatch.
        For i As Integer = 1 To 25
            ' Calling with 1, 7 and 13 after 1, 7, 13, 19 and 25 were set clicks only 19 and 25.
            ' Calling with no cells clears the grid.
            If Form1.JPGrid(i).BackColor.Equals(Color.Black) <> cells.Contains(i) Then s.Click(Form1.JPGrid(i))
        Next
    End Sub

    <Fact>
    Public Sub Jackpot_games_are_added_updated_deleted_and_kept_with_the_settings()
        Session.Run(Sub(s)
                        s.Open()
                        s.Form.MI_JPSettings.PerformClick()
                        Pattern(s, 1, 7, 13)
                        s.Answers.Enqueue("Diagonal")
                        s.Form.Button_JPAddGame.PerformClick()
                        Assert.Equal("Diagonal", s.Form.CB_JackPotGame.Text)
                        ' The same name is added again with five cells. Yes confirms replacing the
                        ' first entry, so Diagonal stays a single game with the new pattern.
                        Pattern(s, 1, 7, 13, 19, 25)
                        s.Answers.Enqueue("Diagonal")
                        s.Answers.Enqueue("Yes")
                        s.Form.Button_JPAddGame.PerformClick()
                        s.Form.CB_JackPotGame.SelectedIndex = s.Form.CB_JackPotGame.Items.IndexOf("H Game")
                        s.Answers.Enqueue("Yes")
                        ' H Game is selected and its deletion confirmed. It must be gone after
                        ' reopening.
                        s.Form.Button_JPDeleteGame.PerformClick()
                        s.Form.CB_JackPotGame.SelectedIndex = s.Form.CB_JackPotGame.Items.IndexOf("Diagonal")
                        s.Form.RB_BonusJP.Checked = True
                        s.Form.NUD_JPBonusAmount.Value = 3500
                        s.Form.CB_WarnJPwon.Checked = False
                        ' The settings are changed before leaving the panel, and the close and
                        ' reopen then show that they were kept.
                        s.Form.ButtonExitJPSettings.PerformClick()
                        s.Close()
                        s.Open()
                        ' The games list keeps the order in which games were added, with Diagonal
                        ' last. The combo box below holds the same names sorted.
                        Assert.Equal({"4 Corners", "Lucky 7", "S for Slingo", "X Game", "Diagonal"}, s.Form.LV_JPGames.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
                        Assert.Equal({"4 Corners", "Diagonal", "Lucky 7", "S for Slingo", "X Game"}, s.Form.CB_JackPotGame.Items.Cast(Of String)())
                        Assert.Equal("Diagonal", s.Form.CB_JackPotGame.Text)
                        ' Each character of the stored pattern stands for one cell from 1 to 25.
                        ' Here the 1s fall at cells 1, 7, 13, 19 and 25.
                        Assert.Equal("1000001000001000001000001", s.Form.LV_JPGames.Items(4).SubItems(1).Text)
                        ' The expression (i - 1) Mod 6 = 0 holds for exactly 1, 7, 13, 19 and 25,
                        ' the saved diagonal.
                        Assert.True(Enumerable.Range(1, 25).All(Function(i) Form1.JPGrid(i).BackColor.Equals(Color.Black) = ((i - 1) Mod 6 = 0)))
                        Assert.True(s.Form.RB_BonusJP.Checked)
                        Assert.Equal(3500D, s.Form.NUD_JPBonusAmount.Value)
                        Assert.False(s.Form.CB_WarnJPwon.Checked)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Start_is_refused_with_an_active_jackpot_and_no_pattern()
        Session.Run(Sub(s)
                        s.Open()
                        ' Clearing every cell leaves an active jackpot with no pattern. Start must
                        ' refuse without saying anything and must stay enabled.
                        Pattern(s)
                        s.Form.Button_Start.PerformClick()
                        Assert.Equal("Error, JP is set to active, but no JP game set", s.Messages.Last())
                        Assert.Equal("", s.Chat())
                        Assert.True(s.Form.Button_Start.Enabled)
                    End Sub)
    End Sub

End Class
