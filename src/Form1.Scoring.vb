' Turns a player's five spin results into a short scrambled text, reads players' Slingo entries
' from the VZones chat text, and scores each round on the ListView of players.
' Button_StartTimer_Click announces the round and sets TimerStarted. GetFromPlayer then reads the
' chat only after the last copy of that announcement, so the spoken text and the searched text
' must stay identical. GetFromPlayer fills the status and chosen-number columns of each ListView
' row. AddUpScores reads those columns with SlingoGrid to award points, update daily totals in
' myarrday/myarrday2 and make announcements. Both encoders draw from randObj and end with the same
' character substitution.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a six-character code: one header character from a random offset, then one character
    ''' per spin, each shifted by that same offset. Letters map to fixed codes 16-21 above the
    ''' offset, and an empty spin is treated like "D". Numbers are shifted down by 15 per position.
    ''' For example, with myRan 100, spins "S","7","G","","F" give codes 105, 118, 92, 120, 116,
    ''' 121.
    ''' </summary>
    Private Function EncodeSpins(ByVal S1 As String, ByVal S2 As String, _
    ByVal S3 As String, ByVal S4 As String, ByVal S5 As String) As String
        Dim HoldValue As String = ""
        Dim SpinNumber As Integer
        Dim myarrSpins(4) As String
        Dim myRan As Integer
        Dim x As Integer

        ' Holding the five arguments in an array lets the loop use position x both as the index
        ' and in the 15-per-position shift.
        myarrSpins.SetValue(S1, 0)
        myarrSpins.SetValue(S2, 1)
        myarrSpins.SetValue(S3, 2)
        myarrSpins.SetValue(S4, 3)
        myarrSpins.SetValue(S5, 4)

        ' The offset is drawn from 65 to 199, since Random.Next excludes its upper bound. Every
        ' character below depends on it, so the same spins give different codes on each call.
        myRan = randObj.Next(65, 200)
        ' Identifier for CountDown Value 

        HoldValue = Chr(myRan + 5)


        For x = 0 To 4
            Select Case myarrSpins.GetValue(x)
                Case "D"
                    HoldValue = HoldValue & Chr(16 + myRan)
                Case "C"
                    HoldValue = HoldValue & Chr(17 + myRan)
                Case "S"
                    HoldValue = HoldValue & Chr(18 + myRan)
                Case "J"
                    HoldValue = HoldValue & Chr(19 + myRan)
                Case "G"
                    HoldValue = HoldValue & Chr(20 + myRan)
                Case "F"
                    HoldValue = HoldValue & Chr(21 + myRan)
                Case ""
                    HoldValue = HoldValue & Chr(16 + myRan)
                Case Else
                    ' A spin that is neither a listed letter nor empty must convert to Integer;
                    ' text that does not convert makes CType throw InvalidCastException.
                    SpinNumber = CType(myarrSpins.GetValue(x), Integer)

                    HoldValue = HoldValue & Chr(SpinNumber - (15 * x) + myRan)
            End Select
        Next x

        ' Characters from this fixed set, which the offsets above can produce, are swapped for
        ' ASCII punctuation. A punctuation mark in the result may therefore stand for itself or
        ' for its listed source character.
        HoldValue = Replace(HoldValue, "°", "!")
        HoldValue = Replace(HoldValue, "±", "+")
        HoldValue = Replace(HoldValue, "²", "#")
        HoldValue = Replace(HoldValue, "³", "$")
        HoldValue = Replace(HoldValue, "´", "%")
        HoldValue = Replace(HoldValue, "µ", "&")
        HoldValue = Replace(HoldValue, "¶", "'")
        HoldValue = Replace(HoldValue, "·", "(")
        HoldValue = Replace(HoldValue, "¸", ")")
        HoldValue = Replace(HoldValue, "¹", "*")
        HoldValue = Replace(HoldValue, "|", "-")


        Return HoldValue

    End Function

    ''' <summary>
    ''' Encodes five spins like EncodeSpins, but interleaves them with a shifted copy of hostname.
    ''' While the countdown runs, it counts the codes downward from the offset instead of upward.
    ''' </summary>
    Private Function NewEncodeSpins(ByVal S1 As String, ByVal S2 As String, _
    ByVal S3 As String, ByVal S4 As String, ByVal S5 As String) As String
        Dim HoldValue As String = ""
        Dim SpinNumber As Integer
        Dim myarrSpins(4) As String
        Dim myRan As Integer
        Dim x As Integer
        Dim ChunkLength As Decimal
        Dim CurrLength As Integer
        Dim NewValue As String = ""
        Dim myarrNewValue(5) As String
        Dim myRan2 As Integer
        Dim y As Integer

        myarrSpins.SetValue(S1, 0)
        myarrSpins.SetValue(S2, 1)
        myarrSpins.SetValue(S3, 2)
        myarrSpins.SetValue(S4, 3)
        myarrSpins.SetValue(S5, 4)

        ' myRan (90-199) shifts the spin codes and myRan2 (65-239) shifts the hostname characters.
        ' Both are stored, each plus 5, in the header pair placed at slot 3.
        myRan = randObj.Next(90, 200)  '  Spin Value +5 
        myRan2 = randObj.Next(65, 240)   ' number to add to hostname for encoding

        ' TimerStarted is set by Button_StartTimer_Click. It decides whether every spin code of
        ' this call is offset plus value or offset minus value.
        If TimerStarted = False Then

            ' Same mapping as EncodeSpins. With myRan 150, "J" gives 169, and number 20 at x=1
            ' gives 20-15+150=155.
            For x = 0 To 4   ' do spins
                Select Case myarrSpins.GetValue(x)
                    Case "D"
                        myarrNewValue(x) = Chr(16 + myRan).ToString
                    Case "C"
                        myarrNewValue(x) = Chr(17 + myRan).ToString
                    Case "S"
                        myarrNewValue(x) = Chr(18 + myRan).ToString
                    Case "J"
                        myarrNewValue(x) = Chr(19 + myRan).ToString
                    Case "G"
                        myarrNewValue(x) = Chr(20 + myRan).ToString
                    Case "F"
                        myarrNewValue(x) = Chr(21 + myRan).ToString
                    Case ""
                        myarrNewValue(x) = Chr(16 + myRan).ToString

                    Case Else   ' numbers

                        SpinNumber = CType(myarrSpins.GetValue(x), Integer)

                        myarrNewValue(x) = Chr(SpinNumber - (15 * x) + myRan).ToString
                End Select
            Next x
        Else
            ' Mirror image of the branch above: each code is the offset minus the value. With
            ' myRan 150, "J" gives 131, and number 20 at x=1 gives 150-5=145.
            For x = 0 To 4   ' do spins when Timer Running
                Select Case myarrSpins.GetValue(x)
                    Case "D"
                        myarrNewValue(x) = Chr(myRan - 16).ToString
                    Case "C"
                        myarrNewValue(x) = Chr(myRan - 17).ToString
                    Case "S"
                        myarrNewValue(x) = Chr(myRan - 18).ToString
                    Case "J"
                        myarrNewValue(x) = Chr(myRan - 19).ToString
                    Case "G"
                        myarrNewValue(x) = Chr(myRan - 20).ToString
                    Case "F"
                        myarrNewValue(x) = Chr(myRan - 21).ToString
                    Case ""
                        myarrNewValue(x) = Chr(myRan - 16).ToString

                    Case Else   'if timer running then use counter value
                        SpinNumber = CType(myarrSpins.GetValue(x), Integer)

                        myarrNewValue(x) = Chr(myRan - (SpinNumber - (15 * x))).ToString
                End Select
            Next x
        End If

        ' Moves spin 4 to the spare slot 5, then puts the header pair in slot 3. The six slots
        ' then hold spin1, spin2, spin3, header, spin5, spin4.
        myarrNewValue.SetValue(myarrNewValue.GetValue(3), 5)
        myarrNewValue.SetValue(Chr(myRan + 5) & Chr(myRan2 + 5), 3)

        '************************************************************************
        'Allow for random AddOn 65 - 240 for user as spin blurb is quite short
        ' anyway, so does not matter if it runs a little long

        NewValue = ""
        ' Each hostname character is shifted by myRan2 and pulled back to at most 250 by
        ' subtracting 185. For example, myRan2 200 and "a" (97) give 297, which becomes 112.
        For x = 1 To hostname.Length  ' assume Hostname not String.Empty here
            y = myRan2 + Asc(Mid(hostname, x, 1))
            Do While y > 250
                y = y - 185
            Loop
            NewValue = NewValue & Chr(y)
        Next


        ' Splits the shifted hostname into seven roughly equal parts: six go before the six slots
        ' and the remainder goes after the last. ChunkLength is Decimal, so for 10 characters it
        ' is about 1.43, and Convert.ToInt32 rounds the cumulative chunk ends to 1, 3, 4, 6, 7 and
        ' 9.
        ChunkLength = NewValue.Length / 7   'limit to approx 5 seperate

        y = 0
        ' y holds the end of the previous chunk. When rounding adds no new characters (CurrLength
        ' zero or equal to y), only the slot is appended. A 14-character hostname gives two
        ' characters before each slot and the last two after.
        For x = 0 To 5
            CurrLength = System.Convert.ToInt32(ChunkLength * (x + 1))

            If CurrLength = 0 Then
                HoldValue = HoldValue + myarrNewValue.GetValue(x)
            ElseIf CurrLength - y = 0 Then
                HoldValue = HoldValue + myarrNewValue.GetValue(x)
            Else
                HoldValue = HoldValue + (Mid(NewValue, y + 1, CurrLength - y) + myarrNewValue.GetValue(x))
            End If
            y = CurrLength


        Next x
        ' Appends whatever the six chunk ends did not reach, roughly one seventh of the hostname.
        If y < NewValue.Length Then
            HoldValue = HoldValue + Mid(NewValue, y + 1)
        End If

        ' Same substitution as EncodeSpins, done after the hostname is mixed in, so it also
        ' applies to the shifted hostname characters.
        HoldValue = Replace(HoldValue, "°", "!")
        HoldValue = Replace(HoldValue, "±", "+")
        HoldValue = Replace(HoldValue, "²", "#")
        HoldValue = Replace(HoldValue, "³", "$")
        HoldValue = Replace(HoldValue, "´", "%")
        HoldValue = Replace(HoldValue, "µ", "&")
        HoldValue = Replace(HoldValue, "¶", "'")
        HoldValue = Replace(HoldValue, "·", "(")
        HoldValue = Replace(HoldValue, "¸", ")")
        HoldValue = Replace(HoldValue, "¹", "*")
        HoldValue = Replace(HoldValue, "|", "-")

        Return (HoldValue)

    End Function

    ''' <summary>
    ''' Starts a 30-second round: it disables its own button, shows the time and speaks two lines in
    ''' chat. GetFromPlayer searches for the first line's wording, with the round number, to skip
    ''' entries made before this round, so both texts must change together. TimerStarted switches
    ''' NewEncodeSpins to its countdown form.
    ''' </summary>
    Private Sub Button_StartTimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_StartTimer.Click

        'double buttom function doesnt always get turned off

        Button_StartTimer.Enabled = False

        TimerTime = 30
        StatusBar1.Panels(13).Text = TimerTime.ToString

        DapiSpeak("** Timer Started for Round " & RoundNumber.ToString & " - Get Your Spins Now **", 5000)
        DapiSpeak(" * You have 30 Seconds * ", 5000)
        CountdownTimer.Enabled = True
        TimerStarted = True

    End Sub
    ' GetFromPlayer
    '
    ' This retrieves slingo entry messages from VZones, puts the value into the list if the player is registered
    '  and updates the spin columns.
    '
    Private Function GetFromPlayer()

        Dim templen As Integer
        Dim readcheck As Integer
        Dim StartOfTalker As Integer
        Dim playercard As String
        Dim playername As String
        Dim msgbuf As String
        Dim counter As Integer
        Dim counter2 As Integer
        Dim counter3 As Integer
        Dim counter4 As Integer

        ' Reads the chat text and finds the last timer announcement for this round. It then
        ' handles each "ESP from" line after it that comes from a registered player: status
        ' keywords set column 9, and "SlingoGrid:" lines place a number in one of columns 10-14.
        ' Whatever happens, including VZones being absent, it then backs up, recounts the players
        ' with a status and calls PlayersSpin.
        If DapiIsVZThere() = False Then
            MsgBox("VZones is not running")

        Else
            ' Passes a 32678-character buffer of nulls together with its length. Returned text
            ' shorter than 5 characters counts as nothing grabbed.
            Dim Buffer As String = New String(ChrW(0), 32678)
            msgbuf = DapiGetText(Buffer, Len(Buffer), 5000)

            If msgbuf.Length < 5 Then
                If MsgBox("DapiTimeOut - No Text Grabbed, Do you want to Try Again ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Retrying recurses. When the inner call returns, this call still goes on to
                    ' the backup and recount at the end, so those steps run once per attempt.
                    GetFromPlayer()
                End If
            Else
                ' loop to make sure we are only getting spins entered since Timer was started 
                readcheck = 1
                StartOfTalker = 1

                ' Repeats the search from just past each hit, so StartOfTalker ends one past the
                ' line feed of the last announcement. If no announcement is found, it stays 1 and
                ' the whole text is scanned. The search text includes hostname and the exact
                ' wording spoken by Button_StartTimer_Click.
                Do While readcheck > 0
                    readcheck = InStr(StartOfTalker, msgbuf, ControlChars.Lf & hostname & ": ** Timer Started for Round " & RoundNumber.ToString & " - Get Your Spins Now **", CompareMethod.Binary)
                    If readcheck > 0 Then
                        StartOfTalker = readcheck + 1
                    End If
                Loop

                ' The loop ends when no further message follows, because StartOfTalker becomes
                ' 0 or passes the end of the text.
                Do While StartOfTalker < msgbuf.Length And StartOfTalker > 0
                    readcheck = InStr(StartOfTalker, msgbuf, ControlChars.Lf & "ESP from ", CompareMethod.Binary)

                    If readcheck > 0 Then
                        readcheck = readcheck + 1
                        templen = InStr(readcheck, msgbuf, ": ", CompareMethod.Binary)
                        If templen < 1 Then
                            templen = msgbuf.Length
                        End If

                        ' readcheck was moved onto the "E", and the name starts 9 characters
                        ' later, after "ESP from ". For example, with the line feed at 50 and ": "
                        ' at 70, the name starts at 60 and is 70-51-9 = 10 characters long. If no
                        ' ": " follows, templen takes the text length, so the name runs to the
                        ' end.
                        playername = Mid(msgbuf, (readcheck + 9), (templen - readcheck - 9))

                        ' The next line feed after the colon both ends this message and starts the
                        ' next search. If there is none, the length+2 value ends the outer loop
                        ' after this message.
                        StartOfTalker = InStr(templen, msgbuf, ControlChars.Lf, CompareMethod.Binary)
                        If StartOfTalker < 1 Then
                            StartOfTalker = msgbuf.Length + 2
                        End If

                        ' AvieIndex gives the player's row in ListView1. If it returns -1, the
                        ' message is skipped.
                        counter = AvieIndex(playername)
                        If counter > -1 Then
                            ' The text starts after ": " and leaves out the one character just
                            ' before the line feed. A last message with no line feed is taken to
                            ' the end.
                            playercard = Mid(msgbuf, (templen + 2), (StartOfTalker - templen - 3))

                            Select Case playercard

                                ' Column 9 is set only while it is empty, so the first accepted
                                ' status of the round sticks. "Taken" applies to rounds 1-16,
                                ' while "Free" and "Paid" apply from round 17. "Free" also needs a
                                ' positive free-spin count in column 8.
                                Case "Slingo|Spin Taken"

                                    If ListView1.Items(counter).SubItems(9).Text = "" And (RoundNumber < 17) Then
                                        ListView1.Items(counter).SubItems(9).Text = "Taken"
                                    End If

                                Case "Slingo|FreeSpin Used"
                                    counter3 = MakeNumber(ListView1.Items(counter).SubItems(8).Text)
                                    If (counter3 > 0 AndAlso ListView1.Items(counter).SubItems(9).Text = "") And RoundNumber > 16 Then
                                        ListView1.Items(counter).SubItems(9).Text = "Free"
                                    End If

                                Case "Slingo|Paid For Round"
                                    If ListView1.Items(counter).SubItems(9).Text = "" And RoundNumber > 16 Then
                                        ListView1.Items(counter).SubItems(9).Text = "Paid"
                                    End If

                                Case Else

                                    ' Check for a Spin
                                    If playercard.Length > 11 AndAlso Mid(playercard, 1, 11) = "SlingoGrid:" Then


                                        ' A grid entry also claims the round if nothing has
                                        ' claimed it yet. From round 17 it counts as Free when
                                        ' free spins plus the round number exceed 19. In round 18,
                                        ' two free spins give 20 (Free) and one gives 19 (Paid).
                                        If ListView1.Items(counter).SubItems(9).Text = "" Then
                                            If RoundNumber < 17 Then
                                                ListView1.Items(counter).SubItems(9).Text = "Taken"
                                            Else
                                                counter3 = MakeNumber(ListView1.Items(counter).SubItems(8).Text)
                                                If counter3 + RoundNumber > 19 Then
                                                    ListView1.Items(counter).SubItems(9).Text = "Free"
                                                Else
                                                    ListView1.Items(counter).SubItems(9).Text = "Paid"
                                                End If
                                            End If
                                        End If
                                        ' MakeNumber pulls the number from the whole message. If
                                        ' TryParse fails, counter3 becomes 0 and nothing is placed
                                        ' below.
                                        Integer.TryParse(MakeNumber(playercard), counter3)

                                        ' A number already in any of columns 10-14 is rejected by
                                        ' setting counter3 to -5, and setting counter2 to 10 ends
                                        ' the For loop early. The cell text is compared
                                        ' numerically with counter3.
                                        For counter2 = 1 To 5
                                            If ListView1.Items(counter).SubItems(counter2 + 9).Text <> "" Then
                                                If ListView1.Items(counter).SubItems(counter2 + 9).Text = counter3 Then
                                                    counter3 = -5
                                                    counter2 = 10
                                                End If
                                            End If
                                        Next

                                        ' Only numbers 1-25 are placed. Passes 1-5 give the number
                                        ' to the first "S" column whose slot is empty, and
                                        ' counter2 = 10 stops there. Only if no "S" column takes
                                        ' it does pass 6 choose the column by range (1-5 to column
                                        ' 1, up to 21-25 to column 5). It fills that slot if it is
                                        ' empty and the grid square's symbol matches the column's
                                        ' symbol, or the column holds a joker "J". For example, 13
                                        ' goes to column 3, subitem 12.
                                        If counter3 > 0 And counter3 < 26 Then


                                            For counter2 = 1 To 6
                                                If counter2 < 6 Then
                                                    If ListView1.Items(counter).SubItems(counter2).Text = "S" AndAlso ListView1.Items(counter).SubItems(counter2 + 9).Text = "" Then
                                                        ListView1.Items(counter).SubItems(counter2 + 9).Text = counter3.ToString
                                                        counter2 = 10
                                                    End If

                                                Else
                                                    ' get column wanted
                                                    If counter3 < 6 Then
                                                        counter4 = 1
                                                    ElseIf counter3 < 11 Then
                                                        counter4 = 2
                                                    ElseIf counter3 < 16 Then
                                                        counter4 = 3
                                                    ElseIf counter3 < 21 Then
                                                        counter4 = 4
                                                    Else
                                                        counter4 = 5
                                                    End If
                                                    If ListView1.Items(counter).SubItems(counter4 + 9).Text = "" Then


                                                        If SlingoGrid(counter3).Text = ListView1.Items(counter).SubItems(counter4).Text Or ListView1.Items(counter).SubItems(counter4).Text = "J" Then
                                                            ListView1.Items(counter).SubItems(counter4 + 9).Text = counter3.ToString
                                                        End If
                                                    End If
                                                End If


                                            Next

                                        End If

                                    End If
                            End Select
                        End If

                    Else
                        StartOfTalker = 0
                    End If

                Loop

            End If

        End If

        ' due to length of spin text can loose player info !!
        ' so need to update file
        RunBackUp()

        ' Counts the rows with any status in column 9 and shows the count in panel 7.
        counter3 = 0

        For counter2 = 0 To ListView1.Items.Count - 1
            If ListView1.Items(counter2).SubItems(9).Text <> "" Then

                counter3 = counter3 + 1

            End If
        Next
        StatusBar1.Panels(7).Text = counter3.ToString

        PlayersSpin()

    End Function

    ''' <summary>
    ''' Scores each row that passes CheckRoundOk. A devil first halves the stored day total. Then
    ''' symbols, covered squares, joker count, jackpot, slingos and full cards add points, and the
    ''' round's points go into myarrday2 under the player's name in myarrday. Afterwards it counts
    ''' rows without a status as having missed a round, settles the jackpot count and makes the
    ''' announcements chosen by the check boxes.
    ''' </summary>
    Private Function AddUpScores()

        Dim counter As Integer
        Dim counter2 As Integer
        Dim counter3 As Integer
        Dim counter5 As Integer
        Dim counter6 As Integer
        Dim SDvalue As Integer
        Dim BingoNums As String
        Dim FreeSpinCount As Integer
        Dim FullCardCount As Integer = 0        ' to count full card wins

        For counter6 = 0 To ListView1.Items.Count - 1

            If CheckRoundOk(counter6) Then

                ' check for Devil
                For counter2 = 1 To 5
                    ' Only the first "D" counts: it marks the row, adds one to the devil count in
                    ' column 18 and halves the player's day total before this round's points are
                    ' added. counter is Integer, so the quotient is rounded to even: 625 becomes
                    ' 312. Setting counter2 to 10 ends the loop.
                    If ListView1.Items(counter6).SubItems(counter2).Text = "D" Then
                        ListView1.Items(counter6).SubItems(15).Text = "Devil"
                        counter2 = MakeNumber(ListView1.Items(counter6).SubItems(18).Text) + 1
                        ListView1.Items(counter6).SubItems(18).Text = counter2.ToString
                        counter2 = 10

                        'There is a devil, so reduce prize
                        counter5 = System.Array.IndexOf(myarrday, ListView1.Items(counter6).SubItems(0).Text)
                        If counter5 > -1 Then
                            counter = myarrday2.GetValue(counter5)
                            counter = counter / 2
                            myarrday2.SetValue(counter, counter5)
                        End If

                    End If
                Next counter2

                ' award points 

                '**************************** Sort out Score

                counter = 0
                ' see if there are credits (G) for points
                BingoNums = ListView1.Items(counter6).SubItems(6).Text

                ' SDvalue counts "J" and "S" symbols. Each "G" gives 1000 points and each "F" a
                ' free spin, and neither of these two looks at a chosen number.
                SDvalue = 0         'joker value 
                FreeSpinCount = MakeNumber(ListView1.Items(counter6).SubItems(8).Text)

                For counter2 = 1 To 5
                    If ListView1.Items(counter6).SubItems(counter2).Text = "J" Or ListView1.Items(counter6).SubItems(counter2).Text = "S" Then
                        SDvalue = SDvalue + 1
                    End If

                    If ListView1.Items(counter6).SubItems(counter2).Text = "G" Then
                        counter = counter + 1000
                    ElseIf ListView1.Items(counter6).SubItems(counter2).Text = "F" Then
                        FreeSpinCount = FreeSpinCount + 1
                    Else

                        ' For other symbols, a chosen number earns 200 points once per square.
                        ' BingoNums is the 25-character string from column 6, and the square's
                        ' character must still be "0". The match accepts the grid symbol, a joker
                        ' or an "S". The square is then set to "1"; for example, number 7 turns
                        ' character 7 of the string into "1".
                        If ListView1.Items(counter6).SubItems(counter2 + 9).Text <> "" Then
                            counter3 = MakeNumber(ListView1.Items(counter6).SubItems(counter2 + 9).Text)

                            If counter3 > 0 Then
                                If Mid(BingoNums, counter3, 1) = 0 Then
                                    If SlingoGrid(counter3).Text = ListView1.Items(counter6).SubItems(counter2).Text _
                                    Or ListView1.Items(counter6).SubItems(counter2).Text = "J" _
                                    Or ListView1.Items(counter6).SubItems(counter2).Text = "S" Then
                                        counter = counter + 200    ' Points for right Symbol in right square
                                        If counter3 = 1 Then
                                            BingoNums = "1" & Mid(BingoNums, 2)
                                        ElseIf counter3 = 25 Then
                                            BingoNums = Mid(BingoNums, 1, 24) & "1"
                                        End If

                                        BingoNums = Mid(BingoNums, 1, (counter3 - 1)) & "1" & Mid(BingoNums, (counter3 + 1))
                                    End If
                                End If
                            End If

                        End If
                    End If
                Next counter2

                'Adjust Score File now too
                ListView1.Items(counter6).SubItems(8).Text = FreeSpinCount.ToString

                ' Three, four or five jokers and "S" symbols together add 1000, 2500 or 10000
                ' points and record the count in column 17. Fewer add nothing.
                Select Case SDvalue
                    Case 3
                        counter = counter + 1000
                        ListView1.Items(counter6).SubItems(17).Text = "3"
                    Case 4
                        counter = counter + 2500
                        ListView1.Items(counter6).SubItems(17).Text = "4"
                    Case 5
                        counter = counter + 10000
                        ListView1.Items(counter6).SubItems(17).Text = "5"
                End Select

                ListView1.Items(counter6).SubItems(6).Text = BingoNums

                ' JackpotWinners works as a marker during this pass. Jackpots are checked only
                ' while it is zero or below, and each win lowers it by one, so a negative value
                ' after the loop gives the number of new winners. A positive value left from
                ' before means no jackpot checks this round. RB_BonusJP adds NUD_JPBonusAmount to
                ' the winner's points.
                If JackpotWinners < 1 Then
                    If JackPotGood(BingoNums) Then
                        ListView1.Items(counter6).SubItems(20).Text = "Yes"
                        JackpotWinners = (JackpotWinners - 1)

                        If (RB_BonusJP.Checked = True) Then
                            counter = CInt(counter + NUD_JPBonusAmount.Value)
                        End If
                    End If
                End If
                ' NewSlingos returns the points for this row's slingos. Column 7 is then tested as
                ' a 12-character all-"1" string for a full card.
                counter = counter + NewSlingos(counter6) '  Check for slingos

                If ListView1.Items(counter6).SubItems(7).Text = "111111111111" Then
                    ListView1.Items(counter6).SubItems(16).Text = "FullCard"
                    ' The full-card bonus falls by round, from 10000 in round 13 to 6000 in round
                    ' 20. Any other round gives 11000.
                    Select Case RoundNumber
                        Case 13
                            counter = counter + 10000
                        Case 14
                            counter = counter + 9000
                        Case 15
                            counter = counter + 8500
                        Case 16
                            counter = counter + 8000
                        Case 17
                            counter = counter + 7500
                        Case 18
                            counter = counter + 7000
                        Case 19
                            counter = counter + 6500
                        Case 20
                            counter = counter + 6000
                        Case Else   ' just in case ? get some winners
                            counter = counter + 11000
                    End Select
                End If

                ' Adds this round's points to the player's stored day total. A name not yet in
                ' myarrday takes its first Nothing slot, with the round's points as its total.
                counter5 = System.Array.IndexOf(myarrday, ListView1.Items(counter6).SubItems(0).Text)
                If counter5 > -1 Then
                    counter = counter + myarrday2.GetValue(counter5)
                    myarrday2.SetValue(counter, counter5)
                Else
                    counter5 = System.Array.IndexOf(myarrday, Nothing)
                    myarrday.SetValue(ListView1.Items(counter6).SubItems(0).Text, counter5)
                    myarrday2.SetValue(counter, counter5)
                End If

            End If

            ' Counted for every row, including those CheckRoundOk skips, so panel 10 shows all
            ' full cards so far.
            If ListView1.Items(counter6).SubItems(7).Text = "111111111111" Then
                FullCardCount += 1
            End If

        Next counter6

        StatusBar1.Panels(7).Text = "0"
        Button_SendSpins.Text = "Send Spins"
        StatusBar1.Panels(10).Text = FullCardCount.ToString

        If RoundNumber > 19 Then
            Button_SendSpins.Enabled = False
        End If

        ' Each row with no status and no full card gets one added to column 19, counting the
        ' rounds it did not spin.
        For counter6 = 0 To ListView1.Items.Count - 1
            If ListView1.Items(counter6).SubItems(9).Text = "" Then
                If ListView1.Items(counter6).SubItems(7).Text <> "111111111111" Then
                    counter = MakeNumber(ListView1.Items(counter6).SubItems(19).Text) + 1
                    ListView1.Items(counter6).SubItems(19).Text = counter.ToString
                End If
            End If
        Next

        ' Turns the negative winner count back into a positive number before backing up and
        ' announcing. This also makes the next AddUpScores skip jackpot checks.
        If JackpotWinners < 0 Then
            JackpotWinners = -JackpotWinners

            RunBackUp()
            If CB_WarnJPwon.Checked = True Then
                MsgBox("Jackpot Has been won")
            End If
            SayJackpotWinners()
        Else
            RunBackUp()
        End If

        ReSort_Points()
        PlayerCardDisplay()
        If CB_ListDevils.Checked = True Then
            SayDevils()
        End If

        If CB_JokerBonus.Checked = True Then
            SayJokers()
        End If

        If CB_FilledCards.Checked = True Then
            SayFullCards()
        End If


        ListNotSpun(3)
        ' The form is re-enabled only at the very end, after sorting, display and all
        ' announcements.
        Me.Enabled = True

    End Function

End Class
