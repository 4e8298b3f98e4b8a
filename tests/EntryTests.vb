Module EntryTests

    ''' <summary>Starts on a database with folders A (key 1) and B (key 2), A selected.</summary>
    Function StartInA() As Form1
        AddFolder("1", "A", "root", 0)
        AddFolder("2", "B", "root", 0)
        Dim form As Form1 = Start()
        ' Selecting A after Start is what fills ListView1 with A's entries.
        SelectFolder(form, "1")
        Return form
    End Function

    Sub SelectFolder(ByVal form As Form1, ByVal key As String)
        form.TreeView1.SelectedNode = form.TreeView1.Nodes.Find(key, True)(0)
        ' Pumps pending window messages so the selection's effects are in place before the caller
        ' reads the form.
        Application.DoEvents()
    End Sub

    Sub SelectAll(ByVal form As Form1)
        For Each item As ListViewItem In form.ListView1.Items
            item.Selected = True
        Next
    End Sub

    Function Listed(ByVal form As Form1) As String
        ' Joins the item texts in display order, e.g. "x.txt,y.txt"; an empty list gives "".
        Return String.Join(",", form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
    End Function

    Sub LoadFiles(ByVal button As Object, ByVal ParamArray files() As String)
        ' Quotes each path and joins them with spaces, e.g. "/t/x.txt" and "/t/y.txt" become
        ' "\"/t/x.txt\" \"/t/y.txt\"", as a multi-select open dialog expects.
        Answer(FileName(String.Join(" ", files.Select(Function(f) """" & f & """"))), Press("Open"))
        Click(button)
    End Sub

    Public Sub LoadSeveralFiles()
        Dim folder As String = NewDatabase()
        Dim x As String = NewFile(folder, "x.txt", 3)
        Dim y As String = NewFile(folder, "y.txt", 5)
        ' This form has no folder selected, so loading must refuse with a message.
        Dim empty As Form1 = Start()
        Dim message As List(Of String) = Answer(Press("OK"))
        Click(empty.ToolStripDropDownButton3)
        Check(message.Contains("please select a node first"), "the message with no folder")
        Dim form As Form1 = StartInA()
        LoadFiles(form.ToolStripDropDownButton3, x, y)
        ' "x.txt@1@3" reads as name x.txt, key "@1@" and size 3, which matches the 3 bytes NewFile
        ' wrote.
        Check(Sql("select filename || key || filesize from file order by idid").SequenceEqual({"x.txt@1@3", "y.txt@1@5"}), "two rows in A")
        Check(Listed(form) = "x.txt,y.txt", "both listed in A")
        SelectFolder(form, "2")
        LoadFiles(form.ToolStripDropDownButton3, x)
        ' Loading x into B adds no second row: its key grows from "@1@" to "@1@2@", and B lists
        ' only x.
        Check(Sql("select key from file where filename = 'x.txt'").SequenceEqual({"@1@2@"}) AndAlso Listed(form) = "x.txt", "x in A and B")
        SelectFolder(form, "1")
        LoadFiles(form.ToolStripDropDownButton3, x)
        ' Loading x into A again changes neither the row count nor A's list.
        Check(Listed(form) = "x.txt,y.txt" AndAlso Sql("select count(*) from file")(0) = "2", "x listed once in A")
        NewDatabase()
        LoadFiles(StartInA().load_file, x, y)
        Check(Sql("select filename from file order by idid").SequenceEqual({"x.txt", "y.txt"}), "the hidden load_file button loads both")
    End Sub

    Public Sub LoadFolder()
        Dim folder As String = NewDatabase()
        Dim docs As String = IO.Directory.CreateDirectory(IO.Path.Combine(folder, "docs")).FullName
        Dim form As Form1 = StartInA()
        form.fd.SelectedPath = docs
        Answer(Press("OK"))
        Click(form.ToolStripButton1)
        Check(Sql("select filename || '|' || filesize || '|' || key from file where url = ?", docs).SequenceEqual({"docs||@1@"}), "a folder row with no size")
        Check(Listed(form) = "docs" AndAlso form.ListView1.Items(0).SubItems(2).Text = "", "listed with an empty size")
        form.fd.SelectedPath = IO.Directory.CreateDirectory(IO.Path.Combine(folder, "more")).FullName
        Answer(Press("OK"))
        Click(form.ToolStripButton1)
        Check(Listed(form) = "docs,more" AndAlso Sql("select filename from file where filesize = ''").SequenceEqual({"docs", "more"}), "a second folder")
        ' Takes the first component of the absolute path, e.g. "/tmp/abc" gives "/tmp", so the
        ' entry's name comes from a path directly under the root.
        form.fd.SelectedPath = "/" & folder.Split("/"c)(1)
        Answer(Press("OK"))
        Click(form.ToolStripButton1)
        Check(Listed(form) = "docs,more," & folder.Split("/"c)(1), "a folder just below the root")
    End Sub

    Public Sub Export()
        Dim folder As String = NewDatabase()
        Dim docs As String = IO.Directory.CreateDirectory(IO.Path.Combine(folder, "docs")).FullName
        NewFile(docs, "inner.txt")
        FolderTests.AddEntry(NewFile(folder, "x.txt"), "@1@")
        ' An empty size marks the entry as a folder.
        FolderTests.AddEntry(docs, "@1@", "")
        Dim form As Form1 = StartInA()
        Dim message As List(Of String) = Answer(Press("OK"))
        Click(form.ToolStripButton9)
        Check(message.Contains("Please select items first!"), "the message with none selected")
        SelectAll(form)
        form.fd1.SelectedPath = IO.Directory.CreateDirectory(IO.Path.Combine(folder, "out")).FullName
        Answer(Press("OK"))
        Click(form.ToolStripButton9)
        Check(IO.File.Exists(IO.Path.Combine(folder, "out", "x.txt")), "the file copied")
        ' The folder is copied together with its contents.
        Check(IO.File.Exists(IO.Path.Combine(folder, "out", "docs", "inner.txt")), "the folder copied")
    End Sub

    Public Sub DeleteEntries()
        Dim folder As String = NewDatabase()
        FolderTests.AddEntry(NewFile(folder, "w.txt"), "@2@")
        ' w is only in B; x is in both A and B.
        FolderTests.AddEntry(NewFile(folder, "x.txt"), "@1@2@")
        Dim form As Form1 = StartInA()
        SelectAll(form)
        Answer(Press("Yes"))
        Click(form.ToolStripButton12)
        ' Removing both from A leaves w's "@2@" as it was and cuts x's "@1@2@" down to "@2@", so
        ' both rows survive because both are still in B.
        Check(Sql("select key from file").SequenceEqual({"@2@", "@2@"}) AndAlso Listed(form) = "", "A left the entry")
        SelectFolder(form, "2")
        ' In B the list is w then x, so this selects x.
        form.ListView1.Items(1).Selected = True
        Answer(Press("Yes"))
        Click(form.ToolStripButton12)
        Check(Sql("select filename from file").SequenceEqual({"w.txt"}), "the row gone with its last folder")
    End Sub

    Function StartWithTwoSelected() As Form1
        Dim folder As String = NewDatabase()
        FolderTests.AddEntry(NewFile(folder, "x.txt"), "@1@")
        FolderTests.AddEntry(NewFile(folder, "y.txt"), "@1@")
        Dim form As Form1 = StartInA()
        SelectAll(form)
        Return form
    End Function

    Public Sub CopyAndPasteEntries()
        Dim form As Form1 = StartWithTwoSelected()
        Click(form.ToolStripButton4)
        SelectFolder(form, "2")
        Click(form.ToolStripButton11)
        Check(Listed(form) = "x.txt,y.txt" AndAlso Sql("select key from file").SequenceEqual({"@1@2@", "@1@2@"}), "listed in both")
    End Sub

    Public Sub CutAndPasteEntries()
        Dim form As Form1 = StartWithTwoSelected()
        Click(form.ToolStripButton10)
        Click(form.ToolStripButton11)
        ' Pasting a cut back into its own folder leaves the keys at "@1@".
        Check(Sql("select key from file").SequenceEqual({"@1@", "@1@"}) AndAlso Listed(form) = "x.txt,y.txt", "a paste back into A keeps them")
        SelectFolder(form, "2")
        Click(form.ToolStripButton11)
        Check(Sql("select key from file").SequenceEqual({"@2@", "@2@"}), "moved to B")
        SelectFolder(form, "1")
        Click(form.ToolStripButton11)
        ' The move to B used up the cut, so a later paste into A brings nothing back.
        Check(Listed(form) = "" AndAlso Sql("select key from file").SequenceEqual({"@2@", "@2@"}), "gone from A, with nothing left to paste")
        SelectFolder(form, "2")
        form.ListView1.Items(0).Selected = True
        Click(form.ToolStripButton10)
        Answer(Press("Yes"))
        ' This deletes x, the entry just cut; the paste that follows must not move y in its place.
        Click(form.ToolStripButton12)
        SelectFolder(form, "1")
        Click(form.ToolStripButton11)
        Check(Sql("select filename || key from file").SequenceEqual({"y.txt@2@"}) AndAlso Listed(form) = "", "a cut entry deleted before the paste moves no other")
    End Sub

    Public Sub SelectAllEntries()
        Dim folder As String = NewDatabase()
        For Each name As String In {"x", "y", "z"}
            FolderTests.AddEntry(IO.Path.Combine(folder, name), "@1@")
        Next
        Dim form As Form1 = StartInA()
        Click(form.SelectAllToolStripMenuItem2)
        Check(form.ListView1.SelectedItems.Count = 3, "all selected")
    End Sub

    Public Sub ClearMissingEntries()
        Dim folder As String = NewDatabase()
        FolderTests.AddEntry(NewFile(folder, "here.txt"), "@1@")
        For i As Integer = 1 To 4
            ' Each missing entry also belongs to B, so clearing from A removes the rows
            ' completely.
            FolderTests.AddEntry(IO.Path.Combine(folder, "gone" & i), "@1@2@")
        Next
        Dim form As Form1 = StartInA()
        Click(form.ClearItemsNotExitToolStripMenuItem)
        Check(Sql("select filename from file").SequenceEqual({"here.txt"}) AndAlso Listed(form) = "here.txt", "only the missing removed")
    End Sub

    Public Sub SortByColumn()
        Dim folder As String = NewDatabase()
        FolderTests.AddEntry(IO.Path.Combine(folder, "b"), "@1@", "50")
        FolderTests.AddEntry(IO.Path.Combine(folder, "a"), "@1@", "1200")
        FolderTests.AddEntry(IO.Path.Combine(folder, "c"), "@1@", "300")
        Dim form As Form1 = StartInA()
        ' Calls ListView's protected OnColumnClick by reflection to raise ColumnClick as a header
        ' click would.
        Dim header As Action(Of Integer) = Sub(column) GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.ListView1, {New ColumnClickEventArgs(column)})
        header(2)
        ' Column 2 holds the sizes, so 50 < 300 < 1200 puts b, c, a in order; compared as text,
        ' "1200" would come first.
        Check(Listed(form) = "b,c,a", "size ascending as numbers")
        header(2)
        ' A second click on the same column reverses the order.
        Check(Listed(form) = "a,c,b", "size descending")
        header(0)
        Check(Listed(form) = "a,b,c", "name by text")
    End Sub

    Public Sub ViewAsIconsOrDetails()
        NewDatabase()
        Dim form As Form1 = Start()
        Click(form.IconToolStripMenuItem)
        ' Choosing a view from the menu also updates the matching toolbar buttons, and choosing it
        ' from the toolbar also updates the menu.
        Check(form.ListView1.View = View.LargeIcon AndAlso form.ToolStripButton3.Checked AndAlso Not form.ToolStripButton2.Checked, "icons, toolbar in step")
        Click(form.ToolStripButton2)
        Check(form.ListView1.View = View.Details AndAlso form.DetailToolStripMenuItem.Checked AndAlso Not form.IconToolStripMenuItem.Checked, "details, menu in step")
    End Sub

End Module
