Imports System.Threading
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Security.Cryptography


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment for COM-based features such as the
    ''' clipboard, drag and drop and the common dialogs.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' This runs the message loop and blocks until the form closes, so the program ends when
        ' this window is shut.
        Application.Run(New Form1())
    End Sub

#Region "Variables used thoughout this program"

    Public Shared version_no As String = "v1.06"
    Public Shared LastUpdated As String = "28th July 2007"

    Public Shared interval As Integer = 500 'used to set the interval that the timer sends out the next command/answer
    Public Shared ESP_interval As Integer = 500

    Public Shared hostname As String = "Unknown"
    ''' <summary>
    ''' A VB bound is the highest index, so this holds nine strings, 0 to 8.
    ''' </summary>
    Public Shared MacroArray(8) As String 'used to hold what text the macro's hold

#Region "Various string and integer and array declarations"
    ''' <summary>
    ''' Each of these holds 501 entries, indices 0 to 500, and cannot grow past that without a
    ''' ReDim.
    ''' </summary>
    Public Shared AlreadyWon(500) As String 'used to hold who has won
    Public Shared myarround(500) As String 'use in the creation of the rounds and days
    Public Shared myarround2(500) As Integer
    Public Shared myarrday(500) As String
    Public Shared myarrday2(500) As Integer
    Public Shared myarrmonth(500) As String
    Public Shared myarrmonth2(500) As Integer

    Public Shared RoundNumber As Integer = 0

    Public Shared GetText(500) As String  'The carry and round questions are stored in this array
    Public Shared GetTextPick(500) As Integer ' used to save what option the user selected so it can be used later on

    Public Shared RoundNames(500) As String ' contains what round the question and answer are located
    Public Shared RoundPick(500) As Integer ' contains what question is what

    ''' <summary>
    ''' One shared generator is kept because new Random objects made close together take the same
    ''' clock seed and repeat the same numbers.
    ''' </summary>
    Public Shared randObj As Random = New Random 'used to select a random question or order option
    Public Shared RoundTime As Integer = 0

    ''' <summary>
    ''' Each of the three slots, 0 to 2, stays Nothing until an array is assigned to it.
    ''' </summary>
    Public Shared TBArray(2) As Array 'used for the tiebreaker text and Reponse Array, dont forget ReDim won't work on it either
    Public Shared TBArray2(2) As Array
    Public Shared TBAN As Integer = 1

    ''' <summary>
    ''' Both grids have 26 slots, 0 to 25, and every slot is Nothing until a Label is put in it.
    ''' </summary>
    Public Shared SlingoGrid(25) As Label 'use to hold the slingo board and JP board
    Public Shared JPGrid(25) As Label 'jackpot grid

#End Region

    Public Shared SendingSpins As Boolean = False ' has a check been completed for the spinners, if so new spinners can be sent
    Public Shared TimerStarted As Boolean = False 'has the host clicked start so safe to send commands

    ''' <summary>
    ''' Six slots, 0 to 5, so the players numbered 1 to 4 fit with spares at both ends.
    ''' </summary>
    Public Shared PlayersSpins(5) As Label 'used to display the spins for players 1-4 on the slingo board

    'only used on recovery from a crash
    Public Shared LastAmount As Integer = 0
    Public Shared LastAvie As String = ""

    Public Shared JackPotCode As String = ""

    Public Shared JackpotWinners As Integer = 0

#End Region

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, not when the finalizer
        ' runs.
        If disposing Then
            ' The designer creates the components container only when the form has non-visual
            ' components, so it may be Nothing here.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base class is always disposed, whether or not the components were released.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
