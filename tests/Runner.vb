' Runs every Public Sub with no parameters of the modules whose name ends in "Tests" on the real
' Form1, each on its own copy of node1.mdb, and ends with the line "N passed, N failed".
Imports System.Reflection
Imports Mono.Data.Sqlite

Module Runner

    Private ReadOnly answered As New List(Of Form)

    Function Main() As Integer
        Dim passed, failed As Integer
        For Each t As Type In GetType(Runner).Assembly.GetTypes()
            If Not t.Name.EndsWith("Tests") Then Continue For
            For Each m As MethodInfo In t.GetMethods(BindingFlags.Public Or BindingFlags.Static Or BindingFlags.DeclaredOnly)
                If m.ReturnType IsNot GetType(Void) OrElse m.GetParameters().Length > 0 Then Continue For
                Try
                    m.Invoke(Nothing, Nothing)
                    passed += 1
                    Console.WriteLine("PASS " & t.Name & "." & m.Name)
                Catch ex As TargetInvocationException
                    failed += 1
                    Console.WriteLine("FAIL " & t.Name & "." & m.Name & ": " & ex.InnerException.ToString())
                Finally
                    ' Answered dialogs are disposed too: Mono's finalizer of an owned form can
                    ' throw when its owner's font was finalized first.
                    For Each f As Form In answered.Concat(Application.OpenForms.Cast(Of Form)).ToList()
                        f.Dispose()
                    Next
                    answered.Clear()
                    GC.Collect()
                    GC.WaitForPendingFinalizers()
                End Try
            Next
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)
    End Function

    ''' <summary>A fresh empty copy of node1.mdb in a folder of its own, made the data directory.</summary>
    Function NewDatabase() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "vf-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "node1.mdb"), IO.Path.Combine(folder, "node1.mdb"))
        AppDomain.CurrentDomain.SetData("DataDirectory", folder)
        Return folder
    End Function

    ''' <summary>Runs SQL on the current test database and returns the first column of each row.</summary>
    Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As List(Of String)
        Dim result As New List(Of String)
        Using connection As New SqliteConnection("Data Source=" & IO.Path.Combine(AppDomain.CurrentDomain.GetData("DataDirectory"), "node1.mdb"))
            connection.Open()
            Using command As New SqliteCommand(text, connection)
                For Each value As Object In values
                    command.Parameters.AddWithValue(Nothing, value)
                Next
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        result.Add(reader(0).ToString())
                    End While
                End Using
            End Using
        End Using
        Return result
    End Function

    ''' <summary>Adds a folder row, as the program stores one.</summary>
    Sub AddFolder(ByVal key As String, ByVal name As String, ByVal father As String, ByVal depth As Integer)
        Sql("insert into node (name, father, depth, key, creattime, changetime, accesstime) values (?, ?, ?, ?, ?, ?, ?)", name, father, depth, key, Now, Now, Now)
    End Sub

    ''' <summary>Opens the main window as the program's start does.</summary>
    Function Start() As Form1
        ' The program's module state starts empty, as in a new process.
        For Each field As FieldInfo In GetType(Form1).Assembly.GetType("virtual_folder.Module1").GetFields()
            field.SetValue(Nothing, Nothing)
        Next
        Dim form As New Form1()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Runs a test that touches the trial files (ci.dll, sor.dll, pai.dll) from a state with none of
    ''' them, and leaves them as it found them.
    ''' </summary>
    Sub WithoutTrialFiles(ByVal test As Action)
        Dim saved As New Dictionary(Of String, Byte())
        For Each name As String In {"ci.dll", "sor.dll", "pai.dll"}
            Dim file As String = TrialFile(name)
            saved(file) = If(IO.File.Exists(file), IO.File.ReadAllBytes(file), Nothing)
            IO.File.Delete(file)
        Next
        Try
            test()
        Finally
            For Each pair In saved
                IO.File.Delete(pair.Key)
                If pair.Value IsNot Nothing Then IO.File.WriteAllBytes(pair.Key, pair.Value)
            Next
        End Try
    End Sub

    Function TrialFile(ByVal name As String) As String
        Return Environment.SystemDirectory & "\" & name
    End Function

    Sub Check(ByVal condition As Boolean, ByVal what As String)
        If Not condition Then Throw New Exception("expected: " & what)
    End Sub

    ''' <summary>Raises a control's or menu item's Click as a user's click does, hidden ones too.</summary>
    Sub Click(ByVal target As Object)
        Dim onClick As MethodInfo = target.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing)
        onClick.Invoke(target, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Answers the next modal window with the given steps, from a timer that runs inside its modal
    ''' loop, and gives back the texts that window showed.
    ''' </summary>
    Function Answer(ByVal ParamArray steps() As Action(Of Form)) As List(Of String)
        Dim shown As New List(Of String)
        Dim before As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If before.Contains(f) OrElse Not f.Visible Then Continue For
                                       timer.Stop()
                                       answered.Add(f)
                                       shown.AddRange(Texts(f))
                                       For Each [step] In steps
                                           [step](f)
                                       Next
                                       Exit For
                                   Next
                               End Sub
        timer.Start()
        Return shown
    End Function

    Function Texts(ByVal window As Object) As List(Of String)
        Dim found As New List(Of String)
        For Each field As FieldInfo In window.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance)
            If field.FieldType Is GetType(String) AndAlso field.GetValue(window) IsNot Nothing Then found.Add(field.GetValue(window))
        Next
        If TypeOf window Is Control Then
            For Each c As Control In CType(window, Control).Controls
                found.Add(c.Text)
                found.AddRange(Texts(c))
            Next
        End If
        Return found
    End Function

    Function Find(ByVal parent As Control, ByVal match As Func(Of Control, Boolean)) As Control
        For Each c As Control In parent.Controls
            If match(c) Then Return c
            Dim inner As Control = Find(c, match)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>A step that presses the dialog's button with this text.</summary>
    Function Press(ByVal text As String) As Action(Of Form)
        Return Sub(f) CType(Find(f, Function(c) TypeOf c Is Button AndAlso c.Text.Replace("&", "") = text), Button).PerformClick()
    End Function

    ''' <summary>A step that types into a file dialog's "File name:" box.</summary>
    Function FileName(ByVal text As String) As Action(Of Form)
        Return Sub(f) Find(f, Function(c) TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle <> ComboBoxStyle.DropDownList).Text = text
    End Function

End Module
