Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Private Function GetRegs()
        Dim avie, regtext As String
        Dim Buffer As String
        Dim t As TimeSpan
        Dim i, q, p, AvieIdx As Integer
        If Not DapiIsVZThere() Then
            MsgBox("VZones is not running")
        Else

            RichTextBox1.Clear()
            ' The length of this null-filled buffer caps how much text is read.
            Buffer = New String(vbNullChar, 32678)
            RichTextBox1.Text = Replace(DapiGetText(Buffer, Len(Buffer), 5000), vbCr, "")
            'reading VZones text window. Max read is 32678 charaters
            If RichTextBox1.TextLength < 5 Then
                MsgBox("DapiTimeOut - No Text Grabbed")
            Else

                p = 1
                i = 1

                ' This leaves i just past the host's last "Welcome to a New Game" line, so only
                ' registrations after the latest game start are read. With no such line, i stays 1
                ' and the whole text is scanned.
                Do While p > 0
                    p = InStr(i, RichTextBox1.Text, vbLf & hostname & ": Welcome to a New Game of SLINGO!", CompareMethod.Binary)
                    If p > 0 Then
                        i = p + 1
                    End If
                Loop
                Do While i < RichTextBox1.TextLength And i > 0
                    p = InStr(i, RichTextBox1.Text, vbLf & "ESP from ", CompareMethod.Binary)
                    If p > 0 Then
                        p = p + 1
                        q = InStr(p, RichTextBox1.Text, ": ", CompareMethod.Binary)
                        If q < 1 Then
                            q = RichTextBox1.TextLength
                        End If
                        ' p was moved past the line feed, so p + 9 skips "ESP from " and the name
                        ' runs up to the ": " separator.
                        avie = Mid(RichTextBox1.Text, p + 9, q - p - 9)
                        ' i now points at the line feed that ends this message. The next search
                        ' for a line feed followed by "ESP from" starts there, so back-to-back
                        ' messages are still found. A last message with no line feed runs to the
                        ' end of the text, and i past the end ends the loop.
                        i = InStr(q, RichTextBox1.Text, vbLf, CompareMethod.Binary)
                        If i < 1 Then
                            i = RichTextBox1.TextLength + 1
                        End If

                        regtext = Mid(RichTextBox1.Text, q + 2, i - q - 2)
                        If regtext = "** Slingo Card Initialized **" Then
                            ' A player is added only once, and only when no removal announcement
                            ' follows this registration in the text. The search starts at q, so a
                            ' player who is removed and then registers again is accepted from the
                            ' later message.
                            If AvieIndex(avie) = -1 And InStr(q, RichTextBox1.Text, vbLf & hostname & ": " & avie & " has been removed from the list", CompareMethod.Binary) = 0 Then
                                ListView1.Items.Add(avie)
                                AvieIdx = AvieIndex(avie)
                                ' The item itself is column 0, so this adds one sub-item for every
                                ' other column. SubItems(6) and (8) below need at least nine
                                ' columns, and GenerateSpins writes up to SubItems(17).
                                For loopvar As Integer = 0 To ListView1.Columns.Count - 2
                                    ListView1.Items(AvieIdx).SubItems.Add("")
                                Next
                                ' Blank card: one "0" per grid cell. PlayerCardDisplay colours a
                                ' cell red where this string holds "1".
                                ListView1.Items(AvieIdx).SubItems(6).Text = "0000000000000000000000000"
                                ListView1.Items(AvieIdx).SubItems(8).Text = "0"
                                RegSpeak = Now
                                DapiESP(avie, "Registration Accepted", 5000)
                                RegTemp = Now
                                t = RegTemp.Subtract(RegSpeak)
                                ' Busy-waits until interval milliseconds have passed since the ESP
                                ' call, which spaces out consecutive messages. The UI thread
                                ' handles no events during the wait.
                                Do While t.TotalMilliseconds < interval
                                    RegTemp = Now
                                    t = RegTemp.Subtract(RegSpeak)
                                Loop
                            End If
                        End If
                    Else
                        i = 0
                    End If
                Loop
            End If
        End If

        ' These run even when VZones is missing or no text was read, so the list is still sorted,
        ' backed up and counted.
        i = 0
        ListView1.Sort()
        RunBackUp()
        StatusBar1.Panels(1).Text = ListView1.Items.Count.ToString
    End Function
    Private Sub MI_DeletePlayer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_DeletePlayer.Click
        ' if user wants to delete a player
        Dim Avie As String
        Dim AvieIdx As Integer

        If ListView1.SelectedIndices.Count > 0 Then

            AvieIdx = ListView1.SelectedIndices(0)
            Avie = ListView1.Items(AvieIdx).SubItems(0).Text

            If MsgBox("Are you sure you want to Delete " & Avie.ToString & " ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' This uses the same wording that GetRegs searches for, so an earlier registration
                ' message in the chat won't add this player back.
                DapiSpeak(Avie.ToString & " has been removed from the list", 5000)
                ListView1.Items.RemoveAt(AvieIdx)

                ' AvieIdx is reused here. The day arrays are searched by name, and the entry's
                ' name and its myarrday2 value are cleared before resorting.
                AvieIdx = Array.IndexOf(myarrday, Avie)
                If AvieIdx > -1 Then
                    myarrday.SetValue(Nothing, AvieIdx)
                    myarrday2.SetValue(0, AvieIdx)
                    ReSort_Points()
                End If
            End If
            ' Runs whether or not the deletion was confirmed.
            RunBackUp()
            StatusBar1.Panels(1).Text = ListView1.Items.Count.ToString
        Else
            MsgBox("No Avie Selected")
        End If
    End Sub

    Private Sub Button_ListPlayers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ListPlayers.Click
        'this event sub is where we list the Registered Players - connected event with the press of a button
        Dim ListItem As String
        Dim y As Integer
        Dim t As TimeSpan

        ' Disable Button
        Me.Enabled = False

        ListSpeak = Now
        If ListView1.Items.Count = 0 Then
            ListItem = "There are No Players Yet"
            DapiSpeak(ListItem, 5000)
        ElseIf ListView1.Items.Count = 1 Then
            ListItem = "There is 1 Player on the list :-"
            DapiSpeak(ListItem, 5000)
        Else
            ListItem = "There are " & ListView1.Items.Count.ToString & " Players on the list :-"
            DapiSpeak(ListItem, 5000)
        End If

        TempSpeak = Now
        t = TempSpeak.Subtract(ListSpeak)
        Do While t.TotalMilliseconds < interval
            TempSpeak = Now
            t = TempSpeak.Subtract(ListSpeak)
        Loop

        For y = 0 To (ListView1.Items.Count - 1)
            ListSpeak = Now
            ListItem = ListView1.Items(y).SubItems(0).Text
            DapiSpeak(ListItem, 5000)
            TempSpeak = Now
            t = TempSpeak.Subtract(ListSpeak)
            Do While t.TotalMilliseconds < interval
                TempSpeak = Now
                t = TempSpeak.Subtract(ListSpeak)
            Loop
        Next
        ' The closing line is spoken only when there are two or more players.
        If ListView1.Items.Count > 1 Then
            ListItem = " + End of List + "
            DapiSpeak(ListItem, 5000)
        End If

        'Enable Button
        Me.Enabled = True

    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Dim selectedplayer As Integer
        ' Chnaging the value of Selected Player in the ListView1's 
        If ListView1.SelectedIndices.Count > 0 Then
            selectedplayer = ListView1.SelectedIndices(0)
            If selectedplayer < ListView1.Items.Count Then
                Label_SelectedPlayer.Text = ListView1.Items(selectedplayer).SubItems(0).Text
            Else
                Label_SelectedPlayer.Text = ""
            End If
        Else
            Label_SelectedPlayer.Text = ""
        End If
        ' Runs even with nothing selected, which draws the blank all-zero card.
        PlayerCardDisplay()

    End Sub

    Private Sub Button_ExitSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ExitSettings.Click
        'This is the event sub that goes off after pressing the Exit button to Expand the Form dimension
        ' to revert back to a smaller size
        GB_Settings.Enabled = False
        GB_Settings.SendToBack()
        If MI_ViewBasic.Checked Then
            BasicDisplay()
        End If
        SaveSettings()
        ' Uses the singular wording when the limit is one.
        If NUD_ListTopPlayers.Value > 1 Then
            MI_ListTopPlayers.Text = "List Top " & NUD_ListTopPlayers.Value.ToString & " Players"
        Else
            MI_ListTopPlayers.Text = "List Top Player"
        End If
    End Sub

    Private Sub MI_ListTopPlayers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_ListTopPlayers.Click
        'this sub is where we List the Top Players
        Dim ItemTotal, Listarray As Integer
        Dim ListItem As String
        Dim y As Integer
        Dim t As TimeSpan

        ItemTotal = 0
        y = 0
        ' This value is determined by day or month e.g 1 for day or 2 for month, which means from the array of TBArray() or TBArray2()
        ' it instantly determines either the highest day score or the highest month score depending on the toggle button 'Month'

        TopSpeak = Now

        ' Day scores (index 1) are read in basic view or when the day-points button is disabled.
        ' Otherwise month scores (index 2) are read.
        If MI_ViewBasic.Checked Or Not Button_pointsday.Enabled Then
            'Disable Button
            Me.Enabled = False
            Listarray = 1
            ListItem = "The Top " & NUD_ListTopPlayers.Value.ToString & " Players for today are"
            DapiSpeak(ListItem, 5000)
        Else 'Button_Pointsmonth.Enabled = False
            'Disable Button
            Me.Enabled = False
            Listarray = 2
            ListItem = "The Top " & NUD_ListTopPlayers.Value.ToString & " Players for this month are"
            DapiSpeak(ListItem, 5000)
        End If

        TopTemp = Now
        t = TopTemp.Subtract(TopSpeak)
        Do While t.TotalMilliseconds < interval
            TopTemp = Now
            t = TopTemp.Subtract(TopSpeak)
        Loop

        ''''''''''''''''''
        ' Main Loop
        ''''''''''''''''''

        Do While ItemTotal < NUD_ListTopPlayers.Value And y < TBArray(Listarray).Length   ' gets the top Players dependant on day or month
            ' Empty name slots are skipped and do not count toward the limit.
            If TBArray(Listarray).GetValue(y) <> Nothing Then ' If the name is not nothing run the next expression
                TopSpeak = Now
                ' This is the line where the points are said.
                ListItem = TBArray(Listarray).GetValue(y).ToString & " - " & TBArray2(Listarray).GetValue(y).ToString
                DapiSpeak(ListItem, 5000)
                TopTemp = Now
                t = TopTemp.Subtract(TopSpeak)
                Do While t.TotalMilliseconds < interval
                    TopTemp = Now
                    t = TopTemp.Subtract(TopSpeak)
                Loop
                ItemTotal = ItemTotal + 1
            End If
            If ItemTotal >= NUD_ListTopPlayers.Value Then
                If y < TBArray(Listarray).Length - 1 Then
                    ' Ties extend the list. When the last counted score equals the score in the
                    ' next slot, ItemTotal drops back to one below the limit, so that next player
                    ' is spoken too. With a limit of 3 and scores 50, 40, 30, 30, 20, both 30s are
                    ' read and the list stops before 20. This only works when equal scores sit in
                    ' adjacent slots.
                    If TBArray2(Listarray).GetValue(y) = TBArray2(Listarray).GetValue(y + 1) Then
                        ItemTotal = NUD_ListTopPlayers.Value - 1
                        ' if there is a tie with the next player, ItemTotal is lowered so that player is listed too
                    End If
                End If
            End If
            y = y + 1
        Loop

        ListItem = " ** End of List ** "
        DapiSpeak(ListItem, 5000)

        'Enable Button
        Me.Enabled = True

    End Sub

    Private Sub MI_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Start.Click
        'this event sub is where we start the game - connected event with the press of the button

        Button_Start.Enabled = False
        MI_Start.Enabled = False
        MI_Recover.Enabled = False
        ' The controls stay disabled only when CheckJpActive succeeds. Otherwise they are
        ' re-enabled and nothing starts.
        If CheckJpActive() Then

            Start(0)

        Else

            Button_Start.Enabled = True
            MI_Start.Enabled = True
            MI_Recover.Enabled = True

            Exit Sub
        End If

    End Sub
    Private Sub MI_Recover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Recover.Click
        RecoverHoster()

    End Sub

    Private Sub MI_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_exit.Click
        Me.Close()
    End Sub

    Private Sub MI_EditMacros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_EditMacros.Click
        NormalDisplay()
        GroupBox_Macro.BringToFront()
        GroupBox_Macro.Enabled = True
    End Sub

    Private Sub MI_EditSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_EditSettings.Click
        NormalDisplay()
        GB_Settings.BringToFront()
        GB_Settings.Enabled = True

    End Sub

    Private Sub MI_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_About.Click
        Dim FormAbout As New About(Me)
        FormAbout.Show()
        Me.Enabled = False
    End Sub
    Private Sub MI_ViewBasic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_ViewBasic.Click
        MI_ViewNormal.Checked = False
        MI_ViewBasic.Checked = True
        BasicDisplay()
        SaveSettings()

    End Sub
    Private Sub MI_ViewNormal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_ViewNormal.Click
        MI_ViewNormal.Checked = True
        MI_ViewBasic.Checked = False
        NormalDisplay()
        SaveSettings()
    End Sub

    Private Function NormalDisplay()
        StatusBar1.Visible = True
        StatusBar1.BringToFront()
        ' The window size is copied from GB_NormalSize, so that group box's designer size sets the
        ' normal layout.
        Me.ClientSize = GB_NormalSize.Size
    End Function
    Private Function BasicDisplay()
        StatusBar1.Visible = False
        StatusBar1.SendToBack()
        ' Likewise, GB_BasicSize sets the basic layout.
        Me.ClientSize = GB_BasicSize.Size
    End Function
    Private Sub Button_GameTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_GameTotal.Click
        say_daypoints()
    End Sub

    Private Sub CB_AlwaysOnTop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_AlwaysOnTop.CheckedChanged
        If CB_AlwaysOnTop.Checked Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If
    End Sub

    Private Function PlayerCardDisplay()
        Dim tmpcard As String
        Dim q As Integer
        Dim x As Integer
        tmpcard = "0000000000000000000000000"
        x = -1
        If Label_SelectedPlayer.Text <> "" Then
            x = AvieIndex(Label_SelectedPlayer.Text)
            If x > -1 Then
                tmpcard = ListView1.Items(x).SubItems(6).Text
            End If
        End If

        ' Position q in the card string matches grid cell q. Jackpot cells show blue with light
        ' text when covered and dark gray when not.
        For q = 1 To 25
            SlingoGrid(q).ForeColor = Color.Black
            If Mid(tmpcard, q, 1) = "1" Then
                SlingoGrid(q).BackColor = Color.Red
            Else
                SlingoGrid(q).BackColor = Label_SelectedPlayer.BackColor
            End If
            If JackPotCode <> "" Then
                If Mid(JackPotCode, q, 1) = "1" Then
                    If SlingoGrid(q).BackColor.Equals(Color.Red) Then
                        SlingoGrid(q).BackColor = Color.Blue
                        SlingoGrid(q).ForeColor = Color.WhiteSmoke
                    Else
                        SlingoGrid(q).BackColor = Color.DarkGray
                    End If
                End If
            End If
        Next
        PlayersSpin()

    End Function

    Private Function GenNewCard()
        Dim v As Integer
        Dim t, n(), x As Integer
        ReDim n(4)
        GameCard = ""

        For x = 0 To 4
            Array.Clear(n, 0, n.Length)
            For t = 0 To 4
                ' Next's upper bound is exclusive, so numbers run from 1 to 15. The redraw loop
                ' keeps the five numbers of one group distinct, and clearing n to zero never
                ' clashes with a drawn value.
                v = randObj.Next(1, 16)
                Do While Array.IndexOf(n, v) > -1
                    v = randObj.Next(1, 16)
                Loop
                n.SetValue(v, t)
                ' The offset stored here (+100 or +50) is what ShowCard strips by testing against
                ' 100.
                If JackPotCode <> "" Then
                    If Mid(JackPotCode, x * 5 + t + 1, 1) = "1" Then
                        GameCard &= Chr(v + 100)
                    Else
                        GameCard &= Chr(v + 50)
                    End If
                Else
                    GameCard &= Chr(v + 50)
                End If
            Next
        Next
        ShowCard()
        RunBackUp()
        ReSort_Points()
    End Function

    Private Function ShowCard()
        Dim tempdig, xlin, xrow, x As Integer
        ' code that sets the digits of the grid
        For xlin = 1 To 5
            For xrow = 0 To 4
                ' Each character holds one card number, offset by 100 for a jackpot cell or by 50
                ' otherwise, so values above 100 mark jackpot cells. Each group of five characters
                ' shares a column range, which is added below. For example, a stored Chr(107) in
                ' group xrow = 2 decodes to 7 and shows as 37.
                tempdig = Asc(Mid(GameCard, xlin + xrow * 5, 1))
                If tempdig > 100 Then
                    tempdig -= 100
                Else
                    tempdig -= 50
                End If
                SlingoGrid(xlin + xrow * 5).Text = (tempdig + (xrow * 15)).ToString
            Next
        Next

        For x = 1 To 25
            SlingoGrid(x).ForeColor = Color.Black
            If JackPotCode <> "" Then
                If Mid(JackPotCode, x, 1) = "1" Then
                    SlingoGrid(x).BackColor = Color.DarkGray
                End If
            End If
        Next
    End Function

    Private Sub Button_SendSpins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SendSpins.Click

        Dim w As Integer


        ' set game status
        Button_GetRegs.Enabled = False
        ' The button text holds the round state. "Send Spins" starts a new round, and any other
        ' text resends the current spins. Only the first round asks for confirmation.
        If Button_SendSpins.Text = "Send Spins" And RoundNumber <= 0 Then
            'At this point SendingSpins is False and RoundNumber = 0
            If MsgBox("Are you ready to start ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' the host confirmed the start of the game
            Else
                ' the host cancelled, so registrations are allowed again
                Button_GetRegs.Enabled = True
                Exit Sub
            End If
        End If


        If Button_SendSpins.Text = "Send Spins" Then
            Me.Enabled = False
            RoundNumber += 1
            Label_Round.Text = "Round Number = " & RoundNumber.ToString
            StatusBar1.Panels(4).Text = RoundNumber.ToString
            If RoundNumber = 1 Then
                DapiSpeak(" * Sending The First Spins in 5 * ", 5000)
                For w = 1 To 4
                    ' Thread.Sleep blocks the UI thread. Each step speaks the next count, from 4
                    ' down to 1.
                    System.Threading.Thread.Sleep(1000)
                    DapiSpeak(" * " & (5 - w).ToString & " * ", 5000)
                Next w
                System.Threading.Thread.Sleep(1000)
                ' A final registration pickup after the countdown, so players who registered
                ' during it get spins in round 1.
                GetRegs()
                DapiSpeak(" * Please wait for timer to start * ", 5000)
                GenerateSpins()
            Else
                DapiSpeak("Sending Spins for Round " & RoundNumber.ToString & ", Please wait for timer to start", 5000)
                GenerateSpins()
            End If
        Else
            ' we are Re-Sending Spins
            DapiSpeak("Re-Sending Spins for Round " & RoundNumber.ToString & ", Please wait for timer to start", 5000)
        End If


        ' This covers the resend branch, which skips the earlier disable and does not regenerate
        ' spins.
        Me.Enabled = False

        SendingSpins = True

        ' send the Spins!
        ESPSpins()


        DapiSpeak(" * Spins Sent - Please wait * ", 5000)

        SendingSpins = False

        Me.Enabled = True


    End Sub

    Private Function GenerateSpins()
        Dim xv As Integer
        Dim ListItemPointer, xnum As Integer
        Dim SpinList() As String

        ' Generate Current Round Spins

        ReDim SpinList(4)

        ' Clear Spins and Tool Tips out of Window
        For xv = 1 To 5
            PlayersSpins(xv).Text = ""
            ToolTip2.SetToolTip(PlayersSpins(xv), "")
        Next


        For ListItemPointer = 0 To ListView1.Items.Count - 1

            ' display Current spin numbers
            ' Clear the five columns & nullify their content.
            For xv = 1 To 5
                ListView1.Items.Item(ListItemPointer).SubItems(xv).Text = ""
            Next xv
            ' Clear all line remaining numbers + total, then nullify their content.
            For xv = 9 To 17
                ListView1.Items.Item(ListItemPointer).SubItems(xv).Text = ""
            Next xv

            ' use card status to determine current spin for player
            ' current column 7 = player card (12 x "1")

            If Me.ListView1.Items(ListItemPointer).SubItems(7).Text = "111111111111" Then
                ' make all columns spin = 0
                ListView1.Items(ListItemPointer).SubItems(1).Text = "0"
                ListView1.Items(ListItemPointer).SubItems(2).Text = "0"
                ListView1.Items(ListItemPointer).SubItems(3).Text = "0"
                ListView1.Items(ListItemPointer).SubItems(4).Text = "0"
                ListView1.Items(ListItemPointer).SubItems(5).Text = "0"
            Else
                ' make random number for specials / freespins / doubles / regular spins
                Array.Clear(SpinList, 0, 5)
                ' set special spin
                If randObj.Next(0, 100) < 15 Then
                    xv = randObj.Next(0, 5)
                    SpinList.SetValue("S", xv)
                End If

                ' set freespin
                If randObj.Next(0, 100) < 15 Then
                    Do
                        xv = randObj.Next(0, 5)
                    Loop Until SpinList.GetValue(xv) = Nothing
                    SpinList.SetValue("F", xv)
                End If

                ' 50% chance of a double, otherwise a slingo
                If randObj.Next(0, 100) < 15 Then
                    If randObj.Next(0, 100) < 50 Then
                        Do
                            xv = randObj.Next(0, 5)
                        Loop Until SpinList.GetValue(xv) = Nothing
                        SpinList.SetValue("D", xv)
                    Else
                        Do
                            xv = randObj.Next(0, 5)
                        Loop Until SpinList.GetValue(xv) = Nothing
                        SpinList.SetValue("C", xv) ' "C" for Slingo after singles
                    End If
                End If

                ' now fill non special numbers on the stack
                For xnum = 0 To 4
                    If SpinList.GetValue(xnum) = Nothing Then
                        ' Each remaining slot becomes a shuffle "G" 15% of the time. Otherwise it
                        ' becomes a jackpot "J" 15% of the rest (about 12.75% overall), or else a
                        ' number.
                        If randObj.Next(0, 100) < 15 Then
                            ' shuffle bingo activated
                            SpinList.SetValue("G", xnum)
                        Else
                            If randObj.Next(0, 100) < 15 Then
                                ' jackpot bingo activated
                                SpinList.SetValue("J", xnum)
                            Else
                                ' Numbers stay within their slot's range, e.g. slot xnum = 2 gives
                                ' 31 to 45.
                                xv = randObj.Next(1, 16) + xnum * 15
                                SpinList.SetValue(xv.ToString, xnum)
                            End If
                        End If
                    End If
                Next
                ' assign current spin numbers to the list of 5 columns
                ListView1.Items(ListItemPointer).SubItems(1).Text = SpinList.GetValue(0)
                ListView1.Items(ListItemPointer).SubItems(2).Text = SpinList.GetValue(1)
                ListView1.Items(ListItemPointer).SubItems(3).Text = SpinList.GetValue(2)
                ListView1.Items(ListItemPointer).SubItems(4).Text = SpinList.GetValue(3)
                ListView1.Items(ListItemPointer).SubItems(5).Text = SpinList.GetValue(4)
            End If
        Next
        ' Display finished swap button state to display resend spins
        Button_SendSpins.Text = "ReSend Spins"
        Button_StartTimer.Enabled = True
        RunBackUp()
    End Function


    Private Function ESPSpins()
        Dim SpinStr, Avie, Card As String
        Dim DayPoints, FreeSpinCount, DayIndex, xcard As Integer
        Dim t As System.TimeSpan

        For xcard = 0 To ListView1.Items.Count - 1
            ' First get the Spins for the day to an encoded string
            Avie = ListView1.Items(xcard).SubItems(0).Text
            ' Same rule as GenerateSpins: players marked with twelve "1"s get "00000".
            If ListView1.Items(xcard).SubItems(7).Text = "111111111111" Then ' if an avie has played all numbers in previous round
                SpinStr = "00000" ' Then make the current round spins 00000
            Else
                ' otherwise encode the current round spins
                SpinStr = NewEncodeSpins(ListView1.Items(xcard).SubItems(1).Text, ListView1.Items(xcard).SubItems(2).Text, ListView1.Items(xcard).SubItems(3).Text, ListView1.Items(xcard).SubItems(4).Text, ListView1.Items(xcard).SubItems(5).Text)
            End If
            Card = ListView1.Items(xcard).SubItems(6).Text
            ' Column 8 must hold an integer. GetRegs sets it to "0", and any non-numeric text
            ' makes CInt throw.
            FreeSpinCount = CInt(ListView1.Items(xcard).SubItems(8).Text)
            ' the player's points for the day
            DayIndex = Array.IndexOf(myarrday, Avie)
            If DayIndex > -1 Then
                DayPoints = myarrday2.GetValue(DayIndex)
            Else
                DayPoints = 0
            End If
            ' Finally send the spins through ESP
            EspSpeak = Now
            ' The message fields are, in order: encoded spins, the card string from column 6,
            ' column 8, the round number, and the player's myarrday2 value or 0. These messages
            ' are spaced by ESP_interval, not interval.
            DapiESP(Avie, "SlingoSpin|" & SpinStr & "|" & Card & "|" & FreeSpinCount.ToString & "|" & RoundNumber.ToString & "|" & DayPoints.ToString, 10000)
            EspTemp = Now
            t = EspTemp.Subtract(EspSpeak)
            Do While t.TotalMilliseconds < ESP_interval
                EspTemp = Now
                t = EspTemp.Subtract(EspSpeak)
            Loop
        Next
    End Function

    Private Sub MI_ReSendSpin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_ReSendSpin.Click
        ' this re-sends only the spins of the selected press back to him/her
        Dim SpinStr, Avie, Card As String
        Dim FreeSpinCount, xcard, DayIndex, DayPoints As Integer

        ' Check if Avie is selected
        If ListView1.SelectedIndices.Count > 0 Then
            xcard = ListView1.SelectedIndices(0)
            Avie = ListView1.Items(xcard).SubItems(0).Text
            ' if user is already out of slingo ie. played 12 on the first line
            ' Or
            ' if the current spins are not all set
            ' then send empty spins

            If ListView1.Items(xcard).SubItems(7).Text = "111111111111" Or ListView1.Items(xcard).SubItems(1).Text = "" Or ListView1.Items(xcard).SubItems(2).Text = "" Or ListView1.Items(xcard).SubItems(3).Text = "" Or ListView1.Items(xcard).SubItems(4).Text = "" Or ListView1.Items(xcard).SubItems(5).Text = "" Then
                SpinStr = "00000"
            Else
                ' First get the Spins for the day to an encoded string
                SpinStr = NewEncodeSpins(ListView1.Items(xcard).SubItems(1).Text, ListView1.Items(xcard).SubItems(2).Text, ListView1.Items(xcard).SubItems(3).Text, ListView1.Items(xcard).SubItems(4).Text, ListView1.Items(xcard).SubItems(5).Text)
            End If
            Card = ListView1.Items(xcard).SubItems(6).Text
            FreeSpinCount = CInt(ListView1.Items(xcard).SubItems(8).Text)
            ' the player's points for the day
            DayIndex = Array.IndexOf(myarrday, Avie)
            If DayIndex > -1 Then
                DayPoints = myarrday2.GetValue(DayIndex)
            Else
                DayPoints = 0
            End If
            ' Only a single message is sent, so no pause follows it.
            DapiESP(Avie, "SlingoSpin|" & SpinStr & "|" & Card & "|" & FreeSpinCount.ToString & "|" & RoundNumber.ToString & "|" & DayPoints.ToString, 10000)

        Else
            ' otherwise no avie is selected in the listview
            MsgBox("No Avie Selected")
        End If

    End Sub
End Class
