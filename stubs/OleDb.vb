' Stand-in for the Jet OLE DB provider, which Mono does not have: its System.Data.OleDb throws
' "OleDb is not implemented". Compiled into the program only off Windows. It hands each query to
' SQLite through Mono.Data.Sqlite: a stand-in .mdb file is a SQLite database made from
' stubs/tpData.sql. Only the members that the project calls are here.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString() As String

        ''' <summary>
        ''' Opens the Data Source as a SQLite database; backslashes in it are folder separators.
        ''' Like Jet, a missing file is an error and is never created.
        ''' </summary>
        Friend Function OpenSqlite() As SqliteConnection
            Dim parts As New Common.DbConnectionStringBuilder() With {.ConnectionString = Me.ConnectionString}
            Dim path As String = CStr(parts("Data Source")).Replace("\"c, IO.Path.DirectorySeparatorChar)
            If Not IO.File.Exists(path) Then
                Throw New IO.FileNotFoundException("Could not find file '" & path & "'.", path)
            End If
            OpenSqlite = New SqliteConnection(New SqliteConnectionStringBuilder() With {.DataSource = path}.ConnectionString)
            OpenSqlite.Open()
        End Function
    End Class

    Public Class OleDbParameter
        Public Property ParameterName() As String
        Public Property Value() As Object
    End Class

    Public Class OleDbParameterCollection
        Inherits Collections.ObjectModel.Collection(Of OleDbParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            AddWithValue = New OleDbParameter() With {.ParameterName = parameterName, .Value = value}
            Me.Add(AddWithValue)
        End Function
    End Class

    Public Class OleDbCommand

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Property CommandText() As String
        Public Property Connection() As OleDbConnection
        Public ReadOnly Property Parameters() As New OleDbParameterCollection()
    End Class

    Public Class OleDbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Me.SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Property SelectCommand() As OleDbCommand

        ''' <summary>
        ''' Runs the SELECT with its ? parameters bound in order and adds the rows to the table;
        ''' the connection is opened for the fill and closed after it, as Jet's adapter does.
        ''' </summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Using connection As SqliteConnection = Me.SelectCommand.Connection.OpenSqlite(), _
                  command As New SqliteCommand(Me.SelectCommand.CommandText, connection)
                For Each parameter As OleDbParameter In Me.SelectCommand.Parameters
                    command.Parameters.Add(New SqliteParameter() With {.Value = parameter.Value})
                Next
                Return New SqliteDataAdapter(command).Fill(dataTable)
            End Using
        End Function
    End Class
End Namespace
