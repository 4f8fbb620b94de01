Imports SlingoHost

Public Class WindowTests

    <Fact>
    Public Sub StartUp_opens_through_Sub_Main_and_writes_the_macro_file()
        Session.Run(Sub(s)
                        Dim seen As Boolean
                        Dim closer As New System.Windows.Forms.Timer With {.Interval = 200}
                        AddHandler closer.Tick, Sub()
                                                    closer.Stop()
                                                    seen = File.Exists(Path.Combine(s.Folder, "SlingoHost.file"))
                                                    s.Answers.Enqueue("Yes")
                                                    Application.OpenForms(0).Close()
                                                End Sub
                        closer.Start()
                        Form1.Main()
                        Assert.True(seen)
                        Assert.Contains("Are you sure you want to Exit ?", s.Messages)
                    End Sub)
    End Sub

End Class
