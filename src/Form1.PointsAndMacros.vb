' Keeps day and month scores in two pairs of parallel arrays: myarrday and myarrmonth hold avatar
' names, and myarrday2 and myarrmonth2 hold each name's score at the same index. The three view
' buttons act as a selector, and the add, change, say and move handlers act on whichever view's
' button is disabled. Every score change is announced through DapiSpeak and then ReSort_Points is
' called. The speaking routines split text at line feeds and busy-wait until interval milliseconds
' have passed since the shared field t0, using t2 as the clock. Macros live in MacroArray and are
' saved and loaded as one text in which each entry follows a marker "@~@n@~@".
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "Points"
    '***************************************************

    ' *****Functions and routines that deal with points

#Region "Allocate Points"

    ''' <summary>
    ''' Adds NUD_manualadd to the day score of the avatar typed in tb_pointsmanual, or creates a day
    ''' entry for it. For example, a stored 7 with an added 3 becomes 10 and is announced as changed
    ''' "from 7 to 10".
    ''' </summary>
    Private Function Manual_add_score_day() 'Adds points manually
        Dim newpoints, oldpoints As String
        ' An empty name stops the routine before any array is touched.
        If tb_pointsmanual.Text = "" Then
            MsgBox("No Avatar Selected")
            Exit Function
        End If
        ' IndexOf returns -1 when the name is not yet among today's names, which selects the
        ' new-entry branch.
        Dim index As Integer = Array.IndexOf(myarrday, tb_pointsmanual.Text)
        If index > -1 Then
            Dim add, oldadd, newadd As Integer

            add = Convert.ToInt32(NUD_manualadd.Value)

            ' GetValue returns Object, and with Option Strict Off it is converted implicitly to
            ' Integer.
            oldadd = myarrday2.GetValue(index)
            newadd = add + oldadd
            newpoints = CStr(newadd)
            oldpoints = CStr(oldadd)
            Dim x As String = "Todays Points for " & tb_pointsmanual.Text & " have been Manually Changed from " & oldpoints & " to " & newpoints
            DapiSpeak(x, 5000)
            myarrday2.SetValue(newadd, index)
        Else
            Dim score As Integer
            ' A new avatar takes the first slot still holding Nothing. Its name and score are
            ' written at that same index so the two arrays stay paired.
            index = Array.IndexOf(myarrday, Nothing)
            myarrday.SetValue(tb_pointsmanual.Text, index)
            score = Convert.ToInt32(NUD_manualadd.Value)
            myarrday2.SetValue(score, index)
            newpoints = CStr(score)
            Dim xy As String = tb_pointsmanual.Text & " " & "Has been Manually added to Today" & " " & "with" & " " & newpoints & " " & "Points"
            DapiSpeak(xy, 5000)

        End If

        ' Runs after both branches, so the display is refreshed whether a score was raised or an
        ' avatar was added.
        ReSort_Points()

    End Function

    ''' <summary>
    ''' Month counterpart of Manual_add_score_day, with the same steps applied to the myarrmonth and
    ''' myarrmonth2 pair.
    ''' </summary>
    Private Function Manual_add_month() 'Adds points manually to a month
        Dim newpoints, oldpoints As String
        If tb_pointsmanual.Text = "" Then
            MsgBox("No Avatar Selected")
            Exit Function
        End If
        Dim index As Integer = Array.IndexOf(myarrmonth, tb_pointsmanual.Text)
        If index > -1 Then
            Dim add, oldadd, newadd As Integer

            add = Convert.ToInt32(NUD_manualadd.Value)

            oldadd = myarrmonth2.GetValue(index)
            newadd = add + oldadd
            newpoints = CStr(newadd)
            oldpoints = CStr(oldadd)
            Dim x As String = "The Monthly Points for " & tb_pointsmanual.Text & " have been Manually Changed from " & oldpoints & " to " & newpoints
            DapiSpeak(x, 5000)
            myarrmonth2.SetValue(newadd, index)
        Else
            Dim score As Integer
            index = Array.IndexOf(myarrmonth, Nothing)
            myarrmonth.SetValue(tb_pointsmanual.Text, index)
            score = Convert.ToInt32(NUD_manualadd.Value)
            myarrmonth2.SetValue(score, index)
            newpoints = CStr(score)
            Dim xy As String = tb_pointsmanual.Text & " " & "Has been Manually added to The Monthly Score with" & " " & newpoints & " " & "Points"
            DapiSpeak(xy, 5000)

        End If

        ReSort_Points()

    End Function

#End Region

    ''' <summary>
    ''' Only the view whose button is disabled is acted on, and Button_pointsday_Click and
    ''' Button_pointsmonth_Click keep at most one of them disabled. In the week-by-week view neither
    ''' routine runs.
    ''' </summary>
    Private Sub Button_addpoints_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_addpoints.Click          ' Add the current manual score
        Button_addpoints.Enabled = False
        If Button_pointsday.Enabled = False Then
            Manual_add_score_day()
        End If
        If Button_pointsmonth.Enabled = False Then
            Manual_add_month()
        End If
        Button_addpoints.Enabled = True
    End Sub

    ''' <summary>
    ''' Replaces the selected avatar's day score with NUD_pointschange instead of adding to it. The
    ''' placeholder "Pick Avatar" exits early, and an unknown name leaves the arrays untouched but
    ''' still re-sorts.
    ''' </summary>
    Private Function ChangeDayScore()
        Dim oldscore, newscore As String
        Dim avatarname As String = CB_Pointsday.Text
        If CB_Pointsday.Text = "Pick Avatar" Then Exit Function
        Dim index As Integer = Array.IndexOf(myarrday, avatarname)
        If index > -1 Then
            Dim score As Integer = Convert.ToInt32(NUD_pointschange.Value)
            newscore = CStr(score)
            ' The stored Integer is converted to String implicitly for the spoken message.
            oldscore = myarrday2.GetValue(index)
            Dim x As String = "Todays Points for " & avatarname & " have been Manually Changed from " & oldscore & " to " & newscore
            DapiSpeak(x, 5000)
            myarrday2.SetValue(score, index)
        End If

        ReSort_Points()

    End Function

    Private Function ChangeMonthScore()
        Dim oldscore, newscore As String
        Dim avatarname As String = CB_Pointsmonth.Text
        If CB_Pointsmonth.Text = "Pick Avatar" Then Exit Function
        Dim index As Integer = Array.IndexOf(myarrmonth, avatarname)
        If index > -1 Then
            Dim score As Integer = Convert.ToInt32(NUD_pointschange.Value)
            newscore = CStr(score)
            oldscore = myarrmonth2.GetValue(index)
            Dim x As String = "The Monthly Points for " & avatarname & " have been Manually Changed from " & oldscore & " to " & newscore
            DapiSpeak(x, 5000)
            myarrmonth2.SetValue(score, index)
        End If

        ReSort_Points()

    End Function

    ''' <summary>
    ''' Dispatches to the active view the same way Button_addpoints_Click does.
    ''' </summary>
    Private Sub Button_changepoints_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_changepoints.Click

        Button_changepoints.Enabled = False
        If Button_pointsday.Enabled = False Then ChangeDayScore()
        If Button_pointsmonth.Enabled = False Then ChangeMonthScore()
        Button_changepoints.Enabled = True

    End Sub


    ''' <summary>
    ''' Preloads NUD_pointschange with the chosen avatar's current day score, so a change starts
    ''' from the existing value.
    ''' </summary>
    Private Sub CB_Pointsday_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Pointsday.SelectedIndexChanged
        Dim avatarname As String = CB_Pointsday.Text
        If CB_Pointsday.Text = "Pick Avatar" Then Exit Sub
        Dim index As Integer = Array.IndexOf(myarrday, avatarname)
        If index > -1 Then
            Dim score As Integer = myarrday2.GetValue(index)
            NUD_pointschange.Value = score
        End If

    End Sub

    Private Sub CB_Pointsmonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Pointsmonth.SelectedIndexChanged
        Dim avatarname As String = CB_Pointsmonth.Text
        If CB_Pointsmonth.Text = "Pick Avatar" Then Exit Sub
        Dim index As Integer = Array.IndexOf(myarrmonth, avatarname)
        If index > -1 Then
            Dim score As Integer = myarrmonth2.GetValue(index)
            NUD_pointschange.Value = score
        End If

    End Sub

    ''' <summary>
    ''' The three view buttons behave like a radio group: the clicked one is disabled and the others
    ''' are enabled. Other handlers read that disabled state to find the active view, and moving
    ''' points is offered only here.
    ''' </summary>
    Private Sub Button_pointsday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_pointsday.Click
        ' Actions to take if displaying the points for day
        rtb_pointsday.BringToFront()
        CB_Pointsday.BringToFront()
        CB_Pointsday.Enabled = True
        Button_pointsday.Enabled = False
        Button_pointsmonth.Enabled = True
        Button_pointsWBW.Enabled = True
        button_movepoints.Text = "Add to Month"
        button_movepoints.Enabled = True
    End Sub

    Private Sub Button_pointsmonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_pointsmonth.Click
        ' Actions to take if displaying the points for a month
        rtb_pointsmonth.BringToFront()
        CB_Pointsmonth.BringToFront()
        CB_Pointsmonth.Enabled = True
        Button_pointsday.Enabled = True
        Button_pointsmonth.Enabled = False
        button_movepoints.Text = ""
        button_movepoints.Enabled = False
        Button_pointsWBW.Enabled = True

    End Sub

    ''' <summary>
    ''' The week view leaves both the day and month buttons enabled, so the add, change, say and
    ''' move handlers do nothing while it is shown.
    ''' </summary>
    Private Sub Button_pointsWBW_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_pointsWBW.Click
        ' Actions to take if displaying the points week by week
        RTB_weekbyweek.BringToFront()
        CB_Pointsmonth.Enabled = False
        CB_Pointsday.Enabled = False
        Button_pointsday.Enabled = True
        Button_pointsmonth.Enabled = True
        Button_pointsWBW.Enabled = False
        button_movepoints.Text = ""
        button_movepoints.Enabled = False
    End Sub

    ''' <summary>
    ''' Speaks a heading and then each line of rtb_pointsday, pausing interval milliseconds after
    ''' each. The whole form is disabled meanwhile, and text shorter than 4 characters counts as no
    ''' points.
    ''' </summary>
    Private Function say_daypoints() 'sends the points to vzones
        Dim t1 As TimeSpan
        Me.Enabled = False
        If DapiIsVZThere() = False Then
            MsgBox("VZones is not running")
        ElseIf rtb_pointsday.TextLength < 4 Then
            MsgBox("Error, No Points to Say")
        Else
            t0 = Now
            Dim strX As String = "Points For Today"
            DapiSpeak(strX, 5000)
            t2 = Now
            t1 = t2.Subtract(t0)
            ' Busy-waits on the UI thread until interval milliseconds have passed since t0.
            Do While t1.TotalMilliseconds < interval
                t2 = Now
                t1 = t2.Subtract(t0)
            Loop
            ' start is a 1-based character position, matching InStr and Mid.
            Dim start As Object = 1
            Dim StartNew As Object
            While start < rtb_pointsday.TextLength
                t0 = Now
                ' Each line runs from start up to the next line feed. For "Bob 5" & Chr(10) & "Ann
                ' 3" & Chr(10) (length 12): start 1 finds 6 and gives "Bob 5", start 7 finds 12
                ' and gives "Ann 3", and start 13 ends the loop.
                StartNew = InStr(start, rtb_pointsday.Text, Chr(10))
                strX = Mid(rtb_pointsday.Text, start, StartNew - start)
                DapiSpeak(strX, 5000)
                t2 = Now
                t1 = t2.Subtract(t0)
                Do While t1.TotalMilliseconds < interval
                    t2 = Now
                    t1 = t2.Subtract(t0)
                Loop
                ' Steps past the line feed to the start of the next line.
                start = StartNew + 1
            End While
            strX = " ++ End of Points ++ "
            DapiSpeak(strX, 5000)
        End If

        Me.Enabled = True
    End Function

    ''' <summary>
    ''' Month counterpart of say_daypoints, reading rtb_pointsmonth with its own heading.
    ''' </summary>
    Private Function say_monthpoints() 'sends the points to vzones
        Dim t1 As TimeSpan
        Me.Enabled = False
        If DapiIsVZThere() = False Then
            MsgBox("VZones is not running")
        ElseIf rtb_pointsmonth.TextLength < 4 Then
            MsgBox("Error, No Points to Say")
        Else
            t0 = Now
            Dim strX As String = "Total Points for this Month"
            DapiSpeak(strX, 5000)
            t2 = Now
            t1 = t2.Subtract(t0)
            Do While t1.TotalMilliseconds < interval
                t2 = Now
                t1 = t2.Subtract(t0)
            Loop
            Dim start As Object = 1
            Dim StartNew As Object
            While start < rtb_pointsmonth.TextLength
                t0 = Now
                StartNew = InStr(start, rtb_pointsmonth.Text, Chr(10))
                strX = Mid(rtb_pointsmonth.Text, start, StartNew - start)
                DapiSpeak(strX, 5000)
                t2 = Now
                t1 = t2.Subtract(t0)
                Do While t1.TotalMilliseconds < interval
                    t2 = Now
                    t1 = t2.Subtract(t0)
                Loop
                start = StartNew + 1
            End While
            strX = " ++ End of Points ++ "
            DapiSpeak(strX, 5000)
        End If

        Me.Enabled = True
    End Function

    Private Sub Button_saypoints_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_saypoints.Click
        Button_saypoints.Enabled = False
        If Button_pointsday.Enabled = False Then
            say_daypoints()
        End If
        If Button_pointsmonth.Enabled = False Then
            say_monthpoints()
        End If
        Button_saypoints.Enabled = True
    End Sub

    ''' <summary>
    ''' Acts only in the day view. After the move, PerformClick switches to the month view so the
    ''' merged totals are shown.
    ''' </summary>
    Private Sub button_movepoints_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles button_movepoints.Click

        If Button_pointsday.Enabled = False Then ' We are viewing the days points
            Day_to_month()
            Button_pointsmonth.PerformClick()    ' Calls Button_Pointsmonth_Click too.
        End If
    End Sub

    ''' <summary>
    ''' After a Yes, archives the day text under a timestamped header in RTB_weekbyweek. It then
    ''' adds every day score into the month arrays and empties the day arrays.
    ''' </summary>
    Private Function Day_to_month()
        Dim result As Integer
        result = MsgBox("Are You Sure you want to Move the Points to the Monthly Total ?", MsgBoxStyle.YesNo)
        If result = MsgBoxResult.Yes Then
            ' The same threshold as the say routines: fewer than 4 characters counts as nothing to
            ' archive.
            If rtb_pointsday.TextLength > 3 Then
                addedOn = Now
                RTB_weekbyweek.AppendText("=========Week by Week Points============")
                RTB_weekbyweek.AppendText(Chr(13) & Chr(10))
                RTB_weekbyweek.AppendText("====== Added on " & addedOn & " ======")
                RTB_weekbyweek.AppendText(Chr(13) & Chr(10))
                RTB_weekbyweek.AppendText(rtb_pointsday.Text)
            End If
            For i As Integer = 0 To myarrday.Length - 1
                ' tb_pointsmanual is reused to hold the current name and is cleared afterwards. An
                ' empty slot shows as "" and is skipped.
                tb_pointsmanual.Clear()
                tb_pointsmanual.Text = myarrday.GetValue(i)

                If tb_pointsmanual.Text = "" Then
                    Continue For
                End If

                ' An avatar already in the month gets its day score added, for example 4 added to
                ' 10 gives 14.
                Dim index As Integer = Array.IndexOf(myarrmonth, tb_pointsmanual.Text)
                If index > -1 Then
                    Dim score, oldscore As Integer
                    score = myarrday2.GetValue(i)
                    oldscore = myarrmonth2.GetValue(index)
                    score = score + oldscore
                    myarrmonth2.SetValue(score, index)
                Else
                    Dim score As Integer
                    ' An avatar new to the month takes the first free month slot, with name and
                    ' score at the same index.
                    index = Array.IndexOf(myarrmonth, Nothing)
                    myarrmonth.SetValue(tb_pointsmanual.Text, index)
                    score = myarrday2.GetValue(i)
                    myarrmonth2.SetValue(score, index)
                End If
            Next i
            tb_pointsmanual.Clear()
            ' Clearing sets names back to Nothing and scores to 0, so IndexOf(Nothing) finds these
            ' slots free for the next day.
            Array.Clear(myarrday, 0, myarrday.Length)
            Array.Clear(myarrday2, 0, myarrday2.Length)
            ReSort_Points()

        End If
    End Function

    ''' <summary>
    ''' Lets the user pick an .hps file and passes its path to loadpointsfile.
    ''' </summary>
    Private Sub Button_Loadpoints_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Loadpoints.Click
        Dim recoverPointsDialog As New System.Windows.Forms.OpenFileDialog()

        recoverPointsDialog.DefaultExt = "*.hps"
        recoverPointsDialog.Filter = "Fenbedex's Points Files|*.hps"

        ' And, not AndAlso, so both conditions are evaluated.
        If recoverPointsDialog.ShowDialog = System.Windows.Forms.DialogResult.OK And recoverPointsDialog.FileName.Length > 0 Then
            loadpointsfile(recoverPointsDialog.FileName)
        End If

    End Sub
    ''' <summary>
    ''' Save counterpart of Button_Loadpoints_Click, passing the chosen path to savePointsfile.
    ''' </summary>
    Private Sub Button_savepoints_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_savepoints.Click
        Dim savePointsDialog As New System.Windows.Forms.SaveFileDialog()
        ' Default file extension
        savePointsDialog.DefaultExt = "*.hps"
        savePointsDialog.Filter = "Fenbedex's Points Files|*.hps"

        If savePointsDialog.ShowDialog = System.Windows.Forms.DialogResult.OK And savePointsDialog.FileName.Length > 0 Then
            savePointsfile(savePointsDialog.FileName)
        End If
    End Sub


#End Region

#Region "Macros"

    ''' <summary>
    ''' Speaks macro MacroNo one line at a time, pausing interval milliseconds after each non-empty
    ''' line. When CheckBox1 is checked and TextBox3 has text, each line goes through DapiESP with
    ''' TextBox3.Text as its first argument instead of DapiSpeak.
    ''' </summary>
    Private Function SayMacro(ByVal MacroNo As Integer)
        Dim Macro As String
        Dim strX As String
        Dim t1 As TimeSpan
        Me.Enabled = False
        ' Under Option Strict Off, a Nothing or empty entry compares equal to Nothing, so either
        ' case shows "No Macro to Say".
        If MacroArray.GetValue(MacroNo) <> Nothing Then
            Macro = MacroArray.GetValue(MacroNo)
            If DapiIsVZThere() = False Then
                MsgBox("VZones is not running")
            Else
                Dim StartPos As Integer = 1
                ' Starts above zero only so the loop condition holds on the first pass.
                Dim EndPos As Integer = 2
                Do While StartPos < Macro.Length + 1 And EndPos > 0
                    EndPos = InStr(StartPos, Macro, Chr(10))
                    If EndPos > 0 Then
                        ' Consecutive line feeds give zero-length lines, which are skipped without
                        ' a pause.
                        If EndPos - StartPos > 0 Then
                            t0 = Now
                            If CheckBox1.Checked = False Or TextBox3.TextLength < 1 Then
                                strX = Mid(Macro, StartPos, EndPos - StartPos)
                                DapiSpeak(strX, 60000)
                            Else
                                DapiESP(TextBox3.Text, Mid(Macro, StartPos, EndPos - StartPos), 60000)
                            End If
                            t2 = Now
                            t1 = t2.Subtract(t0)
                            Do While t1.TotalMilliseconds < interval
                                t2 = Now
                                t1 = t2.Subtract(t0)
                            Loop

                        End If
                    Else
                        ' Handles the text after the last line feed. For "Hi" & Chr(10) & "Bye":
                        ' EndPos 3 speaks "Hi", then StartPos 4 finds no line feed and "Bye" is
                        ' spoken here.
                        If Mid(Macro, StartPos, 1) <> (Chr(10)) Then
                            t0 = Now
                            If CheckBox1.Checked = False Or TextBox3.TextLength < 1 Then
                                strX = Mid(Macro, StartPos)
                                DapiSpeak(strX, 60000)
                            Else
                                DapiESP(TextBox3.Text, Mid(Macro, StartPos), 60000)
                            End If
                            t2 = Now
                            t1 = t2.Subtract(t0)
                            Do While t1.TotalMilliseconds < interval
                                t2 = Now
                                t1 = t2.Subtract(t0)
                            Loop
                        End If
                    End If
                    ' After the final segment EndPos is 0, so StartPos becomes 1, but the EndPos >
                    ' 0 condition ends the loop.
                    StartPos = EndPos + 1

                Loop
            End If
        Else
            MsgBox("No Macro to Say")
        End If

        Me.Enabled = True
    End Function

    Private Function SaveMacrostofile(ByVal filename As String)
        Dim i As Integer
        Dim contents As String
        Dim myarrindex As String = "0"

        Do While i < MacroArray.Length
            ' contents starts as Nothing, which & treats as an empty string.
            contents = contents & "@~@" & myarrindex & "@~@"
            If MacroArray.GetValue(i) <> Nothing Then
                contents = contents + MacroArray.GetValue(i)
            Else
                contents = contents + "Macro " & myarrindex
            End If
            i = i + 1
            myarrindex = CStr(i)
        Loop
        myarrindex = CStr(i)
        contents = contents & "@~@" & myarrindex & "@~@"

        ' FileMode.Create replaces any existing file, and WriteLine adds a line break after the
        ' closing marker.
        Dim fs As New System.IO.FileStream(filename, System.IO.FileMode.Create)
        Dim sw As System.IO.StreamWriter
        sw = New System.IO.StreamWriter(fs)
        sw.WriteLine(contents)
        sw.Close()
        fs.Close()

    End Function

    ''' <summary>
    ''' Reads the whole file, then takes each entry as the text between one marker and the next.
    ''' Entry 0 lies between the start and marker 1, entry 1 between markers 1 and 2, and so on up
    ''' to the closing marker that SaveMacrostofile writes.
    ''' </summary>
    Private Function LoadMacrosFromfile(ByVal filename As String)
        Dim i As Integer = 0
        Dim myarrindex As String = "1"
        Dim nextindex As Integer = 1
        Dim currentindex As Integer
        Dim fs As New System.IO.FileStream(filename, System.IO.FileMode.Open)
        Dim sr As System.IO.StreamReader
        Dim contents As String, SeparatorText As String
        Dim SprtSize As Integer

        sr = New System.IO.StreamReader(fs)
        contents = sr.ReadToEnd()
        sr.Close()
        fs.Close()

        SeparatorText = "@~@" & myarrindex & "@~@"
        currentindex = InStr(nextindex, contents, SeparatorText)
        SprtSize = SeparatorText.Length
        Do While i < MacroArray.Length

            ' In "@~@0@~@A@~@1@~@..." marker 1 is at position 9, so Mid(contents, 1 + 7, 9 - 1 -
            ' 7) gives "A".
            MacroArray.SetValue(Mid(contents, nextindex + SprtSize, currentindex - nextindex - SprtSize), i)
            i = i + 1
            myarrindex = CStr(i + 1)
            ' The length is taken before SeparatorText moves on, so it is that of the marker
            ' preceding the next entry. This matters once indexes reach two digits and markers
            ' grow from 7 to 8 characters.
            SprtSize = SeparatorText.Length
            SeparatorText = "@~@" & myarrindex & "@~@"
            nextindex = currentindex
            currentindex = InStr(nextindex, contents, SeparatorText)

        Loop
        ' The editor shows macro 1, since the buttons and tooltips use entries 1 to 8.
        NumericUpDown2.Value = 1
        RichTextBox2.Text = MacroArray.GetValue(1)
        GroupBox_Macro.Text = "Macro 1"
        SetMacroToolTips()

    End Function

    ''' <summary>
    ''' Returns the macro's first line, up to 30 characters, for use as a tooltip. A line feed at
    ''' position 12 gives the first 11 characters, and one at 40 gives the first 30. A leading line
    ''' feed gives " ", and an empty entry gives "MacroEmpty".
    ''' </summary>
    Private Function ToolTipText(ByVal MacroNo As Integer)
        Dim i As Integer
        Dim myMacro As String = MacroArray.GetValue(MacroNo)
        i = InStr(myMacro, Chr(10))

        If i > 30 Then
            Return Mid(myMacro, 1, 30)
        ElseIf i <> 0 Then
            If i = 1 Then
                Return " "
            Else
                Return Mid(myMacro, 1, i - 1)
            End If
        Else
            If Len(myMacro) > 30 Then Return Mid(myMacro, 1, 30)
            If Len(myMacro) > 0 Then Return myMacro
            Return "MacroEmpty"
        End If
    End Function

    ''' <summary>
    ''' Hides the macro editor and restores the basic layout when MI_ViewBasic is checked.
    ''' </summary>
    Private Sub Button_MacroExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_MacroExit.Click
        GroupBox_Macro.Enabled = False
        GroupBox_Macro.SendToBack()
        If Me.MI_ViewBasic.Checked = True Then
            BasicDisplay()
        End If

    End Sub

    ''' <summary>
    ''' Button n shows the tooltip for entry n, so entry 0 is never used here.
    ''' </summary>
    Private Function SetMacroToolTips()
        ToolTip1.SetToolTip(Button_macro1, ToolTipText(1))
        ToolTip1.SetToolTip(Button_macro2, ToolTipText(2))
        ToolTip1.SetToolTip(Button_macro3, ToolTipText(3))
        ToolTip1.SetToolTip(Button_macro4, ToolTipText(4))
        ToolTip1.SetToolTip(Button_macro5, ToolTipText(5))
        ToolTip1.SetToolTip(Button_macro6, ToolTipText(6))
        ToolTip1.SetToolTip(Button_macro7, ToolTipText(7))
        ToolTip1.SetToolTip(Button_macro8, ToolTipText(8))
    End Function

    ''' <summary>
    ''' Stores the editor text at the index chosen in NumericUpDown2, then saves the whole array to
    ''' a file under recoverpath and refreshes the tooltips.
    ''' </summary>
    Private Sub Button_SaveMacros_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_SaveMacros.Click
        Dim index As Integer = NumericUpDown2.Value
        MacroArray.SetValue(RichTextBox2.Text, index)
        SaveMacrostofile(recoverpath + "\SlingoHost.file")
        SetMacroToolTips()
    End Sub

#End Region


End Class
