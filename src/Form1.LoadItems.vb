' Attaches files or a folder to the node selected in the tree, stores each as a row of the file
' table and lists it in ListView1, and forwards menu and toolbar clicks to the item and node
' routines. Both loaders need select_node and node_pos set first. They move bsnode back to
' node_pos and read the node's key from bsnode.Current. A path is stored once, matched by its url
' column, and its key column collects "@"-delimited node keys, so adding the same path under
' another node extends that string instead of adding a row. Edits go through bsfile, then
' FileTableAdapter writes Node1DataSet1.file and refills it.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each chosen file either gets a new row or, if its url is already stored, has the current
    ''' node's key appended to its key column. A ListView1 line is added only when the file is new
    ''' to this node, and all pending rows are written and refilled once after the loop.
    ''' </summary>
    Private Sub loadfile()
        ' Without a chosen node, node_pos has no meaning and there is no key to tag the files
        ' with.
        If Not select_node Then
            MsgBox("please select a node first")
            Exit Sub
        End If


        ' Restored before the dialog so that bsnode.Current is the chosen node when keys are read
        ' below.
        bsnode.Position = node_pos
        If od.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim filename As String
        For Each filename In od.FileNames
            '对第一个文件的单独处理
            If bsfile.Count = 0 Then
                bsfile.AddNew()
                bsfile.MoveLast()
                Dim myview, mynodeview As DataRowView
                myview = bsfile.Current
                bsnode.Position = node_pos
                mynodeview = bsnode.Current
                myview.Row.Item("path") = filename
                myview.Row.Item("loadtime") = Now
                myview.Row.Item("url") = filename
                Dim index As Integer
                ' InStrRev gives the 1-based position of the last separator. For "C:\docs\a.txt"
                ' index is 8, so path becomes Substring(0, 7) = "C:\docs" and filename becomes
                ' Substring(8, 5) = "a.txt".
                index = InStrRev(filename, IO.Path.DirectorySeparatorChar)
                myview.Row.Item("path") = filename.Substring(0, index - 1)
                ' Key format is "@" + node key + "@", and later nodes append "key@", so "@3@"
                ' becomes "@3@5@".
                myview.Row.Item("key") = "@" & mynodeview.Row.Item("key") & "@"
                myview.Row.Item("filesize") = My.Computer.FileSystem.GetFileInfo(filename).Length
                myview.Row.Item("filename") = filename.Substring(index, filename.Length - index)
                ListView1.Items.Add(myview.Row("filename"), 1)
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(myview.Row("path"))
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(myview.Row("filesize"))
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(myview.Row("loadtime"))
                bsfile.EndEdit()
                FileTableAdapter.Update(Node1DataSet1.file)
                FileTableAdapter.Fill(Node1DataSet1.file)
            End If
            bsfile.MoveFirst()
            ' Whether the file is already stored is decided by the url comparison below, not by
            ' the Find result. When nothing matches, that comparison fails and a new row is
            ' appended.
            bsfile.Position = bsfile.Find("url", filename)
            Dim view, nodeview As DataRowView
            view = bsfile.Current
            If view.Row.Item("url") <> filename Then '当列表中没有此文件时
                bsfile.AddNew()
                bsfile.MoveLast()
                Dim myview, mynodeview As DataRowView
                myview = bsfile.Current
                bsnode.Position = node_pos
                mynodeview = bsnode.Current
                myview.Row.Item("path") = filename
                myview.Row.Item("loadtime") = Now
                myview.Row.Item("url") = filename
                Dim index As Integer
                index = InStrRev(filename, IO.Path.DirectorySeparatorChar)
                myview.Row.Item("path") = filename.Substring(0, index - 1)
                myview.Row.Item("key") = "@" & mynodeview.Row.Item("key") & "@"
                myview.Row.Item("filesize") = My.Computer.FileSystem.GetFileInfo(filename).Length
                myview.Row.Item("filename") = filename.Substring(index, filename.Length - index)
                ListView1.Items.Add(myview.Row("filename"), 1)
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(myview.Row("path"))
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(myview.Row("filesize"))
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(myview.Row("loadtime"))
            Else

                ' nodeview is still the node at node_pos, set before the dialog opened.
                view = bsfile.Current
                nodeview = bsnode.Current
                Try
                    ' Searching for "@k@" rather than k keeps key 1 from matching inside "@11@".
                    ' The stored string already ends in "@", so only the key and a trailing "@"
                    ' are appended.
                    If InStr(view.Row("key"), "@" & nodeview.Row("key") & "@") = 0 Then
                        view.Row("key") = view.Row("key") & nodeview.Row("key") & "@"
                        ListView1.Items.Add(view.Row("filename"), 1)
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(view.Row("path"))
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(view.Row("filesize"))
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(view.Row("loadtime"))
                    End If
                Catch ex As Exception
                    ' Any failure reading or testing the key, such as a DBNull key that cannot
                    ' convert to a string, resets key to this node alone and lists the file.
                    view.Row("key") = "@" & nodeview.Row("key") & "@"
                    ListView1.Items.Add(view.Row("filename"), 1)
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(view.Row("path"))
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(view.Row("filesize"))
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(view.Row("loadtime"))
                End Try

            End If
            ' Commits the row being edited before the next AddNew. The adapter writes everything
            ' once after the loop.
            bsfile.EndEdit()
        Next
        ' Update writes the added and changed rows, and Fill reloads the table so bsfile reflects
        ' what was stored.
        FileTableAdapter.Update(Node1DataSet1.file)
        FileTableAdapter.Fill(Node1DataSet1.file)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LoadFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadFolderToolStripMenuItem.Click
        loadfolder()
    End Sub


    ''' <summary>
    ''' Follows the same flow as loadfile for the single folder chosen in fd. Folders store an empty
    ''' filesize, use image index 0 instead of 1, keep the full selected path in both path and url,
    ''' and the empty-table branch returns right after saving.
    ''' </summary>
    Private Sub loadfolder()
        If Not select_node Then
            MsgBox("please select a node first")
            Exit Sub
        End If
        bsnode.Position = node_pos
        If fd.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        If bsfile.Count = 0 Then
            bsfile.AddNew()
            bsfile.MoveLast()
            Dim myview, mynodeview As DataRowView
            myview = bsfile.Current
            bsnode.Position = node_pos
            mynodeview = bsnode.Current
            Dim index As Integer
            ' Only the last segment becomes the display name. For "D:\music" index is 3, so name
            ' is "music". For a drive root "C:\" index is also 3 but name is empty, so mypath =
            ' Substring(0, 1) = "C" is shown instead; Math.Max keeps the length from going
            ' negative when index is 1.
            index = InStrRev(fd.SelectedPath, IO.Path.DirectorySeparatorChar)
            Dim mypath, name As String
            ' With no separator the whole path becomes the name and mypath stays unset; mypath is
            ' read only when name is empty.
            If index = 0 Then
                name = fd.SelectedPath
            Else
                mypath = fd.SelectedPath.Substring(0, Math.Max(index - 2, 0))
                name = fd.SelectedPath.Substring(index, fd.SelectedPath.Length - index)
            End If
            myview.Row.Item("path") = fd.SelectedPath
            myview.Row.Item("loadtime") = Now
            myview.Row.Item("url") = fd.SelectedPath
            myview.Row.Item("path") = fd.SelectedPath
            myview.Row.Item("key") = "@" & mynodeview.Row.Item("key") & "@"
            myview.Row.Item("filesize") = ""
            If name = "" Then
                myview.Row.Item("filename") = mypath
            Else
                myview.Row.Item("filename") = name
            End If
            ListView1.Items.Add(myview.Row("filename"), 0)
            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(myview.Row("url"))
            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("")
            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(myview.Row("loadtime"))
            bsfile.EndEdit()
            FileTableAdapter.Update(Node1DataSet1.file)
            FileTableAdapter.Fill(Node1DataSet1.file)

            ' The new row already carries this node's key, so the lookup below would find nothing
            ' to change.
            Exit Sub

        End If
        bsfile.MoveFirst()
        bsfile.Position = bsfile.Find("url", fd.SelectedPath)
        Dim view, nodeview As DataRowView
        view = bsfile.Current

        ' As in loadfile, the url comparison decides whether this folder is already stored.
        If view.Row.Item("url") <> fd.SelectedPath Then '当列表中没有此文件时
            bsfile.AddNew()
            bsfile.MoveLast()
            Dim myview, mynodeview As DataRowView
            myview = bsfile.Current
            bsnode.Position = node_pos
            mynodeview = bsnode.Current
            myview.Row.Item("path") = fd.SelectedPath
            myview.Row.Item("loadtime") = Now
            myview.Row.Item("url") = fd.SelectedPath
            Dim index As Integer
            index = InStrRev(fd.SelectedPath, IO.Path.DirectorySeparatorChar)
            Dim mypath, name As String
            If index = 0 Then
                name = fd.SelectedPath
            Else
                mypath = fd.SelectedPath.Substring(0, Math.Max(index - 2, 0))
                name = fd.SelectedPath.Substring(index, fd.SelectedPath.Length - index)
            End If
            myview.Row.Item("path") = fd.SelectedPath
            myview.Row.Item("key") = "@" & mynodeview.Row.Item("key") & "@"
            myview.Row.Item("filesize") = ""
            If name = "" Then
                myview.Row.Item("filename") = mypath
            Else
                myview.Row.Item("filename") = name
            End If
            ListView1.Items.Add(myview.Row("filename"), 0)
            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(myview.Row("url"))
            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("")
            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(myview.Row("loadtime"))

        Else
            view = bsfile.Current
            nodeview = bsnode.Current

            Try
                ' Uses the same "@k@" membership test as loadfile, so a node key is never added
                ' twice.
                If InStr(view.Row("key"), "@" & nodeview.Row("key") & "@") = 0 Then
                    view.Row("key") = view.Row("key") & nodeview.Row("key") & "@"
                Else
                    ' Already in this node and listed; as with files, it is not listed twice.
                    Exit Sub
                End If
            Catch ex As Exception
                ' A key that cannot be read as a string is replaced by this node's key alone.
                view.Row("key") = "@" & nodeview.Row("key") & "@"
            End Try
            ' Reached after a key was appended or reset, so the folder is listed once for this
            ' node.
            ListView1.Items.Add(view.Row("filename"), 0)
            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(view.Row("url"))
            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("")
            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(view.Row("loadtime"))
        End If
        ' Commits and saves as in loadfile. The early Exit Sub above skips this because nothing
        ' changed in that case.
        bsfile.EndEdit()
        FileTableAdapter.Update(Node1DataSet1.file)
        FileTableAdapter.Fill(Node1DataSet1.file)
    End Sub


    ''' <summary>
    ''' The node handlers below only forward to the node routines of the same names.
    ''' </summary>
    Private Sub CrearRootFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrearRootFolderToolStripMenuItem.Click
        creatrootnode()
    End Sub

    Private Sub CreatSubFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreatSubFolderToolStripMenuItem.Click
        creatsubnode()
    End Sub


    Private Sub DeleteToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem2.Click
        deletenode()
    End Sub

    Private Sub CutToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem2.Click
        cutnode()
    End Sub

    Private Sub PasteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem1.Click
        pastenode()
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        selectallitem()
    End Sub

    ''' <summary>
    ''' Marks every row of ListView1 as selected; both Select All menu items call this.
    ''' </summary>
    Private Sub selectallitem()
        For Each view As ListViewItem In ListView1.Items
            view.Selected = True
        Next
    End Sub

    Private Sub LoadFilesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadFilesToolStripMenuItem1.Click
        loadfile()
    End Sub

    Private Sub LoadFolderToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadFolderToolStripMenuItem1.Click
        loadfolder()
    End Sub

    ''' <summary>
    ''' The item handlers from here forward to the ListView1 item routines of the same names.
    ''' </summary>
    Private Sub CutToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem3.Click
        cut_item()
    End Sub

    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        copyitem()
    End Sub

    Private Sub PasteToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem2.Click

        pasteitem()
    End Sub


    Private Sub DeleteToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem3.Click
        deleteitem()
    End Sub

    Private Sub SelectAllToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem2.Click
        selectallitem()
    End Sub

    Private Sub ExportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToolStripMenuItem.Click
        exportitem()
    End Sub

    Private Sub ClearItemsNotExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearItemsNotExitToolStripMenuItem.Click
        clearitem()
    End Sub

    Private Sub IconToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IconToolStripMenuItem.Click
        ' ToolStripButton3 is checked together with the Icon menu item, and ToolStripButton2 with
        ' the Detail menu item, so the menu and toolbar always show the same view.
        IconToolStripMenuItem.Checked = True
        DetailToolStripMenuItem.Checked = False
        ToolStripButton2.Checked = False
        ToolStripButton3.Checked = True
        ListView1.View = View.LargeIcon
    End Sub

    Private Sub DetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailToolStripMenuItem.Click
        ToolStripButton2.Checked = True
        ToolStripButton3.Checked = False
        DetailToolStripMenuItem.Checked = True
        IconToolStripMenuItem.Checked = False
        ListView1.View = View.Details
    End Sub

    ''' <summary>
    ''' This toolbar button opens the same multi-file loader as the Load Files menu items.
    ''' </summary>
    Private Sub ToolStripDropDownButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton3.Click
        loadfile()
    End Sub

    ''' <summary>
    ''' Sets the same checks and view as DetailToolStripMenuItem_Click, so either control leaves the
    ''' form in the Details view.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        IconToolStripMenuItem.Checked = False
        DetailToolStripMenuItem.Checked = True
        ToolStripButton2.Checked = True
        ToolStripButton3.Checked = False
        ListView1.View = View.Details
    End Sub


End Class
