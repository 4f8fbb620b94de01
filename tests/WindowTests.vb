Imports SlingoHost

Public Class WindowTests

    <Fact>
    Public Sub StartUp_opens_through_Sub_Main_and_writes_the_macro_file()
        Session.Run(Sub(s)
                        Dim seen As Boolean
                        ' Form1.Main runs its own message loop and returns only when the window
                        ' closes, so this timer checks and closes from inside that loop after 200
                        ' ms.
                        Dim closer As New System.Windows.Forms.Timer With {.Interval = 200}
                        AddHandler closer.Tick, Sub()
                                                    closer.Stop()
                                                    ' The macro file must already exist while the window
                                                    ' is open.
                                                    seen = File.Exists(Path.Combine(s.Folder, "SlingoHost.file"))
                                                    ' Yes is queued first because closing asks for
                                                    ' confirmation, which the session's answerer then
                                                    ' presses.
                                                    s.Answers.Enqueue("Yes")
                                                    Application.OpenForms(0).Close()
                                                End Sub
                        closer.Start()
                        Form1.Main()
                        Assert.True(seen)
                        Assert.Contains("Are you sure you want to Exit ?", s.Messages)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Exit_asks_No_keeps_the_window_Yes_closes_it()
        Session.Run(Sub(s)
                        s.Open()
                        ' No keeps the window open, and the pump gives the answerer time to press
                        ' it before the asserts.
                        s.Answers.Enqueue("No")
                        s.Form.MI_exit.PerformClick()
                        s.Pump(100)
                        Assert.Equal("Are you sure you want to Exit ?", s.Messages.Last())
                        Assert.True(s.Form.Visible)
                        s.Answers.Enqueue("Yes")
                        s.Form.MI_exit.PerformClick()
                        s.Pump(100)
                        Assert.True(s.Form.IsDisposed)
                    End Sub)
    End Sub

    <Fact>
    Public Sub About_disables_the_window_until_it_closes()
        Session.Run(Sub(s)
                        s.Open()
                        s.Form.MI_About.PerformClick()
                        Dim about As Form = Application.OpenForms.OfType(Of About)().Single()
                        Assert.Equal("About Slingo Hoster v1.06 - Last Updated 28th July 2007", about.Text)
                        ' While About is open the main window is disabled. Pressing About's only
                        ' button closes it and enables the window again.
                        Assert.False(s.Form.Enabled)
                        about.Controls.OfType(Of Button)().Single().PerformClick()
                        s.Pump(100)
                        Assert.True(s.Form.Enabled)
                    End Sub)
    End Sub

    <Fact>
    Public Sub View_Basic_and_Normal_size_the_window_and_are_saved()
        Session.Run(Sub(s)
                        s.Open()
                        ' Basic view sizes the client area to the GB_BasicSize group box and
                        ' writes the choice to SlingoHost.hsf with an LF line end, so reopening
                        ' starts in basic view.
                        s.Form.MI_ViewBasic.PerformClick()
                        Assert.Equal(s.Form.GB_BasicSize.Size, s.Form.ClientSize)
                        Assert.Contains("Basic View = True" & vbLf, File.ReadAllText(Path.Combine(s.Folder, "SlingoHost.hsf")))
                        s.Close()
                        s.Open()
                        Assert.Equal(s.Form.GB_BasicSize.Size, s.Form.ClientSize)
                        s.Form.MI_ViewNormal.PerformClick()
                        Assert.Equal(s.Form.GB_NormalSize.Size, s.Form.ClientSize)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Macros_are_edited_saved_said_and_ESPd()
        Session.Run(Sub(s)
                        s.Open()
                        s.Form.MI_EditMacros.PerformClick()
                        ' Slot 3 is chosen before the text is saved. The blank middle line is kept
                        ' in the stored macro but is not spoken.
                        s.Form.NumericUpDown2.Value = 3
                        s.Form.RichTextBox2.Text = "Hi all" & vbLf & vbLf & "Bye"
                        s.Form.Button_SaveMacros.PerformClick()
                        ' The tooltip shows the macro's first line.
                        Assert.Equal("Hi all", s.Form.ToolTip1.GetToolTip(s.Form.Button_macro3))
                        s.Form.Button_macro3.PerformClick()
                        Assert.EndsWith("Hoster: Hi all" & vbCrLf & "Hoster: Bye" & vbCrLf, s.Chat())
                        ' With CheckBox1 checked, the macro goes out as ESPs to the name in
                        ' TextBox3 instead of being said.
                        s.Form.CheckBox1.Checked = True
                        s.Form.TextBox3.Text = "Alice"
                        s.Form.Button_macro3.PerformClick()
                        Assert.EndsWith("ESP to Alice: Hi all" & vbCrLf & "ESP to Alice: Bye" & vbCrLf, s.Chat())
                        s.Form.NumericUpDown2.Value = 5
                        ' Saving empty text marks slot 5 MacroEmpty, and pressing that button
                        ' gives a message instead of speaking.
                        s.Form.RichTextBox2.Text = ""
                        s.Form.Button_SaveMacros.PerformClick()
                        Assert.Equal("MacroEmpty", s.Form.ToolTip1.GetToolTip(s.Form.Button_macro5))
                        s.Form.Button_macro5.PerformClick()
                        Assert.Equal("No Macro to Say", s.Messages.Last())
                        s.Close()
                        s.Open()
                        ' After a restart slot 3 keeps its LF-separated text, while slots never
                        ' edited hold the default "Macro" and their number, which is said as it
                        ' stands.
                        Assert.Equal("Hi all" & vbLf & vbLf & "Bye", Form1.MacroArray(3))
                        Assert.Equal("Macro 2", Form1.MacroArray(2))
                        s.Form.Button_macro8.PerformClick()
                        Assert.EndsWith("Hoster: Macro 8" & vbCrLf, s.Chat())
                    End Sub)
    End Sub

    <Fact>
    Public Sub Settings_saved_on_Exit_come_back_at_the_next_start()
        Session.Run(Sub(s)
                        s.Open()
                        s.Form.MI_EditSettings.PerformClick()
                        ' Each setting changed here is saved when the settings view is left and
                        ' the window closed, and reopening must restore every one.
                        s.Form.delay_num.SelectedIndex = 2
                        s.Form.delay_ESP.SelectedIndex = 9
                        s.Form.CB_AlwaysOnTop.Checked = True
                        s.Form.CB_10SecReminder.Checked = True
                        For Each box As CheckBox In {s.Form.CB_20SecReminder, s.Form.CB_ListDevils, s.Form.CB_JokerBonus, s.Form.CB_FilledCards, s.Form.CB_BackupFail}
                            box.Checked = False
                        Next
                        s.Form.NUD_ListTopPlayers.Value = 7
                        s.Form.Button_ExitSettings.PerformClick()
                        s.Close()
                        s.Open()
                        Assert.Equal(2, s.Form.delay_num.SelectedIndex)
                        Assert.Equal(9, s.Form.delay_ESP.SelectedIndex)
                        ' Always on top must take effect on the form itself, not only in its check
                        ' box.
                        Assert.True(s.Form.CB_AlwaysOnTop.Checked And s.Form.TopMost And s.Form.CB_10SecReminder.Checked)
                        Assert.False(s.Form.CB_20SecReminder.Checked Or s.Form.CB_ListDevils.Checked Or s.Form.CB_JokerBonus.Checked Or s.Form.CB_FilledCards.Checked Or s.Form.CB_BackupFail.Checked)
                        Assert.Equal(7D, s.Form.NUD_ListTopPlayers.Value)
                        ' The top-players count also renames its menu item.
                        Assert.Equal("List Top 7 Players", s.Form.MI_ListTopPlayers.Text)
                    End Sub)
    End Sub

End Class
