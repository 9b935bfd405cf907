' Stand-in for System.Data.OleDb and the Jet engine, which Mono lacks: the classes and members that
' Lease Maker calls, handing on to SQLite through Mono.Data.Sqlite. The database file keeps the
' name LeaseLetters.mdb but is an SQLite file made from LeaseLetters.sql beside this file.
Imports Mono.Data.Sqlite
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend Connection As SqliteConnection
        Private fileName As String

        Public Sub New(ByVal connectionString As String)
            fileName = Regex.Match(connectionString, "Data Source=""?([^"";]*)").Groups(1).Value.Replace("\", "/")
        End Sub

        ' Like Jet, opening fails when the database file is missing instead of making a new one.
        Public Sub Open()
            If Not IO.File.Exists(fileName) Then
                Throw New IO.FileNotFoundException("Could not find file '" & fileName & "'.", fileName)
            End If
            Connection = New SqliteConnection("Data Source=" & fileName)
            Connection.Open()
        End Sub

        Public Sub Close()
            If Connection IsNot Nothing Then Connection.Close()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend Values As New List(Of Object)

        Public Sub AddWithValue(ByVal name As String, ByVal value As Object)
            Values.Add(value)
        End Sub
    End Class

    Public Class OleDbCommand
        Public Connection As OleDbConnection
        Public CommandType As CommandType = CommandType.Text
        Public CommandText As String
        Public ReadOnly Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        ' Jet's SELECT @@IDENTITY is the one piece of its dialect that SQLite does not take.
        Friend Function sqlite() As SqliteCommand
            Dim cmd As New SqliteCommand(Regex.Replace(CommandText, "@@IDENTITY", "last_insert_rowid()", RegexOptions.IgnoreCase), Connection.Connection)
            For Each v As Object In Parameters.Values
                cmd.Parameters.Add(New SqliteParameter With {.Value = v})
            Next
            Return cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return sqlite().ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return sqlite().ExecuteScalar()
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private selectCommand As OleDbCommand

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.selectCommand = selectCommand
        End Sub

        Public Function Fill(ByVal ds As DataSet) As Integer
            Return New SqliteDataAdapter(selectCommand.sqlite()).Fill(ds)
        End Function
    End Class
End Namespace
