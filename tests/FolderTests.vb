''' <summary>
''' Drives Form1's folder tree commands and checks the node and file tables together with TreeView1.
''' Folders are created with AddFolder(key, name, father, depth), where "root" is the father of
''' top-level folders. Entries are created with AddEntry. Most tests build a fresh database and call
''' Start only after the rows they need exist, because a form shows the rows present when it starts.
''' </summary>
Module FolderTests

    Function NodeOf(ByVal form As Form1, ByVal key As String) As TreeNode
        ' Find matches node names across all levels, which relies on the form naming each node by
        ' its folder key; a missing key throws on (0).
        Return form.TreeView1.Nodes.Find(key, True)(0)
    End Function

    ''' <summary>Adds an entry row for a file or folder, listed in the given folders' key.</summary>
    Sub AddEntry(ByVal url As String, ByVal key As String, Optional ByVal size As String = "1")
        Dim name As String = IO.Path.GetFileName(url)
        ' A folder entry's path is its own url, and a file's path is its directory, e.g.
        ' "/t/x.txt" gives path "/t" and name "x.txt".
        Dim path As String = If(size = "", url, IO.Path.GetDirectoryName(url))
        Sql("insert into file (url, key, loadtime, filesize, filename, path) values (?, ?, ?, ?, ?, ?)", url, key, Now, size, name, path)
    End Sub

    Function NewFile(ByVal folder As String, ByVal name As String, Optional ByVal size As Integer = 1) As String
        Dim file As String = IO.Path.Combine(folder, name)
        ' Each 'x' is one byte when written, so the file's length equals size.
        IO.File.WriteAllText(file, New String("x"c, size))
        Return file
    End Function

    Public Sub CreateRootFolder()
        NewDatabase()
        AddFolder("1", "alpha", "root", 0)
        Dim form As Form1 = Start()
        Click(form.RootFolderToolStripMenuItem)
        ' The new root takes key '2', the next after alpha's, with father root and depth 0.
        Check(Sql("select father || depth from node where key = '2' and name = 'new folder'").SequenceEqual({"root0"}), "a root row")
        ' The new folder is added after alpha, so it is Nodes(1), and it becomes the selection.
        Check(form.TreeView1.SelectedNode Is form.TreeView1.Nodes(1) AndAlso form.TreeView1.Nodes(1).Text = "new folder", "the new root selected")
        Click(form.Button1)
        ' Three roots: alpha and the two new folders.
        Check(Sql("select count(*) from node where father = 'root'")(0) = "3", "the hidden add button joined")
    End Sub

    Public Sub CreateSubFolderBehindTheTrialCheck()
        WithoutTrialFiles(
            Sub()
                Dim folder As String = NewDatabase()
                Dim form As Form1 = Start()
                Dim message As List(Of String) = Answer(Press("OK"))
                Click(form.SunFolderToolStripMenuItem)
                Check(message.Contains("please select a node first!"), "the message with no folder")
                Check(IO.File.ReadAllText(TrialFile("ci.dll")) = "59190", "the trial started")
                AddFolder("1", "alpha", "root", 0)
                AddFolder("2", "inner", "1", 1)
                AddFolder("3", "gamma", "root", 0)
                ' A new form is needed so the three folders added since the first start are shown.
                form = Start()
                form.TreeView1.SelectedNode = NodeOf(form, "3")
                Click(form.SunFolderToolStripMenuItem)
                Click(form.SunFolderToolStripMenuItem)
                ' Each row concatenates to "new folder" & "3" & "1", meaning father gamma at depth
                ' 1.
                Check(Sql("select name || father || depth from node where id > 3").SequenceEqual({"new folder131", "new folder131"}), "two sub rows under gamma")
                Check(NodeOf(form, "3").Nodes(0).Text = "new folder1", "the sub folder in the tree")
                EntryTests.LoadFiles(form.ToolStripDropDownButton3, NewFile(folder, "x.txt"))
                ' The load goes into gamma, the folder still selected, and not into the new sub
                ' folders.
                Check(Sql("select key from file").SequenceEqual({"@3@"}), "a file loaded next goes into gamma")
            End Sub)
    End Sub

    Public Sub SelectListsEntries()
        Dim folder As String = NewDatabase()
        AddFolder("1", "alpha", "root", 0)
        AddFolder("2", "beta", "root", 0)
        AddEntry(NewFile(folder, "here.txt"), "@2@")
        AddEntry(IO.Path.Combine(folder, "gone.txt"), "@1@2@")
        AddEntry(IO.Path.Combine(folder, "other.txt"), "@1@")
        Dim form As Form1 = Start()
        form.TreeView1.SelectedNode = NodeOf(form, "2")
        Dim items As ListView.ListViewItemCollection = form.ListView1.Items
        Check(items.Count = 2 AndAlso items(0).Text = "here.txt" AndAlso items(1).Text = "gone.txt", "beta's entries")
        ' gone.txt does not exist on disk, which is why it is drawn in BurlyWood.
        Check(items(0).ForeColor <> Color.BurlyWood AndAlso items(1).ForeColor = Color.BurlyWood, "the missing file drawn BurlyWood")
    End Sub

    Public Sub RenameIsStored()
        NewDatabase()
        AddFolder("1", "new folder", "root", 0)
        Dim form As Form1 = Start()
        Dim node As TreeNode = NodeOf(form, "1")
        node.BeginEdit()
        Application.DoEvents()
        ' Types into the TextBox that the tree opens for label editing; EndEdit(False) then
        ' commits the edit instead of cancelling it.
        Find(form.TreeView1, Function(c) TypeOf c Is TextBox).Text = "letters"
        node.EndEdit(False)
        Application.DoEvents()
        ' A second form reads the tree from the database, which proves the name was stored.
        Check(Start().TreeView1.Nodes(0).Text = "letters", "the new name at the next start")
    End Sub

    Public Sub DeleteFolder()
        Dim folder As String = NewDatabase()
        AddFolder("1", "alpha", "root", 0)
        AddFolder("2", "beta", "root", 0)
        AddFolder("3", "gamma", "root", 0)
        AddFolder("4", "child", "1", 1)
        AddFolder("5", "grandchild", "4", 2)
        AddFolder("6", "gamma's child", "3", 1)
        For i As Integer = 1 To 4
            AddEntry(IO.Path.Combine(folder, "only" & i), "@1@")
            AddEntry(IO.Path.Combine(folder, "shared" & i), "@2@1@")
        Next
        AddEntry(IO.Path.Combine(folder, "below"), "@5@")
        AddEntry(IO.Path.Combine(folder, "shared below"), "@5@2@4@")
        Dim form As Form1 = Start()
        form.TreeView1.SelectedNode = NodeOf(form, "1")
        Answer(Press("Yes"))
        Click(form.ToolStripButton14)
        ' Deleting alpha removes 1 together with its child 4 and grandchild 5.
        Check(Sql("select key from node").SequenceEqual({"2", "3", "6"}), "alpha's and its sub folders' rows gone")
        ' The four "only" rows and "below" lose their last folder and go; the four "@2@1@" rows
        ' and "@5@2@4@" shrink to "@2@", leaving five rows.
        Check(Sql("select key from file").SequenceEqual({"@2@", "@2@", "@2@", "@2@", "@2@"}), "entries detached, the lone ones gone")
        Check(form.TreeView1.Nodes.Count = 2, "alpha gone from the tree")
        form.TreeView1.SelectedNode = NodeOf(form, "3")
        ' Button4 removes gamma and its child 6 with no prompt.
        Click(form.Button4)
        Check(Sql("select key from node").SequenceEqual({"2"}) AndAlso form.TreeView1.Nodes.Count = 1, "deltree")
        form.TreeView1.SelectedNode = NodeOf(form, "2")
        Answer(Press("Yes"))
        Click(form.ToolStripButton14)
        Dim message As List(Of String) = Answer(Press("OK"))
        Click(form.ToolStripButton1)
        ' Once the last folder is gone, a command that needs a folder reports that none is
        ' selected.
        Check(message.Contains("please select a node first"), "no folder selected once the last is gone")
    End Sub

    Public Sub CutAndPasteFolder()
        NewDatabase()
        AddFolder("1", "alpha", "root", 0)
        AddFolder("2", "beta", "root", 0)
        AddFolder("3", "child", "1", 1)
        AddFolder("4", "grandchild", "3", 2)
        AddFolder("5", "target", "2", 1)
        Dim form As Form1 = Start()
        form.TreeView1.SelectedNode = NodeOf(form, "3")
        Click(form.ToolStripButton15)
        form.TreeView1.SelectedNode = NodeOf(form, "5")
        Click(form.ToolStripButton5)
        ' child lands beside target, under target's father beta at depth 1, not inside target;
        ' grandchild keeps child as father and moves to depth 2.
        Check(Sql("select key || ':' || father || depth from node where key in ('3', '4') order by key").SequenceEqual({"3:21", "4:32"}), "moved beside the target, depths stored")
        Check(NodeOf(form, "3").Parent Is NodeOf(form, "2"), "moved in the tree")
        form.TreeView1.SelectedNode = NodeOf(form, "2")
        Click(form.ToolStripButton15)
        form.TreeView1.SelectedNode = NodeOf(form, "4")
        Dim message As List(Of String) = Answer(Press("OK"))
        Click(form.ToolStripButton5)
        ' beta cannot be pasted into grandchild, which sits below beta.
        Check(message.Contains("fail!"), "no paste into its own subtree")
        Check(Sql("select father from node where key = '2'").SequenceEqual({"root"}), "beta stays")
    End Sub

    Public Sub SearchFolders()
        Dim folder As String = NewDatabase()
        AddFolder("1", "apple one", "root", 0)
        AddFolder("2", "pear", "root", 0)
        AddFolder("3", "apple two", "2", 1)
        AddFolder("4", "notes [old]", "root", 0)
        AddEntry(IO.Path.Combine(folder, "seed"), "@3@")
        Dim form As Form1 = Start()
        Check(form.ToolStripTextBox1.Width >= 100, "the search box wide enough to type in")
        form.ToolStripTextBox1.Text = "apple"
        Click(form.ToolStripButton13)
        ' pear does not match, so there are two hits: apple one, and apple two under pear.
        Check(form.BindingNavigatorCountItem.Text = "of 2" AndAlso form.TreeView1.SelectedNode.Text = "apple one", "two hits, the first selected")
        Click(form.BindingNavigatorMoveNextItem)
        Check(form.TreeView1.SelectedNode.Text = "apple two", "the second hit selected")
        ' Moving to the second hit also lists that folder's entries.
        Check(form.ListView1.Items.Count = 1 AndAlso form.ListView1.Items(0).Text = "seed", "its entries listed")
        form.ToolStripTextBox1.Text = "s [o"
        Click(form.ToolStripButton13)
        ' The brackets are matched as literal characters rather than as pattern syntax.
        Check(form.TreeView1.SelectedNode.Text = "notes [old]", "a bracket searched as itself")
    End Sub

End Module
