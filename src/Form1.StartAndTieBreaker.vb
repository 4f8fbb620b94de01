' Runs the host's start-up, a random prize draw from ListView1, the speech-delay settings, the
' macro buttons and the number-guess tie-breaker. Start reads the chat text back through
' DapiGetText and takes the host name from the line holding the last copy of the banner it has
' just spoken. The tie-breaker steps must run in order: Button_TieBreaker_Click lists the tied
' players, Button_StartTie_Click clears the round arrays and asks for numbers,
' Button_GetNumbers_Click collects the replies into RoundNames and RoundPick, and
' Button_PickNumber_Click draws the host's number and reads out how far each guess was. Pauses are
' busy-wait loops on Now that run until interval milliseconds have passed since StartTime or
' StartTime2.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button_DP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_DP.Click
        ' The whole form stays disabled until the draw ends, so no second draw or other click can
        ' start while the speech and waits run.
        Me.Enabled = False
        If ListView1.Items.Count = 0 Then
            MsgBox("Error No Winners to Draw From")
        Else
            Dim X, Y, Z As Integer
            Dim rnums As Random
            Dim ts As TimeSpan

            rnums = New Random

            X = 0 : Y = 0
            Z = 0

            ' Looks for any name not yet in AlreadyWon. Setting X to Count ends the loop at the
            ' first one found, and Y = 1 records that at least one player can still win.
            While X < ListView1.Items.Count
                If Array.IndexOf(AlreadyWon, ListView1.Items(X).SubItems(0).Text) = -1 Then
                    X = ListView1.Items.Count
                    Y = 1
                End If
                X = X + 1
            End While

            ' Y = 0 means every name in the list is already in AlreadyWon.
            If Y = 0 Then
                If MsgBox("All current Players have been called" & vbLf & "Do you wish to Reset ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    StartTime = Now
                    ' Reset List
                    Array.Clear(AlreadyWon, 0, AlreadyWon.Length)
                    DapiSpeak("Everyone Called, Resetting List", 5000)
                    ' Setting Y = 1 lets the draw go ahead on the cleared list. Answering No
                    ' leaves Y = 0, so nothing is drawn.
                    Y = 1
                    ThisTime = Now
                    ts = ThisTime.Subtract(StartTime)
                    ' Busy-waits until interval milliseconds (set by delay_num) have passed since
                    ' StartTime, so the next speech is not sent too soon.
                    While ts.TotalMilliseconds < interval
                        ThisTime = Now
                        ts = ThisTime.Subtract(StartTime)
                    End While
                End If
            End If

            If Y = 1 Then
                StartTime = Now
                DapiSpeak("Drawing a Player at Random...", 5000)
                ' Next(1, 10000) gives a step count from 1 to 9999, and the loop below walks that
                ' many eligible names.
                Z = rnums.Next(1, 10000)
                Y = 0
                X = -1
                ' Walks the list in a circle and counts only names not in AlreadyWon, stopping on
                ' the Z-th one. Example: items A, B, C with B already won and Z = 5: A(1), C(2),
                ' A(3), C(4), A(5), so X ends at 0 and A wins.
                While Y < Z
                    X = X + 1
                    If X >= ListView1.Items.Count Then
                        X = 0
                    End If
                    If Array.IndexOf(AlreadyWon, ListView1.Items(X).SubItems(0).Text) = -1 Then
                        Y = Y + 1
                    End If
                End While

                ThisTime = Now
                ts = ThisTime.Subtract(StartTime)
                ' StartTime was set before the first speech, so this wait counts from the draw's
                ' first speech.
                While ts.TotalMilliseconds < interval
                    ThisTime = Now
                    ts = ThisTime.Subtract(StartTime)
                End While

                ' The winner goes into the first Nothing slot of AlreadyWon, so AlreadyWon needs a
                ' free slot for the name to be recorded and excluded from later draws.
                Z = Array.IndexOf(AlreadyWon, Nothing)
                AlreadyWon.SetValue(ListView1.Items(X).SubItems(0).Text, Z)

                DapiESP(ListView1.Items(X).SubItems(0).Text, "You've won a Prize", 5000)
                DapiSpeak("The Winner Is - " & ListView1.Items(X).SubItems(0).Text, 5000)
            End If

        End If
        Me.Enabled = True
    End Sub

    ' Start Slingo
    ' recovering = 1 then the program has started by
    ' *reco*very and dosent need to reset to card
    Private Function Start(ByVal Recovering As Integer)
        ' Recovering = 0 runs the full new-game setup after the host name is found. Any other
        ' value only finds the host name and re-enables controls, leaving the current card and
        ' round as they are. The function returns True only on the success path.
        MI_Recover.Enabled = False
        Me.Enabled = False

        ' On failure the Start button and menu items that Button_Start_Click disabled are turned
        ' back on, so the user can try again.
        If DapiIsVZThere() = False Then
            MsgBox("VZones is not running")
            Button_Start.Enabled = True
            MI_Start.Enabled = True
            MI_Recover.Enabled = True
        Else
            Dim error_b As Integer = 0
            Dim ts As TimeSpan
            Dim Banner As String
            Dim Buffer As String
            Dim LB, LB1, LB2 As Integer
            ' version_no is part of the banner, and the last copy of this exact text in the chat
            ' is the anchor used below to find the host's line.
            Banner = " * Slingo Hoster by Marlowe " & version_no & " * "
            StartTime = Now
            DapiSpeak(Banner, 5000)
            ThisTime = Now
            ts = ThisTime.Subtract(StartTime)
            ' Waits 250 ms after the banner before the second announcement.
            While ts.TotalMilliseconds < 250
                ThisTime = Now
                ts = ThisTime.Subtract(StartTime)
            End While
            DapiSpeak("To download the Card or Hoster, please goto http://www.card-hoster.example", 5000)
            ThisTime = Now
            ts = ThisTime.Subtract(StartTime)
            ' This is measured from the same StartTime as the banner, so the wait ends one second
            ' after the banner, not one second after the second announcement.
            While ts.TotalSeconds < 1
                ThisTime = Now
                ts = ThisTime.Subtract(StartTime)
            End While
            ' Restarting StartTime makes the 10-second host-name search below start after the
            ' announcements.
            StartTime = Now

            ThisTime = Now
            ts = ThisTime.Subtract(StartTime)
            ' Keeps re-reading the chat until a name is found, an error is flagged, or 10 seconds
            ' pass. If hostname is already something other than "Unknown", the loop is skipped and
            ' that name is kept.
            While hostname = "Unknown" And error_b = 0 And ts.TotalSeconds < 10
                ' prepare for remove
                RichTextBox1.Clear()

                ' prepare for get all lines
                Buffer = New String(Chr(0), 32678)  ' Empty String
                ' The buffer is 32678 Chr(0) characters, passed together with its length, and the
                ' returned text replaces RichTextBox1's contents.
                RichTextBox1.Text = DapiGetText(Buffer, Len(Buffer), 5000)
                ' Fewer than 5 characters is treated as no text yet. Reading repeats until more
                ' arrives, the client check fails, or the 10-second window runs out.
                While RichTextBox1.TextLength < 5 And error_b = 0
                    'Get text in VZ Buffer
                    If DapiIsVZThere() = False Then
                        MsgBox("VZones is not running")
                        error_b = 1
                    Else
                        RichTextBox1.Text = DapiGetText(Buffer, Len(Buffer), 5000)
                    End If
                    ThisTime = Now
                    ts = ThisTime.Subtract(StartTime)
                    If ts.TotalSeconds > 10 Then
                        error_b = 1
                    End If
                End While

                If error_b = 0 Then
                    ' InStr is 1-based and returns 0 when the banner is not in the text yet, in
                    ' which case the outer loop reads again.
                    LB2 = InStr(1, RichTextBox1.Text, Banner)
                    If LB2 > 0 Then
                        LB = 0
                        LB1 = 1
                        ' Steps forward through every copy of the banner. LB2 ends on the last one
                        ' and LB on the one before it, or 0 if there is only one. Example: banners
                        ' at 40 and 300 give LB = 40 and LB2 = 300.
                        While LB1 > 0
                            LB1 = InStr(LB2 + 1, RichTextBox1.Text, Banner)
                            If LB1 > 0 Then
                                LB = LB2
                                LB2 = LB1
                            End If
                        End While
                        LB1 = LB
                        ' Leaves LB on the last line feed before the final banner, so the
                        ' speaker's name starts at LB + 1. No line feed after the banner also
                        ' ends the search.
                        While LB1 < LB2
                            ' Example: with the previous banner at 40, line feeds at 120 and 280,
                            ' and the final banner at 300, LB moves to 120 and then to 280. The
                            ' next line feed is past 300, so the loop ends and the name starts at
                            ' 281.
                            LB1 = InStr(LB + 1, RichTextBox1.Text, vbLf)
                            If LB1 = 0 Then
                                LB1 = LB2
                            End If
                            If LB1 < LB2 Then
                                LB = LB1
                            End If
                        End While
                        ' The host name is the text from LB + 1 up to the first ": " after it, so
                        ' a line "Host: <banner>" gives "Host".
                        LB1 = InStr(LB + 1, RichTextBox1.Text, ": ")
                        hostname = Mid(RichTextBox1.Text, LB + 1, LB1 - LB - 1)
                    End If
                End If
                ThisTime = Now
                ts = ThisTime.Subtract(StartTime)
            End While

            ' On success the jackpot settings panel is closed through its own exit handler, and
            ' its menu is disabled while a game runs.
            If error_b = 0 And Not hostname = "Unknown" Then
                Button_Start.SendToBack()
                MI_Jackpot.Enabled = True
                ButtonExitJPSettings_Click(ButtonExitJPSettings, EventArgs.Empty)
                MI_JPSettings.Enabled = False
                ' Only a fresh start (Recovering = 0) speaks the welcome, enables the game buttons
                ' and makes a new card.
                If Recovering = 0 Then
                    StartTime = Now
                    DapiSpeak("Your Host for today is " & hostname, 5000)
                    ThisTime = Now
                    ts = ThisTime.Subtract(StartTime)
                    While ts.TotalSeconds < 1
                        ThisTime = Now
                        ts = ThisTime.Subtract(StartTime)
                    End While
                    Button_GetRegs.Enabled = True   ' Let us start the game :)
                    Button_ListPlayers.Enabled = True
                    Button_ListPlayers.Enabled = True
                    Button_AskForRegs.Enabled = True
                    Button_SendSpins.Enabled = True
                    ' Panel 4 of the status bar and Label_Round both show the current RoundNumber.
                    StatusBar1.Panels.Item(4).Text = RoundNumber.ToString
                    Label_Round.Text = "Round Number = " & RoundNumber.ToString
                    ' Initalise Jackpot code.....
                    If RB_JPDisabled.Checked = False Then
                        JackPotCode = ReturnJPCode()
                    Else
                        JackPotCode = ""
                        JackpotWinners = 1
                    End If

                    ' RUN PROGRAM ROUTINES..... !!! To Begin New Game!
                    GenNewCard()

                    ' GenNewCard has already run, so the card exists before SaySlingoCard reads it
                    ' out after the one-second pause.
                    StartTime = Now
                    DapiSpeak("Welcome to a New Game of SLINGO!", 5000)
                    ThisTime = Now
                    ts = ThisTime.Subtract(StartTime)
                    While ts.TotalSeconds < 1
                        ThisTime = Now
                        ts = ThisTime.Subtract(StartTime)
                    End While
                    SaySlingoCard()
                End If
                Me.Enabled = True
                ' Re-enables the form here because the Return skips the Me.Enabled line at the
                ' end.
                Return (True)
            Else
                ' Reached when the client disappeared, or when 10 seconds passed without finding a
                ' name.
                MsgBox("Error Getting Host Name, Try Again...")
                Button_Start.Enabled = True
                MI_Start.Enabled = True
                MI_Recover.Enabled = True
            End If
        End If
        Me.Enabled = True
    End Function

    ''' <summary>
    ''' Start controls are disabled first so a second click cannot begin another start. They are
    ''' restored only if CheckJpActive refuses, and otherwise Start restores them itself on failure.
    ''' Start's return value is not used here.
    ''' </summary>
    Private Sub Button_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Start.Click
        Button_Start.Enabled = False
        MI_Start.Enabled = False
        MI_Recover.Enabled = False
        Dim Start_OK As Boolean
        ' Check Jackpot Active
        Start_OK = CheckJpActive()
        If Start_OK = True Then
            Start(0)
        Else
            Button_Start.Enabled = True
            MI_Start.Enabled = True
            MI_Recover.Enabled = True
        End If
    End Sub

    ' When the Delay combo is changed.....  This is user interval between speaks
    Private Sub delay_num_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delay_num.SelectedIndexChanged

        ' Indexes 0 to 9 map to (index + 1) × 100 ms, so index 4 gives 500. Index 10 gives 2000,
        ' and any other value, including -1 for no selection, gives 500.
        Select Case delay_num.SelectedIndex
            Case 0
                interval = 100
            Case 1
                interval = 200
            Case 2
                interval = 300
            Case 3
                interval = 400
            Case 4
                interval = 500
            Case 5
                interval = 600
            Case 6
                interval = 700
            Case 7
                interval = 800
            Case 8
                interval = 900
            Case 9
                interval = 1000
            Case 10
                interval = 2000
            Case Else
                interval = 500
        End Select

    End Sub

    ' Changed the value of the esp delay combo
    Private Sub delay_ESP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delay_ESP.SelectedIndexChanged
        ' Same index-to-milliseconds mapping as delay_num, but it sets ESP_interval instead of
        ' interval.
        Select Case delay_ESP.SelectedIndex
            Case 0
                ESP_interval = 100
            Case 1
                ESP_interval = 200
            Case 2
                ESP_interval = 300
            Case 3
                ESP_interval = 400
            Case 4
                ESP_interval = 500
            Case 5
                ESP_interval = 600
            Case 6
                ESP_interval = 700
            Case 7
                ESP_interval = 800
            Case 8
                ESP_interval = 900
            Case 9
                ESP_interval = 1000
            Case 10
                ESP_interval = 2000
            Case Else
                ESP_interval = 500
        End Select

    End Sub

    ''' <summary>
    ''' Each of the eight macro buttons passes its own fixed number, 1 to 8, to SayMacro.
    ''' </summary>
    Private Sub Button_macro1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_macro1.Click
        SayMacro(1)
    End Sub

    Private Sub Button_macro2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_macro2.Click
        SayMacro(2)
    End Sub

    Private Sub Button_macro3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_macro3.Click
        SayMacro(3)
    End Sub

    Private Sub Button_macro4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_macro4.Click
        SayMacro(4)
    End Sub

    Private Sub Button_macro5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_macro5.Click
        SayMacro(5)
    End Sub

    Private Sub Button_macro6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_macro6.Click
        SayMacro(6)
    End Sub

    Private Sub Button_macro7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_macro7.Click
        SayMacro(7)
    End Sub

    Private Sub Button_macro8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_macro8.Click
        SayMacro(8)
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        Dim menu As Integer
        Dim message As String
        ' The spinner value is used directly as the index into MacroArray, and the text found
        ' there is shown for editing.
        menu = CInt(NumericUpDown2.Value)
        message = CStr(menu)
        RichTextBox2.Text = MacroArray.GetValue(menu)
        GroupBox_Macro.Text = "Macro " & message
    End Sub

    Private Sub Button_TieBreaker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_TieBreaker.Click
        Dim x As Integer
        Dim points As String
        Button_TieBreaker.Enabled = False

        ' NormalDisplay runs before the tie-breaker group is brought to the front.
        NormalDisplay()

        GB_TieBreaker.BringToFront()
        GB_TieBreaker.Enabled = True
        CheckedListBox1.Items.Clear()

        ' The points button that is disabled picks the table: day gives TBAN = 1 and month gives
        ' TBAN = 2. If neither is disabled, TBAN keeps its previous value.
        If Button_pointsday.Enabled = False Then
            TBAN = 1
        ElseIf Button_pointsmonth.Enabled = False Then
            TBAN = 2
        End If

        x = 0
        While x < TBArray(TBAN).Length
            ' TBArray and TBArray2 are parallel: the same index holds a player's name and that
            ' player's points. Empty name slots are skipped.
            If TBArray(TBAN).GetValue(x) <> Nothing Then
                points = CStr(TBArray2(TBAN).GetValue(x))
                ' The label format "points - name" must match the rebuild in
                ' Button_GetNumbers_Click, or the check-state lookup there fails.
                CheckedListBox1.Items.Add(points & " - " + TBArray(TBAN).GetValue(x))
            End If
            x = x + 1
        End While
        Button_TieBreaker.Enabled = True
    End Sub

    Private Sub Button_ExitTie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ExitTie.Click
        GB_TieBreaker.SendToBack()
        ' The basic layout is restored only if it was the chosen view before the tie-breaker panel
        ' opened.
        If MI_ViewBasic.Checked = True Then BasicDisplay()
        GB_TieBreaker.Enabled = False
    End Sub

    Private Sub Button_StartTie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_StartTie.Click
        Dim ts As TimeSpan
        Dim m As String
        ' ClearSelected sets SelectedIndex to -1, which the toggle handler ignores, so no check
        ' state changes here.
        CheckedListBox1.ClearSelected()
        GB_TieBreaker.Enabled = False
        Button_StartTie.Enabled = False

        ' The picks from any earlier tie-breaker are wiped, so every player must send a number
        ' again.
        Array.Clear(GetTextPick, 0, GetTextPick.Length)
        Array.Clear(GetText, 0, GetText.Length)
        Array.Clear(RoundNames, 0, RoundNames.Length)
        Array.Clear(RoundPick, 0, RoundPick.Length)
        RTB_TieBreaker.Clear()

        StartTime2 = Now

        m = "Starting New TieBreaker"
        DapiSpeak(m, 5000)

        ThisTime2 = Now
        ts = ThisTime2.Subtract(StartTime2)
        While ts.TotalMilliseconds < interval
            ThisTime2 = Now
            ts = ThisTime2.Subtract(StartTime2)
        End While

        Button_GetNumbers.Enabled = True
        GB_TieBreaker.Enabled = True
        Button_ListWhoCanAnswer.Enabled = True
        Button_NeedsToAnswer.Enabled = True
        ' The player list is locked for the round so that clicking it cannot toggle who is
        ' eligible while picks are coming in.
        CheckedListBox1.Enabled = False

        WhoCan(1)

        StartTime2 = Now

        ' This wording must match, character for character, the search text in
        ' Button_GetNumbers_Click, because only replies after the last copy of this line are read.
        m = "Please ESP " & hostname & " a Number from 1 to 100 now"
        DapiSpeak(m, 5000)

        ThisTime2 = Now
        ts = ThisTime2.Subtract(StartTime2)
        While ts.TotalMilliseconds < interval
            ThisTime2 = Now
            ts = ThisTime2.Subtract(StartTime2)
        End While
    End Sub

    ''' <summary>
    ''' Reads the chat, keeps each sender's latest valid number sent after the host's question, and
    ''' then merges those picks into the round with duplicate checks. Finally it lists the round
    ''' sorted by name.
    ''' </summary>
    Private Sub Button_GetNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_GetNumbers.Click
        Dim P, X, Y, XX, N As Integer
        Dim Buffer As String
        Dim Getme, spoke As String

        Dim m As String

        Dim ts As TimeSpan

        GB_TieBreaker.Enabled = False

        Array.Clear(GetText, 0, GetText.Length)
        Array.Clear(GetTextPick, 0, GetTextPick.Length)

        ' Goto text

        Buffer = New String(Chr(0), 32678)  ' Empty String
        ' Uses a 1500 ms timeout, shorter than the 5000 ms used by Start's read.
        RichTextBox1.Text = DapiGetText(Buffer, Len(Buffer), 1500)

        If RichTextBox1.TextLength < 5 Then
            MsgBox("DapiTimeOut... Please Try again")
        Else
            ' look for question
            m = RichTextBox1.Text
            ' Finds the last time the host asked the question, and X ends just past it. If the
            ' question is not in the text, X = 1 and the whole text is scanned.
            P = InStr(1, m, Chr(10) & hostname & ": Please ESP " & hostname & " a Number from 1 to 100 now")
            X = P + 1
            If P > 0 Then
                While P > 0
                    P = InStr(X, RichTextBox1.Text, Chr(10) & hostname & ": Please ESP " & hostname & " a Number from 1 to 100 now")
                    If P > 0 Then
                        X = P + 1
                    End If
                End While
            Else
                X = 1
            End If

            ' Each pass handles one "ESP from" line. X = 0 is set when no more are found, which
            ' ends the loop.
            While X < RichTextBox1.TextLength And X > 0
                P = InStr(X, RichTextBox1.Text, Chr(10) & "ESP from ")
                If P > 0 Then
                    ' P + 1 skips the line feed, and the 9 characters of "ESP from " are skipped
                    ' next. Example: a line feed at 10 and "ESP from Bob: 42" give P = 11, the
                    ' name starting at 20 and N = 23, so Mid(20, 23 - 11 - 9 = 3) returns "Bob".
                    P = P + 1
                    N = (InStr(P, RichTextBox1.Text, ": "))
                    If N < 1 Then
                        N = RichTextBox1.TextLength
                    End If
                    Getme = Mid(RichTextBox1.Text, P + 9, N - P - 9)

                    ' X moves to the end of this line. When no line feed follows, the reply runs
                    ' to the end of the text and X past the end ends the scan.
                    X = InStr(N, RichTextBox1.Text, Chr(10))
                    If X < 1 Then
                        X = RichTextBox1.TextLength + 1
                    End If
                    ' The reply is the text after ": " up to the next line feed. In the example,
                    ' "42".
                    spoke = Mid(RichTextBox1.Text, N + 2, X - N - 2)
                    ' A run of digits too long for Integer gives 0, which is no pick.
                    Integer.TryParse(MakeNumber(spoke), Y)

                    If Y > 0 And Y < 101 Then
                        ' A sender already seen reuses their slot, so a later message replaces an
                        ' earlier pick. A new sender takes the first empty slot in GetText.
                        XX = Array.IndexOf(GetText, Getme)
                        If XX = -1 Then
                            XX = Array.IndexOf(GetText, Nothing)
                            GetText.SetValue(Getme, XX)
                        End If

                        GetTextPick.SetValue(Y, XX)
                    End If

                Else
                    X = 0
                End If
            End While

            ' search out RoundNames array and put picks in
            X = 0
            While X < GetText.Length
                If GetText.GetValue(X) <> Nothing Then
                    Getme = GetText.GetValue(X)
                    Y = 0
                    ' A sender counts if their entry in the tie list is checked, or if nothing is
                    ' checked at all. A name that is not in the tie table is accepted only when no
                    ' entry is checked.
                    If Array.IndexOf(TBArray(TBAN), Getme) > -1 Then
                        N = Array.IndexOf(TBArray(TBAN), Getme)
                        spoke = CStr(TBArray2(TBAN).GetValue(N))

                        ' The label is rebuilt in the same "points - name" form used when the list
                        ' was filled, so that the item can be found.
                        N = CheckedListBox1.Items.IndexOf(spoke & " - " + TBArray(TBAN).GetValue(N))

                        If CheckedListBox1.GetItemCheckState(N) = CheckState.Checked Then
                            Y = 1
                        End If
                    End If

                    If CheckedListBox1.CheckedItems.Count = 0 Then
                        Y = 1
                    End If

                    If Y = 1 Then
                        Y = Array.IndexOf(RoundNames, Getme)

                        ' RichTextBox1 is reused to hold the pick as text for the messages. The
                        ' chat text it held has already been parsed.
                        RichTextBox1.Text = CStr(GetTextPick.GetValue(X))

                        If Y > -1 Then
                            ' A known player who sends a different number gets the change only if
                            ' no one in the round already holds it. Otherwise they are told their
                            ' old number stands. Sending the same number again produces no
                            ' message.
                            If GetTextPick.GetValue(X) <> RoundPick.GetValue(Y) Then
                                StartTime = Now

                                If Array.IndexOf(RoundPick, GetTextPick.GetValue(X)) > -1 Then
                                    TB_Temp.Text = RoundPick.GetValue(Y)
                                    DapiESP(Getme, "Your New Pick of " & RichTextBox1.Text & " Has Already been sent in, Your Number is still " & TB_Temp.Text, 5000)
                                Else
                                    RoundPick.SetValue(GetTextPick.GetValue(X), Y)
                                    DapiESP(Getme, "Your Pick has been change to " & RichTextBox1.Text, 5000)
                                End If

                                ThisTime = Now
                                ts = ThisTime.Subtract(StartTime)
                                While ts.TotalMilliseconds < interval
                                    ThisTime = Now
                                    ts = ThisTime.Subtract(StartTime)
                                End While
                            End If
                        Else
                            StartTime = Now
                            ' For a new player, a number someone already holds is refused with a
                            ' request to pick again. Otherwise the name and number go into the
                            ' same free index of RoundNames and RoundPick.
                            If Array.IndexOf(RoundPick, GetTextPick.GetValue(X)) > -1 Then
                                DapiESP(Getme, "Your Pick of " & RichTextBox1.Text & " Has Already been sent in, Please pick again", 5000)
                            Else
                                Y = Array.IndexOf(RoundNames, Nothing)
                                RoundPick.SetValue(GetTextPick.GetValue(X), Y)
                                RoundNames.SetValue(Getme, Y)
                                DapiESP(Getme, "Your Pick of " & RichTextBox1.Text & " Has been Accepted", 5000)
                            End If

                            ThisTime = Now
                            ts = ThisTime.Subtract(StartTime)
                            While ts.TotalMilliseconds < interval
                                ThisTime = Now
                                ts = ThisTime.Subtract(StartTime)
                            End While
                        End If
                    End If
                End If
                X = X + 1
            End While

            ' Sorting RoundNames as keys reorders RoundPick with it, so each name stays paired
            ' with its pick. Empty slots are skipped when listing.
            Array.Sort(RoundNames, RoundPick)
            RTB_TieBreaker.Clear()
            X = 0
            While X < RoundNames.Length
                If RoundNames.GetValue(X) <> Nothing Then
                    Getme = RoundNames.GetValue(X)
                    RTB_TieBreaker.AppendText(Getme & " - ")
                    RTB_TieBreaker.AppendText(CStr(RoundPick.GetValue(X)))
                    RTB_TieBreaker.AppendText(Chr(13) & Chr(10))
                End If
                X = X + 1
            End While
        End If

        GB_TieBreaker.Enabled = True

    End Sub

    Private Function MakeNumber(ByVal word As String)
        Dim X, Y As Integer
        Dim num As String
        X = 1
        While X < word.Length + 1
            Y = Asc(Mid(word, X, 1))
            If 47 < Y And Y < 58 Then
                num = num & Mid(word, X, 1)
            End If
            X = X + 1
        End While

        If num = "" Then
            MakeNumber = 0
        Else
            MakeNumber = num
        End If
    End Function

    Private Sub Button_PickNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_PickNumber.Click
        ' PerformClick runs the number collection first, so the latest picks are in RoundNames and
        ' RoundPick before the draw.
        Button_GetNumbers.PerformClick()
        GB_TieBreaker.Enabled = False
        Dim ts As TimeSpan
        Dim m As String
        Dim X, vfound, Y, away As Integer
        Dim rnums As Random

        rnums = New Random

        ' GetText and GetTextPick are cleared here so they can be reused as scratch lists of name
        ' and distance.
        Array.Clear(GetText, 0, GetText.Length)
        Array.Clear(GetTextPick, 0, GetTextPick.Length)

        ' Next(1, 101) draws the host's number from 1 to 100, the same range that players may
        ' pick.
        vfound = rnums.Next(1, 101)

        TB_Temp.Text = CStr(vfound)

        StartTime2 = Now

        m = "The Host picks " & TB_Temp.Text
        DapiSpeak(m, 5000)

        ThisTime2 = Now
        ts = ThisTime2.Subtract(StartTime2)
        While ts.TotalMilliseconds < interval
            ThisTime2 = Now
            ts = ThisTime2.Subtract(StartTime2)
        End While


        X = 0
        While X < RoundNames.Length
            If RoundNames.GetValue(X) <> Nothing Then
                Y = RoundPick.GetValue(X) - vfound
                ' The square root of the square gives the distance without its sign. Example: a
                ' host number of 50 and a guess of 47 give Y = -3 and away = 3.
                away = CInt(Math.Sqrt(Y * Y))
                Y = Array.IndexOf(GetText, Nothing)
                GetText.SetValue(RoundNames.GetValue(X), Y)
                GetTextPick.SetValue(away, Y)
            End If
            X = X + 1
        End While

        ' Sorting by distance puts the closest guess first. Example: host 50 with guesses 47 and
        ' 55 gives distances 3 and 5, so the 47 guess is read out first. Empty name slots are
        ' skipped below wherever they sort.
        Array.Sort(GetTextPick, GetText)


        X = 0
        While X < GetText.Length
            If GetText.GetValue(X) <> Nothing Then
                ' vfound is reused as the player's index in RoundNames, to look up their original
                ' guess in RoundPick.
                vfound = Array.IndexOf(RoundNames, GetText.GetValue(X))

                TB_Temp.Text = CStr(RoundPick.GetValue(vfound))
                RichTextBox1.Text = CStr(GetTextPick.GetValue(X))

                StartTime2 = Now

                ' A distance of 0 gets the exact-guess message. Every other player hears their
                ' distance and their guess.
                If GetTextPick.GetValue(X) = 0 Then
                    m = CStr(GetText.GetValue(X) + " Got it Spot On WTG !!")
                    DapiSpeak(m, 5000)
                Else
                    m = CStr(GetText.GetValue(X) + " Was '" + RichTextBox1.Text + "' Away, with a guess of " + TB_Temp.Text)
                    DapiSpeak(m, 5000)
                End If

                ThisTime2 = Now
                ts = ThisTime2.Subtract(StartTime2)
                While ts.TotalMilliseconds < interval
                    ThisTime2 = Now
                    ts = ThisTime2.Subtract(StartTime2)
                End While
            End If
            X = X + 1
        End While
        StartTime2 = Now

        ' After every player has been read out, the end of the list is announced with its own
        ' pause.
        m = " ++ End of List ++ "
        DapiSpeak(m, 5000)

        ThisTime2 = Now
        ts = ThisTime2.Subtract(StartTime2)
        While ts.TotalMilliseconds < interval
            ThisTime2 = Now
            ts = ThisTime2.Subtract(StartTime2)
        End While

        GB_TieBreaker.Enabled = True

    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        ' Choosing an item flips its check, so one click toggles whether that player is eligible.
        ' The -1 that ClearSelected produces is ignored.
        If CheckedListBox1.SelectedIndex > -1 Then
            If CheckedListBox1.GetItemCheckState(CheckedListBox1.SelectedIndex) = CheckState.Checked Then
                CheckedListBox1.SetItemChecked(CheckedListBox1.SelectedIndex, False)
            Else
                CheckedListBox1.SetItemChecked(CheckedListBox1.SelectedIndex, True)
            End If
        End If
    End Sub

End Class
