' Runs the jackpot panel and jackpot settings of the main form. The operator pulls the latest
' token hand-over out of the chat text returned by DapiGetText, adds it to or takes it from a
' running jackpot total, and announces the change through DapiSpeak. A 25-cell grid, JPGrid(1 To
' 25), marks the cells of a jackpot pattern in black. ReturnJPCode turns the grid into a string of
' 1s and 0s and ShowJP draws a string back onto it. These codes are kept by name in LV_JPGames,
' mirrored in CB_JackPotGame, and written to and read from a file by SaveJPGames and LoadJPGames.
' End-of-game announcements read per-player columns of ListView1, and most handlers disable the
' form while they work.
Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private devilsStart As DateTime
    ''' <summary>
    ''' missedStart/missedNow and jpEndStart/jpEndNow hold the start stamp and the current stamp of
    ''' the pause after each spoken name, in MI_ListNoRoundsNotSpun_Click and SayJackpotWinnersEnd
    ''' respectively.
    ''' </summary>
    Private missedStart As DateTime
    Private jpEndStart As DateTime
    Private missedNow As DateTime
    Private jpEndNow As DateTime
    Private t0 As DateTime
    Private t2 As DateTime
    Private addedOn As DateTime
    Private StartTime As DateTime
    Private ThisTime As DateTime
    Private StartTime2 As DateTime
    Private ThisTime2 As DateTime
    Private RegSpeak As DateTime
    Private RegTemp As DateTime
    Private ListSpeak As DateTime
    Private TempSpeak As DateTime
    Private TopSpeak As DateTime
    Private TopTemp As DateTime
    Private EspSpeak As DateTime
    Private EspTemp As DateTime
    Private jokersStart As DateTime
    Private fullCardsStart As DateTime
    Private jpWinnersStart As DateTime
    Private notSpunStart As DateTime
    Private filledStart As DateTime
    Private dpsStart As DateTime
    Private allDevilsStart As DateTime
    Private devilsNow As DateTime
    Private jokersNow As DateTime
    Private fullCardsNow As DateTime
    Private jpWinnersNow As DateTime
    Private notSpunNow As DateTime
    Private filledNow As DateTime
    Private dpsNow As DateTime
    Private allDevilsNow As DateTime

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
#End Region

    ''' <summary>
    ''' Acts only while PlayersSpin1 is empty. If the countdown timer is running, it is switched off
    ''' around GetFromPlayer so no tick fires during that call, then switched back on. PlayersSpin1
    ''' is checked again afterwards to tell the operator whether the spins have arrived. The label
    ''' is disabled for the whole handler so it cannot take a second click meanwhile.
    ''' </summary>
    Private Sub Label_SelectedPlayer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_SelectedPlayer.Click
        Label_SelectedPlayer.Enabled = False
        If PlayersSpin1.Text = "" Then
            If Label_SelectedPlayer.Text = "" Then
                MsgBox("Error, No Avie Selected")
            Else
                If CountdownTimer.Enabled = True Then
                    CountdownTimer.Enabled = False
                    GetFromPlayer()
                    CountdownTimer.Enabled = True
                End If
                If PlayersSpin1.Text = "" Then
                    MsgBox("Avie has not yet taken the spins")
                End If
            End If
        End If
        Label_SelectedPlayer.Enabled = True
    End Sub
    ''' <summary>
    ''' Speaks every ListView1 row whose column 19 is non-empty, as name plus that column in
    ''' brackets. RoundNumber below 20 picks the "so far" wording over the end-of-game wording.
    ''' AllPlayed stays True only if no row qualified, and it chooses between the "no one missed"
    ''' line and "End Of List".
    ''' </summary>
    Private Sub MI_ListNoRoundsNotSpun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_ListNoRoundsNotSpun.Click
        Dim diff As TimeSpan
        Dim AllPlayed As Boolean = True
        Dim intCount As Integer
        Dim text As String
        Me.Enabled = False
        If RoundNumber < 20 Then
            text = "The following Avie's have not spun in some rounds"
            DapiSpeak(text, 5000)
        Else
            text = "The following Avie's didnt spin in every round"
            DapiSpeak(text, 5000)
        End If
        For intCount = 0 To ListView1.Items.Count - 1
            If ListView1.Items(intCount).SubItems(19).Text <> "" Then
                AllPlayed = False
                missedStart = Now
                text = ListView1.Items(intCount).SubItems(0).Text & " (" & ListView1.Items(intCount).SubItems(19).Text & ")"
                DapiSpeak(text, 5000)
                missedNow = Now
                diff = missedNow.Subtract(missedStart)
                ' The wait is measured from before DapiSpeak was called, so any time that call
                ' takes counts toward interval milliseconds.
                Do Until diff.TotalMilliseconds >= interval
                    missedNow = Now
                    diff = missedNow.Subtract(missedStart)
                Loop
            End If
        Next
        If AllPlayed = True Then
            If RoundNumber < 20 Then
                text = "No one has missed any rounds yet this game"
                DapiSpeak(text, 5000)
            Else
                text = "No one missed any rounds this game"
                DapiSpeak(text, 5000)
            End If
        Else
            text = "End Of List"
            DapiSpeak(text, 5000)
        End If
        Me.Enabled = True
    End Sub
    ''' <summary>
    ''' Together with Button_ExitJP_Click, this restores the basic view on exit when MI_ViewBasic is
    ''' checked, because NormalDisplay is forced while the panel is shown.
    ''' </summary>
    Private Sub MI_Jackpot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_Jackpot.Click
        NormalDisplay()
        GroupBox_Jackpot.BringToFront()
        GroupBox_Jackpot.Enabled = True
    End Sub
    Private Sub Button_ExitJP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_ExitJP.Click
        GroupBox_Jackpot.SendToBack()
        If MI_ViewBasic.Checked = True Then
            BasicDisplay()
        End If
        GroupBox_Jackpot.Enabled = False
    End Sub
    ''' <summary>
    ''' Fills TB_Donator and NUD_TokenAmount from the last "You've received ... token(s) from name"
    ''' line in the chat text, so Button_AddToJP can then add it to the jackpot.
    ''' </summary>
    Private Sub Button_GetTs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_GetTs.Click
        Dim Buffer As String

        Dim SpeakText As String
        Dim AvieText As String
        Dim Diff As TimeSpan
        Dim Count As Integer
        Dim AvieStart As Integer
        Dim LastAvieEnd As Integer
        Dim ItAmount As Integer
        Me.Enabled = False
        ' Buffer and its length are handed to DapiGetText; the returned SpeakText, not Buffer, is
        ' what gets searched.
        Buffer = New String(Chr(0), 32678)
        'Check if VZones is running
        If DapiIsVZThere() = False Then
            ' VZones is not running
            MsgBox("VZones is not running")
        Else
            'VZones is running, so do normal processing
            SpeakText = DapiGetText(Buffer, Len(Buffer), 5000)

            ' Each search starts one past the previous hit, and the loop ends when InStr returns
            ' 0. AvieStart therefore holds the position of the last matching line, or 0 if there
            ' is none.
            Count = 1
            AvieStart = 0
            Do While Count > 0
                Count = InStr(Count + 1, SpeakText, vbNewLine & "<system>: You've received")
                If Count > 0 Then
                    AvieStart = Count
                End If
            Loop
            If AvieStart > 1 Then
                Count = InStr(AvieStart, SpeakText, "tokens from ")
                Dim CountA As Integer
                CountA = InStr(AvieStart, SpeakText, "token from ")
                ' The singular phrase wins when it comes first or when the plural is absent.
                ' "received 1 token from Bob" contains only "token from ", while "5 tokens from
                ' Bob" matches the plural first.
                If CountA > 0 And (CountA < Count Or Count = 0) Then
                    Count = CountA
                End If
                LastAvieEnd = InStr(AvieStart + 2, SpeakText, vbNewLine)
                ' The phrase must fall before the end of the received line. Otherwise the last
                ' hand-over was something other than tokens.
                If Count < LastAvieEnd And Count > 0 Then
                    ' The slice passed to MakeNumber runs from the line break before "<system>" up
                    ' to the token phrase, so the amount is taken from that span.
                    ItAmount = MakeNumber(Mid(SpeakText, AvieStart, Count - AvieStart))
                    If ItAmount > 0 Then
                        If ItAmount = 1 Then
                            ' "token from " is 11 characters long, so the name starts at Count+11.
                            ' In "1 token from Bob." followed by a line break, B is at Count+11
                            ' and the break is at Count+15, so the length 15-12=3 gives "Bob" and
                            ' leaves out the character before the break. The plural branch does
                            ' the same with the 12-character phrase.
                            AvieText = Mid(SpeakText, Count + 11, LastAvieEnd - Count - 12)
                        Else
                            AvieText = Mid(SpeakText, Count + 12, LastAvieEnd - Count - 13)
                        End If
                    Else
                        GoTo GETOUT
                    End If

                    ' Added to make sure operator has not accidently hit these buttons twice.
                    If AvieText = LastAvie And ItAmount = LastAmount Then
                        ' Anything but Yes cancels, so a repeated hand-over is not counted twice.
                        If MsgBox("This is the same Avatar & Amount as last time, do you wish to continue ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                            GoTo GETOUT
                        End If
                    End If
                    LastAvie = AvieText
                    LastAmount = ItAmount
                    TB_Donator.Text = AvieText
                    ' NumericUpDown.Value throws when it is set outside Minimum..Maximum, so the
                    ' range is widened to plus or minus the square first. An amount of 500 gives
                    ' -250000..250000.
                    If ItAmount > NUD_TokenAmount.Maximum Or ItAmount < NUD_TokenAmount.Minimum Then
                        NUD_TokenAmount.Maximum = ItAmount * ItAmount
                        NUD_TokenAmount.Minimum = -(ItAmount * ItAmount)
                    End If
                    NUD_TokenAmount.Value = ItAmount
                Else
                    MsgBox("The last thing handed to you was not tokens")
                End If
            Else
                MsgBox("You have not been handed anything")
            End If
GETOUT:
        End If
        Me.Enabled = True
    End Sub
    ''' <summary>
    ''' Adds NUD_TokenAmount to the total parsed from TB_TokenAmount with MakeNumber, so a negative
    ''' value removes tokens. The result is reformatted with "##,##0t", so 1234 plus 500 shows as
    ''' "1,734t". A blank donor becomes the host. A zero amount speaks nothing but still reformats
    ''' the total and runs the backup. The inputs are then cleared, so a second press adds 0.
    ''' </summary>
    Private Sub Button_AddToJP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_AddToJP.Click
        Dim text As String
        Dim last As Integer
        Me.Enabled = False
        If TB_Donator.Text = "" Then
            TB_Donator.Text = "Your Host, '" & hostname & "'"
        End If
        last = MakeNumber(TB_TokenAmount.Text)
        last += NUD_TokenAmount.Value
        TB_TokenAmount.Text = Format(last, "##,##0t")
        If NUD_TokenAmount.Value > 0 Then
            text = TB_Donator.Text & " Donates " & Format(NUD_TokenAmount.Value, "##,##0t") & " To the Jackpot, The JackPot is now " & TB_TokenAmount.Text
            DapiSpeak(text, 5000)
        ElseIf NUD_TokenAmount.Value < 0 Then
            text = TB_Donator.Text & " Has Removed " & Format(-(NUD_TokenAmount.Value), "##,##0t") & " From the Jackpot, Making it now " & TB_TokenAmount.Text
            DapiSpeak(text, 5000)
        End If
        TB_Donator.Text = ""
        NUD_TokenAmount.Value = 0
        RunBackUp()
        Me.Enabled = True
    End Sub
    Private Sub Button_SayTokens_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_SayTokens.Click
        Dim text As String
        Me.Enabled = False
        text = "The Jackpot is currently " & TB_TokenAmount.Text
        DapiSpeak(text, 5000)
        Me.Enabled = True
    End Sub
    ''' <summary>
    ''' Saves settings on every exit from the settings panel, after restoring the basic view when it
    ''' is selected.
    ''' </summary>
    Private Sub ButtonExitJPSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExitJPSettings.Click
        GroupBox_JPSettings.Enabled = False
        GroupBox_JPSettings.SendToBack()
        If MI_ViewBasic.Checked = True Then
            BasicDisplay()
        End If
        SaveSettings()
    End Sub
    Private Sub MI_JPSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_JPSettings.Click
        NormalDisplay()
        GroupBox_JPSettings.BringToFront()
        GroupBox_JPSettings.Enabled = True
    End Sub
    ''' <summary>
    ''' No Handles clause, so it has to be attached to the grid cells elsewhere. The cell index
    ''' comes from MakeNumber applied to the control's Name. Any hand edit clears the game
    ''' selection, because the grid no longer matches a saved code. Clicks are ignored while the
    ''' jackpot is disabled.
    ''' </summary>
    Private Sub JPArray_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If RB_JPDisabled.Checked = False Then
            Dim intButton As Integer
            intButton = MakeNumber(CType(sender, System.Windows.Forms.Control).Name)
            If JPGrid(intButton).BackColor.Equals(Color.Black) Then
                JPGrid(intButton).BackColor = Color.WhiteSmoke
            Else
                JPGrid(intButton).BackColor = Color.Black
            End If
            CB_JackPotGame.SelectedIndex = -1
        End If

    End Sub
    ''' <summary>
    ''' InputBox returns "" for both Cancel and an empty entry, and either one exits. An existing
    ''' name only has its code overwritten, after confirmation. A new name gets a row, a code
    ''' column, a combo entry and the selection, and selecting it raises SelectedIndexChanged, which
    ''' redraws the grid from the code just stored. The file is saved after either change.
    ''' </summary>
    Private Sub Button_JPAddGame_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_JPAddGame.Click
        Dim GameName As String
        Dim Lcounter As Integer
        GameName = InputBox("Please enter the game name", "Add Jackpot Game", CB_JackPotGame.Text)
        If GameName = "" Then
            Exit Sub
        End If
        Lcounter = JPGameIndex(GameName)
        If Lcounter > -1 Then
            If MsgBox("This game is already in the list" & vbNewLine & "do you want to update it ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                LV_JPGames.Items(Lcounter).SubItems(1).Text = ReturnJPCode()
                SaveJPGames()
            End If
        Else
            LV_JPGames.Items.Add(GameName)
            Lcounter = JPGameIndex(GameName)
            LV_JPGames.Items(Lcounter).SubItems.Add(ReturnJPCode())
            CB_JackPotGame.Items.Add(GameName)
            CB_JackPotGame.SelectedIndex = CB_JackPotGame.Items.IndexOf(GameName)
            SaveJPGames()
        End If


    End Sub
    ''' <summary>
    ''' Linear search on the item text. Count is pushed to the end to stop the loop, so the first
    ''' match wins. Returns -1 when there is no match.
    ''' </summary>
    Private Function JPGameIndex(ByVal Avie As String) As Integer
        Dim Count As Integer
        Dim intReturn As Integer = -1
        For Count = 0 To LV_JPGames.Items.Count - 1
            If LV_JPGames.Items(Count).Text = Avie Then
                intReturn = Count
                Count = LV_JPGames.Items.Count
            End If
        Next
        Return intReturn
    End Function
    ''' <summary>
    ''' Cell 1 becomes the first character. With only cells 1 and 25 black the code is "1",
    ''' twenty-three "0"s, then "1".
    ''' </summary>
    Private Function ReturnJPCode() As String
        Dim count As Integer
        Dim strReturn As String = ""
        For count = 1 To 25
            If JPGrid(count).BackColor.Equals(Color.Black) Then
                strReturn = strReturn & "1"
            Else
                strReturn = strReturn & "0"
            End If
        Next
        Return strReturn
    End Function
    ''' <summary>
    ''' A SelectedIndex of -1, set by grid edits and deletes, skips the redraw.
    ''' </summary>
    Private Sub CB_JackPotGame_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_JackPotGame.SelectedIndexChanged
        If CB_JackPotGame.SelectedIndex > -1 Then
            Dim JPIndex As Integer
            JPIndex = JPGameIndex(CB_JackPotGame.Text)
            If JPIndex = -1 Then
                MsgBox("Error, game not found in list")
            Else
                ShowJP(LV_JPGames.Items(JPIndex).SubItems(1).Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only an exact "0" lightens a cell. Any other character turns the cell black, and so does
    ''' Mid's empty result when the code is shorter than 25 characters.
    ''' </summary>
    Private Function ShowJP(ByVal JPcode As String)
        ' used to darken/lighten the JP Grid
        Dim Lcount As Integer

        For Lcount = 1 To 25
            If Mid(JPcode, Lcount, 1) = "0" Then
                JPGrid(Lcount).BackColor = Color.WhiteSmoke
            Else
                JPGrid(Lcount).BackColor = Color.Black
            End If
        Next

    End Function
    ''' <summary>
    ''' Removes the ListView row by name lookup and the combo entry by its selected index, so both
    ''' lists stay in step, then saves.
    ''' </summary>
    Private Sub Button_JPDeleteGame_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_JPDeleteGame.Click
        Dim JPIndex As Integer
        If CB_JackPotGame.SelectedIndex > -1 Then
            If MsgBox("Are you sure you want to delelte" & vbNewLine & CB_JackPotGame.Text & vbNewLine & "From the list ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                JPIndex = JPGameIndex(CB_JackPotGame.Text)
                If JPIndex = -1 Then
                    MsgBox("Error, game not found in list")
                Else
                    LV_JPGames.Items.RemoveAt(JPIndex)
                    CB_JackPotGame.Items.RemoveAt(CB_JackPotGame.SelectedIndex)
                    CB_JackPotGame.SelectedIndex = -1
                    SaveJPGames()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each game is written as "code,name" and a line feed, followed by a sentinel line that
    ''' LoadJPGames uses as its stop marker. The code comes first so the loader can split at the
    ''' first comma, and a name containing commas still survives. Write failures are swallowed, and
    ''' a message appears only when CB_BackupFail is checked.
    ''' </summary>
    Private Function SaveJPGames()
        ' saves the JP Games to file
        Dim LCount As Integer
        RTB_FileTemp.Clear()
        For LCount = 0 To LV_JPGames.Items.Count - 1
            RTB_FileTemp.Text = RTB_FileTemp.Text & LV_JPGames.Items(LCount).SubItems(1).Text & ","
            RTB_FileTemp.Text = RTB_FileTemp.Text & LV_JPGames.Items(LCount).SubItems(0).Text & vbLf
        Next
        RTB_FileTemp.Text = RTB_FileTemp.Text & " *** END OF LISTVIEW *** " & vbLf
        Try
            System.IO.File.WriteAllText(recoverpath + "\SlingoJPgames.sjg", RTB_FileTemp.Text)
        Catch ex As Exception
            If CB_BackupFail.Checked = True Then
                MsgBox("Error saving JP Games, File already in use" & vbNewLine & "Crash Avoided")
            End If
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds LV_JPGames and CB_JackPotGame from the file written by SaveJPGames. A read failure
    ''' here is not caught.
    ''' </summary>
    Private Function LoadJPGames()
        Dim intLast As Integer
        Dim intCount As Integer
        Dim intEnd As Integer
        Dim GameIndex As Integer
        Dim intComma As Integer
        Dim intCounter As Integer
        RTB_FileTemp.Text = System.IO.File.ReadAllText(recoverpath + "\SlingoJPgames.sjg")
        intLast = 1
        LV_JPGames.Items.Clear()
        CB_JackPotGame.Items.Clear()
        ' If the sentinel is missing, intEnd is 0 and the loop reads no games.
        intEnd = InStr(RTB_FileTemp.Text, " *** END OF LISTVIEW *** " & vbLf)
        intCount = InStr(RTB_FileTemp.Text, vbLf)
        ' The last game's line feed sits just before the sentinel, so it is still below intEnd.
        ' The sentinel's own line feed lies past intEnd and ends the loop.
        Do While intCount < intEnd And intCount > 0
            LV_JPGames.Items.Add("BLANK AVIE FOR RECOVER")
            ' Each pass adds a placeholder row and finds it by its text. The placeholder from the
            ' previous pass has already been renamed, so the lookup hits the new row.
            GameIndex = JPGameIndex("BLANK AVIE FOR RECOVER")
            intComma = InStr(intLast, RTB_FileTemp.Text(), ",")
            LV_JPGames.Items(GameIndex).SubItems.Add(Mid(RTB_FileTemp.Text, intLast, intComma - intLast))
            intLast = intComma + 1
            LV_JPGames.Items(GameIndex).SubItems(0).Text = Mid(RTB_FileTemp.Text, intLast, intCount - intLast)
            intLast = intCount + 1

            intCount = InStr(intLast, RTB_FileTemp.Text, vbLf)
        Loop
        For intCounter = 0 To LV_JPGames.Items.Count - 1
            CB_JackPotGame.Items.Add(LV_JPGames.Items(intCounter).SubItems(0).Text)
        Next
    End Function
    ''' <summary>
    ''' Returns True when the jackpot is disabled. When it is enabled, it returns True only if at
    ''' least one cell is black; otherwise it warns and returns False. Setting count to 25 ends the
    ''' loop at the first black cell.
    ''' </summary>
    Private Function CheckJpActive() As Boolean
        Dim count As Integer
        Dim BAlert As Boolean = False
        If RB_JPDisabled.Checked = False Then
            For count = 1 To 25
                If JPGrid(count).BackColor.Equals(Color.Black) Then
                    BAlert = True
                    count = 25
                End If
            Next
            If BAlert = False Then
                MsgBox("Error, JP is set to active, but no JP game set")
            End If
            Return BAlert
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Announcements run only when the jackpot is enabled and JackpotWinners is non-zero.
    ''' RoundNumber 20 selects the end-of-game wording.
    ''' </summary>
    Private Sub MI_JackpotWinners_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_JackpotWinners.Click
        Me.Enabled = False
        If RB_JPDisabled.Checked = True Then
            MsgBox("JP Is Disabled")
        ElseIf JackpotWinners = 0 Then
            If RoundNumber = 20 Then
                MsgBox("Nobody won the JP this game")
            Else
                MsgBox("Nobody has won the JP yet")
            End If
        Else
            SayJackpotWinnersEnd()
        End If
        Me.Enabled = True
    End Sub
    ''' <summary>
    ''' Winners are rows with a non-empty column 20. The total divided by JackpotWinners gives a
    ''' Double that is rounded on assignment to Integer: 1,000t among 3 gives 333, and 1001 between
    ''' 2 gives 500 because .5 rounds to even. A single winner gets one line and the scan stops.
    ''' Several winners get a header, then each name followed by a pause of interval milliseconds,
    ''' then "END OF LIST". In bonus mode the points from NUD_JPBonusAmount are spoken instead of
    ''' tokens.
    ''' </summary>
    Private Function SayJackpotWinnersEnd()
        Dim Diff As TimeSpan
        Dim intCounter As Integer
        Dim intMax As Integer
        Dim intWin As Integer
        Dim strSpeak As String
        If RB_JPDisabled.Checked = False Then
            intWin = MakeNumber(TB_TokenAmount.Text) / JackpotWinners
            If JackpotWinners = 1 Then
                intMax = ListView1.Items.Count - 1
                For intCounter = 0 To intMax
                    If ListView1.Items(intCounter).SubItems(20).Text <> "" Then
                        If RB_BonusJP.Checked = True Then
                            strSpeak = "!! The Jackpot was won by " & ListView1.Items(intCounter).SubItems(0).Text & " who gained " & NUD_JPBonusAmount.Value.ToString & " point bonus !!"
                            DapiSpeak(strSpeak, 5000)
                        Else
                            strSpeak = "!! The Jackpot was won by " & ListView1.Items(intCounter).SubItems(0).Text & " " & Format(intWin, "##,##0t !!")
                            DapiSpeak(strSpeak, 5000)
                        End If
                        intCounter = ListView1.Items.Count
                    End If

                Next
            Else
                If RB_BonusJP.Checked = True Then
                    strSpeak = "!! The Jackpot was won by !!"
                    DapiSpeak(strSpeak, 5000)
                Else
                    strSpeak = "!! The Jackpot was won and was shared between !!"
                    DapiSpeak(strSpeak, 5000)
                End If

                intMax = ListView1.Items.Count - 1
                For intCounter = 0 To intMax
                    If ListView1.Items(intCounter).SubItems(20).Text <> "" Then
                        jpEndStart = Now
                        If RB_BonusJP.Checked = True Then
                            strSpeak = ListView1.Items(intCounter).SubItems(0).Text & " who gained " & NUD_JPBonusAmount.Value.ToString & " point bonus"
                            DapiSpeak(strSpeak, 5000)
                        Else
                            strSpeak = ListView1.Items(intCounter).SubItems(0).Text & " " & Format(intWin, "##,##0t")
                            DapiSpeak(strSpeak, 5000)
                        End If
                        jpEndNow = Now
                        Diff = jpEndNow.Subtract(jpEndStart)
                        Do Until Diff.TotalMilliseconds >= interval
                            jpEndNow = Now
                            Diff = jpEndNow.Subtract(jpEndStart)
                        Loop
                    End If
                Next

            End If
            If JackpotWinners > 1 Then
                strSpeak = " * END OF LIST * "
                DapiSpeak(strSpeak, 5000)
            End If
        End If
    End Function
    ''' <summary>
    ''' Disabling greys out the game and bonus controls. Enabling does not re-enable the bonus
    ''' amount and text; only RB_BonusJP_CheckedChanged does that.
    ''' </summary>
    Private Sub RB_JPDisabled_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_JPDisabled.CheckedChanged
        If RB_JPDisabled.Checked = True Then
            CB_WarnJPwon.Enabled = False
            Button_JPAddGame.Enabled = False
            Button_JPDeleteGame.Enabled = False
            CB_JackPotGame.Enabled = False
            NUD_JPBonusAmount.Enabled = False
            CB_BounsText.Enabled = False
        Else
            CB_WarnJPwon.Enabled = True
            Button_JPAddGame.Enabled = True
            Button_JPDeleteGame.Enabled = True
            CB_JackPotGame.Enabled = True
        End If
    End Sub
    Private Sub RB_BonusJP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_BonusJP.CheckedChanged
        If RB_BonusJP.Checked = True Then
            NUD_JPBonusAmount.Enabled = True
            CB_BounsText.Enabled = True
        Else
            NUD_JPBonusAmount.Enabled = False
            CB_BounsText.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A NativeWindow attached to an existing window handle through AssignHandle. WndProc rewrites
    ''' WM_SETCURSOR and WM_LBUTTONDOWN to message 0 before the default processing runs. Default
    ''' processing therefore never sees cursor changes or left clicks on that window.
    ''' </summary>
    Private Class ListViewHeader
        Inherits System.Windows.Forms.NativeWindow

        Private ptrHWnd As IntPtr

        Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
            Select Case m.Msg
                Case &H20 ' WM_SETCURSOR
                    m.Msg = 0
                Case &H201 ' WM_LBUTTONDOWN
                    m.Msg = 0
            End Select
            MyBase.WndProc(m)
        End Sub

        Public Sub New(ByVal ControlHandle As IntPtr)
            ptrHWnd = ControlHandle
            Me.AssignHandle(ptrHWnd)
        End Sub
    End Class
End Class
