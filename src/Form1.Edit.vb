' Edits the virtual folder tree and the file entries listed in each folder, and keeps the
' TreeView, the ListView and the node and file tables in step. Each file row's "key" holds the
' keys of every folder that lists it, each closed by "@", such as "@3@7@", so adding or removing a
' folder is a string edit. cut_item fills copys, cutitem and cutfilenode, which pasteitem then
' reads; cutnode sets nodecut, which pastenode then reads. Most edits end with EndEdit, then the
' table adapter's Update and Fill, which save the change and reload the table.
Imports Microsoft.Win32.Registry
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds each url in copys to the folder at node_pos, then, after a cut, takes the source folder
    ''' out of the same entries, so the source is never left listing a moved entry.
    ''' </summary>
    Private Sub pasteitem()
        If copys Is Nothing Then Exit Sub
        bsnode.Position = node_pos
        Dim rownode As DataRowView
        Dim rowfile As DataRowView
        bsfile.MoveFirst()
        Dim str As String
        For Each str In copys
            ' An entry deleted since the copy or cut has no row, and Find gives -1.
            If bsfile.Find("url", str) < 0 Then Continue For
            bsfile.Position = bsfile.Find("url", str)
            rownode = bsnode.Current
            rowfile = bsfile.Current
            ' The "@" on both sides stops key 3 from matching inside key 13, and skipping present
            ' keys keeps a paste into a folder that already lists the entry from adding it twice,
            ' in the row or in the list.
            If InStr(rowfile.Row("key"), "@" & rownode.Row("key") & "@") <= 0 Then
                ' The key already ends in "@", so pasting "@3@" into folder 7 gives "@3@7@".
                rowfile.Row("key") = rowfile.Row("key") & rownode.Row("key") & "@"
                ' An entry with an empty size is looked up by its path alone, and one with a size
                ' by path plus file name; the image index follows the same split.
                If rowfile.Row("filesize") = "" Then
                    ListView1.Items.Add(rowfile.Row("filename"), 0)
                Else
                    ListView1.Items.Add(rowfile.Row("filename"), 1)
                End If
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("path"))
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("filesize"))
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("loadtime"))
            End If
        Next
        bsfile.EndEdit()
        FileTableAdapter.Update(Node1DataSet1.file)
        FileTableAdapter.Fill(Node1DataSet1.file)
        'cut file
        Dim listitem As ListViewItem
        ' Clears the Silver marking that cut_item gave the cut rows.
        For Each listitem In ListView1.Items
            listitem.BackColor = Nothing
        Next
        ' From here on the node cursor is on the source folder of the cut, not the paste target. A
        ' paste back into the source folder leaves the cut waiting.
        bsnode.Position = cutfilenode
        ' cutorcopy is set True by cut_item, and cutfilenode holds the folder that was shown when
        ' the cut was made.
        If cutorcopy = True And cutfilenode <> node_pos Then
            Dim url As String
            Dim c As ListViewItem
            For Each c In cutitem
                If c.SubItems(2).Text = "" Then
                    url = c.SubItems(1).Text
                Else
                    url = c.SubItems(1).Text & IO.Path.DirectorySeparatorChar & c.SubItems(0).Text
                End If
                If bsfile.Find("url", url) < 0 Then Continue For
                bsfile.Position = bsfile.Find("url", url)
                rowfile = bsfile.Current
                rownode = bsnode.Current
                ' The source key is cut out of the "@" list: with source 3, "@3@7@" becomes "@7@",
                ' while "@3@" becomes just "@".
                Dim newkey As String = rowfile.Row("key").ToString.Replace("@" & rownode.Row("key") & "@", "@")
                ' A lone "@" means no folder still lists the entry, so its row is removed.
                If newkey = "@" Then
                    bsfile.RemoveCurrent()
                Else
                    rowfile.Row("key") = newkey
                End If
                ' Also drops the cut row from the list, since it no longer belongs to the source
                ' folder.
                c.Remove()
            Next
            ' The cut is done, so nothing is left to paste.
            copys = Nothing

            bsfile.EndEdit()
            FileTableAdapter.Update(Node1DataSet1.file)
            FileTableAdapter.Fill(Node1DataSet1.file)
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        cut_item()
    End Sub
    ''' <summary>
    ''' Records the selected rows for a later pasteitem: their urls in copys, the ListViewItem
    ''' objects in cutitem, and the shown folder in cutfilenode. With nothing selected, both arrays
    ''' are made empty, and a paste then does nothing.
    ''' </summary>
    Private Sub cut_item()
        Dim listitem As ListViewItem
        'delcolor
        For Each listitem In ListView1.Items
            listitem.BackColor = Nothing
        Next
        ReDim copys(ListView1.SelectedItems.Count - 1)
        Dim m As Integer
        m = 0
        For Each listitem In ListView1.SelectedItems
            ' Builds the url by the same rule that pasteitem and deletenode use to find file rows.
            If listitem.SubItems(2).Text = "" Then
                copys(m) = listitem.SubItems(1).Text
            Else
                copys(m) = listitem.SubItems(1).Text & IO.Path.DirectorySeparatorChar & listitem.SubItems(0).Text
            End If
            listitem.BackColor = Color.Silver
            m += 1
        Next
        cutorcopy = True
        Dim i As Integer = 0
        ReDim cutitem(ListView1.SelectedItems.Count - 1)
        For Each listitem In ListView1.SelectedItems
            cutitem(i) = listitem
            i += 1
        Next
        cutfilenode = node_pos
    End Sub
    Private Sub ContextMenuStrip2_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening

    End Sub

    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click
        cutnode()
    End Sub
    ''' <summary>
    ''' Only one folder can be waiting to move, so the one marked before goes back to black.
    ''' </summary>
    Private Sub cutnode()
        If TreeView1.SelectedNode Is Nothing Then Exit Sub
        If Not nodecut Is Nothing Then
            nodecut.ForeColor = Color.Black
        End If
        TreeView1.SelectedNode.ForeColor = Color.BurlyWood
        nodecut = TreeView1.SelectedNode
    End Sub

    Private Sub PaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaToolStripMenuItem.Click
        pastenode()
    End Sub
    ''' <summary>
    ''' Moves the cut folder to the level of the selected folder, as its sibling, not its child.
    ''' Rows change only in "father" and "depth".
    ''' </summary>
    Private Sub pastenode()
        Dim cutrow As DataRowView
        Dim targetrow As DataRowView
        If nodecut Is Nothing Then Exit Sub
        If TreeView1.SelectedNode Is Nothing Then Exit Sub
        Dim oldpos As Integer
        ' FullPath equals Text when the selected node has no parent, that is, when it is a
        ' top-level folder.
        If TreeView1.SelectedNode.FullPath = TreeView1.SelectedNode.Text Then
            oldpos = TreeView1.SelectedNode.Index
            'treeview
            nodecut.Remove()
            ' The folder goes in one place before the target, or at the top: a target at index 3
            ' gives index 2, and index 0 gives 0.
            TreeView1.Nodes.Insert(Math.Max(oldpos - 1, 0), nodecut)
            'dataset
            bsnode.Position = bsnode.Find("key", nodecut.Tag)
            cutrow = bsnode.Current
            cutrow.Row("father") = "root"
            setsubtreedepth(nodecut, 0)
        Else
            ' Nodes.Find matches node names, which the create methods set to the same key as Tag.
            ' A hit means the target is inside the cut folder, and that move is refused.
            Dim ndarry() As TreeNode = nodecut.Nodes.Find(TreeView1.SelectedNode.Tag, True)
            If Not ndarry.Length <= 0 Then
                MsgBox("fail!")
            Else
                Dim tempnode As TreeNode
                tempnode = TreeView1.SelectedNode.Parent
                'treeview 
                nodecut.Remove()
                ' oldpos is only set in the top-level branch, so here it is 0 and the folder is
                ' inserted first among its new siblings.
                tempnode.Nodes.Insert(Math.Max(oldpos - 1, 0), nodecut)
                'dataset
                Dim depthpar As Integer
                bsnode.Position = bsnode.Find("key", TreeView1.SelectedNode.Tag)
                targetrow = bsnode.Current
                bsnode.Position = bsnode.Find("key", nodecut.Tag)
                cutrow = bsnode.Current
                ' The moved folder takes the target's parent and depth, and setsubtreedepth
                ' renumbers everything under it.
                cutrow.Row("father") = targetrow.Row("father")
                depthpar = targetrow.Row("depth")
                setsubtreedepth(nodecut, depthpar)
            End If
        End If
        bsnode.EndEdit()
        NodeTableAdapter.Update(Node1DataSet1.node)
        NodeTableAdapter.Fill(Node1DataSet1.node)
        ' nodecut keeps its node after the paste, so only the marking is cleared.
        If Not nodecut Is Nothing Then
            nodecut.ForeColor = Color.Black
        End If


    End Sub
    ''' <summary>
    ''' Walks the subtree depth first, moving bsnode to each node's row. Moving a folder under depth
    ''' 2 gives it depth 2, its children 3, and their children 4.
    ''' </summary>
    Private Sub setsubtreedepth(ByVal nodesp As TreeNode, ByVal depthpar As Integer)
        bsnode.Position = bsnode.Find("key", nodesp.Tag)
        Dim rowview As DataRowView = bsnode.Current
        rowview.Row("depth") = depthpar
        Dim tempnode As TreeNode
        For Each tempnode In nodesp.Nodes
            setsubtreedepth(tempnode, depthpar + 1)
        Next
    End Sub

    Private Sub ClearEmptyItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearEmptyItemsToolStripMenuItem.Click
        clearitem()
    End Sub
    Private Sub clearitem()
        Dim listitem As ListViewItem
        ' A copy of the item collection is walked, so items can be removed during the loop.
        For Each listitem In New ArrayList(ListView1.Items)
            ' Entries drawn in BurlyWood lose their row completely, not just this folder's key, so
            ' every folder stops listing them.
            If listitem.ForeColor = Color.BurlyWood Then
                If listitem.SubItems(2).Text = "" Then
                    bsfile.Position = bsfile.Find("url", listitem.SubItems(1).Text)
                Else
                    bsfile.Position = bsfile.Find("url", listitem.SubItems(1).Text & IO.Path.DirectorySeparatorChar & listitem.SubItems(0).Text)
                End If
                bsfile.RemoveCurrent()
                listitem.Remove()
            End If
        Next

        bsfile.EndEdit()
        FileTableAdapter.Update(Node1DataSet1.file)
        FileTableAdapter.Fill(Node1DataSet1.file)
    End Sub

    Private Sub DeleteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem1.Click
        deletenode()
    End Sub
    Private Sub deletenode()
        ' Asks first, so nothing changes when the answer is No.
        If MsgBox("This operation will delete the node and all subnodes(if exist).Are you sure?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim rowfile As DataRowView
        Dim rownode As DataRowView
        Dim delnode As TreeNode = TreeView1.SelectedNode
        If delnode Is Nothing Then Exit Sub
        ' Set again when another folder is selected, during the delete or after it.
        select_node = False
        bsnode.Position = bsnode.Find("key", delnode.Tag)
        Me.Cursor = Cursors.WaitCursor
        Dim url As String
        Dim c As ListViewItem
        ' Every listed entry drops this folder's key in the same way as in pasteitem's cut step.
        For Each c In New ArrayList(ListView1.Items)
            If c.SubItems(2).Text = "" Then
                url = c.SubItems(1).Text
            Else
                url = c.SubItems(1).Text & IO.Path.DirectorySeparatorChar & c.SubItems(0).Text
            End If
            bsfile.Position = bsfile.Find("url", url)
            rowfile = bsfile.Current
            rownode = bsnode.Current
            Dim newkey As String = rowfile.Row("key").ToString.Replace("@" & rownode.Row("key") & "@", "@")
            If newkey = "@" Then
                bsfile.RemoveCurrent()
            Else
                rowfile.Row("key") = newkey
            End If
            c.Remove()
        Next
        bsfile.EndEdit()
        FileTableAdapter.Update(Node1DataSet1.file)
        FileTableAdapter.Fill(Node1DataSet1.file)
        Me.Cursor = Cursors.Default
        rownode = bsnode.Current
        ' The row is marked deleted before deletesubnodes moves the node cursor to other rows.
        rownode.Delete()
        deletesubnodes(delnode)
        ' deletesubnodes edits the file rows straight in the table, not through bsfile, so those
        ' edits need their own Update.
        FileTableAdapter.Update(Node1DataSet1.file)
        bsnode.EndEdit()
        NodeTableAdapter.Update(Node1DataSet1.node)
        NodeTableAdapter.Fill(Node1DataSet1.node)
        ' The tree node is removed last because deletesubnodes walks its children to find their
        ' keys.
        delnode.Remove()
    End Sub
    ''' <summary>
    ''' Deletes the rows of every folder under nodesp and takes each out of the entries' keys, as
    ''' deletenode does for the listed entries. An entry left in no folder loses its row.
    ''' </summary>
    Private Sub deletesubnodes(ByVal nodesp As TreeNode)
        Dim tempnode As TreeNode
        ' Recursing first deletes the deepest folders before their parents.
        For Each tempnode In nodesp.Nodes
            deletesubnodes(tempnode)
            bsnode.Position = bsnode.Find("key", tempnode.Tag)
            bsnode.RemoveCurrent()
            ' Select() gives an array, so rows can be deleted while it is walked.
            For Each filerow As DataRow In Node1DataSet1.file.Select()
                Dim newkey As String = filerow("key").ToString.Replace("@" & tempnode.Tag & "@", "@")
                If newkey = "@" Then
                    filerow.Delete()
                ElseIf newkey <> filerow("key").ToString Then
                    filerow("key") = newkey
                End If
            Next
        Next
    End Sub

    Private Sub AddSubNodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddSubNodeToolStripMenuItem.Click, Button3.Click
        creatsubnode()
    End Sub
    ''' <summary>
    ''' Runs file checks in the system directory first, and then adds a child folder under the
    ''' selected folder with the next free id as its key.
    ''' </summary>
    Private Sub creatsubnode()
        jiqima()
        If My.Computer.FileSystem.FileExists(Environment.SystemDirectory & "\pai.dll") Then
            Dim strdll As String = My.Computer.FileSystem.ReadAllText(Environment.SystemDirectory & "\pai.dll")
            Dim sha1 As Security.Cryptography.SHA1CryptoServiceProvider = New Security.Cryptography.SHA1CryptoServiceProvider()
            Dim strinfor As String
            ' macode is hashed with SHA-1 and the exe's Base64 text is hashed too; the first 8
            ' Base64 characters of each hash, plus a fixed suffix, are compared with the text of
            ' pai.dll. If they match, the method returns here without adding a folder.
            Dim inputBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(macode)
            Dim hash As Byte() = sha1.ComputeHash(inputBytes)
            Dim newpaidll As String = Mid(Convert.ToBase64String(hash), 1, 8)
            strinfor = My.Computer.FileSystem.GetFileInfo(Application.StartupPath & "\virtual_folder.exe").Length
            Dim buffer() As Byte = My.Computer.FileSystem.ReadAllBytes(Application.StartupPath & "\virtual_folder.exe")
            strinfor = Convert.ToBase64String(buffer)
            inputBytes = System.Text.Encoding.UTF8.GetBytes(strinfor)
            hash = sha1.ComputeHash(inputBytes)
            Dim paidll2 As String = Mid(Convert.ToBase64String(hash), 1, 8)
            Dim paidllnew3 As String = newpaidll & paidll2 & "20100428"

            If String.Compare(strdll, paidllnew3) = 0 Then
                Exit Sub
            Else
                strdll = ""
                paidllnew3 = ""
            End If

        End If
        ' When sor.dll exists, Formzhuce opens and this form closes before any folder is added.
        If My.Computer.FileSystem.FileExists(Environment.SystemDirectory & "\sor.dll") Then
            Dim guang As New Formzhuce()
            guang.Show()
            Me.Close()
            Exit Sub
        ElseIf My.Computer.FileSystem.FileExists(Environment.SystemDirectory & "\ci.dll") Then
            Dim zhanghao As String = My.User.Name
            ' The value read from ci.dll must be a whole multiple of 1973 from 0 to 59190: 3946
            ' gives exactly 2 and passes, while 4000 leaves a fraction and sor.dll is written.
            Dim tiwenzi As Integer = Val(My.Computer.FileSystem.ReadAllText(Environment.SystemDirectory & "\ci.dll"))
            Dim bninteger As Integer = tiwenzi / 1973

            Dim bnfloat As Single = tiwenzi / 1973
            bnfloat -= bninteger
            If bnfloat <> 0 Or tiwenzi > 59190 Or tiwenzi < 0 Then
                My.Computer.FileSystem.WriteAllText(Environment.SystemDirectory & "\sor.dll", "sorry", False)
                Dim guang As New Formzhuce()
                guang.Show()
                Me.Close()
            Else
            End If
        Else
            ' When ci.dll is missing it is written with 59190, the top value that passes the check
            ' above.
            My.Computer.FileSystem.WriteAllText(Environment.SystemDirectory & "\ci.dll", "59190", False)
        End If
        Dim datarow As DataRowView
        Dim newid As Integer
        Dim dbkey As String

        ' select_node is cleared by deletenode and set when a folder is selected, so this stops an
        ' add under a deleted or missing folder.
        If Not select_node Then
            MsgBox("please select a node first!") : Exit Sub
        End If
        ' Sorting by id puts the highest id last: with ids 1, 2 and 5, the new id is 6. An empty
        ' table starts at 1.
        bsnode.Sort = "id"
        bsnode.MoveLast()

        datarow = bsnode.Current
        If bsnode.Count = 0 Then
            newid = 0
        Else
            newid = datarow.Row("id")
        End If

        newid = newid + 1
        dbkey = newid
        TreeView1.BeginUpdate()
        ' The key is passed as the node name so that Nodes.Find can locate it, and it is stored
        ' again in Tag, which the row lookups read.
        TreeView1.SelectedNode.Nodes.Add(dbkey, "new folder1")
        TreeView1.SelectedNode.Nodes(TreeView1.SelectedNode.Nodes.Count - 1).Tag = dbkey
        ' depth is the class-level field, one more than the selected node's level.
        depth = TreeView1.SelectedNode.Level + 1
        TreeView1.EndUpdate()
        Application.DoEvents()
        bsnode.AddNew()
        bsnode.MoveLast()
        datarow = bsnode.Current
        datarow.Row("creattime") = Now()
        datarow.Row("changetime") = Now()
        datarow.Row("accesstime") = Now()
        datarow.Row("name") = "new folder1"
        datarow.Row("key") = dbkey
        If depth = 0 Then
            datarow.Row("father") = "root"
        Else
            ' The new node's parent is the selected folder, so its Tag becomes "father".
            Dim ndarry() As TreeNode = TreeView1.Nodes.Find(dbkey, True)
            datarow.Row("father") = ndarry(0).Parent.Tag.ToString
        End If
        datarow.Row("depth") = depth
        bsnode.EndEdit()
        TreeView1.SelectedNode.Expand()
        NodeTableAdapter.Update(Node1DataSet1.node)
        NodeTableAdapter.Fill(Node1DataSet1.node)
        ' Sorting by id moved the rows, so the selected folder's position is found again.
        node_pos = bsnode.Find("key", TreeView1.SelectedNode.Tag)
    End Sub

    Private Sub AddRootNodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddRootNodeToolStripMenuItem.Click, Button1.Click
        creatrootnode()
    End Sub
    ''' <summary>
    ''' Adds a top-level folder using the same highest-id-plus-one key as creatsubnode, then selects
    ''' it and shows its details.
    ''' </summary>
    Private Sub creatrootnode()
        Dim datarow As DataRowView
        Dim newid As Integer
        Dim dbkey As String
        bsnode.Sort = "id"
        bsnode.MoveLast()
        datarow = bsnode.Current
        If bsnode.Count = 0 Then
            newid = 0
        Else
            newid = datarow.Row("id")
        End If

        newid = newid + 1
        dbkey = newid
        TreeView1.BeginUpdate()
        ' newid is passed as the node name and becomes its string form, matching the key stored in
        ' Tag.
        TreeView1.Nodes.Add(newid, "new folder")

        TreeView1.Nodes(TreeView1.Nodes.Count - 1).Tag = dbkey
        TreeView1.EndUpdate()
        bsnode.AddNew()
        bsnode.MoveLast()
        datarow = bsnode.Current
        datarow.Row("name") = "new folder"
        datarow.Row("creattime") = Now()
        datarow.Row("changetime") = Now()
        datarow.Row("accesstime") = Now()
        datarow.Row("key") = dbkey
        datarow.Row("father") = "root"
        datarow.Row("depth") = 0
        bsnode.EndEdit()

        NodeTableAdapter.Update(Node1DataSet1.node)
        NodeTableAdapter.Fill(Node1DataSet1.node)
        ' Selecting the new folder and setting select_node lets creatsubnode add under it at once.
        TreeView1.SelectedNode = TreeView1.Nodes(TreeView1.Nodes.Count - 1)
        select_node = True
        nodedetail(TreeView1.SelectedNode.Tag)
    End Sub

    Private Sub LoadFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadFilesToolStripMenuItem.Click
        loadfile()

    End Sub

End Class
