Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports SlingoHost

' Runs the program in a data folder of its own against the chat stand-in (stubs/libvzdapi.so),
' on one STA thread, and answers its message and input boxes as a user would.
Public Class Session
    Implements IDisposable

    Public ReadOnly Folder As String
    Public Form As Form1
    ' The next boxes' answers in order: the text of a button to press, or the text to type into an
    ' input box or a file dialog. A box whose buttons don't hold the next answer is closed with OK.
    Public ReadOnly Answers As New Queue(Of String)
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Errors As New List(Of Exception)
    Private ReadOnly Answered As New HashSet(Of Form)
    Private WithEvents Answerer As New System.Windows.Forms.Timer With {.Interval = 20}

    Private Sub New()
        Folder = Path.Combine(Path.GetTempPath(), "slingo-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        If Not File.Exists(ChatFile) Then File.WriteAllText(ChatFile, "")
        Environment.CurrentDirectory = Folder
        Environment.SetEnvironmentVariable("VZONES_CHAT", ChatFile)
        Environment.SetEnvironmentVariable("VZONES_AVATAR", "Hoster")
        AddHandler Application.ThreadException, AddressOf Failed
        Answerer.Start()
    End Sub

    ' Runs body on a thread of its own, as Windows Forms needs, and rethrows what it threw.
    Public Shared Sub Run(ByVal body As Action(Of Session))
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim th As New Thread(Sub()
                                 Try
                                     Using s As New Session()
                                         body(s)
                                     End Using
                                 Catch ex As Exception
                                     failure = ExceptionDispatchInfo.Capture(ex)
                                 End Try
                             End Sub)
        th.SetApartmentState(ApartmentState.STA)
        th.Start()
        th.Join()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    Public ReadOnly Property ChatFile As String
        Get
            Return Path.Combine(Folder, "chat.txt")
        End Get
    End Property

    ' A new run of the program: what Form1 keeps in shared fields starts afresh.
    Public Sub Open()
        For Each a As Array In New Array() {Form1.MacroArray, Form1.AlreadyWon, Form1.myarround, Form1.myarround2, Form1.myarrday, Form1.myarrday2, Form1.myarrmonth, Form1.myarrmonth2, Form1.GetText, Form1.GetTextPick, Form1.RoundNames, Form1.RoundPick}
            Array.Clear(a, 0, a.Length)
        Next
        Form1.hostname = "Unknown" : Form1.RoundNumber = 0 : Form1.JackPotCode = "" : Form1.JackpotWinners = 0
        Form1.LastAmount = 0 : Form1.LastAvie = "" : Form1.TimerStarted = False : Form1.SendingSpins = False
        Form = New Form1()
        Form.Show()
        Pump(100)
        ' Only the pacing between spoken lines is shortened.
        Form1.interval = 0 : Form1.ESP_interval = 0
    End Sub

    ' Opens the program, presses Start with its jackpot off and registers the players.
    Public Sub Started(ByVal ParamArray players() As String)
        Open()
        Form.RB_JPDisabled.Checked = True
        Form.Button_Start.PerformClick()
        For Each p As String In players
            Player(p, "** Slingo Card Initialized **")
        Next
        If players.Length > 0 Then Form.Button_GetRegs.PerformClick()
    End Sub

    ' Registers the players, then presses Send Spins for round number (round 1 counts down).
    Public Sub Spun(ByVal round As Integer, ByVal ParamArray players() As String)
        Started(players)
        Form1.RoundNumber = round - 1
        Answers.Enqueue("Yes")
        Form.Button_SendSpins.PerformClick()
    End Sub

    Public Sub SetSpins(ByVal name As String, ByVal ParamArray spins() As String)
        For i As Integer = 0 To 4
            Row(name).SubItems(i + 1).Text = spins(i)
        Next
    End Sub

    ' Lets the round's 30 seconds pass quickly while the players' ESPs ("Name: text") are read,
    ' until the round is scored.
    Public Sub PlayRound(ByVal ParamArray esps() As String)
        Form.CountdownTimer.Interval = 10
        Form.Button_StartTimer.PerformClick()
        For Each esp As String In esps
            Append("ESP from " & esp)
        Next
        WaitFor(Function() Form.Button_SendSpins.Text = "Send Spins")
    End Sub

    ' A click on a control that has no PerformClick, such as a label.
    Public Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    Public Function Row(ByVal name As String) As ListViewItem
        Return Form.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = name)
    End Function

    Public Function Players() As IEnumerable(Of String)
        Return Form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text)
    End Function

    Public Function DayPoints(ByVal name As String) As Integer
        Dim i As Integer = Array.IndexOf(Form1.myarrday, name)
        Return If(i < 0, 0, Form1.myarrday2(i))
    End Function

    ' Closes the window with Yes to "Are you sure…".
    Public Sub Close()
        Answers.Clear()
        Answers.Enqueue("Yes")
        Form.Close()
        Pump(100)
    End Sub

    Public Sub Player(ByVal name As String, ByVal text As String)
        Append("ESP from " & name & ": " & text)
    End Sub

    Public Sub Append(ByVal line As String)
        File.AppendAllText(ChatFile, line & vbCrLf)
    End Sub

    Public Function Chat() As String
        Return File.ReadAllText(ChatFile)
    End Function

    Public Function Said(ByVal text As String) As Boolean
        Return Chat().Contains("Hoster: " & text & vbCrLf)
    End Function

    Public Function Esped(ByVal name As String, ByVal text As String) As Boolean
        Return Chat().Contains("ESP to " & name & ": " & text & vbCrLf)
    End Function

    Public Sub Pump(ByVal ms As Integer)
        Dim until As DateTime = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Thread.Sleep(5)
        Loop While Now < until
        If Errors.Count > 0 Then ExceptionDispatchInfo.Capture(Errors(0)).Throw()
    End Sub

    Public Sub WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim until As DateTime = Now.AddSeconds(seconds)
        Do Until done()
            If Now > until Then Throw New TimeoutException("waited " & seconds & " s")
            Pump(20)
        Loop
    End Sub

    Private Sub Failed(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        Errors.Add(e.Exception)
    End Sub

    Private Sub Answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Answerer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Dim message As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            Dim buttons As List(Of Button) = f.Controls.OfType(Of Button)().ToList()
            ' An input box has a text box, a file dialog an empty combo box for the file's name.
            Dim box As Control = If(CType(f.Controls.OfType(Of TextBox)().FirstOrDefault(), Control), f.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.Text = ""))
            If TypeOf f Is Form1 OrElse buttons.Count = 0 OrElse (message Is Nothing And box Is Nothing) OrElse Not Answered.Add(f) Then Continue For
            Dim press As Button = Nothing
            If message Is Nothing Then
                box.Text = Answers.Dequeue()
            Else
                Messages.Add(CStr(message.GetValue(f)))
                If Answers.Count > 0 Then press = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = Answers.Peek())
                If press IsNot Nothing Then Answers.Dequeue()
            End If
            If press Is Nothing Then press = buttons.First(Function(b) {"OK", "Save", "Open"}.Contains(b.Text.Replace("&", "")))
            press.PerformClick()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing AndAlso Not Form.IsDisposed Then Close()
        Answerer.Dispose()
        RemoveHandler Application.ThreadException, AddressOf Failed
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(Folder, True)
    End Sub
End Class
