''' <summary>
''' Drives the real Form1 through its menu commands. Each test makes a fresh database, opens the
''' window with Start, queues answers for the dialogs a command will show, then clicks the item and
''' checks files or shown texts. Answers are queued before the click, because a modal dialog can
''' only be answered from a timer that runs inside its own loop.
''' </summary>
Module MenuTests

    ''' <summary>
    ''' Path of a file beside the program, as opposed to the per-test copy in the data directory.
    ''' </summary>
    Function Program(ByVal name As String) As String
        Return IO.Path.Combine(Application.StartupPath, name)
    End Function

    Public Sub BackupDatabase()
        Dim copy As String = IO.Path.Combine(NewDatabase(), "backup.mdb")
        Dim form As Form1 = Start()
        Answer(FileName(copy), Press("Save"))
        Click(form.BackupDatabaseToolStripMenuItem)
        ' The backup must match, byte for byte, the node1.mdb beside the program.
        Check(IO.File.ReadAllBytes(copy).SequenceEqual(IO.File.ReadAllBytes(Program("node1.mdb"))), "a copy of node1.mdb")
    End Sub

    Public Sub RestoreDatabase()
        Dim chosen As String = IO.Path.Combine(NewDatabase(), "node1.mdb")
        ' The row goes into the chosen file, so that file differs from the program's node1.mdb.
        AddFolder("1", "restored", "root", 0)
        Dim saved As Byte() = IO.File.ReadAllBytes(Program("node1.mdb"))
        Try
            Dim form As Form1 = Start()
            Dim said As List(Of String) = Nothing
            ' Each step queues the answer for the next window before the current one closes, so
            ' the confirmation gets Yes and the message after it gets OK. The nested snapshot
            ' already holds the file dialog, so it is not answered twice.
            Answer(FileName(chosen), Sub(f) Answer(Sub(g) said = Answer(Press("OK")), Press("Yes")), Press("Open"))
            Click(form.RestorDatabaseToolStripMenuItem)
            Check(IO.File.ReadAllBytes(Program("node1.mdb")).SequenceEqual(IO.File.ReadAllBytes(chosen)), "node1.mdb holds the chosen file")
            Check(said.Contains("The software will be shutdown to reload the database,please start it again later."), "the message")
            Check(form.IsDisposed, "the window closed")
        Finally
            ' Puts the program's own node1.mdb back even when a check fails.
            IO.File.WriteAllBytes(Program("node1.mdb"), saved)
        End Try
    End Sub

    Public Sub About()
        NewDatabase()
        Dim form As Form1 = Start()
        Dim shown As List(Of String) = Answer(Press("OK"))
        Click(form.AboutToolStripMenuItem)
        Check(shown.Contains(My.Application.Info.Title & "   version " & My.Application.Info.Version.ToString()), "title and version")
    End Sub

    Public Sub RegisterKeepsTheTrial()
        WithoutTrialFiles(
            Sub()
                NewDatabase()
                Dim form As Form1 = Start()
                Dim code As String = Nothing
                Dim said As List(Of String) = Nothing
                Dim shown As List(Of String) = Answer(
                    Sub(f)
                        code = Find(f, Function(c) c.Name = "TextBox2").Text
                        Find(f, Function(c) c.Name = "TextBox1").Text = "not a key"
                        said = Answer(Press("OK"))
                        ' The answer for the message that OK raises is queued just above, before
                        ' the press.
                        Press("OK")(f)
                        Press("Exit")(f)
                    End Sub)
                Click(form.RegisterToolStripMenuItem1)
                Check(code <> "" AndAlso shown.Contains("trial version   left time:30"), "the machine code and 30 days left")
                Check(said.Contains("fail!"), "a wrong key fails")
                shown = Answer(Press("Exit"))
                Click(form.RegisterToolStripMenuItem1)
                Check(shown.Contains("trial version   left time:30"), "still unregistered")
            End Sub)
    End Sub

End Module
