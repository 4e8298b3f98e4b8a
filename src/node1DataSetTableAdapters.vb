Imports System.Data.OleDb

Namespace node1DataSetTableAdapters

    ''' <summary>
    ''' Reads a whole table of node1.mdb into the dataset and writes the added, changed and deleted
    ''' rows back, over the connection string that Form1's con holds.
    ''' </summary>
    Public Class TableAdapterBase
        Private ReadOnly Adapter As New OleDbDataAdapter

        Public Property ClearBeforeFill As Boolean

        Protected Sub New(ByVal table As String)
            Adapter.SelectCommand = New OleDbCommand With {.CommandText = "select * from " & table}
            Adapter.SelectCommand.Connection = New OleDbConnection With {.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\node1.mdb"}
            Dim builder As New OleDbCommandBuilder(Adapter)
        End Sub

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            If ClearBeforeFill Then dataTable.Clear()
            Return Adapter.Fill(dataTable)
        End Function

        Public Function Update(ByVal dataTable As DataTable) As Integer
            Return Adapter.Update(dataTable)
        End Function
    End Class

    Public Class nodeTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("node")
        End Sub
    End Class

    Public Class fileTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("file")
        End Sub
    End Class

End Namespace
