Option Explicit On 

''' <summary>
''' Each row is keyed by the pair ID and Sequence, so one ID can own several rows, which load by key
''' returns together ordered by Sequence.
''' </summary>
Public Class Leases : Inherits clsDB

    Protected Const SQL_COL_ID As String = "ID"
    Protected Const SQL_COL_SEQUENCE As String = "Sequence"
    ''' <summary>
    ''' The column name holds a space, so the SQL brackets it while the DataRow lookup uses the bare
    ''' name.
    ''' </summary>
    Protected Const SQL_COL_DOCUMENT_ID As String = "Document ID"
    Protected Const SQL_COL_COPIES As String = "copies"


    Protected Id As Integer
    Protected Sequence As Integer
    Protected DocumentId As Integer
    Protected copies As Integer

    Private Shared TABLE As String = "tblLeases"
    Private Shared SQL_LOAD As String = "SELECT ID, Sequence, [Document ID], copies FROM " & TABLE & " WHERE ID = ? ORDER BY ID, Sequence;"
    Private Shared SQL_LOAD_ALL As String = "SELECT ID, Sequence, [Document ID], copies FROM " & TABLE & " WHERE ID >= 0;"
    Private Shared SQL_INSERT As String = "INSERT INTO " & TABLE & " (ID, Sequence, [Document ID], copies)  VALUES(?, ?, ?, ?);"
    ''' <summary>
    ''' save fills SET and WHERE with the same Id and Sequence, so an update rewrites DocumentId and
    ''' copies of that row but never moves it to another ID or Sequence.
    ''' </summary>
    Private Shared SQL_UPDATE As String = "UPDATE " & TABLE & " SET ID=?, Sequence=?, [Document ID]=?, copies=? WHERE ID=? AND Sequence=?;"


    Public Sub New()
        MyBase.New(TABLE, "ID", SQL_LOAD, SQL_LOAD_ALL, SQL_INSERT, SQL_UPDATE)
    End Sub

    Public Sub New(ByVal id As Integer, ByVal Sequence As Integer, ByVal DocumentId As Integer)
        MyBase.New(TABLE, "ID", SQL_LOAD, SQL_LOAD_ALL, SQL_INSERT, SQL_UPDATE)
        ' A negative Sequence shows the message and leaves every field at 0, copies included;
        ' otherwise copies starts at 1.
        If Sequence < 0 Then
            MsgBox("Sequence cannot be empty")
        Else
            Me.Id = id
            Me.Sequence = Sequence
            Me.DocumentId = DocumentId
            Me.copies = 1
        End If
    End Sub

    ''' <summary>
    ''' There is no error handling here, so a DBNull or missing column throws out of load to its
    ''' caller.
    ''' </summary>
    Protected Function fill(ByVal dr As DataRow) As Leases
        Me.Id = dr(SQL_COL_ID)
        Me.Sequence = dr(SQL_COL_SEQUENCE)
        Me.DocumentId = dr(SQL_COL_DOCUMENT_ID)
        Me.copies = dr(SQL_COL_COPIES)

        Return Me
    End Function

    Public Overloads Shared Function load() As Leases()
        Dim lRowRef As Leases
        Dim lRow As DataRow
        Dim lRowSet As DataSet
        Dim lRowArray As New ArrayList

        lRowRef = New Leases()

        lRowSet = lRowRef.loadAll()
        lRowRef = Nothing

        ' Each row becomes a new instance; an empty result gives a zero-length array.
        For Each lRow In lRowSet.Tables(0).Rows
            lRowRef = New Leases
            lRowRef.fill(lRow)
            lRowArray.Add(lRowRef)
            lRowRef = Nothing
        Next

        Try
            Return DirectCast(lRowArray.ToArray(GetType(Leases)), Leases())
        Catch ex As System.Exception
            Return Nothing
        End Try
    End Function

    Public Overloads Shared Function load(ByVal key As String) As Leases()
        Dim lRowRef As Leases
        Dim lRow As DataRow
        Dim lRowSet As DataSet
        Dim lRowArray As New ArrayList
        lRowRef = New Leases()
        lRowSet = lRowRef.load(SQL_LOAD, New String() {key})
        lRowRef = Nothing
        For Each lRow In lRowSet.Tables(0).Rows
            lRowRef = New Leases()
            lRowRef.fill(lRow)
            lRowArray.Add(lRowRef)
            lRowRef = Nothing
        Next

        Try
            Return DirectCast(lRowArray.ToArray(GetType(Leases)), Leases())
        Catch ex As System.Exception
            Return Nothing
        End Try
    End Function

    Public Function save() As Boolean
        Dim v() As String
        ' An Id above zero leads to an update, with Id and Sequence repeated for the WHERE clause;
        ' otherwise the row is inserted and Id is replaced by what insertRecord returns.
        If Me.Id > 0 Then
            v = New String() {Me.Id, Me.Sequence, Me.DocumentId, Me.copies, Me.Id, Me.Sequence}
            If Me.updateRecord(Me.Id, v) Then
                Return True
            Else
                Return False
            End If
        Else
            v = New String() {Me.Id, Me.Sequence, Me.DocumentId, Me.copies}
            Me.Id = Me.insertRecord(v)
            If Me.Id >= 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' insert always adds a row with the current Id and leaves Id unchanged, so another Sequence
    ''' row can be added under an Id above zero, where save would update instead.
    ''' </summary>
    Public Function insert() As Boolean
        Dim v() As String
        v = New String() {Me.Id, Me.Sequence, Me.DocumentId, Me.copies}
        If Me.insertRecord(v) >= 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Overloads Function delete() As Boolean
        ' Str puts a leading space before non-negative numbers, so Id 5 is passed as " 5";
        ' Sequence is not passed.
        Return delete(Str(Me.Id))
    End Function


    Public Sub setSequence(ByVal Sequence As Integer)
        If Trim(Sequence) = "" Then
            MsgBox("Sequence cannot be empty")
            Exit Sub
        End If
        Me.Sequence = Sequence
    End Sub

    Public Sub setDocumentId(ByVal DocumentId As String)
        ' The String argument is converted to the Integer field implicitly, and getDocumentId
        ' converts it back; text that is not a number throws here.
        Me.DocumentId = DocumentId
    End Sub

    Public Function getId() As Integer
        Return Me.Id
    End Function

    Public Function getSequence() As Integer
        Return Me.Sequence
    End Function

    Public Function getDocumentId() As String
        Return Me.DocumentId
    End Function

    Public Sub setCopies(ByVal n As Integer)
        copies = n
    End Sub

    Public Function getCopies() As Integer
        Return copies
    End Function
End Class
