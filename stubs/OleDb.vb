' Stand-in for the OLE DB provider (System.Data.OleDb), which Mono does not implement. It is compiled
' into Convert only off Windows, where a type of the program's own wins over System.Data's. It holds
' just the members that Form1 calls, and hands each connection on by its Provider:
'   Microsoft.Jet.OLEDB.4.0  the Access engine can't be had here: the Data Source file is opened as an
'                            SQLite database (Mono.Data.Sqlite) that holds the 4.x tables by name.
'   SQLOLEDB                 System.Data.SqlClient, with the same keys less Provider and Network Library.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String
        Friend Inner As IDbConnection

        Public Sub Open()
            Dim keys As New DbConnectionStringBuilder()
            keys.ConnectionString = ConnectionString
            Dim provider As String = CStr(keys("Provider"))
            keys.Remove("Provider")
            keys.Remove("Network Library")
            If provider.StartsWith("Microsoft.Jet.OLEDB", StringComparison.OrdinalIgnoreCase) Then
                Dim path As String = CStr(keys("Data Source"))
                If Not File.Exists(path) Then Throw New FileNotFoundException("Could not find file '" & path & "'.", path)
                Inner = New SqliteConnection("Data Source=" & path)
            ElseIf provider.Equals("SQLOLEDB", StringComparison.OrdinalIgnoreCase) Then
                Inner = New SqlConnection(keys.ConnectionString)
            Else
                Throw New InvalidOperationException("The '" & provider & "' provider is not registered on the local machine.")
            End If
            Inner.Open()
        End Sub

        Friend ReadOnly Property IsOpen As Boolean
            Get
                Return Inner IsNot Nothing AndAlso Inner.State = ConnectionState.Open
            End Get
        End Property
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
    End Class

    Public Class OleDbDataAdapter
        Inherits DataAdapter

        Public Property SelectCommand As OleDbCommand

        Public Overrides Function Fill(ByVal dataSet As DataSet) As Integer
            Return Read(Function(reader) Fill(dataSet, "Table", reader, 0, 0))
        End Function

        Public Overloads Function Fill(ByVal dataTable As DataTable) As Integer
            Return Read(Function(reader) Fill(dataTable, reader))
        End Function

        ' Runs the select on the command's connection, opening and closing it unless it is open already.
        Private Function Read(ByVal fillFrom As Func(Of IDataReader, Integer)) As Integer
            Dim connection As OleDbConnection = SelectCommand.Connection
            Dim wasOpen As Boolean = connection.IsOpen
            If Not wasOpen Then connection.Open()
            Try
                Using command As IDbCommand = connection.Inner.CreateCommand()
                    command.CommandText = SelectCommand.CommandText
                    Using reader As IDataReader = command.ExecuteReader()
                        Return fillFrom(reader)
                    End Using
                End Using
            Finally
                If Not wasOpen Then connection.Inner.Close()
            End Try
        End Function
    End Class

End Namespace
