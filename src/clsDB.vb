Imports System.Data.OleDb
Imports System.Text.RegularExpressions

''' <summary>
''' Base of the table classes. Each works on one table through Main.CN with the SQL its subclass
''' hands in: every ? takes the next value in order, and '?' marks a text value.
''' </summary>
Public Class clsDB
    Protected tableName As String
    Protected keyColumn As String
    Protected sqlLoad As String
    Protected sqlLoadAll As String
    Protected sqlInsert As String
    Protected sqlUpdate As String
    Protected created As Boolean

    Public Sub New(ByVal table As String, ByVal keyColumn As String, ByVal sqlLoad As String, ByVal sqlLoadAll As String, ByVal sqlInsert As String, ByVal sqlUpdate As String)
        Me.tableName = table
        Me.keyColumn = keyColumn
        Me.sqlLoad = sqlLoad
        Me.sqlLoadAll = sqlLoadAll
        Me.sqlInsert = sqlInsert
        Me.sqlUpdate = sqlUpdate
    End Sub

    ' Turns each ? and '?' into a parameter holding the next value; a text value left unset
    ' goes in as an empty string.
    Private Function command(ByVal sql As String, ByVal values() As String) As OleDbCommand
        Dim cmd As New OleDbCommand
        Dim i As Integer = 0
        cmd.Connection = CN
        cmd.CommandText = Regex.Replace(sql, "'\?'|\?", Function(m As Match)
                                                            Dim v As String = values(i)
                                                            i += 1
                                                            cmd.Parameters.AddWithValue("?", IIf(m.Value = "?", v, If(v, "")))
                                                            Return "?"
                                                        End Function)
        Return cmd
    End Function

    Protected Function load(ByVal sql As String, ByVal values() As String) As DataSet
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter(command(sql, values))
        da.Fill(ds)
        Return ds
    End Function

    Protected Function loadByPrimaryKey(ByVal key As String) As DataSet
        Return load(sqlLoad, New String() {key})
    End Function

    Protected Function loadAll() As DataSet
        Return load(sqlLoadAll, Nothing)
    End Function

    ' Returns the new record's ID, or -1 when the insert fails.
    Protected Function insertRecord(ByVal values() As String) As Integer
        Try
            command(sqlInsert, values).ExecuteNonQuery()
            Return CInt(New OleDbCommand("SELECT @@IDENTITY", CN).ExecuteScalar())
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ' The values carry the key too, in the place SQL_UPDATE's WHERE gives it.
    Protected Function updateRecord(ByVal key As String, ByVal values() As String) As Boolean
        Try
            Return command(sqlUpdate, values).ExecuteNonQuery() > 0
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function delete(ByVal key As String) As Boolean
        Try
            Return command("DELETE FROM " & tableName & " WHERE [" & keyColumn & "] = ?;", New String() {key}).ExecuteNonQuery() > 0
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
