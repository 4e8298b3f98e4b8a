' Stand-in for the Jet OLE DB provider, which Mono does not have (New OleDbConnection throws
' NotImplementedException there). It holds only the System.Data.OleDb members that the program
' calls and hands the work on to SQLite through Mono.Data.Sqlite: node1.mdb is an SQLite file here.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Inherits ComponentModel.Component

        Private connection As SqliteConnection

        Public Property ConnectionString As String

        ''' <summary>
        ''' The SQLite connection to the Data Source file. |DataDirectory| resolves as ADO.NET does it:
        ''' the AppDomain's "DataDirectory", else the program's folder. A missing file is an error, as
        ''' it is for Jet.
        ''' </summary>
        Friend Function Sqlite() As SqliteConnection
            If connection Is Nothing Then
                Dim builder As New Common.DbConnectionStringBuilder() With {.ConnectionString = ConnectionString}
                Dim directory As String = AppDomain.CurrentDomain.GetData("DataDirectory")
                If directory Is Nothing Then directory = AppDomain.CurrentDomain.BaseDirectory
                Dim file As String = builder("Data Source").ToString().Replace("|DataDirectory|", directory)
                builder.Clear()
                builder("Data Source") = file.Replace("\"c, IO.Path.DirectorySeparatorChar)
                builder("FailIfMissing") = True
                connection = New SqliteConnection(builder.ConnectionString)
            End If
            Return connection
        End Function
    End Class

    Public Class OleDbCommand
        Friend ReadOnly Sqlite As New SqliteCommand()

        Public Property Connection As OleDbConnection

        Public Property CommandText As String
            Get
                Return Sqlite.CommandText
            End Get
            Set(ByVal value As String)
                Sqlite.CommandText = value
            End Set
        End Property

        Public Property CommandType As CommandType
            Get
                Return Sqlite.CommandType
            End Get
            Set(ByVal value As CommandType)
                Sqlite.CommandType = value
            End Set
        End Property

        ''' <summary>SQLite binds the "?" placeholders by position, as OLE DB does.</summary>
        Public ReadOnly Property Parameters As SqliteParameterCollection
            Get
                Return Sqlite.Parameters
            End Get
        End Property
    End Class

    Public Class OleDbDataAdapter
        Private adapter As SqliteDataAdapter

        Public Property SelectCommand As OleDbCommand

        Friend Function Sqlite() As SqliteDataAdapter
            If adapter Is Nothing Then adapter = New SqliteDataAdapter(SelectCommand.Sqlite)
            SelectCommand.Sqlite.Connection = SelectCommand.Connection.Sqlite()
            Return adapter
        End Function

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Sqlite().Fill(dataSet, srcTable)
        End Function

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Return Sqlite().Fill(dataTable)
        End Function

        Public Function Update(ByVal dataTable As DataTable) As Integer
            Return Sqlite().Update(dataTable)
        End Function
    End Class

    ''' <summary>Makes the adapter's insert, update and delete commands from its select command.</summary>
    Public Class OleDbCommandBuilder
        Private ReadOnly builder As SqliteCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            builder = New SqliteCommandBuilder(adapter.Sqlite())
        End Sub
    End Class

End Namespace
