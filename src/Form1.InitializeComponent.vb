Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"4 Corners", "1000100000000000000010001"}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"H Game", "1111100100001000010011111"}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Lucky 7", "1000110010101001100010000"}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"S for Slingo", "1110110101101011010110111"}, -1)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"X Game", "1000101010001000101010001"}, -1)
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.delay_num = New System.Windows.Forms.ComboBox
        Me.Group_regular = New System.Windows.Forms.GroupBox
        Me.Button_pointsday = New System.Windows.Forms.Button
        Me.Button_pointsWBW = New System.Windows.Forms.Button
        Me.button_movepoints = New System.Windows.Forms.Button
        Me.tb_pointsmanual = New System.Windows.Forms.TextBox
        Me.Button_pointsmonth = New System.Windows.Forms.Button
        Me.Button_saypoints = New System.Windows.Forms.Button
        Me.CM_ListTopPlayers = New System.Windows.Forms.ContextMenu
        Me.MI_ListTopPlayers = New System.Windows.Forms.MenuItem
        Me.CB_Pointsday = New System.Windows.Forms.ComboBox
        Me.CB_Pointsmonth = New System.Windows.Forms.ComboBox
        Me.NUD_manualadd = New System.Windows.Forms.NumericUpDown
        Me.Button_changepoints = New System.Windows.Forms.Button
        Me.Button_addpoints = New System.Windows.Forms.Button
        Me.Button_Loadpoints = New System.Windows.Forms.Button
        Me.Button_savepoints = New System.Windows.Forms.Button
        Me.rtb_pointsday = New System.Windows.Forms.RichTextBox
        Me.rtb_pointsmonth = New System.Windows.Forms.RichTextBox
        Me.RTB_weekbyweek = New System.Windows.Forms.RichTextBox
        Me.RTB_Points = New System.Windows.Forms.RichTextBox
        Me.NUD_pointschange = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox_Macro = New System.Windows.Forms.GroupBox
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox
        Me.Button_MacroExit = New System.Windows.Forms.Button
        Me.Button_SaveMacros = New System.Windows.Forms.Button
        Me.Button_macro1 = New System.Windows.Forms.Button
        Me.Button_macro2 = New System.Windows.Forms.Button
        Me.Button_macro3 = New System.Windows.Forms.Button
        Me.Button_macro4 = New System.Windows.Forms.Button
        Me.Button_macro5 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button_DP = New System.Windows.Forms.Button
        Me.CM_DPWinners = New System.Windows.Forms.ContextMenu
        Me.MI_ListAllDPs = New System.Windows.Forms.MenuItem
        Me.Button_Start = New System.Windows.Forms.Button
        Me.Button_macro6 = New System.Windows.Forms.Button
        Me.Button_macro7 = New System.Windows.Forms.Button
        Me.Button_macro8 = New System.Windows.Forms.Button
        Me.Button_TieBreaker = New System.Windows.Forms.Button
        Me.CM_TieBreaker = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.TB_Temp = New System.Windows.Forms.TextBox
        Me.RTB_TieBreaker = New System.Windows.Forms.RichTextBox
        Me.Button_ExitTie = New System.Windows.Forms.Button
        Me.Button_StartTie = New System.Windows.Forms.Button
        Me.Button_GetNumbers = New System.Windows.Forms.Button
        Me.CM_AutoFill = New System.Windows.Forms.ContextMenu
        Me.MI_AutoFill = New System.Windows.Forms.MenuItem
        Me.Button_PickNumber = New System.Windows.Forms.Button
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox
        Me.Button_ListWhoCanAnswer = New System.Windows.Forms.Button
        Me.Button_NeedsToAnswer = New System.Windows.Forms.Button
        Me.Button_ReSetTie = New System.Windows.Forms.Button
        Me.GB_TieBreaker = New System.Windows.Forms.GroupBox
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.PlayerName = New System.Windows.Forms.ColumnHeader
        Me.Spin_1 = New System.Windows.Forms.ColumnHeader
        Me.Spin_2 = New System.Windows.Forms.ColumnHeader
        Me.Spin_3 = New System.Windows.Forms.ColumnHeader
        Me.Spin_4 = New System.Windows.Forms.ColumnHeader
        Me.Spin_5 = New System.Windows.Forms.ColumnHeader
        Me.Filled = New System.Windows.Forms.ColumnHeader
        Me.Slingos = New System.Windows.Forms.ColumnHeader
        Me.FreeSpins = New System.Windows.Forms.ColumnHeader
        Me.SpinTaken = New System.Windows.Forms.ColumnHeader
        Me.UsedSpin1 = New System.Windows.Forms.ColumnHeader
        Me.UsedSpin2 = New System.Windows.Forms.ColumnHeader
        Me.UsedSpin3 = New System.Windows.Forms.ColumnHeader
        Me.UsedSpin4 = New System.Windows.Forms.ColumnHeader
        Me.UsedSpin5 = New System.Windows.Forms.ColumnHeader
        Me.GotDevil = New System.Windows.Forms.ColumnHeader
        Me.FilledCard = New System.Windows.Forms.ColumnHeader
        Me.JokerBonus = New System.Windows.Forms.ColumnHeader
        Me.NumberOfDevils = New System.Windows.Forms.ColumnHeader
        Me.NoSpinsNotTaken = New System.Windows.Forms.ColumnHeader
        Me.WonJP = New System.Windows.Forms.ColumnHeader
        Me.CM_ListBox = New System.Windows.Forms.ContextMenu
        Me.MI_DeletePlayer = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MI_ReSendSpin = New System.Windows.Forms.MenuItem
        Me.MI_SayPlayersSpints = New System.Windows.Forms.MenuItem
        Me.RTB_FileTemp = New System.Windows.Forms.RichTextBox
        Me.Button_AskForRegs = New System.Windows.Forms.Button
        Me.Button_GetRegs = New System.Windows.Forms.Button
        Me.Button_ListPlayers = New System.Windows.Forms.Button
        Me.SlingoGrid_6 = New System.Windows.Forms.Label
        Me.SlingoGrid_11 = New System.Windows.Forms.Label
        Me.SlingoGrid_16 = New System.Windows.Forms.Label
        Me.SlingoGrid_21 = New System.Windows.Forms.Label
        Me.SlingoGrid_7 = New System.Windows.Forms.Label
        Me.SlingoGrid_2 = New System.Windows.Forms.Label
        Me.SlingoGrid_12 = New System.Windows.Forms.Label
        Me.SlingoGrid_22 = New System.Windows.Forms.Label
        Me.SlingoGrid_17 = New System.Windows.Forms.Label
        Me.SlingoGrid_1 = New System.Windows.Forms.Label
        Me.GB_Settings = New System.Windows.Forms.GroupBox
        Me.CB_AlwaysOnTop = New System.Windows.Forms.CheckBox
        Me.NUD_ListTopPlayers = New System.Windows.Forms.NumericUpDown
        Me.Button_ExitSettings = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.delay_ESP = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CB_10SecReminder = New System.Windows.Forms.CheckBox
        Me.CB_20SecReminder = New System.Windows.Forms.CheckBox
        Me.CB_ListDevils = New System.Windows.Forms.CheckBox
        Me.CB_FilledCards = New System.Windows.Forms.CheckBox
        Me.CB_JokerBonus = New System.Windows.Forms.CheckBox
        Me.CB_BackupFail = New System.Windows.Forms.CheckBox
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel4 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel12 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel10 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel5 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel6 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel13 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel11 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel8 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel9 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel7 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel14 = New System.Windows.Forms.StatusBarPanel
        Me.RTB_Settings = New System.Windows.Forms.RichTextBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MI_Start = New System.Windows.Forms.MenuItem
        Me.MI_Recover = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MI_exit = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MI_ViewBasic = New System.Windows.Forms.MenuItem
        Me.MI_ViewNormal = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MI_Jackpot = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MI_EditMacros = New System.Windows.Forms.MenuItem
        Me.MI_EditSettings = New System.Windows.Forms.MenuItem
        Me.MI_JPSettings = New System.Windows.Forms.MenuItem
        Me.MI_About = New System.Windows.Forms.MenuItem
        Me.Button_GameTotal = New System.Windows.Forms.Button
        Me.GB_BasicSize = New System.Windows.Forms.GroupBox
        Me.GB_NormalSize = New System.Windows.Forms.GroupBox
        Me.CountdownTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SlingoGrid_8 = New System.Windows.Forms.Label
        Me.SlingoGrid_3 = New System.Windows.Forms.Label
        Me.SlingoGrid_13 = New System.Windows.Forms.Label
        Me.SlingoGrid_23 = New System.Windows.Forms.Label
        Me.SlingoGrid_18 = New System.Windows.Forms.Label
        Me.SlingoGrid_19 = New System.Windows.Forms.Label
        Me.SlingoGrid_24 = New System.Windows.Forms.Label
        Me.SlingoGrid_14 = New System.Windows.Forms.Label
        Me.SlingoGrid_4 = New System.Windows.Forms.Label
        Me.SlingoGrid_9 = New System.Windows.Forms.Label
        Me.SlingoGrid_20 = New System.Windows.Forms.Label
        Me.SlingoGrid_25 = New System.Windows.Forms.Label
        Me.SlingoGrid_15 = New System.Windows.Forms.Label
        Me.SlingoGrid_5 = New System.Windows.Forms.Label
        Me.SlingoGrid_10 = New System.Windows.Forms.Label
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label_SelectedPlayer = New System.Windows.Forms.Label
        Me.Button_SendSpins = New System.Windows.Forms.Button
        Me.Button_StartTimer = New System.Windows.Forms.Button
        Me.Label_Round = New System.Windows.Forms.Label
        Me.Label_Timeleft = New System.Windows.Forms.Label
        Me.Button_FullCards = New System.Windows.Forms.Button
        Me.CM_ListDevilsEtc = New System.Windows.Forms.ContextMenu
        Me.MI_ListDevils = New System.Windows.Forms.MenuItem
        Me.MI_JokerBonus = New System.Windows.Forms.MenuItem
        Me.MI_FullCards = New System.Windows.Forms.MenuItem
        Me.MI_ListAllDevilsForGame = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MI_ListNoRoundsNotSpun = New System.Windows.Forms.MenuItem
        Me.MI_JackpotWinners = New System.Windows.Forms.MenuItem
        Me.TempBox = New System.Windows.Forms.ListBox
        Me.PlayersSpin4 = New System.Windows.Forms.Label
        Me.PlayersSpin5 = New System.Windows.Forms.Label
        Me.PlayersSpin3 = New System.Windows.Forms.Label
        Me.PlayersSpin1 = New System.Windows.Forms.Label
        Me.PlayersSpin2 = New System.Windows.Forms.Label
        Me.GroupBox_Jackpot = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TB_TokenAmount = New System.Windows.Forms.TextBox
        Me.NUD_TokenAmount = New System.Windows.Forms.NumericUpDown
        Me.TB_Donator = New System.Windows.Forms.TextBox
        Me.Button_ExitJP = New System.Windows.Forms.Button
        Me.Button_GetTs = New System.Windows.Forms.Button
        Me.Button_AddToJP = New System.Windows.Forms.Button
        Me.Button_SayTokens = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox_JPSettings = New System.Windows.Forms.GroupBox
        Me.NUD_JPBonusAmount = New System.Windows.Forms.NumericUpDown
        Me.CB_WarnJPwon = New System.Windows.Forms.CheckBox
        Me.RB_TokenJP = New System.Windows.Forms.RadioButton
        Me.CB_JackPotGame = New System.Windows.Forms.ComboBox
        Me.ButtonExitJPSettings = New System.Windows.Forms.Button
        Me.JP_Grid17 = New System.Windows.Forms.Label
        Me.JP_Grid1 = New System.Windows.Forms.Label
        Me.JP_Grid8 = New System.Windows.Forms.Label
        Me.JP_Grid3 = New System.Windows.Forms.Label
        Me.JP_Grid13 = New System.Windows.Forms.Label
        Me.JP_Grid23 = New System.Windows.Forms.Label
        Me.JP_Grid18 = New System.Windows.Forms.Label
        Me.JP_Grid19 = New System.Windows.Forms.Label
        Me.JP_Grid24 = New System.Windows.Forms.Label
        Me.JP_Grid14 = New System.Windows.Forms.Label
        Me.JP_Grid4 = New System.Windows.Forms.Label
        Me.JP_Grid9 = New System.Windows.Forms.Label
        Me.JP_Grid20 = New System.Windows.Forms.Label
        Me.JP_Grid25 = New System.Windows.Forms.Label
        Me.JP_Grid15 = New System.Windows.Forms.Label
        Me.JP_Grid5 = New System.Windows.Forms.Label
        Me.JP_Grid10 = New System.Windows.Forms.Label
        Me.JP_Grid6 = New System.Windows.Forms.Label
        Me.JP_Grid11 = New System.Windows.Forms.Label
        Me.JP_Grid16 = New System.Windows.Forms.Label
        Me.JP_Grid21 = New System.Windows.Forms.Label
        Me.JP_Grid7 = New System.Windows.Forms.Label
        Me.JP_Grid2 = New System.Windows.Forms.Label
        Me.JP_Grid12 = New System.Windows.Forms.Label
        Me.JP_Grid22 = New System.Windows.Forms.Label
        Me.Button_JPAddGame = New System.Windows.Forms.Button
        Me.Button_JPDeleteGame = New System.Windows.Forms.Button
        Me.RB_BonusJP = New System.Windows.Forms.RadioButton
        Me.RB_JPDisabled = New System.Windows.Forms.RadioButton
        Me.LV_JPGames = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.CB_BounsText = New System.Windows.Forms.CheckBox
        Me.Group_regular.SuspendLayout()
        CType(Me.NUD_manualadd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_pointschange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Macro.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_TieBreaker.SuspendLayout()
        Me.GB_Settings.SuspendLayout()
        CType(Me.NUD_ListTopPlayers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Jackpot.SuspendLayout()
        CType(Me.NUD_TokenAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_JPSettings.SuspendLayout()
        CType(Me.NUD_JPBonusAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(584, 80)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(80, 20)
        Me.TextBox1.TabIndex = 30
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = ""
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(576, 32)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(88, 32)
        Me.RichTextBox1.TabIndex = 46
        Me.RichTextBox1.TabStop = False
        Me.RichTextBox1.Text = "RichTextBox1"
        '
        'delay_num
        '
        Me.delay_num.Items.AddRange(New Object() {"0.1 Seconds", "0.2 Seconds", "0.3 Seconds", "0.4 Seconds", "0.5 Seconds", "0.6 Seconds", "0.7 Seconds", "0.8 Seconds", "0.9 Seconds", "1 Second", "2 Seconds"})
        Me.delay_num.Location = New System.Drawing.Point(72, 18)
        Me.delay_num.Name = "delay_num"
        Me.delay_num.Size = New System.Drawing.Size(84, 21)
        Me.delay_num.TabIndex = 47
        Me.delay_num.TabStop = False
        Me.delay_num.Text = "0.5 Seconds"
        '
        'Group_regular
        '
        Me.Group_regular.Controls.Add(Me.Button_pointsday)
        Me.Group_regular.Controls.Add(Me.Button_pointsWBW)
        Me.Group_regular.Controls.Add(Me.button_movepoints)
        Me.Group_regular.Controls.Add(Me.tb_pointsmanual)
        Me.Group_regular.Controls.Add(Me.Button_pointsmonth)
        Me.Group_regular.Controls.Add(Me.Button_saypoints)
        Me.Group_regular.Controls.Add(Me.CB_Pointsday)
        Me.Group_regular.Controls.Add(Me.CB_Pointsmonth)
        Me.Group_regular.Controls.Add(Me.NUD_manualadd)
        Me.Group_regular.Controls.Add(Me.Button_changepoints)
        Me.Group_regular.Controls.Add(Me.Button_addpoints)
        Me.Group_regular.Controls.Add(Me.Button_Loadpoints)
        Me.Group_regular.Controls.Add(Me.Button_savepoints)
        Me.Group_regular.Controls.Add(Me.rtb_pointsday)
        Me.Group_regular.Controls.Add(Me.rtb_pointsmonth)
        Me.Group_regular.Controls.Add(Me.RTB_weekbyweek)
        Me.Group_regular.Controls.Add(Me.RTB_Points)
        Me.Group_regular.Controls.Add(Me.NUD_pointschange)
        Me.Group_regular.Location = New System.Drawing.Point(264, 0)
        Me.Group_regular.Name = "Group_regular"
        Me.Group_regular.Size = New System.Drawing.Size(160, 248)
        Me.Group_regular.TabIndex = 50
        Me.Group_regular.TabStop = False
        Me.Group_regular.Text = "Total Points"
        '
        'Button_pointsday
        '
        Me.Button_pointsday.Enabled = False
        Me.Button_pointsday.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_pointsday.Location = New System.Drawing.Point(8, 136)
        Me.Button_pointsday.Name = "Button_pointsday"
        Me.Button_pointsday.Size = New System.Drawing.Size(56, 24)
        Me.Button_pointsday.TabIndex = 3
        Me.Button_pointsday.Text = "Day"
        '
        'Button_pointsWBW
        '
        Me.Button_pointsWBW.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_pointsWBW.Location = New System.Drawing.Point(112, 136)
        Me.Button_pointsWBW.Name = "Button_pointsWBW"
        Me.Button_pointsWBW.Size = New System.Drawing.Size(40, 24)
        Me.Button_pointsWBW.TabIndex = 10
        Me.Button_pointsWBW.Text = "WBW"
        '
        'button_movepoints
        '
        Me.button_movepoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button_movepoints.Location = New System.Drawing.Point(72, 112)
        Me.button_movepoints.Name = "button_movepoints"
        Me.button_movepoints.Size = New System.Drawing.Size(80, 24)
        Me.button_movepoints.TabIndex = 7
        Me.button_movepoints.Text = "Add to Month"
        '
        'tb_pointsmanual
        '
        Me.tb_pointsmanual.Location = New System.Drawing.Point(8, 204)
        Me.tb_pointsmanual.Name = "tb_pointsmanual"
        Me.tb_pointsmanual.Size = New System.Drawing.Size(104, 20)
        Me.tb_pointsmanual.TabIndex = 6
        Me.tb_pointsmanual.Text = "ManualAdd"
        '
        'Button_pointsmonth
        '
        Me.Button_pointsmonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_pointsmonth.Location = New System.Drawing.Point(64, 136)
        Me.Button_pointsmonth.Name = "Button_pointsmonth"
        Me.Button_pointsmonth.Size = New System.Drawing.Size(48, 24)
        Me.Button_pointsmonth.TabIndex = 3
        Me.Button_pointsmonth.Text = "Month"
        '
        'Button_saypoints
        '
        Me.Button_saypoints.ContextMenu = Me.CM_ListTopPlayers
        Me.Button_saypoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_saypoints.Location = New System.Drawing.Point(8, 112)
        Me.Button_saypoints.Name = "Button_saypoints"
        Me.Button_saypoints.Size = New System.Drawing.Size(64, 24)
        Me.Button_saypoints.TabIndex = 3
        Me.Button_saypoints.Text = "Say Points"
        '
        'CM_ListTopPlayers
        '
        Me.CM_ListTopPlayers.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_ListTopPlayers})
        '
        'MI_ListTopPlayers
        '
        Me.MI_ListTopPlayers.Index = 0
        Me.MI_ListTopPlayers.Text = "List Top 3 Players"
        '
        'CB_Pointsday
        '
        Me.CB_Pointsday.Location = New System.Drawing.Point(8, 160)
        Me.CB_Pointsday.Name = "CB_Pointsday"
        Me.CB_Pointsday.Size = New System.Drawing.Size(104, 21)
        Me.CB_Pointsday.TabIndex = 4
        '
        'CB_Pointsmonth
        '
        Me.CB_Pointsmonth.Location = New System.Drawing.Point(8, 160)
        Me.CB_Pointsmonth.Name = "CB_Pointsmonth"
        Me.CB_Pointsmonth.Size = New System.Drawing.Size(104, 21)
        Me.CB_Pointsmonth.TabIndex = 4
        '
        'NUD_manualadd
        '
        Me.NUD_manualadd.Location = New System.Drawing.Point(8, 224)
        Me.NUD_manualadd.Maximum = New Decimal(New Integer() {276447231, 23283, 0, 0})
        Me.NUD_manualadd.Minimum = New Decimal(New Integer() {276447231, 23283, 0, -2147483648})
        Me.NUD_manualadd.Name = "NUD_manualadd"
        Me.NUD_manualadd.Size = New System.Drawing.Size(56, 20)
        Me.NUD_manualadd.TabIndex = 5
        '
        'Button_changepoints
        '
        Me.Button_changepoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_changepoints.Location = New System.Drawing.Point(64, 184)
        Me.Button_changepoints.Name = "Button_changepoints"
        Me.Button_changepoints.Size = New System.Drawing.Size(48, 18)
        Me.Button_changepoints.TabIndex = 3
        Me.Button_changepoints.Text = "Update"
        '
        'Button_addpoints
        '
        Me.Button_addpoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_addpoints.Location = New System.Drawing.Point(64, 224)
        Me.Button_addpoints.Name = "Button_addpoints"
        Me.Button_addpoints.Size = New System.Drawing.Size(48, 18)
        Me.Button_addpoints.TabIndex = 3
        Me.Button_addpoints.Text = "Add"
        '
        'Button_Loadpoints
        '
        Me.Button_Loadpoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Loadpoints.Location = New System.Drawing.Point(112, 160)
        Me.Button_Loadpoints.Name = "Button_Loadpoints"
        Me.Button_Loadpoints.Size = New System.Drawing.Size(40, 40)
        Me.Button_Loadpoints.TabIndex = 3
        Me.Button_Loadpoints.Text = "Load Points"
        '
        'Button_savepoints
        '
        Me.Button_savepoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_savepoints.Location = New System.Drawing.Point(112, 200)
        Me.Button_savepoints.Name = "Button_savepoints"
        Me.Button_savepoints.Size = New System.Drawing.Size(40, 42)
        Me.Button_savepoints.TabIndex = 3
        Me.Button_savepoints.Text = "Save Points"
        '
        'rtb_pointsday
        '
        Me.rtb_pointsday.Location = New System.Drawing.Point(8, 16)
        Me.rtb_pointsday.Name = "rtb_pointsday"
        Me.rtb_pointsday.ReadOnly = True
        Me.rtb_pointsday.Size = New System.Drawing.Size(144, 96)
        Me.rtb_pointsday.TabIndex = 1
        Me.rtb_pointsday.Text = ""
        '
        'rtb_pointsmonth
        '
        Me.rtb_pointsmonth.Location = New System.Drawing.Point(8, 16)
        Me.rtb_pointsmonth.Name = "rtb_pointsmonth"
        Me.rtb_pointsmonth.ReadOnly = True
        Me.rtb_pointsmonth.Size = New System.Drawing.Size(144, 96)
        Me.rtb_pointsmonth.TabIndex = 2
        Me.rtb_pointsmonth.Text = ""
        '
        'RTB_weekbyweek
        '
        Me.RTB_weekbyweek.Location = New System.Drawing.Point(8, 16)
        Me.RTB_weekbyweek.Name = "RTB_weekbyweek"
        Me.RTB_weekbyweek.ReadOnly = True
        Me.RTB_weekbyweek.Size = New System.Drawing.Size(144, 96)
        Me.RTB_weekbyweek.TabIndex = 9
        Me.RTB_weekbyweek.Text = ""
        '
        'RTB_Points
        '
        Me.RTB_Points.Location = New System.Drawing.Point(56, 16)
        Me.RTB_Points.Name = "RTB_Points"
        Me.RTB_Points.Size = New System.Drawing.Size(72, 64)
        Me.RTB_Points.TabIndex = 8
        Me.RTB_Points.Text = ""
        '
        'NUD_pointschange
        '
        Me.NUD_pointschange.Location = New System.Drawing.Point(8, 184)
        Me.NUD_pointschange.Maximum = New Decimal(New Integer() {276447231, 23283, 0, 0})
        Me.NUD_pointschange.Minimum = New Decimal(New Integer() {-1304428545, 434162106, 542, -2147483648})
        Me.NUD_pointschange.Name = "NUD_pointschange"
        Me.NUD_pointschange.Size = New System.Drawing.Size(56, 20)
        Me.NUD_pointschange.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 18)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Talk Delay"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox_Macro
        '
        Me.GroupBox_Macro.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox_Macro.Controls.Add(Me.CheckBox1)
        Me.GroupBox_Macro.Controls.Add(Me.TextBox3)
        Me.GroupBox_Macro.Controls.Add(Me.RichTextBox2)
        Me.GroupBox_Macro.Controls.Add(Me.Button_MacroExit)
        Me.GroupBox_Macro.Controls.Add(Me.Button_SaveMacros)
        Me.GroupBox_Macro.Enabled = False
        Me.GroupBox_Macro.Location = New System.Drawing.Point(264, 0)
        Me.GroupBox_Macro.Name = "GroupBox_Macro"
        Me.GroupBox_Macro.Size = New System.Drawing.Size(160, 248)
        Me.GroupBox_Macro.TabIndex = 57
        Me.GroupBox_Macro.TabStop = False
        Me.GroupBox_Macro.Text = "Macro 1"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(64, 216)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown2.TabIndex = 5
        Me.NumericUpDown2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(104, 192)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(48, 24)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "ESP"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(8, 192)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(88, 20)
        Me.TextBox3.TabIndex = 3
        Me.TextBox3.Text = ""
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Location = New System.Drawing.Point(8, 16)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(144, 176)
        Me.RichTextBox2.TabIndex = 2
        Me.RichTextBox2.Text = "RichTextBox2"
        '
        'Button_MacroExit
        '
        Me.Button_MacroExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_MacroExit.Location = New System.Drawing.Point(8, 216)
        Me.Button_MacroExit.Name = "Button_MacroExit"
        Me.Button_MacroExit.Size = New System.Drawing.Size(48, 23)
        Me.Button_MacroExit.TabIndex = 1
        Me.Button_MacroExit.Text = "Exit Edit"
        '
        'Button_SaveMacros
        '
        Me.Button_SaveMacros.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_SaveMacros.Location = New System.Drawing.Point(112, 216)
        Me.Button_SaveMacros.Name = "Button_SaveMacros"
        Me.Button_SaveMacros.Size = New System.Drawing.Size(40, 23)
        Me.Button_SaveMacros.TabIndex = 1
        Me.Button_SaveMacros.Text = "Save"
        '
        'Button_macro1
        '
        Me.Button_macro1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_macro1.Location = New System.Drawing.Point(0, 225)
        Me.Button_macro1.Name = "Button_macro1"
        Me.Button_macro1.Size = New System.Drawing.Size(20, 20)
        Me.Button_macro1.TabIndex = 58
        Me.Button_macro1.Text = "1"
        '
        'Button_macro2
        '
        Me.Button_macro2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_macro2.Location = New System.Drawing.Point(20, 225)
        Me.Button_macro2.Name = "Button_macro2"
        Me.Button_macro2.Size = New System.Drawing.Size(20, 20)
        Me.Button_macro2.TabIndex = 58
        Me.Button_macro2.Text = "2"
        '
        'Button_macro3
        '
        Me.Button_macro3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_macro3.Location = New System.Drawing.Point(40, 225)
        Me.Button_macro3.Name = "Button_macro3"
        Me.Button_macro3.Size = New System.Drawing.Size(20, 20)
        Me.Button_macro3.TabIndex = 58
        Me.Button_macro3.Text = "3"
        '
        'Button_macro4
        '
        Me.Button_macro4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_macro4.Location = New System.Drawing.Point(60, 225)
        Me.Button_macro4.Name = "Button_macro4"
        Me.Button_macro4.Size = New System.Drawing.Size(20, 20)
        Me.Button_macro4.TabIndex = 58
        Me.Button_macro4.Text = "4"
        '
        'Button_macro5
        '
        Me.Button_macro5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_macro5.Location = New System.Drawing.Point(80, 225)
        Me.Button_macro5.Name = "Button_macro5"
        Me.Button_macro5.Size = New System.Drawing.Size(20, 20)
        Me.Button_macro5.TabIndex = 58
        Me.Button_macro5.Text = "5"
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = True
        '
        'Button_DP
        '
        Me.Button_DP.ContextMenu = Me.CM_DPWinners
        Me.Button_DP.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_DP.Location = New System.Drawing.Point(80, 160)
        Me.Button_DP.Name = "Button_DP"
        Me.Button_DP.Size = New System.Drawing.Size(74, 24)
        Me.Button_DP.TabIndex = 60
        Me.Button_DP.Text = "DP Caller"
        '
        'CM_DPWinners
        '
        Me.CM_DPWinners.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_ListAllDPs})
        '
        'MI_ListAllDPs
        '
        Me.MI_ListAllDPs.Index = 0
        Me.MI_ListAllDPs.Text = "List all DP winners"
        '
        'Button_Start
        '
        Me.Button_Start.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Start.Location = New System.Drawing.Point(80, 96)
        Me.Button_Start.Name = "Button_Start"
        Me.Button_Start.Size = New System.Drawing.Size(74, 24)
        Me.Button_Start.TabIndex = 60
        Me.Button_Start.Text = "Start"
        '
        'Button_macro6
        '
        Me.Button_macro6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_macro6.Location = New System.Drawing.Point(100, 225)
        Me.Button_macro6.Name = "Button_macro6"
        Me.Button_macro6.Size = New System.Drawing.Size(20, 20)
        Me.Button_macro6.TabIndex = 58
        Me.Button_macro6.Text = "6"
        '
        'Button_macro7
        '
        Me.Button_macro7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_macro7.Location = New System.Drawing.Point(120, 225)
        Me.Button_macro7.Name = "Button_macro7"
        Me.Button_macro7.Size = New System.Drawing.Size(20, 20)
        Me.Button_macro7.TabIndex = 58
        Me.Button_macro7.Text = "7"
        '
        'Button_macro8
        '
        Me.Button_macro8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_macro8.Location = New System.Drawing.Point(140, 225)
        Me.Button_macro8.Name = "Button_macro8"
        Me.Button_macro8.Size = New System.Drawing.Size(20, 20)
        Me.Button_macro8.TabIndex = 58
        Me.Button_macro8.Text = "8"
        '
        'Button_TieBreaker
        '
        Me.Button_TieBreaker.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_TieBreaker.Location = New System.Drawing.Point(80, 128)
        Me.Button_TieBreaker.Name = "Button_TieBreaker"
        Me.Button_TieBreaker.Size = New System.Drawing.Size(74, 24)
        Me.Button_TieBreaker.TabIndex = 60
        Me.Button_TieBreaker.Text = "TieBreaker"
        '
        'CM_TieBreaker
        '
        Me.CM_TieBreaker.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "ESP Who still needs to Pick"
        '
        'TB_Temp
        '
        Me.TB_Temp.BackColor = System.Drawing.Color.Red
        Me.TB_Temp.Location = New System.Drawing.Point(536, 64)
        Me.TB_Temp.Name = "TB_Temp"
        Me.TB_Temp.ReadOnly = True
        Me.TB_Temp.Size = New System.Drawing.Size(80, 20)
        Me.TB_Temp.TabIndex = 3
        Me.TB_Temp.Text = ""
        '
        'RTB_TieBreaker
        '
        Me.RTB_TieBreaker.Location = New System.Drawing.Point(8, 160)
        Me.RTB_TieBreaker.Name = "RTB_TieBreaker"
        Me.RTB_TieBreaker.ReadOnly = True
        Me.RTB_TieBreaker.Size = New System.Drawing.Size(144, 64)
        Me.RTB_TieBreaker.TabIndex = 10
        Me.RTB_TieBreaker.Text = ""
        '
        'Button_ExitTie
        '
        Me.Button_ExitTie.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ExitTie.Location = New System.Drawing.Point(104, 224)
        Me.Button_ExitTie.Name = "Button_ExitTie"
        Me.Button_ExitTie.Size = New System.Drawing.Size(48, 16)
        Me.Button_ExitTie.TabIndex = 9
        Me.Button_ExitTie.Text = "Exit TB"
        '
        'Button_StartTie
        '
        Me.Button_StartTie.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_StartTie.Location = New System.Drawing.Point(8, 224)
        Me.Button_StartTie.Name = "Button_StartTie"
        Me.Button_StartTie.Size = New System.Drawing.Size(48, 16)
        Me.Button_StartTie.TabIndex = 9
        Me.Button_StartTie.Text = "Start TB"
        '
        'Button_GetNumbers
        '
        Me.Button_GetNumbers.ContextMenu = Me.CM_AutoFill
        Me.Button_GetNumbers.Enabled = False
        Me.Button_GetNumbers.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_GetNumbers.Location = New System.Drawing.Point(8, 48)
        Me.Button_GetNumbers.Name = "Button_GetNumbers"
        Me.Button_GetNumbers.Size = New System.Drawing.Size(64, 16)
        Me.Button_GetNumbers.TabIndex = 9
        Me.Button_GetNumbers.Text = "Get Pics"
        '
        'CM_AutoFill
        '
        Me.CM_AutoFill.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_AutoFill})
        '
        'MI_AutoFill
        '
        Me.MI_AutoFill.Index = 0
        Me.MI_AutoFill.Text = "Auto Pick"
        '
        'Button_PickNumber
        '
        Me.Button_PickNumber.Enabled = False
        Me.Button_PickNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_PickNumber.Location = New System.Drawing.Point(72, 48)
        Me.Button_PickNumber.Name = "Button_PickNumber"
        Me.Button_PickNumber.Size = New System.Drawing.Size(80, 16)
        Me.Button_PickNumber.TabIndex = 9
        Me.Button_PickNumber.Text = "Pick a Number"
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.Location = New System.Drawing.Point(8, 64)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(144, 94)
        Me.CheckedListBox1.TabIndex = 17
        Me.CheckedListBox1.ThreeDCheckBoxes = True
        '
        'Button_ListWhoCanAnswer
        '
        Me.Button_ListWhoCanAnswer.Enabled = False
        Me.Button_ListWhoCanAnswer.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ListWhoCanAnswer.Location = New System.Drawing.Point(8, 32)
        Me.Button_ListWhoCanAnswer.Name = "Button_ListWhoCanAnswer"
        Me.Button_ListWhoCanAnswer.Size = New System.Drawing.Size(144, 16)
        Me.Button_ListWhoCanAnswer.TabIndex = 9
        Me.Button_ListWhoCanAnswer.Text = "Whos Can Answer"
        '
        'Button_NeedsToAnswer
        '
        Me.Button_NeedsToAnswer.ContextMenu = Me.CM_TieBreaker
        Me.Button_NeedsToAnswer.Enabled = False
        Me.Button_NeedsToAnswer.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_NeedsToAnswer.Location = New System.Drawing.Point(8, 16)
        Me.Button_NeedsToAnswer.Name = "Button_NeedsToAnswer"
        Me.Button_NeedsToAnswer.Size = New System.Drawing.Size(144, 16)
        Me.Button_NeedsToAnswer.TabIndex = 9
        Me.Button_NeedsToAnswer.Text = "Needs to Answer"
        '
        'Button_ReSetTie
        '
        Me.Button_ReSetTie.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ReSetTie.Location = New System.Drawing.Point(56, 224)
        Me.Button_ReSetTie.Name = "Button_ReSetTie"
        Me.Button_ReSetTie.Size = New System.Drawing.Size(48, 16)
        Me.Button_ReSetTie.TabIndex = 9
        Me.Button_ReSetTie.Text = "ReSet"
        '
        'GB_TieBreaker
        '
        Me.GB_TieBreaker.Controls.Add(Me.RTB_TieBreaker)
        Me.GB_TieBreaker.Controls.Add(Me.Button_ExitTie)
        Me.GB_TieBreaker.Controls.Add(Me.Button_StartTie)
        Me.GB_TieBreaker.Controls.Add(Me.Button_GetNumbers)
        Me.GB_TieBreaker.Controls.Add(Me.Button_PickNumber)
        Me.GB_TieBreaker.Controls.Add(Me.CheckedListBox1)
        Me.GB_TieBreaker.Controls.Add(Me.Button_ListWhoCanAnswer)
        Me.GB_TieBreaker.Controls.Add(Me.Button_NeedsToAnswer)
        Me.GB_TieBreaker.Controls.Add(Me.Button_ReSetTie)
        Me.GB_TieBreaker.Enabled = False
        Me.GB_TieBreaker.Location = New System.Drawing.Point(264, 0)
        Me.GB_TieBreaker.Name = "GB_TieBreaker"
        Me.GB_TieBreaker.Size = New System.Drawing.Size(160, 248)
        Me.GB_TieBreaker.TabIndex = 66
        Me.GB_TieBreaker.TabStop = False
        Me.GB_TieBreaker.Text = "TieBreaker"
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.PlayerName, Me.Spin_1, Me.Spin_2, Me.Spin_3, Me.Spin_4, Me.Spin_5, Me.Filled, Me.Slingos, Me.FreeSpins, Me.SpinTaken, Me.UsedSpin1, Me.UsedSpin2, Me.UsedSpin3, Me.UsedSpin4, Me.UsedSpin5, Me.GotDevil, Me.FilledCard, Me.JokerBonus, Me.NumberOfDevils, Me.NoSpinsNotTaken, Me.WonJP})
        Me.ListView1.ContextMenu = Me.CM_ListBox
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(260, 96)
        Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView1.TabIndex = 70
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'PlayerName
        '
        Me.PlayerName.Text = "Player Name"
        Me.PlayerName.Width = 129
        '
        'Spin_1
        '
        Me.Spin_1.Text = "1"
        Me.Spin_1.Width = 0
        '
        'Spin_2
        '
        Me.Spin_2.Text = "2"
        Me.Spin_2.Width = 0
        '
        'Spin_3
        '
        Me.Spin_3.Text = "3"
        Me.Spin_3.Width = 0
        '
        'Spin_4
        '
        Me.Spin_4.Text = "4"
        Me.Spin_4.Width = 0
        '
        'Spin_5
        '
        Me.Spin_5.Text = "5"
        Me.Spin_5.Width = 0
        '
        'Filled
        '
        Me.Filled.Width = 0
        '
        'Slingos
        '
        Me.Slingos.Text = "Slingos"
        Me.Slingos.Width = 0
        '
        'FreeSpins
        '
        Me.FreeSpins.Text = "Free Spins"
        Me.FreeSpins.Width = 62
        '
        'SpinTaken
        '
        Me.SpinTaken.Text = "Taken?"
        Me.SpinTaken.Width = 49
        '
        'UsedSpin1
        '
        Me.UsedSpin1.Text = "UsedSpin"
        Me.UsedSpin1.Width = 0
        '
        'UsedSpin2
        '
        Me.UsedSpin2.Text = "UsedSpin2"
        Me.UsedSpin2.Width = 0
        '
        'UsedSpin3
        '
        Me.UsedSpin3.Text = "UsedSpin3"
        Me.UsedSpin3.Width = 0
        '
        'UsedSpin4
        '
        Me.UsedSpin4.Text = "UsedSpin4"
        Me.UsedSpin4.Width = 0
        '
        'UsedSpin5
        '
        Me.UsedSpin5.Text = "UsedSpin5"
        Me.UsedSpin5.Width = 0
        '
        'GotDevil
        '
        Me.GotDevil.Text = "SpinType"
        Me.GotDevil.Width = 0
        '
        'FilledCard
        '
        Me.FilledCard.Width = 0
        '
        'JokerBonus
        '
        Me.JokerBonus.Width = 0
        '
        'NumberOfDevils
        '
        Me.NumberOfDevils.Width = 0
        '
        'NoSpinsNotTaken
        '
        Me.NoSpinsNotTaken.Width = 0
        '
        'WonJP
        '
        Me.WonJP.Text = "WonJP"
        Me.WonJP.Width = 0
        '
        'CM_ListBox
        '
        Me.CM_ListBox.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_DeletePlayer, Me.MenuItem3, Me.MI_ReSendSpin, Me.MI_SayPlayersSpints})
        '
        'MI_DeletePlayer
        '
        Me.MI_DeletePlayer.Index = 0
        Me.MI_DeletePlayer.Text = "Delete Player"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'MI_ReSendSpin
        '
        Me.MI_ReSendSpin.Index = 2
        Me.MI_ReSendSpin.Text = "Re-Send Players Spin"
        '
        'MI_SayPlayersSpints
        '
        Me.MI_SayPlayersSpints.Index = 3
        Me.MI_SayPlayersSpints.Text = "Players Spins"
        '
        'RTB_FileTemp
        '
        Me.RTB_FileTemp.Location = New System.Drawing.Point(568, 136)
        Me.RTB_FileTemp.Name = "RTB_FileTemp"
        Me.RTB_FileTemp.ReadOnly = True
        Me.RTB_FileTemp.Size = New System.Drawing.Size(88, 32)
        Me.RTB_FileTemp.TabIndex = 72
        Me.RTB_FileTemp.Text = ""
        '
        'Button_AskForRegs
        '
        Me.Button_AskForRegs.Enabled = False
        Me.Button_AskForRegs.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_AskForRegs.Location = New System.Drawing.Point(0, 128)
        Me.Button_AskForRegs.Name = "Button_AskForRegs"
        Me.Button_AskForRegs.Size = New System.Drawing.Size(74, 24)
        Me.Button_AskForRegs.TabIndex = 60
        Me.Button_AskForRegs.Text = "Say Card"
        '
        'Button_GetRegs
        '
        Me.Button_GetRegs.Enabled = False
        Me.Button_GetRegs.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_GetRegs.Location = New System.Drawing.Point(0, 160)
        Me.Button_GetRegs.Name = "Button_GetRegs"
        Me.Button_GetRegs.Size = New System.Drawing.Size(74, 24)
        Me.Button_GetRegs.TabIndex = 60
        Me.Button_GetRegs.Text = "Get Regs"
        '
        'Button_ListPlayers
        '
        Me.Button_ListPlayers.Enabled = False
        Me.Button_ListPlayers.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ListPlayers.Location = New System.Drawing.Point(0, 96)
        Me.Button_ListPlayers.Name = "Button_ListPlayers"
        Me.Button_ListPlayers.Size = New System.Drawing.Size(74, 24)
        Me.Button_ListPlayers.TabIndex = 60
        Me.Button_ListPlayers.Text = "List Players"
        '
        'SlingoGrid_6
        '
        Me.SlingoGrid_6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_6.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_6.Location = New System.Drawing.Point(180, 98)
        Me.SlingoGrid_6.Name = "SlingoGrid_6"
        Me.SlingoGrid_6.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_6.TabIndex = 61
        Me.SlingoGrid_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_11
        '
        Me.SlingoGrid_11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_11.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_11.Location = New System.Drawing.Point(200, 98)
        Me.SlingoGrid_11.Name = "SlingoGrid_11"
        Me.SlingoGrid_11.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_11.TabIndex = 61
        Me.SlingoGrid_11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_16
        '
        Me.SlingoGrid_16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_16.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_16.Location = New System.Drawing.Point(220, 98)
        Me.SlingoGrid_16.Name = "SlingoGrid_16"
        Me.SlingoGrid_16.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_16.TabIndex = 61
        Me.SlingoGrid_16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_21
        '
        Me.SlingoGrid_21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_21.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_21.Location = New System.Drawing.Point(240, 98)
        Me.SlingoGrid_21.Name = "SlingoGrid_21"
        Me.SlingoGrid_21.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_21.TabIndex = 61
        Me.SlingoGrid_21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_7
        '
        Me.SlingoGrid_7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_7.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_7.Location = New System.Drawing.Point(180, 118)
        Me.SlingoGrid_7.Name = "SlingoGrid_7"
        Me.SlingoGrid_7.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_7.TabIndex = 61
        Me.SlingoGrid_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_2
        '
        Me.SlingoGrid_2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_2.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_2.Location = New System.Drawing.Point(160, 118)
        Me.SlingoGrid_2.Name = "SlingoGrid_2"
        Me.SlingoGrid_2.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_2.TabIndex = 61
        Me.SlingoGrid_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_12
        '
        Me.SlingoGrid_12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_12.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_12.Location = New System.Drawing.Point(200, 118)
        Me.SlingoGrid_12.Name = "SlingoGrid_12"
        Me.SlingoGrid_12.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_12.TabIndex = 61
        Me.SlingoGrid_12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_22
        '
        Me.SlingoGrid_22.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_22.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_22.Location = New System.Drawing.Point(240, 118)
        Me.SlingoGrid_22.Name = "SlingoGrid_22"
        Me.SlingoGrid_22.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_22.TabIndex = 61
        Me.SlingoGrid_22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_17
        '
        Me.SlingoGrid_17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_17.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_17.Location = New System.Drawing.Point(220, 118)
        Me.SlingoGrid_17.Name = "SlingoGrid_17"
        Me.SlingoGrid_17.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_17.TabIndex = 61
        Me.SlingoGrid_17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_1
        '
        Me.SlingoGrid_1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_1.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_1.Location = New System.Drawing.Point(160, 98)
        Me.SlingoGrid_1.Name = "SlingoGrid_1"
        Me.SlingoGrid_1.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_1.TabIndex = 61
        Me.SlingoGrid_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GB_Settings
        '
        Me.GB_Settings.Controls.Add(Me.CB_AlwaysOnTop)
        Me.GB_Settings.Controls.Add(Me.NUD_ListTopPlayers)
        Me.GB_Settings.Controls.Add(Me.delay_num)
        Me.GB_Settings.Controls.Add(Me.Button_ExitSettings)
        Me.GB_Settings.Controls.Add(Me.Label19)
        Me.GB_Settings.Controls.Add(Me.Label2)
        Me.GB_Settings.Controls.Add(Me.delay_ESP)
        Me.GB_Settings.Controls.Add(Me.Label4)
        Me.GB_Settings.Controls.Add(Me.CB_10SecReminder)
        Me.GB_Settings.Controls.Add(Me.CB_20SecReminder)
        Me.GB_Settings.Controls.Add(Me.CB_ListDevils)
        Me.GB_Settings.Controls.Add(Me.CB_FilledCards)
        Me.GB_Settings.Controls.Add(Me.CB_JokerBonus)
        Me.GB_Settings.Controls.Add(Me.CB_BackupFail)
        Me.GB_Settings.Location = New System.Drawing.Point(264, 0)
        Me.GB_Settings.Name = "GB_Settings"
        Me.GB_Settings.Size = New System.Drawing.Size(160, 248)
        Me.GB_Settings.TabIndex = 75
        Me.GB_Settings.TabStop = False
        Me.GB_Settings.Text = "Settings"
        '
        'CB_AlwaysOnTop
        '
        Me.CB_AlwaysOnTop.Location = New System.Drawing.Point(12, 66)
        Me.CB_AlwaysOnTop.Name = "CB_AlwaysOnTop"
        Me.CB_AlwaysOnTop.Size = New System.Drawing.Size(120, 16)
        Me.CB_AlwaysOnTop.TabIndex = 59
        Me.CB_AlwaysOnTop.Text = "Always on Top ?"
        '
        'NUD_ListTopPlayers
        '
        Me.NUD_ListTopPlayers.Location = New System.Drawing.Point(114, 120)
        Me.NUD_ListTopPlayers.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD_ListTopPlayers.Name = "NUD_ListTopPlayers"
        Me.NUD_ListTopPlayers.Size = New System.Drawing.Size(40, 20)
        Me.NUD_ListTopPlayers.TabIndex = 58
        Me.NUD_ListTopPlayers.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUD_ListTopPlayers.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Button_ExitSettings
        '
        Me.Button_ExitSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ExitSettings.Location = New System.Drawing.Point(108, 210)
        Me.Button_ExitSettings.Name = "Button_ExitSettings"
        Me.Button_ExitSettings.Size = New System.Drawing.Size(48, 30)
        Me.Button_ExitSettings.TabIndex = 1
        Me.Button_ExitSettings.Text = "Exit Settings"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 120)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(114, 16)
        Me.Label19.TabIndex = 55
        Me.Label19.Text = "List Top # Players"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'delay_ESP
        '
        Me.delay_ESP.Items.AddRange(New Object() {"0.1 Seconds", "0.2 Seconds", "0.3 Seconds", "0.4 Seconds", "0.5 Seconds", "0.6 Seconds", "0.7 Seconds", "0.8 Seconds", "0.9 Seconds", "1 Second", "2 Seconds"})
        Me.delay_ESP.Location = New System.Drawing.Point(72, 42)
        Me.delay_ESP.Name = "delay_ESP"
        Me.delay_ESP.Size = New System.Drawing.Size(84, 21)
        Me.delay_ESP.TabIndex = 47
        Me.delay_ESP.TabStop = False
        Me.delay_ESP.Text = "0.5 Seconds"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 18)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "ESP Delay"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CB_10SecReminder
        '
        Me.CB_10SecReminder.Location = New System.Drawing.Point(12, 84)
        Me.CB_10SecReminder.Name = "CB_10SecReminder"
        Me.CB_10SecReminder.Size = New System.Drawing.Size(138, 16)
        Me.CB_10SecReminder.TabIndex = 59
        Me.CB_10SecReminder.Text = "Remind after 10 Sec's"
        '
        'CB_20SecReminder
        '
        Me.CB_20SecReminder.Checked = True
        Me.CB_20SecReminder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_20SecReminder.Location = New System.Drawing.Point(12, 102)
        Me.CB_20SecReminder.Name = "CB_20SecReminder"
        Me.CB_20SecReminder.Size = New System.Drawing.Size(138, 16)
        Me.CB_20SecReminder.TabIndex = 59
        Me.CB_20SecReminder.Text = "Remind after 20 Sec's"
        '
        'CB_ListDevils
        '
        Me.CB_ListDevils.Checked = True
        Me.CB_ListDevils.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_ListDevils.Location = New System.Drawing.Point(12, 144)
        Me.CB_ListDevils.Name = "CB_ListDevils"
        Me.CB_ListDevils.Size = New System.Drawing.Size(132, 16)
        Me.CB_ListDevils.TabIndex = 59
        Me.CB_ListDevils.Text = "List Devils"
        '
        'CB_FilledCards
        '
        Me.CB_FilledCards.Checked = True
        Me.CB_FilledCards.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_FilledCards.Location = New System.Drawing.Point(12, 180)
        Me.CB_FilledCards.Name = "CB_FilledCards"
        Me.CB_FilledCards.Size = New System.Drawing.Size(132, 16)
        Me.CB_FilledCards.TabIndex = 59
        Me.CB_FilledCards.Text = "List Filled Cards"
        '
        'CB_JokerBonus
        '
        Me.CB_JokerBonus.Checked = True
        Me.CB_JokerBonus.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_JokerBonus.Location = New System.Drawing.Point(12, 162)
        Me.CB_JokerBonus.Name = "CB_JokerBonus"
        Me.CB_JokerBonus.Size = New System.Drawing.Size(132, 16)
        Me.CB_JokerBonus.TabIndex = 59
        Me.CB_JokerBonus.Text = "List Joker Bonus"
        '
        'CB_BackupFail
        '
        Me.CB_BackupFail.Checked = True
        Me.CB_BackupFail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_BackupFail.Location = New System.Drawing.Point(12, 204)
        Me.CB_BackupFail.Name = "CB_BackupFail"
        Me.CB_BackupFail.Size = New System.Drawing.Size(96, 36)
        Me.CB_BackupFail.TabIndex = 59
        Me.CB_BackupFail.Text = "Warn if BackUp Fails"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 299)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel3, Me.StatusBarPanel4, Me.StatusBarPanel12, Me.StatusBarPanel1, Me.StatusBarPanel2, Me.StatusBarPanel10, Me.StatusBarPanel5, Me.StatusBarPanel6, Me.StatusBarPanel13, Me.StatusBarPanel11, Me.StatusBarPanel8, Me.StatusBarPanel9, Me.StatusBarPanel7, Me.StatusBarPanel14})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(426, 16)
        Me.StatusBar1.SizingGrip = False
        Me.StatusBar1.TabIndex = 77
        Me.StatusBar1.Text = "StatusBar1"
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.Text = "Players"
        Me.StatusBarPanel3.Width = 50
        '
        'StatusBarPanel4
        '
        Me.StatusBarPanel4.Text = "0"
        Me.StatusBarPanel4.Width = 29
        '
        'StatusBarPanel12
        '
        Me.StatusBarPanel12.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.StatusBarPanel12.Width = 10
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Text = "Round"
        Me.StatusBarPanel1.Width = 50
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.Text = "0"
        Me.StatusBarPanel2.Width = 29
        '
        'StatusBarPanel10
        '
        Me.StatusBarPanel10.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.StatusBarPanel10.Width = 10
        '
        'StatusBarPanel5
        '
        Me.StatusBarPanel5.Text = "Spun"
        Me.StatusBarPanel5.Width = 40
        '
        'StatusBarPanel6
        '
        Me.StatusBarPanel6.Text = "0"
        Me.StatusBarPanel6.Width = 29
        '
        'StatusBarPanel13
        '
        Me.StatusBarPanel13.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.StatusBarPanel13.Width = 10
        '
        'StatusBarPanel11
        '
        Me.StatusBarPanel11.Text = "Full Cards"
        Me.StatusBarPanel11.Width = 60
        '
        'StatusBarPanel8
        '
        Me.StatusBarPanel8.Text = "0"
        Me.StatusBarPanel8.Width = 29
        '
        'StatusBarPanel9
        '
        Me.StatusBarPanel9.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.StatusBarPanel9.Width = 10
        '
        'StatusBarPanel7
        '
        Me.StatusBarPanel7.Text = "Time"
        Me.StatusBarPanel7.Width = 40
        '
        'StatusBarPanel14
        '
        Me.StatusBarPanel14.Text = "0"
        Me.StatusBarPanel14.Width = 29
        '
        'RTB_Settings
        '
        Me.RTB_Settings.Location = New System.Drawing.Point(576, 104)
        Me.RTB_Settings.Name = "RTB_Settings"
        Me.RTB_Settings.ReadOnly = True
        Me.RTB_Settings.Size = New System.Drawing.Size(88, 32)
        Me.RTB_Settings.TabIndex = 72
        Me.RTB_Settings.Text = ""
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem8, Me.MenuItem6, Me.MI_About})
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_Start, Me.MI_Recover, Me.MenuItem5, Me.MI_exit})
        Me.MenuItem4.Text = "File"
        '
        'MI_Start
        '
        Me.MI_Start.Index = 0
        Me.MI_Start.Text = "Start"
        '
        'MI_Recover
        '
        Me.MI_Recover.Index = 1
        Me.MI_Recover.Text = "Recover"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "-"
        '
        'MI_exit
        '
        Me.MI_exit.Index = 3
        Me.MI_exit.Text = "Exit"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_ViewBasic, Me.MI_ViewNormal, Me.MenuItem2, Me.MI_Jackpot})
        Me.MenuItem8.Text = "View"
        '
        'MI_ViewBasic
        '
        Me.MI_ViewBasic.Index = 0
        Me.MI_ViewBasic.Text = "Basic"
        '
        'MI_ViewNormal
        '
        Me.MI_ViewNormal.Checked = True
        Me.MI_ViewNormal.Index = 1
        Me.MI_ViewNormal.Text = "Normal"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "-"
        '
        'MI_Jackpot
        '
        Me.MI_Jackpot.Enabled = False
        Me.MI_Jackpot.Index = 3
        Me.MI_Jackpot.Text = "Jackpot"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_EditMacros, Me.MI_EditSettings, Me.MI_JPSettings})
        Me.MenuItem6.Text = "Settings"
        '
        'MI_EditMacros
        '
        Me.MI_EditMacros.Index = 0
        Me.MI_EditMacros.Text = "Edit Macro's"
        '
        'MI_EditSettings
        '
        Me.MI_EditSettings.Index = 1
        Me.MI_EditSettings.Text = "Edit Settings"
        '
        'MI_JPSettings
        '
        Me.MI_JPSettings.Index = 2
        Me.MI_JPSettings.Text = "Edit JP Settings"
        '
        'MI_About
        '
        Me.MI_About.Index = 3
        Me.MI_About.Text = "About"
        '
        'Button_GameTotal
        '
        Me.Button_GameTotal.ContextMenu = Me.CM_ListTopPlayers
        Me.Button_GameTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_GameTotal.Location = New System.Drawing.Point(144, 256)
        Me.Button_GameTotal.Name = "Button_GameTotal"
        Me.Button_GameTotal.Size = New System.Drawing.Size(112, 40)
        Me.Button_GameTotal.TabIndex = 92
        Me.Button_GameTotal.Text = "Total Scores for Game"
        '
        'GB_BasicSize
        '
        Me.GB_BasicSize.Location = New System.Drawing.Point(440, 328)
        Me.GB_BasicSize.Name = "GB_BasicSize"
        Me.GB_BasicSize.Size = New System.Drawing.Size(262, 304)
        Me.GB_BasicSize.TabIndex = 90
        Me.GB_BasicSize.TabStop = False
        Me.GB_BasicSize.Text = "GB Basic Size"
        '
        'GB_NormalSize
        '
        Me.GB_NormalSize.Location = New System.Drawing.Point(504, 288)
        Me.GB_NormalSize.Name = "GB_NormalSize"
        Me.GB_NormalSize.Size = New System.Drawing.Size(424, 264)
        Me.GB_NormalSize.TabIndex = 91
        Me.GB_NormalSize.TabStop = False
        Me.GB_NormalSize.Text = "GB Normal Size"
        '
        'CountdownTimer
        '
        Me.CountdownTimer.Interval = 1000
        '
        'SlingoGrid_8
        '
        Me.SlingoGrid_8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_8.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_8.Location = New System.Drawing.Point(180, 138)
        Me.SlingoGrid_8.Name = "SlingoGrid_8"
        Me.SlingoGrid_8.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_8.TabIndex = 61
        Me.SlingoGrid_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_3
        '
        Me.SlingoGrid_3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_3.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_3.Location = New System.Drawing.Point(160, 138)
        Me.SlingoGrid_3.Name = "SlingoGrid_3"
        Me.SlingoGrid_3.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_3.TabIndex = 61
        Me.SlingoGrid_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_13
        '
        Me.SlingoGrid_13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_13.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_13.Location = New System.Drawing.Point(200, 138)
        Me.SlingoGrid_13.Name = "SlingoGrid_13"
        Me.SlingoGrid_13.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_13.TabIndex = 61
        Me.SlingoGrid_13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_23
        '
        Me.SlingoGrid_23.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_23.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_23.Location = New System.Drawing.Point(240, 138)
        Me.SlingoGrid_23.Name = "SlingoGrid_23"
        Me.SlingoGrid_23.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_23.TabIndex = 61
        Me.SlingoGrid_23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_18
        '
        Me.SlingoGrid_18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_18.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_18.Location = New System.Drawing.Point(220, 138)
        Me.SlingoGrid_18.Name = "SlingoGrid_18"
        Me.SlingoGrid_18.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_18.TabIndex = 61
        Me.SlingoGrid_18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_19
        '
        Me.SlingoGrid_19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_19.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_19.Location = New System.Drawing.Point(220, 158)
        Me.SlingoGrid_19.Name = "SlingoGrid_19"
        Me.SlingoGrid_19.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_19.TabIndex = 61
        Me.SlingoGrid_19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_24
        '
        Me.SlingoGrid_24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_24.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_24.Location = New System.Drawing.Point(240, 158)
        Me.SlingoGrid_24.Name = "SlingoGrid_24"
        Me.SlingoGrid_24.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_24.TabIndex = 61
        Me.SlingoGrid_24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_14
        '
        Me.SlingoGrid_14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_14.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_14.Location = New System.Drawing.Point(200, 158)
        Me.SlingoGrid_14.Name = "SlingoGrid_14"
        Me.SlingoGrid_14.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_14.TabIndex = 61
        Me.SlingoGrid_14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_4
        '
        Me.SlingoGrid_4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_4.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_4.Location = New System.Drawing.Point(160, 158)
        Me.SlingoGrid_4.Name = "SlingoGrid_4"
        Me.SlingoGrid_4.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_4.TabIndex = 61
        Me.SlingoGrid_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_9
        '
        Me.SlingoGrid_9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_9.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_9.Location = New System.Drawing.Point(180, 158)
        Me.SlingoGrid_9.Name = "SlingoGrid_9"
        Me.SlingoGrid_9.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_9.TabIndex = 61
        Me.SlingoGrid_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_20
        '
        Me.SlingoGrid_20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_20.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_20.Location = New System.Drawing.Point(220, 178)
        Me.SlingoGrid_20.Name = "SlingoGrid_20"
        Me.SlingoGrid_20.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_20.TabIndex = 61
        Me.SlingoGrid_20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_25
        '
        Me.SlingoGrid_25.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_25.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_25.Location = New System.Drawing.Point(240, 178)
        Me.SlingoGrid_25.Name = "SlingoGrid_25"
        Me.SlingoGrid_25.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_25.TabIndex = 61
        Me.SlingoGrid_25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_15
        '
        Me.SlingoGrid_15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_15.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_15.Location = New System.Drawing.Point(200, 178)
        Me.SlingoGrid_15.Name = "SlingoGrid_15"
        Me.SlingoGrid_15.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_15.TabIndex = 61
        Me.SlingoGrid_15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_5
        '
        Me.SlingoGrid_5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_5.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_5.Location = New System.Drawing.Point(160, 178)
        Me.SlingoGrid_5.Name = "SlingoGrid_5"
        Me.SlingoGrid_5.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_5.TabIndex = 61
        Me.SlingoGrid_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlingoGrid_10
        '
        Me.SlingoGrid_10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SlingoGrid_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SlingoGrid_10.ForeColor = System.Drawing.Color.Black
        Me.SlingoGrid_10.Location = New System.Drawing.Point(180, 178)
        Me.SlingoGrid_10.Name = "SlingoGrid_10"
        Me.SlingoGrid_10.Size = New System.Drawing.Size(20, 20)
        Me.SlingoGrid_10.TabIndex = 61
        Me.SlingoGrid_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 10000
        Me.ToolTip2.InitialDelay = 5
        Me.ToolTip2.ReshowDelay = 100
        Me.ToolTip2.ShowAlways = True
        '
        'Label_SelectedPlayer
        '
        Me.Label_SelectedPlayer.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_SelectedPlayer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_SelectedPlayer.ForeColor = System.Drawing.Color.Black
        Me.Label_SelectedPlayer.Location = New System.Drawing.Point(165, 224)
        Me.Label_SelectedPlayer.Name = "Label_SelectedPlayer"
        Me.Label_SelectedPlayer.Size = New System.Drawing.Size(90, 20)
        Me.Label_SelectedPlayer.TabIndex = 61
        Me.Label_SelectedPlayer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_SendSpins
        '
        Me.Button_SendSpins.Enabled = False
        Me.Button_SendSpins.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_SendSpins.Location = New System.Drawing.Point(0, 192)
        Me.Button_SendSpins.Name = "Button_SendSpins"
        Me.Button_SendSpins.Size = New System.Drawing.Size(74, 24)
        Me.Button_SendSpins.TabIndex = 60
        Me.Button_SendSpins.Text = "Send Spins"
        '
        'Button_StartTimer
        '
        Me.Button_StartTimer.Enabled = False
        Me.Button_StartTimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_StartTimer.Location = New System.Drawing.Point(80, 192)
        Me.Button_StartTimer.Name = "Button_StartTimer"
        Me.Button_StartTimer.Size = New System.Drawing.Size(74, 24)
        Me.Button_StartTimer.TabIndex = 60
        Me.Button_StartTimer.Text = "Start Timer"
        '
        'Label_Round
        '
        Me.Label_Round.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Round.Location = New System.Drawing.Point(8, 256)
        Me.Label_Round.Name = "Label_Round"
        Me.Label_Round.Size = New System.Drawing.Size(120, 16)
        Me.Label_Round.TabIndex = 55
        Me.Label_Round.Text = "Round Number = 0"
        Me.Label_Round.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Timeleft
        '
        Me.Label_Timeleft.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Timeleft.Location = New System.Drawing.Point(8, 280)
        Me.Label_Timeleft.Name = "Label_Timeleft"
        Me.Label_Timeleft.Size = New System.Drawing.Size(120, 16)
        Me.Label_Timeleft.TabIndex = 55
        Me.Label_Timeleft.Text = "Time Left = 0"
        Me.Label_Timeleft.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_FullCards
        '
        Me.Button_FullCards.ContextMenu = Me.CM_ListDevilsEtc
        Me.Button_FullCards.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_FullCards.Location = New System.Drawing.Point(80, 96)
        Me.Button_FullCards.Name = "Button_FullCards"
        Me.Button_FullCards.Size = New System.Drawing.Size(74, 24)
        Me.Button_FullCards.TabIndex = 60
        Me.Button_FullCards.Text = "Full Cards"
        '
        'CM_ListDevilsEtc
        '
        Me.CM_ListDevilsEtc.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MI_ListDevils, Me.MI_JokerBonus, Me.MI_FullCards, Me.MI_ListAllDevilsForGame, Me.MenuItem7, Me.MI_ListNoRoundsNotSpun, Me.MI_JackpotWinners})
        '
        'MI_ListDevils
        '
        Me.MI_ListDevils.Index = 0
        Me.MI_ListDevils.Text = "List Devils"
        '
        'MI_JokerBonus
        '
        Me.MI_JokerBonus.Index = 1
        Me.MI_JokerBonus.Text = "List Joker Bonus"
        '
        'MI_FullCards
        '
        Me.MI_FullCards.Index = 2
        Me.MI_FullCards.Text = "List who filled cards this round"
        '
        'MI_ListAllDevilsForGame
        '
        Me.MI_ListAllDevilsForGame.Index = 3
        Me.MI_ListAllDevilsForGame.Text = "List All Devils for the game"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 4
        Me.MenuItem7.Text = "-"
        '
        'MI_ListNoRoundsNotSpun
        '
        Me.MI_ListNoRoundsNotSpun.Index = 5
        Me.MI_ListNoRoundsNotSpun.Text = "List How many rounds not spun"
        '
        'MI_JackpotWinners
        '
        Me.MI_JackpotWinners.Index = 6
        Me.MI_JackpotWinners.Text = "List Jackpot Winners"
        '
        'TempBox
        '
        Me.TempBox.Location = New System.Drawing.Point(360, 328)
        Me.TempBox.Name = "TempBox"
        Me.TempBox.Size = New System.Drawing.Size(56, 30)
        Me.TempBox.TabIndex = 93
        '
        'PlayersSpin4
        '
        Me.PlayersSpin4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PlayersSpin4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PlayersSpin4.ForeColor = System.Drawing.Color.Black
        Me.PlayersSpin4.Location = New System.Drawing.Point(220, 202)
        Me.PlayersSpin4.Name = "PlayersSpin4"
        Me.PlayersSpin4.Size = New System.Drawing.Size(20, 20)
        Me.PlayersSpin4.TabIndex = 97
        Me.PlayersSpin4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PlayersSpin5
        '
        Me.PlayersSpin5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PlayersSpin5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PlayersSpin5.ForeColor = System.Drawing.Color.Black
        Me.PlayersSpin5.Location = New System.Drawing.Point(240, 202)
        Me.PlayersSpin5.Name = "PlayersSpin5"
        Me.PlayersSpin5.Size = New System.Drawing.Size(20, 20)
        Me.PlayersSpin5.TabIndex = 98
        Me.PlayersSpin5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PlayersSpin3
        '
        Me.PlayersSpin3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PlayersSpin3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PlayersSpin3.ForeColor = System.Drawing.Color.Black
        Me.PlayersSpin3.Location = New System.Drawing.Point(200, 202)
        Me.PlayersSpin3.Name = "PlayersSpin3"
        Me.PlayersSpin3.Size = New System.Drawing.Size(20, 20)
        Me.PlayersSpin3.TabIndex = 96
        Me.PlayersSpin3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PlayersSpin1
        '
        Me.PlayersSpin1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PlayersSpin1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PlayersSpin1.ForeColor = System.Drawing.Color.Black
        Me.PlayersSpin1.Location = New System.Drawing.Point(160, 202)
        Me.PlayersSpin1.Name = "PlayersSpin1"
        Me.PlayersSpin1.Size = New System.Drawing.Size(20, 20)
        Me.PlayersSpin1.TabIndex = 94
        Me.PlayersSpin1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PlayersSpin2
        '
        Me.PlayersSpin2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PlayersSpin2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PlayersSpin2.ForeColor = System.Drawing.Color.Black
        Me.PlayersSpin2.Location = New System.Drawing.Point(180, 202)
        Me.PlayersSpin2.Name = "PlayersSpin2"
        Me.PlayersSpin2.Size = New System.Drawing.Size(20, 20)
        Me.PlayersSpin2.TabIndex = 95
        Me.PlayersSpin2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox_Jackpot
        '
        Me.GroupBox_Jackpot.Controls.Add(Me.Label1)
        Me.GroupBox_Jackpot.Controls.Add(Me.TB_TokenAmount)
        Me.GroupBox_Jackpot.Controls.Add(Me.NUD_TokenAmount)
        Me.GroupBox_Jackpot.Controls.Add(Me.TB_Donator)
        Me.GroupBox_Jackpot.Controls.Add(Me.Button_ExitJP)
        Me.GroupBox_Jackpot.Controls.Add(Me.Button_GetTs)
        Me.GroupBox_Jackpot.Controls.Add(Me.Button_AddToJP)
        Me.GroupBox_Jackpot.Controls.Add(Me.Button_SayTokens)
        Me.GroupBox_Jackpot.Controls.Add(Me.Label3)
        Me.GroupBox_Jackpot.Controls.Add(Me.Label5)
        Me.GroupBox_Jackpot.Location = New System.Drawing.Point(264, 0)
        Me.GroupBox_Jackpot.Name = "GroupBox_Jackpot"
        Me.GroupBox_Jackpot.Size = New System.Drawing.Size(160, 248)
        Me.GroupBox_Jackpot.TabIndex = 99
        Me.GroupBox_Jackpot.TabStop = False
        Me.GroupBox_Jackpot.Text = "Jackpot"
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(24, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 16)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "Avie Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'TB_TokenAmount
        '
        Me.TB_TokenAmount.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TB_TokenAmount.Location = New System.Drawing.Point(8, 160)
        Me.TB_TokenAmount.Name = "TB_TokenAmount"
        Me.TB_TokenAmount.ReadOnly = True
        Me.TB_TokenAmount.Size = New System.Drawing.Size(144, 20)
        Me.TB_TokenAmount.TabIndex = 63
        Me.TB_TokenAmount.Text = "0t"
        Me.TB_TokenAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NUD_TokenAmount
        '
        Me.NUD_TokenAmount.Location = New System.Drawing.Point(8, 80)
        Me.NUD_TokenAmount.Maximum = New Decimal(New Integer() {276447231, 23283, 0, 0})
        Me.NUD_TokenAmount.Minimum = New Decimal(New Integer() {276447231, 23283, 0, -2147483648})
        Me.NUD_TokenAmount.Name = "NUD_TokenAmount"
        Me.NUD_TokenAmount.Size = New System.Drawing.Size(144, 20)
        Me.NUD_TokenAmount.TabIndex = 62
        Me.NUD_TokenAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TB_Donator
        '
        Me.TB_Donator.Location = New System.Drawing.Point(8, 38)
        Me.TB_Donator.Name = "TB_Donator"
        Me.TB_Donator.Size = New System.Drawing.Size(144, 20)
        Me.TB_Donator.TabIndex = 61
        Me.TB_Donator.Text = ""
        Me.TB_Donator.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_ExitJP
        '
        Me.Button_ExitJP.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ExitJP.Location = New System.Drawing.Point(48, 216)
        Me.Button_ExitJP.Name = "Button_ExitJP"
        Me.Button_ExitJP.Size = New System.Drawing.Size(64, 24)
        Me.Button_ExitJP.TabIndex = 60
        Me.Button_ExitJP.Text = "Exit Jackpot"
        '
        'Button_GetTs
        '
        Me.Button_GetTs.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_GetTs.Location = New System.Drawing.Point(8, 104)
        Me.Button_GetTs.Name = "Button_GetTs"
        Me.Button_GetTs.Size = New System.Drawing.Size(70, 24)
        Me.Button_GetTs.TabIndex = 60
        Me.Button_GetTs.Text = "Get Tokens"
        '
        'Button_AddToJP
        '
        Me.Button_AddToJP.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_AddToJP.Location = New System.Drawing.Point(80, 104)
        Me.Button_AddToJP.Name = "Button_AddToJP"
        Me.Button_AddToJP.Size = New System.Drawing.Size(70, 24)
        Me.Button_AddToJP.TabIndex = 60
        Me.Button_AddToJP.Text = "Add to JP"
        '
        'Button_SayTokens
        '
        Me.Button_SayTokens.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_SayTokens.Location = New System.Drawing.Point(16, 184)
        Me.Button_SayTokens.Name = "Button_SayTokens"
        Me.Button_SayTokens.Size = New System.Drawing.Size(128, 24)
        Me.Button_SayTokens.TabIndex = 60
        Me.Button_SayTokens.Text = "Say Token Amount"
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(24, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "Amount Donated"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(16, 142)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 16)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = "Total Jackpot Amount"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'GroupBox_JPSettings
        '
        Me.GroupBox_JPSettings.Controls.Add(Me.NUD_JPBonusAmount)
        Me.GroupBox_JPSettings.Controls.Add(Me.CB_WarnJPwon)
        Me.GroupBox_JPSettings.Controls.Add(Me.RB_TokenJP)
        Me.GroupBox_JPSettings.Controls.Add(Me.CB_JackPotGame)
        Me.GroupBox_JPSettings.Controls.Add(Me.ButtonExitJPSettings)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid17)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid1)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid8)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid3)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid13)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid23)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid18)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid19)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid24)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid14)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid4)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid9)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid20)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid25)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid15)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid5)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid10)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid6)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid11)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid16)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid21)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid7)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid2)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid12)
        Me.GroupBox_JPSettings.Controls.Add(Me.JP_Grid22)
        Me.GroupBox_JPSettings.Controls.Add(Me.Button_JPAddGame)
        Me.GroupBox_JPSettings.Controls.Add(Me.Button_JPDeleteGame)
        Me.GroupBox_JPSettings.Controls.Add(Me.RB_BonusJP)
        Me.GroupBox_JPSettings.Controls.Add(Me.RB_JPDisabled)
        Me.GroupBox_JPSettings.Controls.Add(Me.LV_JPGames)
        Me.GroupBox_JPSettings.Controls.Add(Me.CB_BounsText)
        Me.GroupBox_JPSettings.Enabled = False
        Me.GroupBox_JPSettings.Location = New System.Drawing.Point(264, 0)
        Me.GroupBox_JPSettings.Name = "GroupBox_JPSettings"
        Me.GroupBox_JPSettings.Size = New System.Drawing.Size(160, 248)
        Me.GroupBox_JPSettings.TabIndex = 100
        Me.GroupBox_JPSettings.TabStop = False
        Me.GroupBox_JPSettings.Text = "Jackpot Settings"
        '
        'NUD_JPBonusAmount
        '
        Me.NUD_JPBonusAmount.Enabled = False
        Me.NUD_JPBonusAmount.Increment = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NUD_JPBonusAmount.Location = New System.Drawing.Point(10, 180)
        Me.NUD_JPBonusAmount.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.NUD_JPBonusAmount.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUD_JPBonusAmount.Name = "NUD_JPBonusAmount"
        Me.NUD_JPBonusAmount.Size = New System.Drawing.Size(50, 20)
        Me.NUD_JPBonusAmount.TabIndex = 72
        Me.NUD_JPBonusAmount.Value = New Decimal(New Integer() {2500, 0, 0, 0})
        '
        'CB_WarnJPwon
        '
        Me.CB_WarnJPwon.Checked = True
        Me.CB_WarnJPwon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_WarnJPwon.Location = New System.Drawing.Point(20, 162)
        Me.CB_WarnJPwon.Name = "CB_WarnJPwon"
        Me.CB_WarnJPwon.Size = New System.Drawing.Size(125, 15)
        Me.CB_WarnJPwon.TabIndex = 71
        Me.CB_WarnJPwon.Text = "Warn when JP won"
        '
        'RB_TokenJP
        '
        Me.RB_TokenJP.Checked = True
        Me.RB_TokenJP.Location = New System.Drawing.Point(10, 205)
        Me.RB_TokenJP.Name = "RB_TokenJP"
        Me.RB_TokenJP.Size = New System.Drawing.Size(75, 15)
        Me.RB_TokenJP.TabIndex = 63
        Me.RB_TokenJP.TabStop = True
        Me.RB_TokenJP.Text = "Token JP"
        '
        'CB_JackPotGame
        '
        Me.CB_JackPotGame.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_JackPotGame.Location = New System.Drawing.Point(10, 117)
        Me.CB_JackPotGame.Name = "CB_JackPotGame"
        Me.CB_JackPotGame.Size = New System.Drawing.Size(145, 21)
        Me.CB_JackPotGame.Sorted = True
        Me.CB_JackPotGame.TabIndex = 62
        '
        'ButtonExitJPSettings
        '
        Me.ButtonExitJPSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExitJPSettings.Location = New System.Drawing.Point(90, 222)
        Me.ButtonExitJPSettings.Name = "ButtonExitJPSettings"
        Me.ButtonExitJPSettings.Size = New System.Drawing.Size(65, 20)
        Me.ButtonExitJPSettings.TabIndex = 1
        Me.ButtonExitJPSettings.Text = "Exit Settings"
        '
        'JP_Grid17
        '
        Me.JP_Grid17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid17.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid17.Location = New System.Drawing.Point(90, 35)
        Me.JP_Grid17.Name = "JP_Grid17"
        Me.JP_Grid17.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid17.TabIndex = 61
        Me.JP_Grid17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid1
        '
        Me.JP_Grid1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid1.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid1.Location = New System.Drawing.Point(30, 15)
        Me.JP_Grid1.Name = "JP_Grid1"
        Me.JP_Grid1.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid1.TabIndex = 61
        Me.JP_Grid1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid8
        '
        Me.JP_Grid8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid8.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid8.Location = New System.Drawing.Point(50, 55)
        Me.JP_Grid8.Name = "JP_Grid8"
        Me.JP_Grid8.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid8.TabIndex = 61
        Me.JP_Grid8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid3
        '
        Me.JP_Grid3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid3.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid3.Location = New System.Drawing.Point(30, 55)
        Me.JP_Grid3.Name = "JP_Grid3"
        Me.JP_Grid3.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid3.TabIndex = 61
        Me.JP_Grid3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid13
        '
        Me.JP_Grid13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid13.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid13.Location = New System.Drawing.Point(70, 55)
        Me.JP_Grid13.Name = "JP_Grid13"
        Me.JP_Grid13.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid13.TabIndex = 61
        Me.JP_Grid13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid23
        '
        Me.JP_Grid23.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid23.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid23.Location = New System.Drawing.Point(110, 55)
        Me.JP_Grid23.Name = "JP_Grid23"
        Me.JP_Grid23.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid23.TabIndex = 61
        Me.JP_Grid23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid18
        '
        Me.JP_Grid18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid18.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid18.Location = New System.Drawing.Point(90, 55)
        Me.JP_Grid18.Name = "JP_Grid18"
        Me.JP_Grid18.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid18.TabIndex = 61
        Me.JP_Grid18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid19
        '
        Me.JP_Grid19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid19.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid19.Location = New System.Drawing.Point(90, 75)
        Me.JP_Grid19.Name = "JP_Grid19"
        Me.JP_Grid19.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid19.TabIndex = 61
        Me.JP_Grid19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid24
        '
        Me.JP_Grid24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid24.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid24.Location = New System.Drawing.Point(110, 75)
        Me.JP_Grid24.Name = "JP_Grid24"
        Me.JP_Grid24.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid24.TabIndex = 61
        Me.JP_Grid24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid14
        '
        Me.JP_Grid14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid14.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid14.Location = New System.Drawing.Point(70, 75)
        Me.JP_Grid14.Name = "JP_Grid14"
        Me.JP_Grid14.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid14.TabIndex = 61
        Me.JP_Grid14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid4
        '
        Me.JP_Grid4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid4.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid4.Location = New System.Drawing.Point(30, 75)
        Me.JP_Grid4.Name = "JP_Grid4"
        Me.JP_Grid4.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid4.TabIndex = 61
        Me.JP_Grid4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid9
        '
        Me.JP_Grid9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid9.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid9.Location = New System.Drawing.Point(50, 75)
        Me.JP_Grid9.Name = "JP_Grid9"
        Me.JP_Grid9.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid9.TabIndex = 61
        Me.JP_Grid9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid20
        '
        Me.JP_Grid20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid20.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid20.Location = New System.Drawing.Point(90, 95)
        Me.JP_Grid20.Name = "JP_Grid20"
        Me.JP_Grid20.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid20.TabIndex = 61
        Me.JP_Grid20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid25
        '
        Me.JP_Grid25.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid25.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid25.Location = New System.Drawing.Point(110, 95)
        Me.JP_Grid25.Name = "JP_Grid25"
        Me.JP_Grid25.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid25.TabIndex = 61
        Me.JP_Grid25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid15
        '
        Me.JP_Grid15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid15.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid15.Location = New System.Drawing.Point(70, 95)
        Me.JP_Grid15.Name = "JP_Grid15"
        Me.JP_Grid15.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid15.TabIndex = 61
        Me.JP_Grid15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid5
        '
        Me.JP_Grid5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid5.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid5.Location = New System.Drawing.Point(30, 95)
        Me.JP_Grid5.Name = "JP_Grid5"
        Me.JP_Grid5.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid5.TabIndex = 61
        Me.JP_Grid5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid10
        '
        Me.JP_Grid10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid10.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid10.Location = New System.Drawing.Point(50, 95)
        Me.JP_Grid10.Name = "JP_Grid10"
        Me.JP_Grid10.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid10.TabIndex = 61
        Me.JP_Grid10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid6
        '
        Me.JP_Grid6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid6.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid6.Location = New System.Drawing.Point(50, 15)
        Me.JP_Grid6.Name = "JP_Grid6"
        Me.JP_Grid6.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid6.TabIndex = 61
        Me.JP_Grid6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid11
        '
        Me.JP_Grid11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid11.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid11.Location = New System.Drawing.Point(70, 15)
        Me.JP_Grid11.Name = "JP_Grid11"
        Me.JP_Grid11.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid11.TabIndex = 61
        Me.JP_Grid11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid16
        '
        Me.JP_Grid16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid16.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid16.Location = New System.Drawing.Point(90, 15)
        Me.JP_Grid16.Name = "JP_Grid16"
        Me.JP_Grid16.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid16.TabIndex = 61
        Me.JP_Grid16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid21
        '
        Me.JP_Grid21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid21.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid21.Location = New System.Drawing.Point(110, 15)
        Me.JP_Grid21.Name = "JP_Grid21"
        Me.JP_Grid21.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid21.TabIndex = 61
        Me.JP_Grid21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid7
        '
        Me.JP_Grid7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid7.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid7.Location = New System.Drawing.Point(50, 35)
        Me.JP_Grid7.Name = "JP_Grid7"
        Me.JP_Grid7.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid7.TabIndex = 61
        Me.JP_Grid7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid2
        '
        Me.JP_Grid2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid2.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid2.Location = New System.Drawing.Point(30, 35)
        Me.JP_Grid2.Name = "JP_Grid2"
        Me.JP_Grid2.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid2.TabIndex = 61
        Me.JP_Grid2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid12
        '
        Me.JP_Grid12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid12.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid12.Location = New System.Drawing.Point(70, 35)
        Me.JP_Grid12.Name = "JP_Grid12"
        Me.JP_Grid12.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid12.TabIndex = 61
        Me.JP_Grid12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JP_Grid22
        '
        Me.JP_Grid22.BackColor = System.Drawing.Color.WhiteSmoke
        Me.JP_Grid22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.JP_Grid22.ForeColor = System.Drawing.Color.Black
        Me.JP_Grid22.Location = New System.Drawing.Point(110, 35)
        Me.JP_Grid22.Name = "JP_Grid22"
        Me.JP_Grid22.Size = New System.Drawing.Size(20, 20)
        Me.JP_Grid22.TabIndex = 61
        Me.JP_Grid22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_JPAddGame
        '
        Me.Button_JPAddGame.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_JPAddGame.Location = New System.Drawing.Point(10, 140)
        Me.Button_JPAddGame.Name = "Button_JPAddGame"
        Me.Button_JPAddGame.Size = New System.Drawing.Size(65, 20)
        Me.Button_JPAddGame.TabIndex = 1
        Me.Button_JPAddGame.Text = "Add Game"
        '
        'Button_JPDeleteGame
        '
        Me.Button_JPDeleteGame.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_JPDeleteGame.Location = New System.Drawing.Point(85, 140)
        Me.Button_JPDeleteGame.Name = "Button_JPDeleteGame"
        Me.Button_JPDeleteGame.Size = New System.Drawing.Size(70, 20)
        Me.Button_JPDeleteGame.TabIndex = 1
        Me.Button_JPDeleteGame.Text = "Delete Game"
        '
        'RB_BonusJP
        '
        Me.RB_BonusJP.Location = New System.Drawing.Point(10, 225)
        Me.RB_BonusJP.Name = "RB_BonusJP"
        Me.RB_BonusJP.Size = New System.Drawing.Size(75, 15)
        Me.RB_BonusJP.TabIndex = 63
        Me.RB_BonusJP.Text = "Bonus JP"
        '
        'RB_JPDisabled
        '
        Me.RB_JPDisabled.Location = New System.Drawing.Point(85, 205)
        Me.RB_JPDisabled.Name = "RB_JPDisabled"
        Me.RB_JPDisabled.Size = New System.Drawing.Size(70, 15)
        Me.RB_JPDisabled.TabIndex = 63
        Me.RB_JPDisabled.Text = "Disabled"
        '
        'LV_JPGames
        '
        Me.LV_JPGames.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LV_JPGames.ContextMenu = Me.CM_ListBox
        Me.LV_JPGames.FullRowSelect = True
        Me.LV_JPGames.GridLines = True
        Me.LV_JPGames.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV_JPGames.HideSelection = False
        Me.LV_JPGames.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5})
        Me.LV_JPGames.Location = New System.Drawing.Point(5, 40)
        Me.LV_JPGames.MultiSelect = False
        Me.LV_JPGames.Name = "LV_JPGames"
        Me.LV_JPGames.Size = New System.Drawing.Size(150, 50)
        Me.LV_JPGames.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LV_JPGames.TabIndex = 70
        Me.LV_JPGames.View = System.Windows.Forms.View.Details
        Me.LV_JPGames.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Game Name"
        Me.ColumnHeader1.Width = 77
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Game Code"
        Me.ColumnHeader2.Width = 200
        '
        'CB_BounsText
        '
        Me.CB_BounsText.Checked = True
        Me.CB_BounsText.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_BounsText.Enabled = False
        Me.CB_BounsText.Location = New System.Drawing.Point(44, 183)
        Me.CB_BounsText.Name = "CB_BounsText"
        Me.CB_BounsText.Size = New System.Drawing.Size(114, 15)
        Me.CB_BounsText.TabIndex = 71
        Me.CB_BounsText.Text = "JP Bonus Amount"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(426, 315)
        Me.Controls.Add(Me.GroupBox_JPSettings)
        Me.Controls.Add(Me.PlayersSpin4)
        Me.Controls.Add(Me.PlayersSpin5)
        Me.Controls.Add(Me.PlayersSpin3)
        Me.Controls.Add(Me.PlayersSpin1)
        Me.Controls.Add(Me.PlayersSpin2)
        Me.Controls.Add(Me.TempBox)
        Me.Controls.Add(Me.GB_NormalSize)
        Me.Controls.Add(Me.Button_GameTotal)
        Me.Controls.Add(Me.GB_BasicSize)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Button_macro1)
        Me.Controls.Add(Me.Button_macro2)
        Me.Controls.Add(Me.Button_macro3)
        Me.Controls.Add(Me.Button_macro4)
        Me.Controls.Add(Me.Button_macro5)
        Me.Controls.Add(Me.Button_DP)
        Me.Controls.Add(Me.Button_macro6)
        Me.Controls.Add(Me.Button_macro7)
        Me.Controls.Add(Me.Button_macro8)
        Me.Controls.Add(Me.Button_TieBreaker)
        Me.Controls.Add(Me.TB_Temp)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.RTB_FileTemp)
        Me.Controls.Add(Me.Button_AskForRegs)
        Me.Controls.Add(Me.Button_GetRegs)
        Me.Controls.Add(Me.Button_ListPlayers)
        Me.Controls.Add(Me.RTB_Settings)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.SlingoGrid_1)
        Me.Controls.Add(Me.SlingoGrid_6)
        Me.Controls.Add(Me.SlingoGrid_11)
        Me.Controls.Add(Me.SlingoGrid_16)
        Me.Controls.Add(Me.SlingoGrid_21)
        Me.Controls.Add(Me.SlingoGrid_7)
        Me.Controls.Add(Me.SlingoGrid_2)
        Me.Controls.Add(Me.SlingoGrid_12)
        Me.Controls.Add(Me.SlingoGrid_22)
        Me.Controls.Add(Me.SlingoGrid_17)
        Me.Controls.Add(Me.SlingoGrid_8)
        Me.Controls.Add(Me.SlingoGrid_3)
        Me.Controls.Add(Me.SlingoGrid_13)
        Me.Controls.Add(Me.SlingoGrid_23)
        Me.Controls.Add(Me.SlingoGrid_18)
        Me.Controls.Add(Me.SlingoGrid_19)
        Me.Controls.Add(Me.SlingoGrid_24)
        Me.Controls.Add(Me.SlingoGrid_14)
        Me.Controls.Add(Me.SlingoGrid_4)
        Me.Controls.Add(Me.SlingoGrid_9)
        Me.Controls.Add(Me.SlingoGrid_20)
        Me.Controls.Add(Me.SlingoGrid_25)
        Me.Controls.Add(Me.SlingoGrid_15)
        Me.Controls.Add(Me.SlingoGrid_5)
        Me.Controls.Add(Me.SlingoGrid_10)
        Me.Controls.Add(Me.Label_SelectedPlayer)
        Me.Controls.Add(Me.Button_SendSpins)
        Me.Controls.Add(Me.Button_StartTimer)
        Me.Controls.Add(Me.Label_Round)
        Me.Controls.Add(Me.Label_Timeleft)
        Me.Controls.Add(Me.Button_Start)
        Me.Controls.Add(Me.Button_FullCards)
        Me.Controls.Add(Me.GB_Settings)
        Me.Controls.Add(Me.Group_regular)
        Me.Controls.Add(Me.GroupBox_Jackpot)
        Me.Controls.Add(Me.GB_TieBreaker)
        Me.Controls.Add(Me.GroupBox_Macro)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "Slingo Hoster by Fenbedex"
        Me.Group_regular.ResumeLayout(False)
        CType(Me.NUD_manualadd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_pointschange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Macro.ResumeLayout(False)
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_TieBreaker.ResumeLayout(False)
        Me.GB_Settings.ResumeLayout(False)
        CType(Me.NUD_ListTopPlayers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Jackpot.ResumeLayout(False)
        CType(Me.NUD_TokenAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_JPSettings.ResumeLayout(False)
        CType(Me.NUD_JPBonusAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
