Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Node1DataSet1 As virtual_folder.node1DataSet
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bsnode As System.Windows.Forms.BindingSource
    Friend WithEvents NodeTableAdapter As virtual_folder.node1DataSetTableAdapters.nodeTableAdapter
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents filename As System.Windows.Forms.ColumnHeader
    Friend WithEvents path As System.Windows.Forms.ColumnHeader
    Friend WithEvents _size As System.Windows.Forms.ColumnHeader
    Friend WithEvents load_time As System.Windows.Forms.ColumnHeader
    Friend WithEvents load_file As System.Windows.Forms.Button
    Friend WithEvents load_folder As System.Windows.Forms.Button
    Friend WithEvents fd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents od As System.Windows.Forms.OpenFileDialog
    Friend WithEvents bsfile As System.Windows.Forms.BindingSource
    Friend WithEvents FileTableAdapter As virtual_folder.node1DataSetTableAdapters.fileTableAdapter
    Friend WithEvents con As System.Data.OleDb.OleDbConnection
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fd1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearEmptyItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddRootNodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddSubNodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LoadFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestorDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NodeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuyNowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuyNowToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class
