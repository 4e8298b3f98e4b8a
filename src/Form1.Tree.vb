' Keeps a tree of nodes from the node table and lists the folders and files attached to the
' selected node. drawtree rebuilds TreeView1 from bsnode. nodedetail moves bsnode to a node, fills
' ListView1 with matching file rows, and sets select_node and node_pos. Button4_Click and
' load_folder_Click act only once select_node is set. A file row records the nodes it belongs to
' in its key column as "@"-delimited entries, such as "@a@b@" for nodes a and b.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub nodedetail(ByVal nodekey As String)

        Dim cmd1 As New OleDbCommand
        Dim da1 As New OleDbDataAdapter
        Dim ds3 As New DataSet
        Dim bs3 As New BindingSource
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ListView1.Items.Clear()
        ' Moving bsnode to the row with this key makes Current that node, so its depth and key can
        ' be read below.
        bsnode.MoveFirst()
        bsnode.Position = bsnode.Find("key", nodekey)
        Dim rownode As DataRowView = bsnode.Current
        depth = rownode.Row("depth")
        ' The delete and load-folder handlers refuse to act until this flag is set.
        select_node = True

        cmd1.CommandType = CommandType.Text
        cmd1.CommandText = "select * from file where instr( key ,?)> 0"
        ' OleDb binds parameters by position to the "?", so the name is only a label. Wrapping the
        ' key in "@" matches whole entries only: searching "@2@" finds "@3@2@" but not "@3@12@".
        cmd1.Parameters.AddWithValue("@key", "@" & rownode.Row("key") & "@")
        cmd1.Connection = con
        da1.SelectCommand = cmd1
        da1.Fill(ds3, "file")
        bs3.DataSource = ds3
        bs3.DataMember = "file"

        Dim rowfile As DataRowView
        Dim i As Integer

        If bs3.Count > 0 Then
            ' The loop walks the rows with MoveNext and runs Count times, starting from the first
            ' row.
            For i = 1 To bs3.Count

                rowfile = bs3.Current

                ' An empty filesize marks a folder row, which load_folder_Click always writes.
                ' Folders get image 0 and files image 1, and either one is shown in BurlyWood when
                ' its url no longer exists on disk.
                If rowfile.Row("filesize") = "" Then
                    ListView1.Items.Add(rowfile.Row("filename"), 0)
                    If My.Computer.FileSystem.DirectoryExists(rowfile.Row("url")) = False Then
                        ListView1.Items.Item(ListView1.Items.Count - 1).ForeColor = Color.BurlyWood
                    End If
                Else
                    ListView1.Items.Add(rowfile.Row("filename"), 1)
                    If My.Computer.FileSystem.FileExists(rowfile.Row("url")) = False Then
                        ListView1.Items.Item(ListView1.Items.Count - 1).ForeColor = Color.BurlyWood
                    End If
                End If

                ' The sub-item order (path, size, load time) must match ListView1's column order.
                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("path"))
                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("filesize"))
                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("loadtime"))

                bs3.MoveNext()
            Next
        End If
        ' load_folder_Click restores bsnode to this saved position before attaching a folder to
        ' the node.
        node_pos = bsnode.Position


    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim rownode As DataRowView
        If Not select_node Then
            MsgBox("please select a node first!")
        Else
            TreeView1.BeginUpdate()
            ' The search uses the selected node's Tag, which drawtree sets to the same key it uses
            ' as the node's Name, so the lookup finds that node.
            Dim tnode As TreeNode() = Me.TreeView1.Nodes.Find(Me.TreeView1.SelectedNode.Tag, True)
            Dim delnode As TreeNode = tnode(0)

            bsnode.MoveFirst()
            bsnode.Position = bsnode.Find("key", delnode.Tag)
            rownode = bsnode.Current
            ' The node row is only marked deleted here. It is removed from the database by
            ' NodeTableAdapter.Update after the file table is saved.
            rownode.Delete()
            deletesubnodes(delnode)
            FileTableAdapter.Update(Node1DataSet1.file)
            bsnode.MoveFirst()
            bsnode.EndEdit()
            NodeTableAdapter.Update(Node1DataSet1.node)
            ' The node table is refilled before the tree is redrawn, and select_node is cleared,
            ' because the deleted node can no longer be selected.
            NodeTableAdapter.Fill(Node1DataSet1.node)
            drawtree()
            select_node = False
        End If

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both tables are filled before drawtree, which reads the node rows through bsnode.
        NodeTableAdapter.Fill(Node1DataSet1.node)
        FileTableAdapter.Fill(Node1DataSet1.file)
        ' Mono sizes a ToolStrip text box to its text, so the search box keeps the designer's
        ' width only as a minimum.
        ToolStripTextBox1.TextBox.MinimumSize = New Size(100, 0)
        drawtree()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        drawtree()
    End Sub

    ''' <summary>
    ''' Draws the tree from the node table, as at start, on redraw and after a delete.
    ''' </summary>
    Private Sub drawtree()
        Dim rownode As DataRowView
        Dim i As Integer
        Dim tnode As TreeNode()
        Dim parentNode As TreeNode
        TreeView1.Nodes.Clear()
        depth = 0
        ' Sorting by depth adds each father before its children, so the Nodes.Find for a father
        ' succeeds. For example, depth 0 rows go in before depth 1 rows.
        bsnode.Sort = "depth"
        bsnode.MoveFirst()
        For i = 1 To bsnode.Count
            rownode = bsnode.Current
            ' A father value of "root" marks a top-level node.
            If rownode.Row("father") = "root" Then
                ' The key becomes the node's Name, which Nodes.Find matches when searching all
                ' children.
                TreeView1.Nodes.Add(rownode.Row("key"), rownode.Row("name"))
                TreeView1.Nodes.Item(TreeView1.Nodes.Count - 1).Tag = rownode.Row("key")
            Else
                tnode = TreeView1.Nodes.Find(rownode.Row("father"), True)
                ' A row whose father is not in the tree is skipped.
                If tnode.Length = 0 Then
                Else
                    parentNode = tnode(0)
                    parentNode.Nodes.Add(rownode.Row("key"), rownode.Row("name"))
                    parentNode.Nodes.Item(parentNode.Nodes.Count - 1).Tag = rownode.Row("key")
                End If
            End If
            TreeView1.EndUpdate()
            bsnode.MoveNext()
        Next
        TreeView1.EndUpdate()
    End Sub

    Private Sub load_folder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles load_folder.Click

        Dim rowfile, rownode As DataRowView
        Dim pos As Integer
        Dim filename As String

        If Not select_node Then
            MsgBox("please select a node first")
        Else
            ' This puts bsnode back on the node chosen in nodedetail, so rownode below is that
            ' node.
            bsnode.Position = node_pos
            If fd.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            ' With no file rows there is nothing to look up, so a new row is created directly.
            If bsfile.Count = 0 Then
                bsfile.AddNew()
                bsfile.MoveLast()
                rowfile = bsfile.Current
                bsnode.Position = node_pos
                rownode = bsnode.Current

                ' The filename is the text after the last separator. For "/home/docs", InStrRev
                ' gives 6, and Substring(6, 4) gives "docs". Without a separator, the whole path
                ' is used.
                pos = InStrRev(fd.SelectedPath, IO.Path.DirectorySeparatorChar)
                If pos = 0 Then
                    filename = fd.SelectedPath
                Else
                    filename = fd.SelectedPath.Substring(pos, fd.SelectedPath.Length - pos)
                End If

                rowfile.Row("path") = fd.SelectedPath

                rowfile.Row("loadtime") = Now
                rowfile.Row("url") = fd.SelectedPath
                rowfile.Row("path") = fd.SelectedPath
                ' A new row belongs only to the current node, as a single "@key@" entry.
                rowfile.Row("key") = "@" & rownode.Row("key") & "@"
                ' An empty filesize marks the row as a folder for nodedetail.
                rowfile.Row("filesize") = ""
                rowfile.Row("filename") = filename


                ListView1.Items.Add(rowfile.Row("filename"), 0)

                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("url"))
                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add("")
                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("loadtime"))
                ' The edit is committed and saved, then the table is refilled so bsfile reflects
                ' the database.
                bsfile.EndEdit()
                FileTableAdapter.Update(node1DataSet1.file)
                FileTableAdapter.Fill(node1DataSet1.file)
            Else

                bsfile.MoveFirst()
                ' If no row has this url, the current row's url differs and the next test adds a
                ' new row.
                bsfile.Position = bsfile.Find("url", fd.SelectedPath)
                rowfile = bsfile.Current
                If Not rowfile.Row("url") = fd.SelectedPath Then
                    bsfile.AddNew()
                    bsfile.MoveLast()
                    rowfile = bsfile.Current
                    bsnode.Position = node_pos
                    rownode = bsnode.Current
                    rowfile.Row("path") = fd.SelectedPath
                    rowfile.Row("loadtime") = Now
                    rowfile.Row("url") = fd.SelectedPath
                    pos = InStrRev(fd.SelectedPath, IO.Path.DirectorySeparatorChar)
                    If pos = 0 Then
                        filename = fd.SelectedPath
                    Else
                        filename = fd.SelectedPath.Substring(pos, fd.SelectedPath.Length - pos)
                    End If
                    rowfile.Row("path") = fd.SelectedPath
                    rowfile.Row("key") = "@" & rownode.Row("key") & "@"
                    rowfile.Row("filesize") = ""
                    rowfile.Row("filename") = filename

                    ListView1.Items.Add(rowfile.Row("filename"), 0)

                    ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("url"))
                    ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add("")
                    ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("loadtime"))
                Else
                    rowfile = bsfile.Current
                    rownode = bsnode.Current
                    Try
                        ' The node is added to the key only if it is not already there: "@a@"
                        ' becomes "@a@b@" for node b.
                        If InStr(rowfile.Row("key"), "@" & rownode.Row("key") & "@") = 0 Then
                            rowfile.Row("key") = rowfile.Row("key") & rownode.Row("key") & "@"
                        Else
                            ' Already in this node and listed, so it is not listed twice.
                            Exit Sub
                        End If
                    Catch ex As Exception
                        ' If reading or building the key throws, the key is reset so the folder
                        ' belongs only to this node.
                        rowfile.Row("key") = "@" & rownode.Row("key") & "@"
                    End Try
                    ListView1.Items.Add(rowfile.Row("filename"), 0)
                    ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("url"))
                    ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add("")
                    ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("loadtime"))
                End If
                ' Every branch that reaches here commits, saves and refills the file table, just
                ' as the empty-table branch does.
                bsfile.EndEdit()
                FileTableAdapter.Update(node1DataSet1.file)
                FileTableAdapter.Fill(node1DataSet1.file)
            End If

        End If

    End Sub

End Class
