''' <summary>
''' A fixed-size dialog shows the program's version and last-updated date in its title, and has one
''' OK button that closes it; closing it re-enables the form passed to the constructor.
''' </summary>
Public Class About
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button_AboutOK As System.Windows.Forms.Button
    ''' <summary>
    ''' Kept so that About_Closed can re-enable it; nothing in this form ever sets Enabled to False
    ''' on it.
    ''' </summary>
    Private Opener As Form

    ' The window that opened this one is disabled while it is shown and enabled again when it
    ' closes.
    Public Sub New(ByVal Owner As Form)
        MyBase.New()
        Opener = Owner
        Button_AboutOK = New System.Windows.Forms.Button
        Button_AboutOK.Location = New System.Drawing.Point(128, 16)
        Button_AboutOK.Size = New System.Drawing.Size(64, 24)
        Button_AboutOK.Text = "OK"
        Me.ClientSize = New System.Drawing.Size(320, 56)
        Me.Controls.Add(Button_AboutOK)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        ' Form1.version_no and Form1.LastUpdated are read only once, here, so later changes to
        ' them don't reach the title.
        Me.Text = "About Slingo Hoster " & Form1.version_no & " - Last Updated " & Form1.LastUpdated
    End Sub

    Private Sub Button_AboutOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_AboutOK.Click
        Me.Close()
    End Sub

    Private Sub About_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Runs on every close, whether from the OK button or the title bar, so Opener is
        ' re-enabled either way.
        Opener.Enabled = True
    End Sub
End Class
