Imports System.Text
Imports System.Security.Cryptography
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False as soon as a square marked "1" in JackPotCode is "0" in filled, so the result
    ''' is True only when every square the pattern requires is filled. Mid is 1-based, which is why
    ''' the loop runs 1 To 25. Example: a "1" at position 13 with filled holding "0" there gives
    ''' False.
    ''' </summary>
    Private Function JackPotGood(ByVal filled As String) As Boolean
        Dim Count As Integer

        For Count = 1 To 25
            If Mid(JackPotCode, Count, 1) = "1" And Mid(filled, Count, 1) = "0" Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Gathers the names whose column 15 is non-blank (AddUpScores writes "Devil" there) into
    ''' TempBox, then reads them out with a pause after each. TempBox is cleared first because
    ''' ListNotSpun fills the same list.
    ''' </summary>
    Private Function SayDevils()
        Dim Count As Integer

        TempBox.Items.Clear()

        For Count = 0 To ListView1.Items.Count - 1
            If ListView1.Items(Count).SubItems(15).Text <> "" Then
                TempBox.Items.Add(ListView1.Items(Count).SubItems(0).Text)
            End If
        Next

        If TempBox.Items.Count > 0 Then
            DapiSpeak("The Following people got a Devil this round", 5000)
            For Count = 0 To TempBox.Items.Count - 1
                devilsStart = Now()
                DapiSpeak(TempBox.Items(Count).ToString, 5000)
                devilsNow = Now()
                ' Spins on Now() until interval milliseconds have passed since just before the
                ' speak call, so time spent inside DapiSpeak counts toward the gap. The UI thread
                ' does no other work during the wait.
                Do Until devilsNow.Subtract(devilsStart).TotalMilliseconds >= interval
                    devilsNow = Now()
                Loop
            Next
            DapiSpeak("End Of List", 5000)
        Else
            DapiSpeak("No one got a Devil this round", 5000)
        End If

    End Function

    ''' <summary>
    ''' Column 17 holds the joker count of 3, 4 or 5 that AddUpScores records when it pays a joker
    ''' bonus, so a blank cell means no bonus this round.
    ''' </summary>
    Private Function SayJokers()
        Dim Count As Integer

        For Count = 0 To ListView1.Items.Count - 1
            If ListView1.Items(Count).SubItems(17).Text <> "" Then
                jokersStart = Now()
                DapiSpeak(ListView1.Items(Count).SubItems(0).Text + " received a bonus for " + ListView1.Items(Count).SubItems(17).Text + " Jokers", 5000)
                jokersNow = Now()
                Do Until jokersNow.Subtract(jokersStart).TotalMilliseconds >= interval
                    jokersNow = Now()
                Loop
            End If
        Next
    End Function

    ''' <summary>
    ''' Column 16 is set to "FullCard" by AddUpScores once all twelve slingo flags in column 7 are
    ''' "1".
    ''' </summary>
    Private Function SayFullCards()
        Dim Count As Integer

        For Count = 0 To ListView1.Items.Count - 1
            If ListView1.Items(Count).SubItems(16).Text <> "" Then
                fullCardsStart = Now()
                DapiSpeak(ListView1.Items(Count).SubItems(0).Text + " Filled their card. WTG !!", 5000)
                fullCardsNow = Now()
                Do Until fullCardsNow.Subtract(fullCardsStart).TotalMilliseconds >= interval
                    fullCardsNow = Now()
                Loop
            End If
        Next
    End Function

    ''' <summary>
    ''' Winners are the rows with non-blank column 20, which AddUpScores marks "Yes". JackpotWinners
    ''' must already be the positive count AddUpScores leaves after the round, since it decides both
    ''' the branch and the share.
    ''' </summary>
    Private Function SayJackpotWinners()
        Dim Count As Integer
        ' The token amount is split evenly, and the Double quotient is rounded to even when
        ' stored. Example: 1000 tokens and 3 winners give 333.33, so each share reads 333.
        Dim Result As Integer = MakeNumber(TB_TokenAmount.Text) / JackpotWinners


        If JackpotWinners = 1 Then
            For Count = 0 To ListView1.Items.Count - 1
                If ListView1.Items(Count).SubItems(20).Text <> "" Then
                    If RB_BonusJP.Checked = True Then
                        DapiSpeak("!! The Jackpot has been won by " + ListView1.Items(Count).SubItems(0).Text + " and gains " + NUD_JPBonusAmount.Value.ToString + " point bonus !!", 5000)
                    Else
                        ' The pattern groups thousands, so 12500 reads as 12,500, and the
                        ' characters after the digits are copied as literal text.
                        DapiSpeak("!! The Jackpot has been won by " + ListView1.Items(Count).SubItems(0).Text + " " + Format(Result, "##,##0t !!"), 5000)
                    End If
                    ' Setting Count to the item count makes this the last pass, so only the first
                    ' marked row is announced.
                    Count = ListView1.Items.Count
                End If
            Next
        Else
            If RB_BonusJP.Checked = True Then
                DapiSpeak("!! The Jackpot has been won by !!", 5000)
            Else
                DapiSpeak("!! The Jackpot has been won and will be shared between !!", 5000)
            End If
            For Count = 0 To ListView1.Items.Count - 1
                If ListView1.Items(Count).SubItems(20).Text <> "" Then
                    jpWinnersStart = Now()
                    If RB_BonusJP.Checked = True Then
                        DapiSpeak(ListView1.Items(Count).SubItems(0).Text + " gains " + NUD_JPBonusAmount.Value.ToString + " point bonus", 5000)
                    Else
                        DapiSpeak(ListView1.Items(Count).SubItems(0).Text + " " + Format(Result, "##,##0t"), 5000)
                    End If
                    jpWinnersNow = Now()
                    Do Until jpWinnersNow.Subtract(jpWinnersStart).TotalMilliseconds >= interval
                        jpWinnersNow = Now()
                    Loop
                End If
            Next
        End If
        ' Only the multi-winner branch opened a spoken list, so only it needs the closing line.
        If JackpotWinners > 1 Then
            DapiSpeak(" * END OF LIST * ", 5000)
        End If
    End Function

    ''' <summary>
    ''' Decides whether a player's spins count this round and, from round 17 on, charges for them. A
    ''' full card (twelve "1" flags in column 7) never counts. Before round 17 any status in column
    ''' 9 is enough. From round 17, a "Free" status with a positive count in column 8 uses up one
    ''' free spin. Any other status is paid from the player's day total at 500 times (round minus
    ''' 16). Paths that reach no Return, such as a blank status before round 17 or a round above 20,
    ''' give the default False.
    ''' </summary>
    Private Function CheckRoundOk(ByVal Index As Integer) As Boolean
        Dim FreeSpinCount As Integer
        Dim DayPoints As Integer
        Dim DayIndex As Integer

        If ListView1.Items(Index).SubItems(7).Text = "111111111111" Then
            Return False
        ElseIf RoundNumber < 17 Then
            If ListView1.Items(Index).SubItems(9).Text <> "" Then
                Return True
            End If
        ElseIf ListView1.Items(Index).SubItems(9).Text <> "" Then
            FreeSpinCount = MakeNumber(ListView1.Items(Index).SubItems(8).Text)
            ' Example: "Free" with "2" in column 8 leaves "1" and the round counts. With "0" the
            ' player falls through and pays from the day total instead.
            If ListView1.Items(Index).SubItems(9).Text = "Free" And FreeSpinCount > 0 Then
                FreeSpinCount = FreeSpinCount - 1
                ListView1.Items(Index).SubItems(8).Text = CStr(FreeSpinCount)
                Return True
            End If
            ' myarrday holds names and myarrday2 holds their day totals at the same index, so a
            ' player with no day entry cannot pay and is refused.
            DayIndex = Array.IndexOf(myarrday, ListView1.Items(Index).SubItems(0).Text)
            If DayIndex > -1 Then
                DayPoints = myarrday2.GetValue(DayIndex)
                Select Case RoundNumber
                    Case 17
                        ' Example: a day total of 700 in round 17 drops to 200 and the round
                        ' counts. A total of 400 is left alone and the round is refused.
                        If DayPoints >= 500 Then
                            DayPoints = DayPoints - 500
                            myarrday2.SetValue(DayPoints, DayIndex)
                            Return True
                        Else
                            Return False
                        End If
                    Case 18
                        If DayPoints >= 1000 Then
                            DayPoints = DayPoints - 1000
                            myarrday2.SetValue(DayPoints, DayIndex)
                            Return True
                        Else
                            Return False
                        End If
                    Case 19
                        If DayPoints >= 1500 Then
                            DayPoints = DayPoints - 1500
                            myarrday2.SetValue(DayPoints, DayIndex)
                            Return True
                        Else
                            Return False
                        End If
                    Case 20
                        If DayPoints >= 2000 Then
                            DayPoints = DayPoints - 2000
                            myarrday2.SetValue(DayPoints, DayIndex)
                            Return True
                        Else
                            Return False
                        End If
                End Select
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Rebuilds the twelve slingo flags in column 7 from the 25 square flags in column 6, then pays
    ''' 1000 for each line that has newly become complete. The flag order is five rows, then five
    ''' columns, then the top-left diagonal, then the top-right diagonal.
    ''' </summary>
    Private Function NewSlingos(ByVal Index As Integer) As Integer
        Dim Count As Integer
        Dim Temp As String
        Dim NewSlingosCount As Integer
        Dim OriginalSlingos As String = ListView1.Items(Index).SubItems(7).Text
        Dim FullLine As String = ListView1.Items(Index).SubItems(6).Text

        NewSlingosCount = 0

        Temp = ""
        For Count = 0 To 4
            ' Row Count is the contiguous block of squares 5*Count+1 to 5*Count+5.
            If Mid(FullLine, 1 + (Count * 5), 5) = "11111" Then
                Temp = Temp + "1"
            Else
                Temp = Temp + "0"
            End If
        Next

        For Count = 0 To 4
            ' Column Count takes one square from each row, stepping by 5 from square Count+1.
            If Mid(FullLine, 1 + Count, 1) = "1" And _
               Mid(FullLine, 6 + Count, 1) = "1" And Mid(FullLine, 11 + Count, 1) = "1" And _
               Mid(FullLine, 16 + Count, 1) = "1" And Mid(FullLine, 21 + Count, 1) = "1" Then
                Temp = Temp + "1"
            Else
                Temp = Temp + "0"
            End If
        Next

        ' Squares 1, 7, 13, 19 and 25 form the diagonal from top left to bottom right.
        If Mid(FullLine, 1, 1) = "1" And Mid(FullLine, 7, 1) = "1" And Mid(FullLine, 13, 1) = "1" And _
           Mid(FullLine, 19, 1) = "1" And Mid(FullLine, 25, 1) = "1" Then
            Temp = Temp + "1"
        Else
            Temp = Temp + "0"
        End If

        ' Squares 5, 9, 13, 17 and 21 form the diagonal from top right to bottom left.
        If Mid(FullLine, 5, 1) = "1" And Mid(FullLine, 9, 1) = "1" And Mid(FullLine, 13, 1) = "1" And _
           Mid(FullLine, 17, 1) = "1" And Mid(FullLine, 21, 1) = "1" Then
            Temp = Temp + "1"
        Else
            Temp = Temp + "0"
        End If

        ' The new flags are stored before the comparison, so a later call treats this round's
        ' lines as already won and does not pay for them again.
        ListView1.Items(Index).SubItems(7).Text = Temp

        If Temp <> OriginalSlingos Then
            For Count = 1 To 12
                ' Only changes from not "1" to "1" are paid. Example: original "100000000000" and
                ' new "110000100000" add 2 lines, returning 2000.
                If Mid(OriginalSlingos, Count, 1) <> "1" And Mid(Temp, Count, 1) = "1" Then
                    NewSlingosCount = NewSlingosCount + 1
                End If
            Next
            Return NewSlingosCount * 1000
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Counts TimerTime down by one on each tick. The timer is switched off on entry and switched
    ''' back on at the end of every branch except time-up, so a tick cannot start again while
    ''' GetFromPlayer or speech is still running.
    ''' </summary>
    Private Sub CountdownTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountdownTimer.Tick

        ' While spins are being sent, the tick is ignored and the count does not move.
        If SendingSpins = True Then Exit Sub

        CountdownTimer.Enabled = False
        TimerTime = TimerTime - 1
        StatusBar1.Panels(13).Text = TimerTime.ToString
        Label_Timeleft.Text = "Time Left = " & TimerTime.ToString

        ' At zero the form stays disabled while the last spins are read and scored, and
        ' AddUpScores enables it again at its end. Clearing TimerStarted switches NewEncodeSpins
        ' back to its adding scheme.
        If TimerTime < 1 Then
            Me.Enabled = False
            TimerStarted = False
            DapiSpeak("** Times Up **", 5000)
            GetFromPlayer()
            AddUpScores()
        ElseIf TimerTime = 20 Then
            GetFromPlayer()
            CountdownTimer.Enabled = True
            If CB_10SecReminder.Checked = True Then
                ListNotSpun(1)
            End If
        ElseIf TimerTime = 10 Then
            GetFromPlayer()
            CountdownTimer.Enabled = True
            If CB_20SecReminder.Checked = True Then
                If CB_10SecReminder.Checked = True Then
                    ListNotSpun(2)
                Else
                    ListNotSpun(1)
                End If
            End If
        ElseIf ((ListView1.Items.Count > 49) AndAlso (TimerTime = 5 Or TimerTime = 15 Or TimerTime = 25)) Then '' at 5, 15 and 25 seconds
            GetFromPlayer()
            CountdownTimer.Enabled = True
        ElseIf TimerTime < 6 Then
            DapiSpeak("** " & TimerTime.ToString & " **", 5000)
            CountdownTimer.Enabled = True
        Else
            CountdownTimer.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' WhichTime picks the heading: 1 for "not yet", 2 for "still not" and 3 for the end of the
    ''' round. Players with a status in column 9 or a full card are left out. The names are joined
    ''' with " / " into chunks of about 250 characters, and each chunk is spoken without its
    ''' trailing separator, followed by the interval pause.
    ''' </summary>
    Private Function ListNotSpun(ByVal WhichTime As Integer)
        Dim Count As Integer
        Dim SubTempBox As String
        Dim FinalString As String
        TempBox.Items.Clear()

        For Count = 0 To ListView1.Items.Count - 1
            If ListView1.Items(Count).SubItems(9).Text = "" AndAlso ListView1.Items(Count).SubItems(7).Text <> "111111111111" Then
                TempBox.Items.Add(ListView1.Items(Count).SubItems(0).Text)
            End If
        Next

        If TempBox.Items.Count > 0 Then
            Select Case WhichTime
                Case 1
                    DapiSpeak("The Following people have not yet Spun", 5000)
                Case 2
                    DapiSpeak("The Following people have still not Spun", 5000)
                Case 3
                    DapiSpeak("The Following people did not spin this round", 5000)
            End Select
            FinalString = ""
            Count = 0
            While Count < TempBox.Items.Count
                SubTempBox = TempBox.Items(Count)
                ' Count advances only when a name is added, so after a full chunk is spoken the
                ' same name is tried again on the empty string. Example: 240 characters held and a
                ' 12-character name give 240 < 238, which is false, so the chunk is spoken first.
                If FinalString.Length < 250 - SubTempBox.Length Then
                    'total string length less than 250, so add item to string
                    FinalString = FinalString + SubTempBox + " / "
                    Count = Count + 1
                Else
                    'speak what we have and start a new line
                    notSpunStart = Now()
                    ' Length minus 3 drops the final " / " separator.
                    DapiSpeak(Mid(FinalString, 1, FinalString.Length - 3), 5000)
                    notSpunNow = Now()
                    Do Until notSpunNow.Subtract(notSpunStart).TotalMilliseconds >= interval
                        notSpunNow = Now()
                    Loop
                    FinalString = ""
                End If
            End While
            notSpunStart = Now()
            DapiSpeak(Mid(FinalString, 1, FinalString.Length - 3), 5000)
            notSpunNow = Now()
            Do Until notSpunNow.Subtract(notSpunStart).TotalMilliseconds >= interval
                notSpunNow = Now()
            Loop
            DapiSpeak("End Of List", 5000)
        End If

    End Function

    ''' <summary>
    ''' Shows the selected player's five spin symbols, from columns 1 to 5, in a message box, or a
    ''' notice if no spins have been recorded yet.
    ''' </summary>
    Private Sub MI_SayPlayersSpints_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_SayPlayersSpints.Click
        Dim CurrentIndex As Integer

        Dim MyString As String

        If ListView1.SelectedIndices.Count() > 0 Then
            CurrentIndex = ListView1.SelectedIndices.Item(0)
            ' While the countdown runs, it is paused so spins can be refreshed from chat without a
            ' tick running in between, and then it is resumed.
            If CountdownTimer.Enabled = True Then
                CountdownTimer.Enabled = False
                GetFromPlayer()
                CountdownTimer.Enabled = True
            End If
            If ListView1.Items(CurrentIndex).SubItems(9).Text = "" Then
                MsgBox("Avie has not yet taken the spins")
            Else
                MyString = ListView1.Items(CurrentIndex).SubItems(1).Text + " | " + _
                           ListView1.Items(CurrentIndex).SubItems(2).Text + " | " + _
                           ListView1.Items(CurrentIndex).SubItems(3).Text + " | " + _
                           ListView1.Items(CurrentIndex).SubItems(4).Text + " | " + _
                           ListView1.Items(CurrentIndex).SubItems(5).Text
                MsgBox(MyString)
            End If
        Else
            MsgBox("No Avie Selected")
        End If

    End Sub

    ''' <summary>
    ''' Encrypts the UTF-8 text with DES, using the first 8 characters of the key as key bytes and a
    ''' fixed IV, and returns the result as Base64. Any exception, such as a key whose bytes are not
    ''' the 8 that DES needs, makes the function return the exception message in place of the
    ''' result.
    ''' </summary>
    Private Shared Function Encrypt(ByVal strText As String, ByVal strEncrKey As String) As String

        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Dim inputByteArray() As Byte

        Try
            ' Left keeps at most 8 characters, and the key length in bytes comes from the UTF-8
            ' form of those characters.
            byKey = System.Text.Encoding.UTF8.GetBytes(Microsoft.VisualBasic.Left(strEncrKey, 8))
            Dim des As New DESCryptoServiceProvider()

            inputByteArray = Encoding.UTF8.GetBytes(strText)
            Dim ms As New MemoryStream()
            Dim cs As New CryptoStream(ms, des.CreateEncryptor(byKey, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            ' FlushFinalBlock writes the padded last block into ms before its bytes are read out.
            cs.FlushFinalBlock()

            Encrypt = Convert.ToBase64String(ms.ToArray())
        Catch ex As Exception
            Encrypt = ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Reverses Encrypt: it decodes the Base64, decrypts with the same key rule and IV, then
    ''' decodes the bytes as UTF-8. Invalid Base64, a wrong key or bad padding make it return the
    ''' exception message as the result.
    ''' </summary>
    Private Shared Function Decrypt(ByVal strText As String, ByVal sDecrKey As String) As String
        Dim byKey() As Byte = {}

        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        ' This sized array is replaced by the result of FromBase64String before it is used.
        Dim inputByteArray(strText.Length) As Byte

        Try
            byKey = System.Text.Encoding.UTF8.GetBytes(Microsoft.VisualBasic.Left(sDecrKey, 8))

            Dim des As DESCryptoServiceProvider
            des = New DESCryptoServiceProvider()

            inputByteArray = Convert.FromBase64String(strText)

            Dim ms As MemoryStream = New MemoryStream()
            Dim cs As CryptoStream = New CryptoStream(ms, des.CreateDecryptor(byKey, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()

            Dim encoding As System.Text.Encoding = System.Text.Encoding.UTF8
            Decrypt = encoding.GetString(ms.ToArray())

        Catch ex As Exception
            Decrypt = ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Reads out every player whose column 7 shows all twelve slingos. The form is disabled for the
    ''' whole announcement and enabled again after either branch.
    ''' </summary>
    Private Sub Button_FullCards_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_FullCards.Click
        Dim count As Integer
        Dim SomeDone As Boolean = False

        Me.Enabled = False

        If ListView1.Items.Count = 0 Then
            MsgBox("Error, No Players Yet", MsgBoxStyle.OkOnly)
        Else

            filledStart = Now()
            DapiSpeak("The following people have filled their card :-", 5000)
            filledNow = Now()
            Do Until filledNow.Subtract(filledStart).TotalMilliseconds >= interval
                filledNow = Now()
            Loop
            For count = 0 To ListView1.Items.Count - 1
                If ListView1.Items(count).SubItems(7).Text = "111111111111" Then
                    SomeDone = True
                    filledStart = Now()
                    With ListView1.Items(count).SubItems(0)
                        DapiSpeak(.Text, 5000)
                    End With
                    filledNow = Now()
                    Do Until filledNow.Subtract(filledStart).TotalMilliseconds >= interval
                        filledNow = Now()
                    Loop
                End If
            Next
            If SomeDone = True Then
                DapiSpeak(" * End of List * ", 5000)
            Else
                DapiSpeak(" * No-one has filled their card yet * ", 5000)
            End If
        End If

        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' These menu handlers disable the form around the announcement routines, so no other action
    ''' can start while names are read out.
    ''' </summary>
    Private Sub MI_ListDevils_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_ListDevils.Click
        Me.Enabled = False

        Call SayDevils()

        Me.Enabled = True
    End Sub

    Private Sub MI_JokerBonus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_JokerBonus.Click
        Me.Enabled = False

        Call SayJokers()

        Me.Enabled = True
    End Sub

    Private Sub MI_FullCards_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_FullCards.Click
        Me.Enabled = False

        Call SayFullCards()

        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' Counts the non-Nothing entries of AlreadyWon. DPIndex ends at the last one found, which is
    ''' the only one when CountOn is 1.
    ''' </summary>
    Private Sub MI_ListAllDPs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_ListAllDPs.Click

        Dim count As Integer
        Dim CountOn As Integer = 0
        Dim DPIndex As Integer = 0

        For count = 0 To AlreadyWon.Length - 1
            If AlreadyWon.GetValue(count) <> Nothing Then
                CountOn = CountOn + 1
                DPIndex = count
            End If
        Next

        If CountOn = 1 Then
            DapiSpeak("Todays DP winner was " + AlreadyWon.GetValue(DPIndex).ToString, 5000)
        ElseIf CountOn > 1 Then
            '' read all
            DapiSpeak(" * The following have won a DP this hour * ", 5000)
            For count = 0 To AlreadyWon.Length - 1
                If AlreadyWon.GetValue(count) <> Nothing Then
                    dpsStart = Now()
                    DapiSpeak(AlreadyWon.GetValue(count).ToString, 5000)
                    dpsNow = Now()
                    Do Until dpsNow.Subtract(dpsStart).TotalMilliseconds >= interval
                        dpsNow = Now()
                    Loop
                End If
            Next
            DapiSpeak(" * End of List * ", 5000)
        Else
            MsgBox("Error, no one has won a DP yet")
        End If
    End Sub

    ''' <summary>
    ''' Clears the five spin labels and their tooltips, then fills them with the selected player's
    ''' symbols. This happens when the player has a status in column 9, or when Button_SendSpins
    ''' reads "Send Spins", which AddUpScores sets after scoring. The labels are indexed 1 to 5 to
    ''' match columns 1 to 5.
    ''' </summary>
    Private Function PlayersSpin()
        Dim count As Integer

        For count = 1 To 5
            PlayersSpins(count).Text = ""
            ToolTip2.SetToolTip(PlayersSpins(count), "")
        Next

        If Label_SelectedPlayer.Text <> "" Then
            Dim MyIndex As Integer = AvieIndex(Label_SelectedPlayer.Text)
            ' A negative index from AvieIndex leaves the labels blank.
            If MyIndex > -1 Then
                If ListView1.Items(MyIndex).SubItems(9).Text <> "" OrElse Button_SendSpins.Text = "Send Spins" Then
                    For count = 1 To 5
                        PlayersSpins(count).Text = ListView1.Items(MyIndex).SubItems(count).Text
                        Dim SpinInfo As String = PlayersSpins(count).Text
                        ' Numbers and any other text get an empty tooltip.
                        Select Case SpinInfo
                            Case "D"
                                ToolTip2.SetToolTip(PlayersSpins(count), "Devil")
                            Case "C"
                                ToolTip2.SetToolTip(PlayersSpins(count), "Cherub")
                            Case "J"
                                ToolTip2.SetToolTip(PlayersSpins(count), "Joker")
                            Case "S"
                                ToolTip2.SetToolTip(PlayersSpins(count), "Super Joker")
                            Case "G"
                                ToolTip2.SetToolTip(PlayersSpins(count), "Gold Coin")
                            Case "F"
                                ToolTip2.SetToolTip(PlayersSpins(count), "Free Spin")
                            Case Else
                                ToolTip2.SetToolTip(PlayersSpins(count), "")
                        End Select
                    Next
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Column 18 is the per-game devil count that AddUpScores increases, so each name is spoken
    ''' with its total. The wording changes from round 20 on.
    ''' </summary>
    Private Sub MI_ListAllDevilsForGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_ListAllDevilsForGame.Click
        Dim count As Integer
        Dim ShowMessage As Boolean = True
        Me.Enabled = False
        If RoundNumber < 20 Then
            DapiSpeak("The following Avie's have gotten Devil's so far", 5000)
        Else
            DapiSpeak("The following Avie's got a Devil this game", 5000)
        End If
        For count = 0 To ListView1.Items.Count - 1
            If ListView1.Items(count).SubItems(18).Text <> "" Then
                ShowMessage = False
                allDevilsStart = Now()
                DapiSpeak(ListView1.Items(count).SubItems(0).Text + " (" + ListView1.Items(count).SubItems(18).Text + ")", 5000)
                allDevilsNow = Now()
                Do Until allDevilsNow.Subtract(allDevilsStart).TotalMilliseconds >= interval
                    allDevilsNow = Now()
                Loop
            End If
        Next
        If ShowMessage = True Then
            If RoundNumber < 20 Then
                DapiSpeak("No one has got a Devil yet this game", 5000)
            Else
                DapiSpeak("No one got a Devil this game", 5000)
            End If
        Else
            DapiSpeak("End Of List", 5000)
        End If
        Me.Enabled = True
    End Sub

End Class
