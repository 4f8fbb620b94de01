' Declares the fields of a Windows Forms window: the controls it shows, a few shared counters and
' strings, and entry points into two native libraries. Each control field is Friend WithEvents, so
' any Handles clause in this class binds to whichever control is assigned to the field and rebinds
' when the field is reassigned. The Shared fields exist once for the whole application, not once
' per form, so every Form1 instance and any other class read and write the same values. The
' vzdapi.dll functions and GetWindow are reached through Declare statements, which load the native
' library on the first call to any of its functions, not when the form is created.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A ColumnHeader labels a ListView column only after it is added to that ListView's Columns
    ''' collection, and its position there, not the order of these declarations, decides which
    ''' subitem it heads.
    ''' </summary>
    Friend WithEvents NoSpinsNotTaken As System.Windows.Forms.ColumnHeader
    Friend WithEvents NumberOfDevils As System.Windows.Forms.ColumnHeader
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MI_Jackpot As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox_Jackpot As System.Windows.Forms.GroupBox
    Friend WithEvents Button_ExitJP As System.Windows.Forms.Button
    Friend WithEvents MI_ListAllDevilsForGame As System.Windows.Forms.MenuItem
    Friend WithEvents TB_Donator As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button_GetTs As System.Windows.Forms.Button
    Friend WithEvents Button_AddToJP As System.Windows.Forms.Button
    Friend WithEvents TB_TokenAmount As System.Windows.Forms.TextBox
    Friend WithEvents Button_SayTokens As System.Windows.Forms.Button
    ''' <summary>
    ''' NumericUpDown holds its Value as Decimal, and assigning a Value outside Minimum to Maximum
    ''' throws ArgumentOutOfRangeException, so amounts computed elsewhere need clamping before they
    ''' are set here.
    ''' </summary>
    Friend WithEvents NUD_TokenAmount As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CB_BackupFail As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonExitJPSettings As System.Windows.Forms.Button
    Friend WithEvents GroupBox_JPSettings As System.Windows.Forms.GroupBox
    Friend WithEvents PlayersSpin2 As System.Windows.Forms.Label
    Friend WithEvents MI_JPSettings As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' JP_Grid1 through JP_Grid25 make a set of 25 labels declared out of numeric order, so nothing
    ''' may rely on declaration order to index them; each number maps to its field only by name.
    ''' </summary>
    Friend WithEvents JP_Grid17 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid1 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid8 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid3 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid13 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid23 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid18 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid19 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid24 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid14 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid4 As System.Windows.Forms.Label
    Friend WithEvents PlayersSpin1 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid9 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid20 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid25 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid15 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid5 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid10 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid6 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid11 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid16 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid21 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid7 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid2 As System.Windows.Forms.Label
    Friend WithEvents PlayersSpin3 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid12 As System.Windows.Forms.Label
    Friend WithEvents JP_Grid22 As System.Windows.Forms.Label
    Friend WithEvents CB_JackPotGame As System.Windows.Forms.ComboBox
    Friend WithEvents Button_JPAddGame As System.Windows.Forms.Button
    Friend WithEvents Button_JPDeleteGame As System.Windows.Forms.Button
    ''' <summary>
    ''' RadioButtons that share a parent container check exclusively, so if these three sit
    ''' together, checking one unchecks the other two.
    ''' </summary>
    Friend WithEvents RB_TokenJP As System.Windows.Forms.RadioButton
    Friend WithEvents RB_BonusJP As System.Windows.Forms.RadioButton
    Friend WithEvents RB_JPDisabled As System.Windows.Forms.RadioButton
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LV_JPGames As System.Windows.Forms.ListView
    Friend WithEvents WonJP As System.Windows.Forms.ColumnHeader
    Friend WithEvents PlayersSpin5 As System.Windows.Forms.Label
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MI_JackpotWinners As System.Windows.Forms.MenuItem
    Friend WithEvents CB_WarnJPwon As System.Windows.Forms.CheckBox
    Friend WithEvents NUD_JPBonusAmount As System.Windows.Forms.NumericUpDown
    Friend WithEvents CB_BounsText As System.Windows.Forms.CheckBox
    Friend WithEvents delay_num As System.Windows.Forms.ComboBox
    Friend WithEvents Group_regular As System.Windows.Forms.GroupBox
    Friend WithEvents rtb_pointsmonth As System.Windows.Forms.RichTextBox
    Friend WithEvents Button_pointsday As System.Windows.Forms.Button
    Friend WithEvents Button_pointsmonth As System.Windows.Forms.Button
    Friend WithEvents rtb_pointsday As System.Windows.Forms.RichTextBox
    Friend WithEvents Button_saypoints As System.Windows.Forms.Button
    Friend WithEvents PlayersSpin4 As System.Windows.Forms.Label
    Friend WithEvents CB_Pointsday As System.Windows.Forms.ComboBox
    Friend WithEvents CB_Pointsmonth As System.Windows.Forms.ComboBox
    Friend WithEvents NUD_pointschange As System.Windows.Forms.NumericUpDown
    Friend WithEvents tb_pointsmanual As System.Windows.Forms.TextBox
    Friend WithEvents NUD_manualadd As System.Windows.Forms.NumericUpDown
    Friend WithEvents button_movepoints As System.Windows.Forms.Button
    Friend WithEvents Button_changepoints As System.Windows.Forms.Button
    Friend WithEvents Button_addpoints As System.Windows.Forms.Button
    Friend WithEvents Button_Loadpoints As System.Windows.Forms.Button
    Friend WithEvents Button_savepoints As System.Windows.Forms.Button
    Friend WithEvents RTB_Points As System.Windows.Forms.RichTextBox
    Friend WithEvents RTB_weekbyweek As System.Windows.Forms.RichTextBox
    Friend WithEvents MI_ListAllDPs As System.Windows.Forms.MenuItem
    Friend WithEvents Button_pointsWBW As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox_Macro As System.Windows.Forms.GroupBox
    Friend WithEvents Button_macro1 As System.Windows.Forms.Button
    Friend WithEvents Button_macro2 As System.Windows.Forms.Button
    Friend WithEvents Button_macro3 As System.Windows.Forms.Button
    Friend WithEvents Button_macro4 As System.Windows.Forms.Button
    Friend WithEvents Button_macro5 As System.Windows.Forms.Button
    Friend WithEvents Button_MacroExit As System.Windows.Forms.Button
    Friend WithEvents Button_SaveMacros As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' ContextMenu and MenuItem are the older menu classes; each MenuItem raises Click, which
    ''' WithEvents lets a Handles clause catch directly.
    ''' </summary>
    Friend WithEvents CM_DPWinners As System.Windows.Forms.ContextMenu
    Friend WithEvents Button_DP As System.Windows.Forms.Button
    Friend WithEvents Button_Start As System.Windows.Forms.Button
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button_macro6 As System.Windows.Forms.Button
    Friend WithEvents Button_macro7 As System.Windows.Forms.Button
    Friend WithEvents Button_macro8 As System.Windows.Forms.Button
    Friend WithEvents Button_TieBreaker As System.Windows.Forms.Button
    Friend WithEvents MI_FullCards As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents TB_Temp As System.Windows.Forms.TextBox
    Friend WithEvents RTB_TieBreaker As System.Windows.Forms.RichTextBox
    Friend WithEvents Button_ExitTie As System.Windows.Forms.Button
    Friend WithEvents Button_StartTie As System.Windows.Forms.Button
    Friend WithEvents Button_GetNumbers As System.Windows.Forms.Button
    Friend WithEvents Button_PickNumber As System.Windows.Forms.Button
    ''' <summary>
    ''' A CheckedListBox tracks checked items apart from selected items, so CheckedItems and
    ''' SelectedItems can differ for the same list.
    ''' </summary>
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents Button_ListWhoCanAnswer As System.Windows.Forms.Button
    Friend WithEvents Button_NeedsToAnswer As System.Windows.Forms.Button
    Friend WithEvents Button_ReSetTie As System.Windows.Forms.Button
    Friend WithEvents GB_TieBreaker As System.Windows.Forms.GroupBox
    Friend WithEvents MI_JokerBonus As System.Windows.Forms.MenuItem
    Friend WithEvents CM_TieBreaker As System.Windows.Forms.ContextMenu
    Friend WithEvents MI_ListDevils As System.Windows.Forms.MenuItem
    Friend WithEvents CM_ListDevilsEtc As System.Windows.Forms.ContextMenu
    Friend WithEvents CB_JokerBonus As System.Windows.Forms.CheckBox
    Friend WithEvents JokerBonus As System.Windows.Forms.ColumnHeader
    Friend WithEvents FilledCard As System.Windows.Forms.ColumnHeader
    Friend WithEvents MI_ListNoRoundsNotSpun As System.Windows.Forms.MenuItem
    Friend WithEvents GotDevil As System.Windows.Forms.ColumnHeader
    Friend WithEvents SlingoGrid_24 As System.Windows.Forms.Label
    Friend WithEvents SlingoGrid_14 As System.Windows.Forms.Label
    Friend WithEvents SlingoGrid_4 As System.Windows.Forms.Label
    Friend WithEvents SlingoGrid_9 As System.Windows.Forms.Label
    Friend WithEvents SlingoGrid_20 As System.Windows.Forms.Label
    Friend WithEvents SlingoGrid_25 As System.Windows.Forms.Label
    Friend WithEvents SlingoGrid_15 As System.Windows.Forms.Label
    Friend WithEvents SlingoGrid_5 As System.Windows.Forms.Label
    Friend WithEvents SlingoGrid_10 As System.Windows.Forms.Label
    Friend WithEvents Label_SelectedPlayer As System.Windows.Forms.Label
    Friend WithEvents Button_SendSpins As System.Windows.Forms.Button
    Friend WithEvents Button_StartTimer As System.Windows.Forms.Button
    Friend WithEvents CB_FilledCards As System.Windows.Forms.CheckBox
    Friend WithEvents Button_GetRegs As System.Windows.Forms.Button
    Friend WithEvents MI_ReSendSpin As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents UsedSpin1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents UsedSpin2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents UsedSpin3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents UsedSpin5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents SpinTaken As System.Windows.Forms.ColumnHeader
    Friend WithEvents delay_ESP As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PlayerName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CB_ListDevils As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Round As System.Windows.Forms.Label
    Friend WithEvents Label_Timeleft As System.Windows.Forms.Label
    Friend WithEvents MI_SayPlayersSpints As System.Windows.Forms.MenuItem
    Friend WithEvents Button_FullCards As System.Windows.Forms.Button
    Friend WithEvents CB_10SecReminder As System.Windows.Forms.CheckBox
    Friend WithEvents CB_20SecReminder As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' StatusBarPanel text appears only while the owning StatusBar has ShowPanels set to True;
    ''' otherwise the bar shows its own Text.
    ''' </summary>
    Friend WithEvents StatusBarPanel9 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel11 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel14 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents TempBox As System.Windows.Forms.ListBox

    ''' <summary>
    ''' Disposing this container disposes every component added to it; it stays Nothing unless
    ''' assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

#Region "Properties"
    ''' <summary>
    ''' Typed Object, so any value fits and member access on it is resolved at run time; using it as
    ''' a path needs a conversion to String first.
    ''' </summary>
    Public Shared recoverpath As Object

    ''' <summary>
    ''' Native window handle, IntPtr.Zero until assigned; unlike the Shared fields it belongs to one
    ''' form, and GetWindow below returns handles of this same kind.
    ''' </summary>
    Private SysHdr32Handle As IntPtr

    Private ListViewHeader1 As ListViewHeader

    ''' <summary>
    ''' Starts at 0, as every Integer field does, and as a Shared field one count serves every
    ''' Form1.
    ''' </summary>
    Public Shared Total_Round As Integer  'should be 75 rounds

    ''' <summary>
    ''' Starts at 0; Integer caps it at 2,147,483,647, and with VB's default overflow checks an
    ''' addition past that throws OverflowException instead of wrapping.
    ''' </summary>
    Public Shared Total_Day As Integer 'Total time day

    ''' <summary>
    ''' Same range and overflow behaviour as Total_Day, kept as a separate running total.
    ''' </summary>
    Public Shared Total_Month As Integer 'Total time mnth

    ''' <summary>
    ''' Starts as Nothing, not an empty string; VB's = treats Nothing as equal to "", but calling a
    ''' String member such as Length on it throws NullReferenceException.
    ''' </summary>
    Public Shared GameCard As String

    ''' <summary>
    ''' Shared like the totals above, so a value set while one form is open is still there when
    ''' another reads it.
    ''' </summary>
    Public Shared TimerTime As Integer

#End Region

#Region "Declarations"

#Region "ESP- Function"
    ''' <summary>
    ''' Declare without Ansi, Unicode or Auto marshals AppName as ANSI text, so characters outside
    ''' the current code page change on the way in; the Boolean result comes from a 4-byte native
    ''' BOOL where any nonzero value reads as True.
    ''' </summary>
    Private Declare Function DapiStart Lib "vzdapi.dll" (ByVal AppName As String) As Boolean

    ''' <summary>
    ''' Returns a raw Integer, unlike DapiStart's Boolean, so callers get the native status value
    ''' unchanged.
    ''' </summary>
    Private Declare Function DapiStop Lib "vzdapi.dll" () As Integer

    ''' <summary>
    ''' Because the DLL loads on first use, calling this first still throws DllNotFoundException,
    ''' rather than returning False, when vzdapi.dll cannot be found.
    ''' </summary>
    Private Declare Function DapiIsVZThere Lib "vzdapi.dll" () As Boolean

    ''' <summary>
    ''' length travels as its own Integer and is not taken from Buffer's length, so the two are
    ''' independent arguments; the result comes back as a new String built from the native return
    ''' value.
    ''' </summary>
    Private Declare Function DapiGetText Lib "vzdapi.dll" (ByVal Buffer As String, ByVal length As Integer, ByVal Timeout As Integer) As String

    ''' <summary>
    ''' Sends txt as ANSI text with Timeout passed unchanged as a 32-bit value, and reports the
    ''' native BOOL as a Boolean.
    ''' </summary>
    Private Declare Function DapiSpeak Lib "vzdapi.dll" (ByVal txt As String, ByVal Timeout As Integer) As Boolean

    ''' <summary>
    ''' Takes the same txt and Timeout as DapiSpeak, plus a leading Avatar string marshaled the same
    ''' ANSI way.
    ''' </summary>
    Private Declare Function DapiESP Lib "vzdapi.dll" (ByVal Avatar As String, ByVal txt As String, ByVal Timeout As Integer) As Boolean

#End Region

    ''' <summary>
    ''' Win32 command for GetWindow that selects the child window at the top of the given window's Z
    ''' order.
    ''' </summary>
    Private Const GW_CHILD As Integer = 5

    ''' <summary>
    ''' Returns IntPtr.Zero when the window has no child or the handle is not valid; hwnd and the
    ''' result are IntPtr, so the call works in both 32-bit and 64-bit processes.
    ''' </summary>
    Private Declare Function GetWindow Lib "user32" (ByVal hwnd As IntPtr, ByVal wCmd As Integer) As IntPtr

#End Region

End Class
