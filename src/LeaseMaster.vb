''' <summary>
''' Maps rows of tblLeaseMaster to objects and back, passing the table name, key column and SQL
''' templates to clsDB in both constructors. The shared loaders run a query through a throwaway
''' instance and hand each row to fill, which copies its columns into the fields. load by key and
''' loadByName give Nothing when no row can be read. save updates when Id is above zero; otherwise
''' it inserts and keeps the new Id.
''' </summary>
Public Class LeaseMaster : Inherits clsDB

    Protected Const SQL_COL_ID As String = "ID"
    Protected Const SQL_COL_NAME As String = "Name"
    Protected Const SQL_COL_DESCRIPTION As String = "Description"
    Protected Const SQL_COL_TEMPLATE_ID As String = "TemplateId"
    Protected Const SQL_COL_COPIES As String = "copies"


    Protected Id As Integer
    Protected Name As String
    Protected Description As String
    Protected TemplateId As Integer
    Protected copies As Integer

    Private Shared TABLE As String = "tblLeaseMaster"
    Private Shared SQL_LOAD As String = "SELECT ID, Name, Description, TemplateId, copies FROM " & TABLE & " WHERE ID = ?;"
    Private Shared SQL_LOAD_BY_NAME As String = "SELECT ID, Name, Description, TemplateId, copies FROM " & TABLE & " WHERE Name = '?';"
    Private Shared SQL_LOAD_ALL As String = "SELECT ID, Name, Description, TemplateId, copies FROM " & TABLE & " WHERE ID>= 0;"
    ''' <summary>
    ''' save builds its value array in the order of these placeholders; text columns have their ?
    ''' inside quotes and numeric ones do not.
    ''' </summary>
    Private Shared SQL_INSERT As String = "INSERT INTO " & TABLE & " (Name, Description, TemplateId, copies)  VALUES('?', '?', ?, ?);"
    Private Shared SQL_UPDATE As String = "UPDATE " & TABLE & " SET Name='?', Description='?', TemplateId=?, copies=? WHERE ID=?;"


    Public Sub New()
        MyBase.New(TABLE, "ID", SQL_LOAD, SQL_LOAD_ALL, SQL_INSERT, SQL_UPDATE)

    End Sub

    Public Sub New(ByVal name As String, ByVal description As String, ByVal templateId As Integer, ByVal copies As Integer)
        MyBase.New(TABLE, "ID", SQL_LOAD, SQL_LOAD_ALL, SQL_INSERT, SQL_UPDATE)
        ' Trim turns Nothing into "", so a null or blank name is rejected too, and every field is
        ' left at 0 or Nothing.
        If Trim(name) = "" Then
            MsgBox("Name cannot be empty")
        Else
            Me.Name = name
            Me.Description = description
            Me.TemplateId = templateId
            Me.copies = copies
        End If
    End Sub

    Protected Function fill(ByVal dr As DataRow) As LeaseMaster
        Try
            ' Id, Name, TemplateId and copies are converted straight from the column, so a DBNull
            ' in any of them throws and fill returns Nothing; Description goes through ToString,
            ' so a DBNull there becomes an empty string.
            Me.Id = dr(SQL_COL_ID)
            Me.Name = dr(SQL_COL_NAME)
            Me.Description = dr(SQL_COL_DESCRIPTION).ToString
            Me.TemplateId = dr(SQL_COL_TEMPLATE_ID)
            Me.copies = dr(SQL_COL_COPIES)
        Catch
            ' No row, or a column that cannot be read: there is no lease master to return.
            Return Nothing
        End Try
        Return Me
    End Function

    Public Overloads Shared Function load(ByVal key As String) As LeaseMaster
        Dim masterRef As New LeaseMaster()
        Dim dr As DataRow
        Dim ds As DataSet
        ds = masterRef.loadByPrimaryKey(key)
        dr = Nothing
        Try
            ' If no row comes back, the swallowed exception leaves dr as Nothing, so fill fails on
            ' it and returns Nothing.
            dr = ds.Tables(0).Rows(0)
        Catch
        End Try
        Return masterRef.fill(dr)
    End Function

    Public Shared Function loadByName(ByVal key As String) As LeaseMaster
        Dim masterRef As New LeaseMaster()
        Dim dr As DataRow
        Dim ds As DataSet
        dr = Nothing
        ds = masterRef.load(SQL_LOAD_BY_NAME, New String() {key})
        Try
            dr = ds.Tables(0).Rows(0)
        Catch
        End Try
        Return masterRef.fill(dr)
    End Function

    Public Overloads Shared Function load() As LeaseMaster()
        Dim masterRef As LeaseMaster
        Dim dr As DataRow
        Dim ds As DataSet
        Dim masterArray As New ArrayList
        masterRef = New LeaseMaster()

        ds = masterRef.loadAll()
        masterRef = Nothing

        ' Each row gets its own new instance, since the first one only ran the query; an empty
        ' table gives a zero-length array.
        For Each dr In ds.Tables(0).Rows
            masterRef = New LeaseMaster
            masterRef.fill(dr)
            masterArray.Add(masterRef)
            masterRef = Nothing
        Next

        Try
            Return DirectCast(masterArray.ToArray(GetType(LeaseMaster)), LeaseMaster())
        Catch ex As System.Exception
            Return Nothing
        End Try
    End Function

    Public Function save() As Boolean
        Dim v() As String
        ' An Id above zero is treated as an existing row and updated, with Id last for the WHERE
        ' ID=? placeholder; the integers become strings implicitly, e.g. TemplateId 3 as "3".
        If Me.Id > 0 Then
            v = New String() {Me.Name, Me.Description, Me.TemplateId, Me.copies, Me.Id}
            If Me.updateRecord(Me.Id, v) Then
                Return True
            Else
                Return False
            End If
        Else
            v = New String() {Me.Name, Me.Description, Me.TemplateId, Me.copies}
            ' The object takes the Id that insertRecord returns, so a later save on it updates
            ' rather than inserting again; any return of zero or more counts as success.
            Me.Id = Me.insertRecord(v)
            If Me.Id >= 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Protected Overloads Function delete() As Boolean
        Return delete(CStr(Me.Id))
    End Function


    Public Sub setName(ByVal name As String)
        If Trim(name) = "" Then
            MsgBox("Name cannot be empty")
            Exit Sub
        End If
        Me.Name = name
    End Sub

    Public Sub setDescription(ByVal description As String)
        Me.Description = description
    End Sub

    Public Sub setTemplateId(ByVal templateId As Integer)
        Me.TemplateId = templateId
    End Sub

    Public Function getId() As Integer
        Return Me.Id
    End Function

    Public Function getName() As String
        Return Me.Name
    End Function

    Public Function getDescription() As String
        Return Me.Description
    End Function

    Public Function getTemplateId() As Integer
        Return Me.TemplateId
    End Function

    Public Function getCopies() As Integer
        Return Me.copies
    End Function

    Public Sub setCopies(ByVal copies As Integer)
        Me.copies = copies
    End Sub

End Class
