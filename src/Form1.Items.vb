' Manages the file list of the form. It loads files from a dialog into the file table under the
' selected node, and it opens, exports, deletes and marks for copying the items shown in
' ListView1. A file row records which nodes it belongs to in its "key" column, as node keys
' wrapped in "@" delimiters such as "@3@7@", so one file can belong to several nodes. Loading adds
' the current node's key to that column and deleting removes it. bsnode must sit at node_pos
' before a node key is read, and bsfile changes are saved with FileTableAdapter.Update and then
' reloaded with Fill. ListView items hold name, path, size and load time in columns 0 to 3, and an
' empty size marks a folder whose full path is in column 1.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub load_file_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles load_file.Click
        Dim rowfile, rownode As DataRowView
        Dim p As Integer
        ' Loading needs a selected node because every new or updated file row takes its key from
        ' that node.
        If select_node = False Then  'test if a node eas selected
            MsgBox("please select a node first")
        Else


            ' Putting bsnode on the selected node lets bsnode.Current give that node's row when
            ' its key is read below.
            bsnode.Position = node_pos

            If od.ShowDialog = DialogResult.Cancel Then Exit Sub

            Me.Cursor = Cursors.WaitCursor

            For Each filename As String In od.FileNames

                ' When the table has no rows there is nothing to look up, so the file is added as
                ' new and saved at once.
                If bsfile.Count = 0 Then  'if file table is empty

                    bsfile.AddNew()
                    bsfile.MoveLast()
                    rowfile = bsfile.Current

                    bsnode.Position = node_pos
                    rownode = bsnode.Current

                    rowfile.Row("path") = filename
                    rowfile.Row("loadtime") = Now()
                    rowfile.Row("url") = filename

                    ' InStrRev gives a 1-based position, so for "C:\a\b.txt" p is 5, path becomes
                    ' "C:\a" and filename becomes "b.txt".
                    p = InStrRev(filename, IO.Path.DirectorySeparatorChar)
                    rowfile.Row("path") = filename.Substring(0, p - 1)
                    ' Each key is wrapped in "@", so a single node gives "@3@" and more nodes can
                    ' be appended later.
                    rowfile.Row("key") = "@" & rownode.Row("key") & "@" 'key include "node key" in the node list 
                    rowfile.Row("filesize") = My.Computer.FileSystem.GetFileInfo(filename).Length
                    rowfile.Row("filename") = filename.Substring(p, filename.Length - p)

                    '-------insert into file and show in the listview-----
                    ListView1.Items.Add(rowfile.Row("filename"), 1)

                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("path"))
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("filesize"))
                    ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("loadtime"))
                    bsfile.EndEdit()
                    ' This row is saved and reloaded right away, so the Find for the next selected
                    ' file already sees it.
                    FileTableAdapter.Update(Node1DataSet1.file)
                    FileTableAdapter.Fill(Node1DataSet1.file)
                    Continue For
                Else

                    bsfile.MoveFirst()
                    ' Find matches the full path held in "url", and the check below decides
                    ' whether the current row really is this file.
                    bsfile.Position = bsfile.Find("url", filename)   'search file 
                    rowfile = bsfile.Current


                    If Not rowfile.Row("url") = filename Then  'if the file is not exist,add the loaded file
                        bsfile.AddNew()
                        bsfile.MoveLast()
                        rowfile = bsfile.Current

                        bsnode.Position = node_pos
                        rownode = bsnode.Current

                        rowfile.Row("path") = filename
                        rowfile.Row("loadtime") = Now()
                        rowfile.Row("url") = filename

                        p = InStrRev(filename, IO.Path.DirectorySeparatorChar)
                        rowfile.Row("path") = filename.Substring(0, p - 1)
                        rowfile.Row("key") = "@" & rownode.Row("key") & "@"
                        rowfile.Row("filesize") = My.Computer.FileSystem.GetFileInfo(filename).Length
                        rowfile.Row("filename") = filename.Substring(p, filename.Length - p)


                        '-------insert into file and show in list view ----

                        ListView1.Items.Add(rowfile.Row("filename"), 1)

                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("path"))
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("filesize"))
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("loadtime"))

                    Else  'if file existed

                        rowfile = bsfile.Current
                        rownode = bsnode.Current


                        Try
                            ' Searching for "@k@" rather than k alone stops key 1 from matching
                            ' inside "@12@".
                            If InStr(rowfile.Row("key"), "@" & rownode.Row("key") & "@") = 0 Then   'if the file is not in this node
                                ' The key already ends with "@", so adding node 7 to "@3@" gives
                                ' "@3@7@".
                                rowfile.Row("key") = rowfile.Row("key") & rownode.Row("key") & "@" ' add node key and "@" to the file key
                                ListView1.Items.Add(rowfile.Row("filename"), 1)
                                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("path"))
                                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("filesize"))
                                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("loadtime"))
                            End If


                        Catch ex As Exception  'after update database file and node always return error,so see it as a new file
                            ' On any exception the key is reset to this node alone, which drops
                            ' every other membership the row had.
                            rowfile.Row("key") = "@" & rownode.Row("key") & "@"
                            ListView1.Items.Add(rowfile.Row("filename"), 1)
                            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("path"))
                            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("filesize"))
                            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(rowfile.Row("loadtime"))
                        End Try
                    End If

                    ' This commits the edit for each file, while all rows are saved and reloaded
                    ' once after the loop.
                    bsfile.EndEdit()

                End If
            Next

            FileTableAdapter.Update(Node1DataSet1.file)

            FileTableAdapter.Fill(Node1DataSet1.file)

            Me.Cursor = Cursors.Default

        End If
    End Sub

    Private Sub ListView1_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        If sorting Then
            sorting = False
        Else
            sorting = True
        End If
        ' Columns 2 (size) and 3 use ListViewItemComparer1, which compares numbers, and all other
        ' columns use ListViewItemComparer.
        If e.Column = 3 Or e.Column = 2 Then
            ' ListViewItemComparer1 and ListViewItemComparer are built with the clicked column
            ' index.
            ListView1.ListViewItemSorter = New ListViewItemComparer1(e.Column)
        Else : ListView1.ListViewItemSorter = New ListViewItemComparer(e.Column)
        End If

        ' Assigning a sorter sorts the items once, and clearing it keeps that order without
        ' re-sorting items added later.
        ListView1.ListViewItemSorter = Nothing

    End Sub
    Private Sub ListView1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDoubleClick
        Dim selection As String

        ' An empty size column marks a folder, whose full path is already in column 1, while files
        ' join path and name.
        If ListView1.SelectedItems(0).SubItems(2).Text = "" Then
            selection = ListView1.SelectedItems(0).SubItems(1).Text


        Else
            selection = ListView1.SelectedItems(0).SubItems(1).Text + IO.Path.DirectorySeparatorChar + ListView1.SelectedItems(0).Text
        End If
        Try
            ' Process.Start opens the file or folder through the shell, and any failure only shows
            ' a message.
            System.Diagnostics.Process.Start(selection)
        Catch ex As Exception
            MsgBox("fail!")
        End Try
    End Sub


    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        exportitem()
    End Sub
    Private Sub exportitem()
        If ListView1.SelectedItems.Count = 0 Then
            MsgBox("Please select items first!")
            Exit Sub
        End If
        ' Cancelling the folder dialog leaves without copying anything, and items are copied into
        ' the chosen folder under their listed names.
        If fd1.ShowDialog = DialogResult.Cancel Then Exit Sub
        Dim outpath As String

        outpath = fd1.SelectedPath

        For Each ite As System.Windows.Forms.ListViewItem In ListView1.SelectedItems

            If ite.SubItems(2).Text = "" Then
                Try
                    ' AllDialogs shows the progress and error dialogs, and a failed item shows a
                    ' message before the loop goes on to the next.
                    My.Computer.FileSystem.CopyDirectory(ite.SubItems(1).Text, outpath + "\" + ite.SubItems(0).Text, FileIO.UIOption.AllDialogs)
                Catch ex As Exception
                    MsgBox("fail!")
                End Try
            Else
                Try
                    ' UICancelOption.DoNothing lets the user cancel the copy without an exception
                    ' being thrown.
                    FileIO.FileSystem.CopyFile(ite.SubItems(1).Text + "\" + ite.SubItems(0).Text, outpath + "\" + ite.SubItems(0).Text, FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)
                Catch ex As Exception
                    MsgBox("fail!")
                End Try
            End If

        Next
    End Sub
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        deleteitem()
    End Sub
    Private Sub deleteitem()
        Dim rowfile, rownode As DataRowView
        Dim path, newkey As String
        If ListView1.SelectedItems.Count = 0 Then
            MsgBox("please selected items first!")

            Exit Sub
        End If

        If MsgBox("are you sure to delete the selected item?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        Else
            ' The node key removed from each file comes from the node at node_pos.
            bsnode.Position = node_pos
            Me.Cursor = Cursors.WaitCursor
            For Each ite As System.Windows.Forms.ListViewItem In ListView1.SelectedItems   'solve multi selected items
                If ite.SubItems(2).Text = "" Then    'Set path of the find item
                    path = ite.SubItems(1).Text
                Else : path = ite.SubItems(1).Text + IO.Path.DirectorySeparatorChar + ite.SubItems(0).Text
                End If
                ' The path is built the same way it was stored in "url" on load, so Find can
                ' locate the row.
                bsfile.Position = bsfile.Find("url", path) 'find item
                rowfile = bsfile.Current
                rownode = bsnode.Current
                ' Removing the current node turns "@3@7@" with node 3 into "@7@", and turns "@3@"
                ' into "@".
                newkey = rowfile.Row("key").ToString.Replace("@" & rownode.Row("key") & "@", "@")    ' delete node key in the "key" column
                ' A key of "@" means the file belongs to no other node, so its row is removed and
                ' not just updated.
                If newkey = "@" Then   'Only one node key,delete the file

                    bsfile.RemoveCurrent()

                Else
                    rowfile.Row("key") = newkey

                End If
                ' The item leaves the list whether its row was removed or only had its key
                ' changed.
                ite.Remove()  ' delete the file in listview

            Next

            '------------------update---------------------------
            bsfile.EndEdit()
            ' Removed rows and changed keys are written back together, then the table is reloaded.
            FileTableAdapter.Update(Node1DataSet1.file)

            FileTableAdapter.Fill(Node1DataSet1.file)
            Me.Cursor = Cursors.Default

        End If
    End Sub
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        copyitem()

    End Sub
    Private Sub copyitem()
        Dim i As Integer
        ' Highlights from an earlier copy are cleared first, so only the current selection is
        ' shown in Salmon.
        For Each ite1 As System.Windows.Forms.ListViewItem In ListView1.Items
            ite1.BackColor = Color.Empty
        Next

        ' The array is sized to the selection, so with nothing selected it has a length of zero.
        ReDim copys(0 To ListView1.SelectedItems.Count - 1)
        i = 0
        For Each ite As System.Windows.Forms.ListViewItem In Me.ListView1.SelectedItems
            If ite.SubItems(2).Text = "" Then
                ' Folders store only column 1, while files store path plus separator plus name,
                ' the same rule used for opening and deleting.
                copys(i) = ite.SubItems(1).Text
            Else
                copys(i) = ite.SubItems(1).Text + IO.Path.DirectorySeparatorChar + ite.SubItems(0).Text
            End If
            ' Salmon shows which items are held in copys.
            ite.BackColor = Color.Salmon


            i = i + 1

        Next
        cutorcopy = False

    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        pasteitem()
    End Sub

End Class
