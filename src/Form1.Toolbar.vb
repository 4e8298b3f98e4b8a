Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mirrors IconToolStripMenuItem_Click, so the icon view is reached from either control with
    ''' the same four check marks left set.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click


        IconToolStripMenuItem.Checked = True
        DetailToolStripMenuItem.Checked = False
        ToolStripButton2.Checked = False
        ToolStripButton3.Checked = True
        ListView1.View = View.LargeIcon

    End Sub

    ''' <summary>
    ''' Each handler from here to ToolStripButton8 calls the same routine as its matching menu item,
    ''' so a change in behaviour belongs in that routine and not here.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        exportitem()
    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        deletenode()

    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        deleteitem()

    End Sub


    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        cutnode()

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        pastenode()
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        cut_item()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        copyitem()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        pasteitem()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        loadfolder()

    End Sub

    Private Sub RootFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RootFolderToolStripMenuItem.Click
        creatrootnode()
    End Sub

    Private Sub SunFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SunFolderToolStripMenuItem.Click
        creatsubnode()

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        clearitem()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    ''' <summary>
    ''' findnode narrows bsnodefind to the matching categories, and the first match's key is then
    ''' used to select the tree node and list its entries.
    ''' </summary>
    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        Dim current_node As TreeNode
        Dim drv As DataRowView
        findnode(ToolStripTextBox1.Text)

        ' When the filter leaves no row, Current is Nothing and reading its Row throws, so the
        ' empty Catch leaves the tree selection and the list as they were.
        Try
            drv = bsnodefind.Current()
            ' drawtree gives each tree node its key as the node name, and Find with True searches
            ' every level, so a category nested at any depth is found.
            Dim result As TreeNode() = TreeView1.Nodes.Find(drv.Row("key"), True)
            Dim r As TreeNode

            ' Only the last match is kept; with unique keys the array holds a single node.
            For Each r In result
                current_node = r
            Next


            TreeView1.SelectedNode = current_node
            ' nodedetail is called with the row's key directly, so the list is rebuilt even when
            ' the tree selection itself does not change.
            nodedetail(drv.Row("key"))
        Catch ex As Exception

        End Try
        ' beginchange is set only after a search, and only when it found rows, so
        ' bsnodefind_CurrentItemChanged stays idle until then. With no matches it is switched off
        ' again.
        If bsnodefind.Count > 0 Then
            beginchange = True
        Else
            beginchange = False

        End If

    End Sub
    ''' <summary>
    ''' The search text can appear anywhere in the name: "ab" gives name like '%ab%'. A single quote
    ''' is doubled so it cannot end the filter string.
    ''' </summary>
    Private Sub findnode(ByVal searchnodename As String)
        ' Brackets, "*" and "%" are wildcards in a filter; each is wrapped in brackets to stand for
        ' itself.
        bsnodefind.Filter = "name like '%" & System.Text.RegularExpressions.Regex.Replace(Replace(searchnodename, "'", "''"), "[\[\]*%]", "[$0]") & "%'"

    End Sub

    ''' <summary>
    ''' Moving through the found rows reselects the matching tree node and lists its entries, by the
    ''' same steps as the search button.
    ''' </summary>
    Private Sub bsnodefind_CurrentItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bsnodefind.CurrentItemChanged
        If beginchange = False Then
            Exit Sub
        End If

        Dim current_node As TreeNode
        Dim drv As DataRowView

        Try
            drv = bsnodefind.Current()
            Dim result As TreeNode() = TreeView1.Nodes.Find(drv.Row("key"), True)
            Dim r As TreeNode

            For Each r In result
                current_node = r
            Next

            TreeView1.SelectedNode = current_node
            nodedetail(drv.Row("key"))
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BackupDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupDatabaseToolStripMenuItem.Click

        If Sd1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        ' The database file beside the program is copied to the chosen file, and an existing file
        ' of that name is overwritten.
        My.Computer.FileSystem.CopyFile(Application.StartupPath & "\" & "node1.mdb", Sd1.FileName, True)

    End Sub

    Private Sub RestorDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestorDatabaseToolStripMenuItem.Click
        If od1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        ' The copy below replaces the database file itself, while the tables loaded at start still
        ' hold the old rows in memory.
        If MsgBox("This operation can overload current database,are you sure?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        My.Computer.FileSystem.CopyFile(od1.FileName, Application.StartupPath & "\" & "node1.mdb", True)
        MsgBox("The software will be shutdown to reload the database,please start it again later.")
        ' The form is closed so the restored data is read when the program next starts.
        Me.Close()

    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Dim p As New ProcessStartInfo
        p.FileName = Application.StartupPath & "\Virtual_folder.htm"
        ' Shell execute opens the help page with the program registered for .htm files, not as an
        ' executable.
        p.UseShellExecute = True
        Process.Start(p)

    End Sub
    Private Sub RegisterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterToolStripMenuItem1.Click
        Formzhuce.ShowDialog()

    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' drawtree stores the category key in Tag, so the list shows the entries of the clicked
        ' category.
        nodedetail(e.Node.Tag)
    End Sub

    Private Sub TreeView1_AfterLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeView1.AfterLabelEdit
        ' Label is Nothing when the edit is cancelled or leaves the name unchanged.
        If e.Label Is Nothing Then Exit Sub
        ' The label changes only on screen. The new name is written to the matching node row,
        ' saved to the database, and the table is reloaded.
        bsnode.Position = bsnode.Find("key", e.Node.Tag)
        Dim datarow As DataRowView = bsnode.Current
        datarow.Row("name") = e.Label
        bsnode.EndEdit()
        NodeTableAdapter.Update(Node1DataSet1.node)
        NodeTableAdapter.Fill(Node1DataSet1.node)
    End Sub

    Private Sub RegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterToolStripMenuItem.Click

    End Sub
End Class
