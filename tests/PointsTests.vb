Imports SlingoHost

' The points and the tie-breaker, through Form1's buttons and menus.
Public Class PointsTests

    ' Adds points by hand to the view shown (day or month).
    Private Shared Sub Add(ByVal s As Session, ByVal name As String, ByVal points As Integer)
        s.Form.tb_pointsmanual.Text = name
        s.Form.NUD_manualadd.Value = points
        ' Adding to a name already in the view adds to its points rather than replacing them. For
        ' example, 50 then 25 gives 75.
        s.Form.Button_addpoints.PerformClick()
    End Sub

    <Fact>
    Public Sub Views_show_day_month_and_week_by_week()
        Session.Run(Sub(s)
                        s.Open()
                        ' A WinForms control with a lower child index is drawn in front. The
                        ' function is true when c's index is no higher than that of any of the
                        ' three views.
                        Dim front As Func(Of Control, Boolean) = Function(c) {s.Form.rtb_pointsday, s.Form.rtb_pointsmonth, s.Form.RTB_weekbyweek}.All(Function(o) s.Form.Group_regular.Controls.GetChildIndex(c) <= s.Form.Group_regular.Controls.GetChildIndex(o))
                        s.Form.Button_pointsmonth.PerformClick()
                        Assert.True(front(s.Form.rtb_pointsmonth))
                        ' The month view disables moving points, and the week view disables the
                        ' day list.
                        Assert.False(s.Form.button_movepoints.Enabled)
                        s.Form.Button_pointsWBW.PerformClick()
                        Assert.True(front(s.Form.RTB_weekbyweek))
                        Assert.False(s.Form.CB_Pointsday.Enabled)
                        s.Form.Button_pointsday.PerformClick()
                        Assert.True(front(s.Form.rtb_pointsday))
                        ' Back in the day view, the move button reads Add to Month.
                        Assert.Equal("Add to Month", s.Form.button_movepoints.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Points_added_and_changed_by_hand()
        Session.Run(Sub(s)
                        s.Open()
                        Add(s, "Zed", 50)
                        Assert.True(s.Said("Zed Has been Manually added to Today with 50 Points"))
                        Add(s, "Zed", 25)
                        Assert.True(s.Said("Todays Points for Zed have been Manually Changed from 50 to 75"))
                        s.Form.CB_Pointsday.SelectedIndex = 0
                        ' Selecting the first day entry loads its points, 75, into the change box.
                        Assert.Equal(75D, s.Form.NUD_pointschange.Value)
                        s.Form.NUD_pointschange.Value = 80
                        s.Form.Button_changepoints.PerformClick()
                        Assert.True(s.Said("Todays Points for Zed have been Manually Changed from 75 to 80"))
                        ' The day view holds one "name = points" line per player. The rich text
                        ' box stores its line ends as vbLf.
                        Assert.Equal("Zed = 80" & vbLf, s.Form.rtb_pointsday.Text)
                        s.Form.Button_pointsmonth.PerformClick()
                        Add(s, "Zed", 20)
                        ' Once the month view is shown, the same add goes to the month and uses
                        ' the monthly wording.
                        Assert.True(s.Said("Zed Has been Manually added to The Monthly Score with 20 Points"))
                        s.Form.CB_Pointsmonth.SelectedIndex = 0
                        s.Form.NUD_pointschange.Value = 30
                        s.Form.Button_changepoints.PerformClick()
                        Assert.True(s.Said("The Monthly Points for Zed have been Manually Changed from 20 to 30"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Say_Points_Game_Total_and_the_top_players_with_ties()
        Session.Run(Sub(s)
                        s.Open()
                        ' Bob and Cat tie at 200 for second place, behind Ann's 300 and ahead of
                        ' Dan's 100.
                        Add(s, "Ann", 300) : Add(s, "Bob", 200) : Add(s, "Cat", 200) : Add(s, "Dan", 100)
                        s.Form.Button_saypoints.PerformClick()
                        Dim said As String = s.Chat()
                        Assert.Contains("Hoster: Points For Today" & vbCrLf & "Hoster: Ann = 300" & vbCrLf, said)
                        Assert.EndsWith("Hoster: Dan = 100" & vbCrLf & "Hoster:  ++ End of Points ++ " & vbCrLf, said)
                        s.Form.Button_GameTotal.PerformClick()
                        ' Game Total says the day list again. The chat must equal the earlier text
                        ' followed by a copy of it from its Points For Today header.
                        Assert.Equal(said & said.Substring(said.IndexOf("Hoster: Points For Today")), s.Chat())
                        s.Form.NUD_ListTopPlayers.Value = 2
                        s.Form.MI_ListTopPlayers.PerformClick()
                        ' Only the text from the top-players header on is examined.
                        Dim top As String = s.Chat().Substring(s.Chat().IndexOf("The Top 2 Players for today are"))
                        Assert.Contains("Hoster: Ann - 300", top)
                        Assert.Contains("Hoster: Bob - 200", top)
                        Assert.Contains("Hoster: Cat - 200", top)
                        ' Asked for the top 2, both players tied at 200 are listed, so three names
                        ' appear and Dan, in fourth place, does not.
                        Assert.DoesNotContain("Dan", top)
                        Assert.EndsWith("Hoster:  ** End of List ** " & vbCrLf, top)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Add_to_Month_adds_the_day_to_the_month_and_logs_the_week()
        Session.Run(Sub(s)
                        s.Open()
                        s.Form.Button_pointsmonth.PerformClick()
                        Add(s, "Zed", 20)
                        s.Form.Button_pointsday.PerformClick()
                        Add(s, "Zed", 50) : Add(s, "Amy", 10)
                        s.Answers.Enqueue("Yes")
                        s.Form.button_movepoints.PerformClick()
                        Assert.Equal("", s.Form.rtb_pointsday.Text)
                        ' Zed's 50 day points join his 20 in the month to make 70, and Amy enters
                        ' the month with 10. The day view is left empty.
                        Assert.Equal("Zed = 70" & vbLf & "Amy = 10" & vbLf, s.Form.rtb_pointsmonth.Text)
                        Assert.False(s.Form.Button_pointsmonth.Enabled)
                        Assert.StartsWith("=========Week by Week Points============", s.Form.RTB_weekbyweek.Text)
                        ' The week log records the day's own figure, 50, not the month total of
                        ' 70.
                        Assert.Contains("Zed = 50", s.Form.RTB_weekbyweek.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Save_and_Load_Points_keep_every_name_and_score_in_order()
        Session.Run(Sub(s)
                        s.Open()
                        s.Form.Button_pointsmonth.PerformClick()
                        Add(s, "Moe", 900)
                        s.Form.Button_pointsday.PerformClick()
                        Add(s, "Ann", 300) : Add(s, "Bob", 200)
                        s.Answers.Enqueue("Yes")
                        s.Form.button_movepoints.PerformClick()
                        s.Form.Button_pointsday.PerformClick()
                        Add(s, "Cat", 40) : Add(s, "Dan", 30)
                        ' SlingoPoints.hps already holds Dan's points before any save, so adding
                        ' points writes that file.
                        Assert.Contains("Dan = 30", File.ReadAllText(Path.Combine(s.Folder, "SlingoPoints.hps")))
                        Dim saved As String = Path.Combine(s.Folder, "saved.hps")
                        ' The queued path is the answer for the file chosen by Save.
                        s.Answers.Enqueue(saved)
                        s.Form.Button_savepoints.PerformClick()
                        Dim day As String = s.Form.rtb_pointsday.Text, month As String = s.Form.rtb_pointsmonth.Text, weeks As String = s.Form.RTB_weekbyweek.Text
                        ' Eve is added after the save, so loading the file must drop her again.
                        Add(s, "Eve", 5)
                        s.Answers.Enqueue(saved)
                        s.Form.Button_Loadpoints.PerformClick()
                        Assert.Equal("Cat = 40" & vbLf & "Dan = 30" & vbLf, day)
                        Assert.Equal(day, s.Form.rtb_pointsday.Text)
                        Assert.Equal(month, s.Form.rtb_pointsmonth.Text)
                        ' The captured week text may hold vbCr. The reloaded view keeps only vbLf,
                        ' so vbCr is removed before comparing.
                        Assert.Equal(Replace(weeks, vbCr, ""), s.Form.RTB_weekbyweek.Text)
                        ' A plain points line without the saved layout is refused, and the day
                        ' view keeps what it had.
                        File.WriteAllText(saved, "Ann = 5" & vbCrLf)
                        s.Answers.Enqueue(saved)
                        s.Form.Button_Loadpoints.PerformClick()
                        Assert.Equal("Error Unable to Load, Unsupported File", s.Messages.Last())
                        Assert.Equal(day, s.Form.rtb_pointsday.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub TieBreaker_from_start_to_pick_a_number()
        Session.Run(Sub(s)
                        s.Started()
                        Add(s, "Ann", 100) : Add(s, "Bob", 100) : Add(s, "Cat", 50)
                        s.Form.Button_TieBreaker.PerformClick()
                        ' Entries read "points - name". They are sorted because the list's own
                        ' order is not fixed here.
                        Assert.Equal({"100 - Ann", "100 - Bob", "50 - Cat"}, s.Form.CheckedListBox1.Items.Cast(Of String)().OrderBy(Function(i) i))
                        For i As Integer = 0 To 2
                            ' Only the two entries at 100 are checked, so only Ann and Bob may
                            ' answer.
                            s.Form.CheckedListBox1.SetItemChecked(i, CStr(s.Form.CheckedListBox1.Items(i)).StartsWith("100"))
                        Next
                        s.Form.Button_StartTie.PerformClick()
                        Assert.EndsWith("Hoster: Only The Following People May Answer" & vbCrLf & "Hoster: Ann" & vbCrLf & "Hoster: Bob" & vbCrLf & "Hoster: Please ESP Hoster a Number from 1 to 100 now" & vbCrLf, s.Chat())
                        s.Player("Ann", "42")
                        s.Form.Button_GetNumbers.PerformClick()
                        Assert.True(s.Esped("Ann", "Your Pick of 42 Has been Accepted"))
                        ' Each accepted pick is listed as "name - number".
                        Assert.Equal("Ann - 42" & vbCrLf, s.Form.RTB_TieBreaker.Text)
                        s.Form.Button_NeedsToAnswer.PerformClick()
                        Assert.EndsWith("Hoster: Checking Who Still needs to Send in a Number" & vbCrLf & "Hoster: Bob" & vbCrLf & "Hoster:  ++ End Of List ++ " & vbCrLf, s.Chat())
                        ' Menu item 0 of the Needs To Answer button ESPs the reminder to those
                        ' still missing a number.
                        s.Form.Button_NeedsToAnswer.ContextMenu.MenuItems(0).PerformClick()
                        Assert.True(s.Esped("Bob", "TieBreaker - Please ESP me a Number between 1 & 100"))
                        ' Menu item 0 of Get Numbers picks a number at random for anyone who has
                        ' not answered, and says so.
                        s.Form.Button_GetNumbers.ContextMenu.MenuItems(0).PerformClick()
                        Assert.True(s.Said("Bob Has not answered and a Number has been randomly picked for them"))
                        s.Form.Button_ListWhoCanAnswer.PerformClick()
                        Assert.EndsWith("Hoster: Bob" & vbCrLf & "Hoster:  ++ End Of List ++ " & vbCrLf, s.Chat())
                        s.Form.Button_PickNumber.PerformClick()
                        ' The host's number is read back from the chat. If the host picks 50, the
                        ' expected line is "Ann Was '8' Away, with a guess of 42".
                        Dim host As Integer = CInt(System.Text.RegularExpressions.Regex.Match(s.Chat(), "The Host picks (\d+)").Groups(1).Value)
                        Assert.True(s.Said(If(host = 42, "Ann Got it Spot On WTG !!", "Ann Was '" & Math.Abs(host - 42) & "' Away, with a guess of 42")))
                        Assert.True(s.Said(" ++ End of List ++ "))
                        s.Form.Button_ReSetTie.PerformClick()
                        ' Reset returns the controls to their pre-start state: Start and the list
                        ' are enabled, and Pick Number is disabled.
                        Assert.True(s.Form.Button_StartTie.Enabled And s.Form.CheckedListBox1.Enabled And Not s.Form.Button_PickNumber.Enabled)
                        s.Form.Button_ExitTie.PerformClick()
                        Assert.False(s.Form.GB_TieBreaker.Enabled)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Tie_breaker_picks_stay_unique_and_may_change()
        Session.Run(Sub(s)
                        s.Started()
                        Add(s, "Ann", 100) : Add(s, "Bob", 100)
                        s.Form.Button_TieBreaker.PerformClick()
                        s.Form.Button_StartTie.PerformClick()
                        ' No entry is checked, so everyone may answer.
                        Assert.True(s.Said("Everyone May Answer"))
                        ' Bob repeats Ann's 42 and is asked to pick again. Cat's 101 is outside 1
                        ' to 100 and gets no ESP at all.
                        s.Player("Ann", "42") : s.Player("Bob", "42") : s.Player("Cat", "101")
                        s.Form.Button_GetNumbers.PerformClick()
                        Assert.True(s.Esped("Bob", "Your Pick of 42 Has Already been sent in, Please pick again"))
                        Assert.DoesNotContain("ESP to Cat", s.Chat())
                        ' The last line in the window has no line end yet.
                        s.Player("Ann", "7") : File.AppendAllText(s.ChatFile, "ESP from Bob: 42")
                        s.Form.Button_GetNumbers.PerformClick()
                        Assert.True(s.Esped("Ann", "Your Pick has been change to 7"))
                        Assert.True(s.Esped("Bob", "Your Pick of 42 Has been Accepted"))
                        Assert.Equal("Ann - 7" & vbCrLf & "Bob - 42" & vbCrLf, s.Form.RTB_TieBreaker.Text)
                    End Sub)
    End Sub

End Class
