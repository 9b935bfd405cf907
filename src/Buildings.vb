Imports System.Data
Imports System.Data.ODBC

Public Class Buildings
    Inherits clsDB

    ' table name
    Private Shared TABLE As String = "tblBuildings"

    ' sql statements
    Private Shared SQL_LOAD As String = _
        "SELECT ID, Name, [Address 1], [Address 2], City, State, Zip, " & _
        "Telephone, Fax, Contact, OwnerName, OwnerAddress1, OwnerAddress2, " & _
        "OwnerAddress3, OwnerBank FROM " & TABLE & " WHERE ID = ?;"

    ''' <summary>
    ''' Lists the same columns, in the same order, as the single-record query, but has no WHERE
    ''' clause, so fill can read rows from either result by column name.
    ''' </summary>
    Private Shared SQL_LOAD_ALL As String = _
        "SELECT ID, Name, [Address 1], [Address 2], City, State, Zip, " & _
        "Telephone, Fax, Contact, OwnerName, OwnerAddress1, OwnerAddress2, " & _
        "OwnerAddress3, OwnerBank FROM " & TABLE & ";"

    ''' <summary>
    ''' The fourteen placeholders follow the column list order, and save builds its insert parameter
    ''' array in that same order; ID is not in the list, and the value insertRecord returns becomes
    ''' the object's ID.
    ''' </summary>
    Private Shared SQL_INSERT As String = _
        "INSERT INTO " & TABLE & " (Name, [Address 1], [Address 2], City, State, Zip, " & _
        "Telephone, Fax, Contact, OwnerName, OwnerAddress1, OwnerAddress2, " & _
        "OwnerAddress3, OwnerBank) VALUES(" & _
        "'?', '?', '?', '?', '?', '?', '?', '?', '?', '?', '?', '?', '?', '?');"

    ''' <summary>
    ''' The fourteen value placeholders come first and the ID placeholder comes last in the WHERE
    ''' clause, which is why save appends the ID as the fifteenth parameter.
    ''' </summary>
    Private Shared SQL_UPDATE As String = _
        "UPDATE " & TABLE & " SET Name='?', [Address 1]='?', [Address 2]='?', " & _
        "City='?', State='?', Zip='?', Telephone='?', Fax='?', Contact='?', " & _
        "OwnerName='?', OwnerAddress1='?', OwnerAddress2='?', OwnerAddress3='?', " & _
        "OwnerBank='?' WHERE ID=?;"

    ' column names
    Protected Const SQL_COL_ID As String = "ID"
    Protected Const SQL_COL_NAME As String = "Name"
    ''' <summary>
    ''' Holds the column name without the square brackets the SQL text needs for the space, because
    ''' fill looks up DataRow columns by this bare name.
    ''' </summary>
    Protected Const SQL_COL_ADDRESS1 As String = "Address 1"
    Protected Const SQL_COL_ADDRESS2 As String = "Address 2"
    Protected Const SQL_COL_CITY As String = "City"
    Protected Const SQL_COL_STATE As String = "State"
    Protected Const SQL_COL_ZIP As String = "Zip"
    Protected Const SQL_COL_TELEPHONE As String = "Telephone"
    Protected Const SQL_COL_FAX As String = "Fax"
    Protected Const SQL_COL_CONTACT As String = "Contact"
    Protected Const SQL_COL_OWNER_NAME As String = "OwnerName"
    Protected Const SQL_COL_OWNER_ADDRESS1 As String = "OwnerAddress1"
    Protected Const SQL_COL_OWNER_ADDRESS2 As String = "OwnerAddress2"
    Protected Const SQL_COL_OWNER_ADDRESS3 As String = "OwnerAddress3"
    Protected Const SQL_COL_OWNER_BANK As String = "OwnerBank"

    ' variables
    Protected ID As Integer
    ''' <summary>
    ''' Together with ID, these fields mirror the table's columns; ID stays 0 on a new object until
    ''' save stores the value returned by the insert.
    ''' </summary>
    Protected Name As String
    Protected Address1 As String
    Protected Address2 As String
    Protected City As String
    Protected State As String
    Protected Zip As String
    Protected Telephone As String
    Protected Fax As String
    Protected Contact As String
    Protected OwnerName As String
    Protected OwnerAddress1 As String
    Protected OwnerAddress2 As String
    Protected OwnerAddress3 As String
    Protected OwnerBank As String

    ''' <summary>
    ''' Passes the table, key column and four statements to the base and leaves every field at its
    ''' default, so ID is 0; load uses this constructor to make each object before fill copies a row
    ''' into it.
    ''' </summary>
    Public Sub New()
        MyBase.New(TABLE, "ID", SQL_LOAD, SQL_LOAD_ALL, SQL_INSERT, SQL_UPDATE)
    End Sub

    Public Sub New(ByVal name As String, ByVal address1 As String, ByVal address2 As String, ByVal city As String, ByVal state As String, ByVal zip As String, ByVal telephone As String, ByVal fax As String, ByVal contact As String, ByVal ownername As String, ByVal owneraddress1 As String, ByVal owneraddress2 As String, ByVal owneraddress3 As String, ByVal ownerbank As String)
        MyBase.New(TABLE, "ID", SQL_LOAD, SQL_LOAD_ALL, SQL_INSERT, SQL_UPDATE)

        ' created starts False and becomes True only after all four required-field checks pass.
        created = False

        ' check required fields
        If Trim(name) = "" Then
            MsgBox("Building NAME cannot be empty.", MsgBoxStyle.OkOnly, "Add New Building")
            Exit Sub
        End If

        If Trim(address1) = "" Then
            MsgBox("Building ADDRESS 1 cannot be empty.", MsgBoxStyle.OkOnly, "Add New Building")
            Exit Sub
        End If

        If Trim(city) = "" Then
            MsgBox("Building CITY cannot be empty.", MsgBoxStyle.OkOnly, "Add New Building")
            Exit Sub
        End If

        If Trim(state) = "" Then
            MsgBox("Building STATE cannot be empty.", MsgBoxStyle.OkOnly, "Add New Building")
            Exit Sub
        End If


        ' Address 2, zip, telephone, fax, contact and the owner fields are optional and are stored
        ' exactly as given.
        created = True
        ' initialize members
        Me.Name = name
        Me.Address1 = address1
        Me.Address2 = address2
        Me.City = city
        Me.Contact = contact
        Me.Fax = fax
        Me.State = state
        Me.Telephone = telephone
        Me.Zip = zip
        Me.OwnerAddress1 = owneraddress1
        Me.OwnerAddress2 = owneraddress2
        Me.OwnerAddress3 = owneraddress3
        Me.OwnerBank = ownerbank
        Me.OwnerName = ownername
    End Sub

    ''' <summary>
    ''' Copies one result row into this object's fields and returns the same object, so load can
    ''' return the filled instance directly. If reading a column throws, assignment stops at that
    ''' column, the error is dropped, and the object is returned with only the fields set before it.
    ''' </summary>
    Protected Function fill(ByVal dr As DataRow) As Buildings
        Try
            ' CInt converts the key column; if it throws here, for example on a DBNull, every
            ' field keeps its previous value.
            Me.ID = CInt(dr(SQL_COL_ID))
            Me.Name = dr(SQL_COL_NAME).ToString
            Me.Address1 = dr(SQL_COL_ADDRESS1).ToString
            Me.Address2 = dr(SQL_COL_ADDRESS2).ToString
            Me.City = dr(SQL_COL_CITY).ToString
            Me.State = dr(SQL_COL_STATE).ToString
            Me.Zip = dr(SQL_COL_ZIP).ToString
            Me.Telephone = dr(SQL_COL_TELEPHONE).ToString
            Me.Fax = dr(SQL_COL_FAX).ToString
            Me.Contact = dr(SQL_COL_CONTACT).ToString
            Me.OwnerAddress1 = dr(SQL_COL_OWNER_ADDRESS1).ToString
            Me.OwnerAddress2 = dr(SQL_COL_OWNER_ADDRESS2).ToString
            Me.OwnerAddress3 = dr(SQL_COL_OWNER_ADDRESS3).ToString
            Me.OwnerBank = dr(SQL_COL_OWNER_BANK).ToString
            Me.OwnerName = dr(SQL_COL_OWNER_NAME).ToString
        Catch ex As Exception

        End Try
        Return Me
    End Function


    ' static functions to load records from the database
    Public Shared Function load(ByVal id As Integer) As Buildings
        ' loadByPrimaryKey is an instance member of the base, so an instance is needed to run the
        ' query; that same instance is then filled and returned.
        Dim f As Buildings = New Buildings
        Dim dr As DataRow
        Dim ds As DataSet

        ' retrieve data
        ds = f.loadByPrimaryKey(CStr(id))

        ' store it in object; an ID with no record gives Nothing
        If ds.Tables(0).Rows.Count = 0 Then Return Nothing
        ' Only the first row of the key lookup is read.
        dr = ds.Tables(0).Rows(0)
        Return f.fill(dr)
    End Function

    Public Shared Function load() As Buildings()
        Dim dr As DataRow
        Dim ds As DataSet
        Dim l As ArrayList = New ArrayList



        ' This instance is only used to call loadAll and is released before the rows are copied.
        Dim f As Buildings = New Buildings
        ds = f.loadAll
        f = Nothing

        ' store it in arraylist first
        For Each dr In ds.Tables(0).Rows
            ' A new object is made for each row because fill returns the object it fills; reusing
            ' one object would put that same object in every slot, holding the last row's values.
            f = New Buildings
            f.fill(dr)
            l.Add(f)
            f = Nothing
        Next

        ' convert arraylist to array
        Dim a() As Buildings
        Try
            ' With zero rows this gives an empty array rather than Nothing; Nothing is returned
            ' only if the conversion throws.
            a = l.ToArray(GetType(Buildings))
        Catch ex As Exception
            a = Nothing
        End Try

        Return a

    End Function

    ' save: either do an SQL INSERT or UPDATE depending on the state
    Public Function save() As Boolean
        Dim params() As String
        ' An ID above 0 means the object came from a load or an earlier successful insert. For
        ' example, a building loaded with ID 7 updates row 7, while a new object with ID 0 takes
        ' the insert branch.
        If Me.ID > 0 Then
            ' object already exists, just update it
            params = New String() {Me.Name, Me.Address1, Me.Address2, Me.City, Me.State, Me.Zip, Me.Telephone, Me.Fax, Me.Contact, Me.OwnerName, Me.OwnerAddress1, Me.OwnerAddress2, Me.OwnerAddress3, Me.OwnerBank, CStr(Me.ID)}
            ' The parameter order matches SQL_UPDATE, with the ID last; the ID is also passed
            ' separately as the key, and the method returns updateRecord's result unchanged.
            If Me.updateRecord(CStr(Me.ID), params) Then
                Return True
            Else
                Return False
            End If
        Else
            ' ID has not been initialized by the database, object is new and must be INSERTed
            params = New String() {Me.Name, Me.Address1, Me.Address2, Me.City, Me.State, Me.Zip, Me.Telephone, Me.Fax, Me.Contact, Me.OwnerName, Me.OwnerAddress1, Me.OwnerAddress2, Me.OwnerAddress3, Me.OwnerBank}
            ' The insert result overwrites ID and counts as success when it is 0 or more. Because
            ' the update branch needs an ID above 0, a later save of an object whose result was 0
            ' or negative runs the insert again.
            Me.ID = Me.insertRecord(params)
            ' now this object have an updated ID
            If Me.ID >= 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Each required-field setter works the same way: blank input shows the message, keeps the
    ''' previous value and returns nothing, so the caller cannot tell the value was refused. The
    ''' message is titled "Add New Building" even when an existing building is being edited.
    ''' </summary>
    Public Sub setName(ByVal name As String)
        If Trim(name) = "" Then
            MsgBox("Building NAME cannot be empty.", MsgBoxStyle.OkOnly, "Add New Building")
            Exit Sub
        Else
            Me.Name = name
        End If
    End Sub

    Public Sub setAddress1(ByVal address1 As String)
        If Trim(address1) = "" Then
            MsgBox("Building ADDRESS 1 cannot be empty.", MsgBoxStyle.OkOnly, "Add New Building")
            Exit Sub
        Else
            Me.Address1 = address1
        End If
    End Sub

    ''' <summary>
    ''' Optional fields accept any value, including blank or Nothing, without a check.
    ''' </summary>
    Public Sub setAddress2(ByVal address2 As String)
        Me.Address2 = address2
    End Sub

    Public Sub setCity(ByVal city As String)
        If Trim(city) = "" Then
            MsgBox("Building CITY cannot be empty.", MsgBoxStyle.OkOnly, "Add New Building")
            Exit Sub
        Else
            Me.City = city
        End If
    End Sub

    Public Sub setState(ByVal state As String)
        If Trim(state) = "" Then
            MsgBox("Building STATE cannot be empty.", MsgBoxStyle.OkOnly, "Add New Building")
            Exit Sub
        Else
            Me.State = state
        End If
    End Sub

    Public Sub setZip(ByVal zip As String)
        Me.Zip = zip
    End Sub

    Public Sub setTelephone(ByVal telephone As String)
        Me.Telephone = telephone
    End Sub

    Public Sub setFax(ByVal fax As String)
        Me.Fax = fax
    End Sub

    Public Sub setContact(ByVal contact As String)
        Me.Contact = contact
    End Sub

    Public Sub setOwnerName(ByVal name As String)
        Me.OwnerName = name
    End Sub

    Public Sub setOwnerAddress1(ByVal address As String)
        Me.OwnerAddress1 = address
    End Sub

    Public Sub setOwnerAddress2(ByVal address As String)
        Me.OwnerAddress2 = address
    End Sub

    Public Sub setOwnerAddress3(ByVal address As String)
        Me.OwnerAddress3 = address
    End Sub

    Public Sub setOwnerBank(ByVal bank As String)
        Me.OwnerBank = bank
    End Sub

    ''' <summary>
    ''' Returns 0 until the object is loaded or an insert assigns an ID.
    ''' </summary>
    Public Function getID() As Integer
        Return Me.ID
    End Function

    Public Function getName() As String
        Return Me.Name
    End Function

    Public Function getAddress1() As String
        Return Me.Address1
    End Function

    Public Function getAddress2() As String
        Return Me.Address2
    End Function

    Public Function getCity() As String
        Return Me.City
    End Function

    Public Function getState() As String
        Return Me.State
    End Function

    Public Function getZip() As String
        Return Me.Zip
    End Function

    Public Function getTelephone() As String
        Return Me.Telephone
    End Function

    Public Function getFax() As String
        Return Me.Fax
    End Function

    Public Function getContact() As String
        Return Me.Contact
    End Function

    Public Function getOwnerName() As String
        Return Me.OwnerName
    End Function

    Public Function getOwnerAddress1() As String
        Return Me.OwnerAddress1
    End Function

    Public Function getOwnerAddress2() As String
        Return Me.OwnerAddress2
    End Function

    Public Function getOwnerAddress3() As String
        Return Me.OwnerAddress3
    End Function

    Public Function getOwnerBank() As String
        Return Me.OwnerBank
    End Function

    ''' <summary>
    ''' created is declared in the base class; this class sets it only in the validating
    ''' constructor, so for objects made by the parameterless constructor or by load it holds
    ''' whatever the base class leaves there.
    ''' </summary>
    Public Function getCreated() As Boolean
        Return Me.created
    End Function

End Class
