' Runs the tie-breaker round and the save and restore of game state on the form. The tie-breaker
' handlers read the ticked entries in CheckedListBox1 and take the name after " - " in each. They
' compare those names with RoundNames and then announce names, ask players for numbers or fill in
' random picks. After each message they spin until `interval` milliseconds have passed. RunBackUp
' writes ListView1 and the round, card, stage and jackpot values to an encrypted SlingoHost.hbu
' file in the layout that RecoverHoster reads back, so the two methods must change together.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Start and current timestamps for the busy-wait pauses, with one pair per routine. Each pause
    ''' records a start, hands text to DapiSpeak or DapiESP, then loops reading Now until the gap
    ''' reaches `interval` ms, so the UI thread is held for that time.
    ''' </summary>
    Private whoCanStart As DateTime
    Private needsStart As DateTime
    Private espStart As DateTime
    Private autoFillStart As DateTime
    Private whoCanNow As DateTime
    Private needsNow As DateTime
    Private espNow As DateTime
    Private autoFillNow As DateTime

    ''' <summary>
    ''' Walks the ticked names and pauses after the heading, after each name and at the end. EndList
    ''' = 0 adds the " ++ End Of List ++ " message, and any other value skips that message but still
    ''' waits once. The tie-breaker group is disabled for the whole run so it can't be clicked while
    ''' this is running.
    ''' </summary>
    Private Function WhoCan(ByVal EndList As Integer)
        Dim i As Integer
        GB_TieBreaker.Enabled = False
        If CheckedListBox1.CheckedItems.Count > 0 Then
            whoCanStart = Now
            DapiSpeak("Only The Following People May Answer", 5000)
            whoCanNow = Now
            While (whoCanNow.Subtract(whoCanStart)).TotalMilliseconds < interval
                whoCanNow = Now
            End While

            ' Goes by item index with GetItemCheckState rather than over CheckedItems, so names
            ' come out in list order.
            Do While i < CheckedListBox1.Items.Count
                If CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then
                    whoCanStart = Now
                    ' For an item "7 - Bob", ReturnAvieName gives "Bob", so only the name is sent.
                    DapiSpeak(ReturnAvieName(CheckedListBox1.Items(i)), 5000)
                    whoCanNow = Now
                    While (whoCanNow.Subtract(whoCanStart)).TotalMilliseconds < interval
                        whoCanNow = Now
                    End While
                End If
                i = i + 1
            Loop
            whoCanStart = Now
            If EndList = 0 Then
                DapiSpeak(" ++ End Of List ++ ", 5000)
            End If
            whoCanNow = Now
            While (whoCanNow.Subtract(whoCanStart)).TotalMilliseconds < interval
                whoCanNow = Now
            End While
        Else
            whoCanStart = Now
            DapiSpeak("Everyone May Answer", 5000)
            whoCanNow = Now
            While (whoCanNow.Subtract(whoCanStart)).TotalMilliseconds < interval
                whoCanNow = Now
            End While
        End If
        GB_TieBreaker.Enabled = True
    End Function

    ''' <summary>
    ''' Announces each ticked player whose name isn't in RoundNames, meaning anyone without a number
    ''' recorded this round.
    ''' </summary>
    Private Sub Button_NeedsToAnswer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_NeedsToAnswer.Click
        Dim i As Integer
        Dim EndList As Integer
        ' Runs the Get Numbers handler before RoundNames is searched, so the check uses whatever
        ' that handler loads.
        Button_GetNumbers.PerformClick()
        GB_TieBreaker.Enabled = False
        If CheckedListBox1.CheckedItems.Count > 0 Then
            needsStart = Now
            DapiSpeak("Checking Who Still needs to Send in a Number", 5000)
            needsNow = Now
            While (needsNow.Subtract(needsStart)).TotalMilliseconds < interval
                needsNow = Now
            End While

            Do While i < CheckedListBox1.Items.Count
                If CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then
                    If Array.IndexOf(RoundNames, ReturnAvieName(CheckedListBox1.Items(i))) = -1 Then
                        ' Set to 1 when at least one player is missing a number, and this picks
                        ' the closing message below.
                        EndList = 1
                        needsStart = Now
                        DapiSpeak(ReturnAvieName(CheckedListBox1.Items(i)), 5000)
                        needsNow = Now
                        While (needsNow.Subtract(needsStart)).TotalMilliseconds < interval
                            needsNow = Now
                        End While
                    End If
                End If
                i = i + 1
            Loop
            needsStart = Now
            If EndList > 0 Then
                DapiSpeak(" ++ End Of List ++ ", 5000)
            Else
                DapiSpeak("Everyone has Sent in a Number", 5000)
            End If
            needsNow = Now
            While (needsNow.Subtract(needsStart)).TotalMilliseconds < interval
                needsNow = Now
            End While

        Else
            ' With nothing ticked no one is checked, and the user gets a message box instead of
            ' speech.
            MsgBox("No Selected Avatars - Everyone can answer")
        End If
        GB_TieBreaker.Enabled = True
        ' Picking a number is enabled here whether or not anyone is still missing.
        Button_PickNumber.Enabled = True

    End Sub
    ''' <summary>
    ''' Returns the tie-breaker to its start state: the action buttons are locked, and only the
    ''' player list and the start button are enabled so a new set of players can be chosen.
    ''' </summary>
    Private Sub Button_ReSetTie_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_ReSetTie.Click
        Button_PickNumber.Enabled = False
        Button_ListWhoCanAnswer.Enabled = False
        Button_GetNumbers.Enabled = False
        Button_NeedsToAnswer.Enabled = False
        CheckedListBox1.Enabled = True
        Button_StartTie.Enabled = True
    End Sub
    Private Sub Button_ListWhoCanAnswer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_ListWhoCanAnswer.Click
        WhoCan(0)
    End Sub
    ''' <summary>
    ''' Same check as the needs-to-answer handler. Each missing player is sent a direct DapiESP
    ''' request for a number from 1 to 100 instead of a spoken name, and no speech is given at the
    ''' end.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim i As Integer
        Dim EndList As Integer
        Button_GetNumbers.PerformClick()
        GB_TieBreaker.Enabled = False

        If CheckedListBox1.CheckedItems.Count > 0 Then
            Do While i < CheckedListBox1.Items.Count
                If CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then
                    If Array.IndexOf(RoundNames, ReturnAvieName(CheckedListBox1.Items(i))) = -1 Then
                        EndList = 1
                        espStart = Now()
                        DapiESP(ReturnAvieName(CheckedListBox1.Items(i)), "TieBreaker - Please ESP me a Number between 1 & 100", 5000)
                        espNow = Now
                        While (espNow.Subtract(espStart)).TotalMilliseconds < interval
                            espNow = Now
                        End While
                    End If
                End If
                i = i + 1
            Loop
            ' EndList stays 0 only when every ticked player already has an entry in RoundNames.
            If EndList <> 1 Then
                MsgBox("Everyone has Answered")
            End If
        Else
            MsgBox("No Selected Avatars - Everyone can answer")
        End If
        GB_TieBreaker.Enabled = True
        Button_PickNumber.Enabled = True

    End Sub
    ''' <summary>
    ''' Returns the text after the first " - ". For "12 - Alice", InStr gives 4 and Mid starts at 7,
    ''' giving "Alice".
    ''' </summary>
    Private Function ReturnAvieName(ByVal aviename As String)
        Dim PositionOfDash As Integer

        PositionOfDash = InStr(aviename, " - ")
        Return Mid(aviename, PositionOfDash + 3)
    End Function
    ''' <summary>
    ''' Gives each ticked player with no number a random pick through AutoGenPic and announces it,
    ''' then rebuilds RTB_TieBreaker from the full set of names and picks.
    ''' </summary>
    Private Sub MI_AutoFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_AutoFill.Click

        Dim i As Integer
        Dim EndList As Integer
        Dim aviename As String
        Button_GetNumbers.PerformClick()
        GB_TieBreaker.Enabled = False

        If CheckedListBox1.CheckedItems.Count > 0 Then
            autoFillStart = Now
            DapiSpeak("Checking Who Hasn't Sent in a Number & AutoGenerating", 5000)
            autoFillNow = Now
            While (autoFillNow.Subtract(autoFillStart)).TotalMilliseconds < interval
                autoFillNow = Now
            End While
            Do While i < CheckedListBox1.Items.Count
                If CheckedListBox1.GetItemCheckState(i) = CheckState.Checked Then
                    aviename = ReturnAvieName(CheckedListBox1.Items(i))
                    ' Finding the name once and reusing it keeps the RoundNames check, AutoGenPic
                    ' and the spoken text on the same string.
                    If Array.IndexOf(RoundNames, aviename) = -1 Then
                        EndList = 1
                        autoFillStart = Now
                        AutoGenPic(aviename)
                        DapiSpeak(aviename & " Has not answered and a Number has been randomly picked for them", 5000)
                        autoFillNow = Now
                        While (autoFillNow.Subtract(autoFillStart)).TotalMilliseconds < interval
                            autoFillNow = Now
                        End While
                    End If
                End If
                i = i + 1
            Loop
            autoFillStart = Now
            If EndList > 0 Then
                DapiSpeak(" ++ End Of List ++ ", 5000)
            Else
                DapiSpeak("Everyone has Already Sent in a Number", 5000)
            End If
            autoFillNow = Now
            While (autoFillNow.Subtract(autoFillStart)).TotalMilliseconds < interval
                autoFillNow = Now
            End While
        Else
            MsgBox("No Selected Avatars - Everyone can answer")
        End If
        ' Sorts RoundNames and moves RoundPick along with it, so each pick stays at the same index
        ' as its player.
        Array.Sort(RoundNames, RoundPick)
        RTB_TieBreaker.Clear()
        i = 0
        Do While i < RoundNames.Length
            ' Slots with no name are skipped, so only filled entries are listed, one "name - pick"
            ' line each.
            If RoundNames.GetValue(i) <> Nothing Then
                aviename = RoundNames.GetValue(i)

                RTB_TieBreaker.AppendText(aviename & " - ")
                RTB_TieBreaker.AppendText(RoundPick.GetValue(i))
                RTB_TieBreaker.AppendText(Chr(13) & Chr(10))
            End If
            i = i + 1
        Loop
        GB_TieBreaker.Enabled = True
        Button_PickNumber.Enabled = True

    End Sub
    ''' <summary>
    ''' Draws numbers from 1 to 100 until one isn't already in RoundPick, so no two players share a
    ''' pick. It stores the name and number at the first RoundNames slot that is Nothing, so a free
    ''' slot must exist.
    ''' </summary>
    Private Function AutoGenPic(ByVal Avie As String)
        Dim autonumber As Integer
        Dim foundpoint As Integer
        Dim rnd As New Random()
        ' Random.Next treats the upper bound as exclusive, so 101 gives 1 to 100.
        autonumber = rnd.Next(1, 101)
        While Array.IndexOf(RoundPick, autonumber) > -1
            autonumber = rnd.Next(1, 101)
        End While
        foundpoint = Array.IndexOf(RoundNames, Nothing)
        RoundNames.SetValue(Avie, foundpoint)
        RoundPick.SetValue(autonumber, foundpoint)
    End Function
    ''' <summary>
    ''' Returns the index of the first ListView1 row whose text equals Avie, or -1.
    ''' </summary>
    Private Function AvieIndex(ByVal Avie As String)
        Dim FoundAPos As Integer = -1
        Dim Counter As Integer
        For Counter = 0 To ListView1.Items.Count - 1
            If ListView1.Items.Item(Counter).Text = Avie Then
                FoundAPos = Counter
                ' Setting Counter to Count ends the For loop after the first match, so earlier
                ' rows take priority.
                Counter = ListView1.Items.Count
            End If
        Next
        Return (FoundAPos)
    End Function
    ''' <summary>
    ''' Writes each ListView1 row as a line with sub-items 1 and up joined by commas, then sub-item
    ''' 0, ended by LF. A marker line and one "Label = value" line per setting come next. The text
    ''' is encrypted and overwritten onto SlingoHost.hbu.
    ''' </summary>
    Private Function RunBackUp()
        Dim i As Integer
        Dim x As Integer
        Dim BackString As String
        For i = 0 To ListView1.Items.Count - 1
            For x = 1 To ListView1.Columns.Count - 1
                BackString = BackString & ListView1.Items(i).SubItems(x).Text & ","
            Next
            ' Putting column 0 last means a row with three columns writes "b,c,a", and
            ' RecoverHoster reads the comma fields first and the tail as the item text.
            BackString = BackString & ListView1.Items(i).SubItems(0).Text & Chr(10)
        Next
        BackString = BackString & " *** END OF LISTVIEW *** " & Chr(10)
        BackString = BackString & "Round Number = " & (RoundNumber.ToString) & Chr(10)
        BackString = BackString & "SlingoCard = " & GameCard & Chr(10)
        BackString = BackString & "Stage = " & Button_SendSpins.Text & Chr(10)
        BackString = BackString & "Last Amount = " & (LastAmount.ToString) & Chr(10)
        BackString = BackString & "Last Avie = " & (LastAvie.ToString) & Chr(10)
        BackString = BackString & "Jackpot = " & TB_TokenAmount.Text & Chr(10)
        BackString = BackString & "JackpotCode = " & (JackPotCode.ToString) & Chr(10)
        BackString = BackString & "Jackpot Winners = " & (JackpotWinners.ToString) & Chr(10)
        ' Stores the jackpot radio choice as 1 token, 2 bonus, 3 any other state, and
        ' RecoverHoster maps these back.
        If RB_TokenJP.Checked = True Then
            BackString = BackString & "JackPotType = 1" & Chr(10)
        ElseIf RB_BonusJP.Checked = True Then
            BackString = BackString & "JackPotType = 2" & Chr(10)
        Else
            BackString = BackString & "JackPotType = 3" & Chr(10)
        End If
        Try
            RTB_FileTemp.Text = Encrypt(BackString, "CHANGE_ME_BACKUP_KEY")
            System.IO.File.WriteAllText(recoverpath + "\SlingoHost.hbu", RTB_FileTemp.Text)
        Catch ex As Exception
            If CB_BackupFail.Checked = True Then
                MsgBox("Error saving backup, File already in use" & Chr(13) & Chr(10) & "Crash Avoided (Game should continue ok)")
            End If
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds game state from SlingoHost.hbu using the layout RunBackUp writes. It needs Start(1)
    ''' to succeed. It locks the start controls, loads the points file if one exists, and decrypts
    ''' with the same key used for writing. It then restores the rows and settings and enables the
    ''' buttons for the recovered stage.
    ''' </summary>
    Private Function RecoverHoster()
        Dim FilePositionStart, LineFoundPoint, FoundPosition, EndPointOfKey As Integer
        Dim i, x As Integer
        If System.IO.File.Exists(recoverpath + "\SlingoHost.hbu") = True Then
            Button_Start.Enabled = False
            MI_Start.Enabled = False
            MI_Recover.Enabled = False
            If Start(1) = True Then
                DapiSpeak("Attempting to Recover", 5000)
                If System.IO.File.Exists(recoverpath + "\SlingoPoints.hps") = True Then
                    loadpointsfile(recoverpath + "\SlingoPoints.hps")
                End If
                RTB_FileTemp.Text = System.IO.File.ReadAllText(recoverpath + "\SlingoHost.hbu")

                RTB_FileTemp.Text = Decrypt(RTB_FileTemp.Text, "CHANGE_ME_BACKUP_KEY")


                ListView1.Items.Clear()
                FilePositionStart = 1
                ' The marker's position sets the end of the row block, and every LF found before
                ' it ends one row.
                EndPointOfKey = InStr(RTB_FileTemp.Text, " *** END OF LISTVIEW *** " & Chr(10))
                LineFoundPoint = InStr(RTB_FileTemp.Text, Chr(10))
                Do While LineFoundPoint < EndPointOfKey And LineFoundPoint > 0
                    ' Each row is added with placeholder text and found again through AvieIndex.
                    ' The placeholder is replaced before the next pass, so the lookup finds the
                    ' new row.
                    ListView1.Items.Add("BLANK AVIE FOR RECOVER")
                    i = AvieIndex("BLANK AVIE FOR RECOVER")
                    ' Reads Columns.Count - 1 comma-ended fields as sub-items 1 and up, which
                    ' matches how RunBackUp wrote them.
                    For x = 0 To ListView1.Columns.Count - 2
                        FoundPosition = InStr(FilePositionStart, RTB_FileTemp.Text, ",")
                        ListView1.Items(i).SubItems.Add(Mid(RTB_FileTemp.Text, FilePositionStart, FoundPosition - FilePositionStart))
                        FilePositionStart = FoundPosition + 1
                    Next
                    ' The text after the last comma up to the LF becomes the item text, which is
                    ' column 0.
                    ListView1.Items(i).SubItems(0).Text = Mid(RTB_FileTemp.Text, FilePositionStart, LineFoundPoint - FilePositionStart)
                    FilePositionStart = LineFoundPoint + 1
                    LineFoundPoint = InStr(FilePositionStart, RTB_FileTemp.Text, Chr(10))
                Loop

                ListView1.Sort()

                ' This span starts at the label itself, so MakeNumber receives the whole "Round
                ' Number = n" text.
                FilePositionStart = InStr(RTB_FileTemp.Text, "Round Number = ")
                FoundPosition = InStr(FilePositionStart, RTB_FileTemp.Text, Chr(10))
                RoundNumber = MakeNumber(Mid(RTB_FileTemp.Text, FilePositionStart, FoundPosition - FilePositionStart))
                StatusBar1.Panels.Item(4).Text = RoundNumber.ToString
                Label_Round.Text = "Round Number = " & RoundNumber.ToString

                StatusBar1.Panels.Item(1).Text = ListView1.Items.Count.ToString
                FoundPosition = 0
                ' Counts rows whose sub-item 9 is not empty and shows the total in status panel 7.
                ' FilePositionStart is reused here as the row index.
                For FilePositionStart = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(FilePositionStart).SubItems(9).Text <> "" Then FoundPosition = FoundPosition + 1
                Next
                StatusBar1.Panels.Item(7).Text = FoundPosition.ToString


                FilePositionStart = InStr(RTB_FileTemp.Text, "SlingoCard = ")
                FoundPosition = InStr(FilePositionStart, RTB_FileTemp.Text, Chr(10))
                ' 13 is the length of "SlingoCard = ", and each later offset is likewise the
                ' length of its label, so only the value up to the LF is kept.
                GameCard = Mid(RTB_FileTemp.Text, FilePositionStart + 13, FoundPosition - FilePositionStart - 13)

                FilePositionStart = InStr(RTB_FileTemp.Text, "Stage = ")
                FoundPosition = InStr(FilePositionStart, RTB_FileTemp.Text, Chr(10))
                Button_SendSpins.Text = Mid(RTB_FileTemp.Text, FilePositionStart + 8, FoundPosition - FilePositionStart - 8)

                FilePositionStart = InStr(RTB_FileTemp.Text, "Last Amount = ")
                FoundPosition = InStr(FilePositionStart, RTB_FileTemp.Text, Chr(10))
                LastAmount = MakeNumber(Mid(RTB_FileTemp.Text, FilePositionStart + 14, FoundPosition - FilePositionStart - 14))

                FilePositionStart = InStr(RTB_FileTemp.Text, "Last Avie = ")
                FoundPosition = InStr(FilePositionStart, RTB_FileTemp.Text, Chr(10))
                LastAvie = Mid(RTB_FileTemp.Text, FilePositionStart + 12, FoundPosition - FilePositionStart - 12)

                ' InStr takes the first "Jackpot = ", and "JackpotCode = " and "Jackpot Winners =
                ' " don't contain that text.
                FilePositionStart = InStr(RTB_FileTemp.Text, "Jackpot = ")
                FoundPosition = InStr(FilePositionStart, RTB_FileTemp.Text, Chr(10))
                TB_TokenAmount.Text = Mid(RTB_FileTemp.Text, FilePositionStart + 10, FoundPosition - FilePositionStart - 10)

                FilePositionStart = InStr(RTB_FileTemp.Text, "JackpotCode = ")
                FoundPosition = InStr(FilePositionStart, RTB_FileTemp.Text, Chr(10))
                JackPotCode = Mid(RTB_FileTemp.Text, FilePositionStart + 14, FoundPosition - FilePositionStart - 14)

                FilePositionStart = InStr(RTB_FileTemp.Text, "Jackpot Winners = ")
                FoundPosition = InStr(FilePositionStart, RTB_FileTemp.Text, Chr(10))
                JackpotWinners = MakeNumber(Mid(RTB_FileTemp.Text, FilePositionStart + 18, FoundPosition - FilePositionStart - 18))

                ' The type line is matched with LF on both sides. A 2 or 3 sets the matching radio
                ' button, and anything else falls back to token jackpot.
                If InStr(RTB_FileTemp.Text, Chr(10) & "JackPotType = 2" & Chr(10)) > 0 Then
                    RB_BonusJP.Checked = True
                ElseIf InStr(RTB_FileTemp.Text, Chr(10) & "JackPotType = 3" & Chr(10)) > 0 Then
                    RB_JPDisabled.Checked = True
                Else
                    RB_TokenJP.Checked = True
                End If

                ShowJP(JackPotCode)
                ShowCard()

                Button_ListPlayers.Enabled = True

                Button_AskForRegs.Enabled = True

                ' The stage text decides what resumes: round 0 with "Send Spins" allows getting
                ' registrations again, and "ReSend Spins" allows starting the timer.
                If RoundNumber = 0 And Button_SendSpins.Text = "Send Spins" Then
                    Button_GetRegs.Enabled = True

                ElseIf Button_SendSpins.Text = "ReSend Spins" Then
                    Button_StartTimer.Enabled = True
                End If
                DapiSpeak("Recovery complete", 5000)
                Button_SendSpins.Enabled = True

            End If
        Else
            MsgBox("Error, No Recover Files Found")
        End If


    End Function

    ''' <summary>
    ''' Disables the whole form while the card is announced, so no other action starts in the middle
    ''' of it.
    ''' </summary>
    Private Sub Button_AskForRegs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AskForRegs.Click
        Me.Enabled = False
        SaySlingoCard()
        Me.Enabled = True
    End Sub
    ''' <summary>
    ''' Announces the game card with each "|" in it turned into "-". After round 0 it asks the user
    ''' first, since registration is closed. The jackpot line is given in both cases, even when the
    ''' user answers No.
    ''' </summary>
    Private Function SaySlingoCard()

        Dim temp As String
        Dim x As Decimal
        If RoundNumber = 0 Then
            temp = "The Slingo Card for Today is |" & Replace(GameCard, "|", "-") & "| Please register now"
            DapiSpeak(temp, 5000)
        Else
            If MsgBox("New players can not join, are you sure you want to re-say the Card ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                temp = "The Slingo Card for Today is |" & Replace(GameCard, "|", "-") & "| Sorry regs are closed"
                DapiSpeak(temp, 5000)
            End If
        End If
        If RB_TokenJP.Checked = True Then
            temp = " ** There is a Token Jackpot ** "
            DapiSpeak(temp, 5000)
        ElseIf RB_BonusJP.Checked = True Then
            ' The bonus comes from NUD_JPBonusAmount as a Decimal and is put into the spoken text.
            x = NUD_JPBonusAmount.Value
            temp = " ** There is a " & x.ToString & " point bonus for Jackpot ** "
            DapiSpeak(temp, 5000)
        End If

    End Function
    ''' <summary>
    ''' Registrations are only collected while RoundNumber is 0, and the form is disabled during
    ''' GetRegs.
    ''' </summary>
    Private Sub Button_GetRegs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_GetRegs.Click
        Me.Enabled = False
        If RoundNumber = 0 Then
            GetRegs()
        Else
            MsgBox("Error, Game has already started")
        End If
        Me.Enabled = True
    End Sub

End Class
