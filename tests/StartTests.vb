''' <summary>
''' Checks that the main window builds its tree from the folder rows and redraws it from its
''' dataset.
''' </summary>
Module StartTests

    Public Sub StartShowsTheStoredTree()
        NewDatabase()
        AddFolder("1", "alpha", "root", 0)
        AddFolder("2", "beta", "root", 0)
        ' Father "1" is alpha's key, so child must appear under alpha, with its own key as Tag.
        AddFolder("3", "child", "1", 1)
        Dim form As Form1 = Start()
        Check(form.Text = "virtual folder", "the main window")
        Dim roots As TreeNodeCollection = form.TreeView1.Nodes
        Check(roots.Count = 2 AndAlso roots(0).Text = "alpha" AndAlso roots(1).Text = "beta", "two roots")
        Check(roots(0).Nodes.Count = 1 AndAlso roots(0).Nodes(0).Text = "child" AndAlso roots(0).Nodes(0).Tag = "3", "the child under its father")
    End Sub

    Public Sub RedrawDrawsTheTableAgain()
        NewDatabase()
        AddFolder("1", "alpha", "root", 0)
        Dim form As Form1 = Start()
        ' The row is added only to the in-memory dataset, not the file, so gamma appears only if
        ' Button2 draws from the table.
        form.Node1DataSet1.node.AddnodeRow("gamma", "root", 0, "9", Now, Now, Now)
        Click(form.Button2)
        Check(form.TreeView1.Nodes.Count = 2 AndAlso form.TreeView1.Nodes(1).Text = "gamma", "the table's rows drawn")
    End Sub

End Module
