' Starts the host form and keeps its state in plain-text files in the working directory captured
' at load: settings in SlingoHost.hsf, macros in SlingoHost.file, jackpot games in
' SlingoJPgames.sjg, and the daily and monthly points table in SlingoPoints.hps. Form1_Load fills
' the control arrays before anything uses them, then loads each file or falls back to defaults.
' Settings are written as one "Label = value" line per vbLf and read back by searching for vbLf
' followed by the label. Points go from the file into parallel name and score arrays, are sorted
' by score from high to low, and are shown in the day and month boxes, whose text is then written
' back to the file.
Imports System.IO.Ports
Imports System.IO
Imports System.Runtime.InteropServices.Marshal
Imports System.threading
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Load order matters here. The control arrays must be filled before JPGrid is used, and the
    ''' jackpot game list must be filled before LoadSettings, which only applies a saved game index
    ''' smaller than the item count.
    ''' </summary>
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim JPIndex As Integer
        'Set so I can hide the listview header
        SysHdr32Handle = GetWindow(ListView1.Handle, GW_CHILD)
        ListViewHeader1 = New ListViewHeader(SysHdr32Handle)
        'Moves the start button and group to the front
        Button_Start.BringToFront()
        Group_regular.BringToFront()
        Me.Text = Me.Text & " " & version_no
        'Start the talking
        DapiStart("SlingoHost")
        SetControlArray()
        ' recoverpath is the process's current directory at startup, and every settings, macro,
        ' jackpot and points file below is read and written relative to it.
        recoverpath = CurDir()
        ' JPGrid uses slots 1 to 25, as filled in SetControlArray; slot 0 is not used.
        For JPIndex = 1 To 25
            GroupBox_JPSettings.Controls.Add(JPGrid(JPIndex))
            AddHandler JPGrid(JPIndex).Click, AddressOf JPArray_Click
        Next
        If System.IO.File.Exists(recoverpath & "\SlingoJPgames.sjg") = True Then
            LoadJPGames()

        Else
            ' With no saved game file, the combo box takes the first column of each row in
            ' LV_JPGames.
            For JPIndex = 0 To LV_JPGames.Items.Count - 1
                CB_JackPotGame.Items.Add(LV_JPGames.Items(JPIndex).SubItems(0).Text)
            Next
            ' Index 3 needs at least four rows in LV_JPGames, otherwise setting SelectedIndex
            ' throws.
            CB_JackPotGame.SelectedIndex = 3
        End If
        If System.IO.File.Exists(recoverpath & "\SlingoHost.file") = True Then
            LoadMacrosFromfile(recoverpath & "\SlingoHost.file")
        Else
            ' With no macro file, the current macros are written out first, so the load that
            ' follows always finds a file.
            SaveMacrostofile(recoverpath & "\SlingoHost.file")
            LoadMacrosFromfile(recoverpath & "\SlingoHost.file")
        End If
        SetMacroToolTips()

        If System.IO.File.Exists(recoverpath & "\SlingoHost.hsf") = True Then
            LoadSettings()
        Else
            ' These defaults apply only when no settings file exists; every other control keeps
            ' its designer value.
            delay_num.SelectedIndex = 4 'set the default talking setting
            NormalDisplay() ' So it doesn't mess with the buttons too far if screen is slightly different
        End If


    End Sub


    ''' <summary>
    ''' Any answer other than Yes cancels the close, so DapiStop runs only when the form really
    ''' closes.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' End the program entirely
        Dim reply As Integer
        reply = MsgBox("Are you sure you want to Exit ?", MsgBoxStyle.YesNo)
        If reply <> MsgBoxResult.Yes Then
            e.Cancel = True
        Else
            DapiStop()

        End If
    End Sub
    ''' <summary>
    ''' Every setting line ends in vbLf, which LoadSettings uses to find where each value ends.
    ''' CheckState.ToString writes Checked or Unchecked and Boolean.ToString writes True or False,
    ''' the exact words LoadSettings searches for.
    ''' </summary>
    Private Function SaveSettings()
        RTB_Settings.Clear()
        ' The header line puts a vbLf in front of the first setting, which matters because every
        ' lookup in LoadSettings searches for vbLf followed by the label.
        RTB_Settings.Text = "!! Yahtzee Settings File !!" & vbLf
        RTB_Settings.AppendText("Text Speed = " & (delay_num.SelectedIndex).ToString & vbLf)
        RTB_Settings.AppendText("ESP Speed = " & (delay_ESP.SelectedIndex).ToString & vbLf)
        RTB_Settings.AppendText("Always On Top = " & (CB_AlwaysOnTop.CheckState).ToString & vbLf)
        RTB_Settings.AppendText("10 Sec Reminder = " & (CB_10SecReminder.CheckState).ToString & vbLf)
        RTB_Settings.AppendText("20 Sec Reminder = " & (CB_20SecReminder.CheckState).ToString & vbLf)
        RTB_Settings.AppendText("List Devils = " & (CB_ListDevils.CheckState).ToString & vbLf)
        RTB_Settings.AppendText("List Joker Bonus = " & (CB_JokerBonus.CheckState).ToString & vbLf)
        RTB_Settings.AppendText("List Full Cards = " & (CB_FilledCards.CheckState).ToString & vbLf)
        RTB_Settings.AppendText("Top # Players = " & (NUD_ListTopPlayers.Value).ToString & vbLf)
        RTB_Settings.AppendText("Basic View = " & (MI_ViewBasic.Checked).ToString & vbLf)
        RTB_Settings.AppendText("Warn if Backup Fails = " & (CB_BackupFail.CheckState).ToString & vbLf)
        RTB_Settings.AppendText("JackPot Game = " & (CB_JackPotGame.SelectedIndex).ToString & vbLf)
        ' The jackpot type is stored as 1 for token, 2 for bonus and 3 for anything else
        ' (disabled).
        If RB_TokenJP.Checked = True Then
            RTB_Settings.AppendText("JackPotType = 1" & vbLf)
        ElseIf RB_BonusJP.Checked = True Then
            RTB_Settings.AppendText("JackPotType = 2" & vbLf)
        Else

            RTB_Settings.AppendText("JackPotType = 3" & vbLf)
        End If


        RTB_Settings.AppendText("Warn JP Won = " & (CB_WarnJPwon.CheckState).ToString & vbLf)
        RTB_Settings.AppendText("JP Bonus Amount = " & (NUD_JPBonusAmount.Value).ToString & vbLf)
        ' The whole file is overwritten on each save.
        System.IO.File.WriteAllText(recoverpath & "\SlingoHost.hsf", RTB_Settings.Text)
    End Function
    ''' <summary>
    ''' Numeric settings are cut out as whole lines. InStr finds the vbLf before the label, start+1
    ''' moves to the label's first letter, and Endd is the next vbLf. For example, in "!! Yahtzee
    ''' Settings File !!\nText Speed = 4\n" the vbLf is at 28, so start becomes 29 and Mid returns
    ''' "Text Speed = 4", label included, for MakeNumber. A missing line leaves the control
    ''' unchanged. A matched line with no vbLf after it makes the length negative, and Mid throws.
    ''' </summary>
    Private Function LoadSettings()
        RTB_Settings.Text = System.IO.File.ReadAllText(recoverpath & "\SlingoHost.hsf")
        Dim start As Integer
        Dim Endd As Integer
        Dim Result As Integer


        start = InStr(RTB_Settings.Text, vbLf & "Text Speed = ")
        If start > 0 Then
            start = start + 1
            Endd = InStr(start, RTB_Settings.Text, vbLf)
            delay_num.SelectedIndex = MakeNumber(Mid(RTB_Settings.Text, start, Endd - start))
        End If

        start = InStr(RTB_Settings.Text, vbLf & "ESP Speed = ")
        If start > 0 Then
            start = start + 1
            Endd = InStr(start, RTB_Settings.Text, vbLf)
            delay_ESP.SelectedIndex = MakeNumber(Mid(RTB_Settings.Text, start, Endd - start))
        End If

        ' Always On Top and the 10 second reminder turn on only when the exact "Checked" line is
        ' present. A missing line leaves them off and the window not topmost.
        start = InStr(RTB_Settings.Text, vbLf & "Always On Top = Checked" & vbLf)
        If start > 0 Then

            CB_AlwaysOnTop.Checked = True
            Me.TopMost = True
        Else


            CB_AlwaysOnTop.Checked = False
            Me.TopMost = False
        End If

        Result = InStr(RTB_Settings.Text, vbLf & "10 Sec Reminder = Checked" & vbLf)

        If Result > 0 Then
            CB_10SecReminder.Checked = True

        Else
            CB_10SecReminder.Checked = False
        End If

        ' The remaining check boxes search for "Unchecked" instead, so they come out checked when
        ' their line is absent or holds any other word, such as Indeterminate.
        Result = InStr(RTB_Settings.Text, vbLf & "20 Sec Reminder = Unchecked" & vbLf)

        If Result > 0 Then
            CB_20SecReminder.Checked = False

        Else
            CB_20SecReminder.Checked = True
        End If

        Result = InStr(RTB_Settings.Text, vbLf & "List Devils = Unchecked" & vbLf)

        If Result > 0 Then
            CB_ListDevils.Checked = False

        Else

            CB_ListDevils.Checked = True
        End If

        Result = InStr(RTB_Settings.Text, vbLf & "List Joker Bonus = Unchecked" & vbLf)

        If Result > 0 Then
            CB_JokerBonus.Checked = False

        Else

            CB_JokerBonus.Checked = True
        End If

        Result = InStr(RTB_Settings.Text, vbLf & "List Full Cards = Unchecked" & vbLf)

        If Result > 0 Then
            CB_FilledCards.Checked = False

        Else
            CB_FilledCards.Checked = True

        End If

        ' Both branches call a display routine, so whenever a settings file exists, the layout
        ' comes from it rather than from the designer.
        Result = InStr(RTB_Settings.Text, vbLf & "Basic View = True" & vbLf)

        If Result > 0 Then
            BasicDisplay()
            MI_ViewBasic.Checked = True
            MI_ViewNormal.Checked = False
        Else
            NormalDisplay()
            MI_ViewBasic.Checked = False
            MI_ViewNormal.Checked = True
        End If

        Result = InStr(RTB_Settings.Text, vbLf & "Warn if Backup Fails = Unchecked" & vbLf)

        If Result > 0 Then
            CB_BackupFail.Checked = False

        Else
            CB_BackupFail.Checked = True
        End If

        start = InStr(RTB_Settings.Text, vbLf & "JackPot Game = ")
        If start > 0 Then
            start = start + 1
            Endd = InStr(start, RTB_Settings.Text, vbLf)
            Result = MakeNumber(Mid(RTB_Settings.Text, start, Endd - start))
            ' An index beyond the current game list is skipped. For example, a saved 7 with only
            ' five games keeps the current selection.
            If Result < CB_JackPotGame.Items.Count Then
                CB_JackPotGame.SelectedIndex = Result
            End If

        End If
        ' Types 2 and 3 are matched explicitly, while 1, any other number or a missing line all
        ' select the token jackpot.
        Result = InStr(RTB_Settings.Text, vbLf & "JackPotType = 2" & vbLf)
        If Result > 0 Then
            RB_BonusJP.Checked = True
        Else
            Result = InStr(RTB_Settings.Text, vbLf & "JackPotType = 3" & vbLf)
            If Result > 0 Then
                RB_JPDisabled.Checked = True
            Else
                RB_TokenJP.Checked = True
            End If
        End If
        Result = InStr(RTB_Settings.Text, vbLf & "Warn JP Won = Unchecked" & vbLf)
        If Result > 0 Then
            CB_WarnJPwon.Checked = False
        Else
            CB_WarnJPwon.Checked = True
        End If

        start = InStr(RTB_Settings.Text, vbLf & "JP Bonus Amount = ")
        If start > 0 Then
            start = start + 1
            Endd = InStr(start, RTB_Settings.Text, vbLf)
            NUD_JPBonusAmount.Value = MakeNumber(Mid(RTB_Settings.Text, start, Endd - start))
        End If

        start = InStr(RTB_Settings.Text, vbLf & "Top # Players = ")
        If start > 0 Then
            start = start + 1
            Endd = InStr(start, RTB_Settings.Text, vbLf)
            Result = MakeNumber(Mid(RTB_Settings.Text, start, Endd - start))
            ' Only values from 1 to 100 are applied. The menu caption reads "List Top Player" for
            ' 1 and, for example, "List Top 10 Players" for 10.
            If Result > 0 And Result < 101 Then
                NUD_ListTopPlayers.Value = Result
                If NUD_ListTopPlayers.Value > 1 Then
                    MI_ListTopPlayers.Text = "List Top " & NUD_ListTopPlayers.Value.ToString & " Players"
                Else
                    MI_ListTopPlayers.Text = "List Top Player"
                End If

            End If
        End If

    End Function

    ''' <summary>
    ''' Gathers designer controls and the points arrays into indexable arrays. SlingoGrid and JPGrid
    ''' use slots 1 to 25 and PlayersSpins uses slots 1 to 5, leaving slot 0 empty; the loop over
    ''' JPGrid in Form1_Load depends on that numbering.
    ''' </summary>
    Public Sub SetControlArray()
        ' TBArray holds the name arrays for round, day and month in that order, and TBArray2 holds
        ' the matching score arrays.
        TBArray(0) = myarround
        TBArray(1) = myarrday
        TBArray(2) = myarrmonth
        TBArray2(0) = myarround2
        TBArray2(1) = myarrday2
        TBArray2(2) = myarrmonth2

        SlingoGrid(1) = SlingoGrid_1
        SlingoGrid(2) = SlingoGrid_2
        SlingoGrid(3) = SlingoGrid_3
        SlingoGrid(4) = SlingoGrid_4
        SlingoGrid(5) = SlingoGrid_5
        SlingoGrid(6) = SlingoGrid_6
        SlingoGrid(7) = SlingoGrid_7
        SlingoGrid(8) = SlingoGrid_8
        SlingoGrid(9) = SlingoGrid_9
        SlingoGrid(10) = SlingoGrid_10
        SlingoGrid(11) = SlingoGrid_11
        SlingoGrid(12) = SlingoGrid_12
        SlingoGrid(13) = SlingoGrid_13
        SlingoGrid(14) = SlingoGrid_14
        SlingoGrid(15) = SlingoGrid_15
        SlingoGrid(16) = SlingoGrid_16
        SlingoGrid(17) = SlingoGrid_17
        SlingoGrid(18) = SlingoGrid_18
        SlingoGrid(19) = SlingoGrid_19
        SlingoGrid(20) = SlingoGrid_20
        SlingoGrid(21) = SlingoGrid_21
        SlingoGrid(22) = SlingoGrid_22
        SlingoGrid(23) = SlingoGrid_23
        SlingoGrid(24) = SlingoGrid_24
        SlingoGrid(25) = SlingoGrid_25
        PlayersSpins(1) = PlayersSpin1
        PlayersSpins(2) = PlayersSpin2
        PlayersSpins(3) = PlayersSpin3
        PlayersSpins(4) = PlayersSpin4
        PlayersSpins(5) = PlayersSpin5
        JPGrid(1) = JP_Grid1
        JPGrid(2) = JP_Grid2
        JPGrid(3) = JP_Grid3
        JPGrid(4) = JP_Grid4
        JPGrid(5) = JP_Grid5
        JPGrid(6) = JP_Grid6
        JPGrid(7) = JP_Grid7
        JPGrid(8) = JP_Grid8
        JPGrid(9) = JP_Grid9
        JPGrid(10) = JP_Grid10
        JPGrid(11) = JP_Grid11
        JPGrid(12) = JP_Grid12
        JPGrid(13) = JP_Grid13
        JPGrid(14) = JP_Grid14
        JPGrid(15) = JP_Grid15
        JPGrid(16) = JP_Grid16
        JPGrid(17) = JP_Grid17
        JPGrid(18) = JP_Grid18
        JPGrid(19) = JP_Grid19
        JPGrid(20) = JP_Grid20
        JPGrid(21) = JP_Grid21
        JPGrid(22) = JP_Grid22
        JPGrid(23) = JP_Grid23
        JPGrid(24) = JP_Grid24
        JPGrid(25) = JP_Grid25

    End Sub
#End Region
    'Start of saving round points to file
    Private Function savePointsfile(ByVal filename As String)
        ' Only the daily and monthly sections are taken from their display boxes, and the round
        ' header is followed directly by the daily header, so the round section is written empty.
        ' vbNewLine is CR LF; loadpointsfile strips the CRs, leaving each header as 39 characters
        ' plus one vbLf, the spacing its fixed offsets assume.
        RTB_Points.Clear()
        If filename <> "" Then
            RTB_Points.Text = "============Round Points==============="
            RTB_Points.AppendText(vbNewLine)
            RTB_Points.AppendText("============Daily Points===============")
            RTB_Points.AppendText(vbNewLine)
            RTB_Points.AppendText(rtb_pointsday.Text)
            RTB_Points.AppendText("===========Monthly Points==============")
            RTB_Points.AppendText(vbNewLine)
            RTB_Points.AppendText(rtb_pointsmonth.Text)
            ' The week text is appended unchanged; when it came from a loaded file, it already
            ' starts with its own Week by Week header.
            RTB_Points.AppendText(RTB_weekbyweek.Text)


            ' A write failure is caught so play continues, and the message appears only when the
            ' backup warning option is checked.
            Try
                System.IO.File.WriteAllText(filename, RTB_Points.Text)
            Catch ex As Exception
                If CB_BackupFail.Checked = True Then
                    MsgBox("Error saving points, File already in use" & vbNewLine & "Crash Avoided (Game should continue ok)")
                End If
            End Try
        End If

    End Function
    ''' <summary>
    ''' Parses the file back into the parallel name and score arrays. Starting itempoints at 41
    ''' assumes the round header begins at position 1: its 39 characters plus vbLf put the next text
    ''' at 41. A section is treated as holding entries only when the next header starts more than 40
    ''' characters later.
    ''' </summary>
    Private Function loadpointsfile(ByVal filename As String)
        Dim roundpoints As Integer
        Dim itempoints As Integer
        Dim dailypoints As Integer
        Dim monthpoints As Integer
        Dim weeks As Integer
        Dim thecounter As Integer
        Dim spoints As Integer


        RTB_Points.Clear()
        If filename <> "" Then
            ' Removing the CRs leaves every line ending in vbLf alone, which the offsets and line
            ' searches below depend on.
            RTB_Points.Text = Replace(System.IO.File.ReadAllText(filename), vbCr, "")
            roundpoints = InStr(1, RTB_Points.Text, "============Round Points===============")
            dailypoints = InStr(1, RTB_Points.Text, "============Daily Points===============")
            monthpoints = InStr(1, RTB_Points.Text, "===========Monthly Points==============")
            weeks = InStr(1, RTB_Points.Text, "=========Week by Week Points============")
            ' With no week header, the monthly section runs to the end of the text, and the week
            ' box receives only the last character, which is cleared further down.
            If weeks < 1 Then weeks = RTB_Points.TextLength
            If roundpoints < 1 Or dailypoints < 1 Or monthpoints < 1 Then
                MsgBox("Error Unable to Load, Unsupported File")
            Else 'File is good so load it
                ' The arrays are wiped only after all three headers are found. An unsupported file
                ' leaves the current points in place, and ReSort_Points still saves them.
                Array.Clear(myarround, 0, myarround.Length)
                Array.Clear(myarround2, 0, myarround.Length)
                Array.Clear(myarrday, 0, myarrday.Length)
                Array.Clear(myarrday2, 0, myarrday2.Length)
                Array.Clear(myarrmonth, 0, myarrmonth.Length)
                Array.Clear(myarrmonth2, 0, myarrmonth2.Length)

                itempoints = 41

                If (dailypoints - roundpoints) > 40 Then 'There is more than one
                    thecounter = 0
                    ' Each entry is "name = score" followed by vbLf. The name runs up to " = ",
                    ' and the score runs from three characters later to the next vbLf and goes
                    ' through CInt, so a non-numeric score throws. thecounter indexes both arrays,
                    ' so more entries than the arrays can hold also throws.
                    While (itempoints < dailypoints)
                        spoints = InStr(itempoints, RTB_Points.Text, " = ")

                        tb_pointsmanual.Text = Mid(RTB_Points.Text, itempoints, spoints - itempoints)
                        myarround.SetValue(tb_pointsmanual.Text, thecounter)
                        itempoints = spoints + 3
                        spoints = InStr(itempoints, RTB_Points.Text, vbLf)
                        tb_pointsmanual.Text = Mid(RTB_Points.Text, itempoints, spoints - itempoints)
                        Dim Togame As Integer
                        Togame = CInt(tb_pointsmanual.Text)
                        myarround2.SetValue(Togame, thecounter)

                        itempoints = spoints + 1
                        thecounter = thecounter + 1
                    End While
                End If

                thecounter = 0
                ' Whether or not round entries were read, itempoints now sits on the daily header,
                ' so skipping its 39 characters and vbLf lands on the first daily entry.
                itempoints = itempoints + 40 'For the colon spaces and new line
                'end of loading round points from file now do others

                If (monthpoints - dailypoints) > 40 Then 'There is more than one
                    ' For example, with "Ann = 12\n" starting at 81, " = " is found at 84, giving
                    ' name "Ann". The score then runs from 87 up to the vbLf at 89, giving "12",
                    ' and the next entry starts at 90. When the loop finishes, itempoints sits on
                    ' the monthly header.
                    While (itempoints < monthpoints)
                        spoints = InStr(itempoints, RTB_Points.Text, " = ")

                        tb_pointsmanual.Text = Mid(RTB_Points.Text, itempoints, spoints - itempoints)
                        myarrday.SetValue(tb_pointsmanual.Text, thecounter)
                        itempoints = spoints + 3
                        spoints = InStr(itempoints, RTB_Points.Text, vbLf)
                        tb_pointsmanual.Text = Mid(RTB_Points.Text, itempoints, spoints - itempoints)
                        Dim Togame As Integer
                        Togame = CInt(tb_pointsmanual.Text)
                        myarrday2.SetValue(Togame, thecounter)

                        itempoints = spoints + 1
                        thecounter = thecounter + 1
                    End While
                End If

                thecounter = 0
                ' This makes the same 40-character step over the monthly header to its first
                ' entry.
                itempoints = itempoints + 40 'For the colon spaces and new line
                If (weeks - monthpoints) > 40 Then 'There is more than one
                    While (itempoints < weeks)
                        spoints = InStr(itempoints, RTB_Points.Text, " = ")

                        tb_pointsmanual.Text = Mid(RTB_Points.Text, itempoints, spoints - itempoints)
                        myarrmonth.SetValue(tb_pointsmanual.Text, thecounter)
                        itempoints = spoints + 3
                        spoints = InStr(itempoints, RTB_Points.Text, vbLf)
                        tb_pointsmanual.Text = Mid(RTB_Points.Text, itempoints, spoints - itempoints)
                        Dim Togame As Integer
                        Togame = CInt(tb_pointsmanual.Text)
                        myarrmonth2.SetValue(Togame, thecounter)

                        itempoints = spoints + 1
                        thecounter = thecounter + 1
                    End While
                End If
                RTB_weekbyweek.Clear()
                ' Everything from the week header onward is kept as it is, for savePointsfile to
                ' append on the next save.
                RTB_weekbyweek.Text = Mid(RTB_Points.Text, weeks)
                If RTB_weekbyweek.TextLength < 10 Then RTB_weekbyweek.Clear()

            End If

        End If

        ' Runs on every call, including for an empty filename or an unsupported file, so the
        ' points file is always rewritten from the current arrays.
        ReSort_Points()

    End Function

    ''' <summary>
    ''' Array.Sort uses the scores as keys and moves the names along with them in ascending order;
    ''' reversing both arrays puts the highest score first. For example, Bob 5 and Ann 12 become Ann
    ''' 12, Bob 5. Equal scores can come out in either order because this sort is not stable.
    ''' </summary>
    Private Function ReSort_Points()

        Array.Sort(myarround2, myarround)  ' Sort the player order
        Array.Reverse(myarround)
        Array.Reverse(myarround2)
        Array.Sort(myarrday2, myarrday)
        Array.Reverse(myarrday)
        Array.Reverse(myarrday2)
        Array.Sort(myarrmonth2, myarrmonth)
        Array.Reverse(myarrmonth)
        Array.Reverse(myarrmonth2)

        ' The displays must be rebuilt before saving, because savePointsfile writes the text of
        ' rtb_pointsday and rtb_pointsmonth, not the arrays.
        ShowPointsDay()
        ShowPointsMonth()

        savePointsfile(recoverpath & "\SlingoPoints.hps")

        Button_DP.Enabled = True
        Button_TieBreaker.Enabled = True


    End Function
    ''' <summary>
    ''' Slots with an empty name are skipped, so they are neither shown nor counted in Total_Day.
    ''' Each shown line is "name = score" plus vbLf, exactly the form loadpointsfile parses, so a
    ''' name containing " = " would not read back as written.
    ''' </summary>
    Private Function ShowPointsDay()
        rtb_pointsday.Clear()
        rtb_pointsday.SelectionAlignment = HorizontalAlignment.Center 'Center Text
        Dim LoopVar2 As Integer
        Total_Day = 0
        CB_Pointsday.Items.Clear()
        For LoopVar2 = 0 To myarrday.Length - 1
            tb_pointsmanual.Clear()
            ' tb_pointsmanual is only scratch space for turning array values into text.
            tb_pointsmanual.Text = myarrday.GetValue(LoopVar2)

            If tb_pointsmanual.Text <> ("") Then
                CB_Pointsday.Items.Add(tb_pointsmanual.Text)
                rtb_pointsday.AppendText(tb_pointsmanual.Text)
                rtb_pointsday.AppendText(" = ")
                tb_pointsmanual.Clear()
                Total_Day = Total_Day + myarrday2.GetValue(LoopVar2)
                tb_pointsmanual.Text = myarrday2.GetValue(LoopVar2)
                rtb_pointsday.AppendText(tb_pointsmanual.Text)
                rtb_pointsday.AppendText(vbLf)
            End If

        Next LoopVar2

        tb_pointsmanual.Clear()
        CB_Pointsday.Text = "Pick Avatar"
    End Function

    ''' <summary>
    ''' Works like ShowPointsDay on the monthly arrays, summing into Total_Month and filling
    ''' CB_Pointsmonth.
    ''' </summary>
    Private Function ShowPointsMonth()
        rtb_pointsmonth.Clear()
        rtb_pointsmonth.SelectionAlignment = HorizontalAlignment.Center
        Dim LoopVar2 As Integer
        Total_Month = 0
        CB_Pointsmonth.Items.Clear()

        For LoopVar2 = 0 To myarrmonth.Length - 1
            tb_pointsmanual.Clear()
            tb_pointsmanual.Text = myarrmonth.GetValue(LoopVar2)

            If tb_pointsmanual.Text <> ("") Then
                CB_Pointsmonth.Items.Add(tb_pointsmanual.Text)
                rtb_pointsmonth.AppendText(tb_pointsmanual.Text)
                rtb_pointsmonth.AppendText(" = ")
                tb_pointsmanual.Clear()
                Total_Month = Total_Month + myarrmonth2.GetValue(LoopVar2)
                tb_pointsmanual.Text = myarrmonth2.GetValue(LoopVar2)
                rtb_pointsmonth.AppendText(tb_pointsmanual.Text)
                rtb_pointsmonth.AppendText(vbLf)
            End If
        Next LoopVar2

        tb_pointsmanual.Clear()
        ' The prompt text is set after the items are refilled, so no name appears selected.
        CB_Pointsmonth.Text = "Pick Avatar"
    End Function

End Class
