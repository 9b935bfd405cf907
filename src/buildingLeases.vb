''' <summary>
''' Maps rows of tblBuildingLeases, each pairing a building ID with a lease ID, to objects, and
''' hands the table name, key column and parameterized SQL to the base class on construction. The
''' shared loaders run a query through a throwaway instance, then build a fresh instance per
''' returned row with fill, which copies the three columns into the fields. save passes the building
''' and lease IDs to the insert and stores the returned ID. delete passes that ID as text to the
''' base class delete.
''' </summary>
Public Class BuildingLeases
    Inherits clsDB

    Protected Const SQL_COL_ID As String = "ID"
    Protected Const SQL_COL_BUILDING_ID As String = "Building ID"
    Protected Const SQL_COL_LEASE_ID As String = "Lease ID"

    Protected Id As Integer
    Protected buildingId As Integer
    Protected LeaseId As String

    Private Shared TABLE As String = "tblBuildingLeases"
    ''' <summary>
    ''' Each ? is a positional parameter, so callers must supply values in the order the
    ''' placeholders appear.
    ''' </summary>
    Private Shared SQL_LOAD As String = "SELECT ID, [Building ID], [Lease ID] FROM " & TABLE & " WHERE ID = ?;"
    Private Shared SQL_LOAD_ALL As String = "SELECT ID, [Building ID], [Lease ID] FROM " & TABLE & " WHERE ID >= 0;"
    Private Shared SQL_INSERT As String = "INSERT INTO " & TABLE & " ([Building ID], [Lease ID]) " & _
        " VALUES(?, ?);"
    ''' <summary>
    ''' Parameter order here is Building ID, Lease ID, then the row ID for the WHERE clause.
    ''' </summary>
    Private Shared SQL_UPDATE As String = "UPDATE " & TABLE & " SET [Building ID]=?, [Lease ID]=? WHERE ID=?;"
    Private Shared SQL_LOAD_BY_SECONDARY As String = "SELECT ID, [Building ID], [Lease ID] FROM " & _
       TABLE & " WHERE [Building ID] = ?;"

    Public Sub New()
        MyBase.New( _
            TABLE, _
            "ID", _
            SQL_LOAD, _
            SQL_LOAD_ALL, _
            SQL_INSERT, _
            SQL_UPDATE _
        )
    End Sub

    Public Sub New(ByVal buildingId As Integer, ByVal LeaseId As Integer)
        MyBase.New( _
            TABLE, _
            "ID", _
            SQL_LOAD, _
            SQL_LOAD_ALL, _
            SQL_INSERT, _
            SQL_UPDATE _
        )
        ' On a failed check a message box is shown and the constructor returns early, so the
        ' object still exists with its fields left at their defaults.
        If Trim(buildingId) <= 0 Then
            MsgBox("Building ID cannot be empty")
            Exit Sub
        End If
        If Trim(LeaseId) <= 0 Then
            MsgBox("Lease ID cannot be empty")
            Exit Sub
        End If
        Me.buildingId = buildingId
        Me.LeaseId = LeaseId

    End Sub

    ''' <summary>
    ''' Returns Me once all three columns are copied. If any read or conversion throws, it returns
    ''' Nothing, and the fields assigned before the error keep their new values.
    ''' </summary>
    Protected Function fill(ByVal dr As DataRow) As BuildingLeases
        Try
            Id = dr(SQL_COL_ID)
            buildingId = dr(SQL_COL_BUILDING_ID)
            LeaseId = dr(SQL_COL_LEASE_ID)
            Return Me
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function loadByPK(ByVal key As String) As BuildingLeases
        Dim buildingLease As New BuildingLeases
        Dim ds As DataSet
        ds = buildingLease.loadByPrimaryKey(key)
        If Not IsNothing(ds) Then
            Try
                ' Rows(0) throws when the query returns no rows. The outer Catch swallows that,
                ' and execution falls through to Return Nothing.
                Dim dr As DataRow = ds.Tables(0).Rows(0)
                buildingLease = New BuildingLeases
                Try
                    Return buildingLease.fill(dr)
                Catch ex As Exception
                    Return Nothing
                End Try
            Catch
            End Try
        End If
        Return Nothing
    End Function

    Public Shared Function loadBySecondary(ByVal key As String) As BuildingLeases()
        ' The key is wrapped in a one-element array to fill the single ? in SQL_LOAD_BY_SECONDARY,
        ' which matches on Building ID, so several leases may come back.
        Dim ary(0) As String
        ary(0) = key
        Dim al As New ArrayList
        Dim buildingLease As New BuildingLeases
        Dim ds As DataSet
        ds = buildingLease.load(SQL_LOAD_BY_SECONDARY, ary)

        If Not IsNothing(ds) Then
            For Each dr As DataRow In ds.Tables(0).Rows
                buildingLease = New BuildingLeases
                ' The result of fill is ignored, so a row that fails conversion is still added
                ' with whatever fields were set before the error.
                buildingLease.fill(dr)
                al.Add(buildingLease)
                buildingLease = Nothing
            Next
            Try
                ' ToArray with a type builds a typed array; when no rows matched, the result is an
                ' empty array rather than Nothing.
                Return DirectCast(al.ToArray(GetType(BuildingLeases)), BuildingLeases())
            Catch ex As Exception
                Return Nothing
            End Try
        Else
            Return Nothing
        End If
    End Function

    Public Shared Overloads Function load() As BuildingLeases()
        Dim al As New ArrayList
        Dim buildingLease As BuildingLeases
        Dim ds As DataSet

        buildingLease = New BuildingLeases()
        ds = buildingLease.loadAll()

        buildingLease = Nothing
        For Each dr As DataRow In ds.Tables(0).Rows
            buildingLease = New BuildingLeases
            buildingLease.fill(dr)
            al.Add(buildingLease)
            buildingLease = Nothing
        Next
        Try
            Return DirectCast(al.ToArray(GetType(BuildingLeases)), BuildingLeases())
        Catch ex As Exception
            Return Nothing
        End Try


    End Function

    Public Function save() As Boolean
        ' The order must match SQL_INSERT: Building ID first, then Lease ID.
        Dim params() As String = {buildingId, LeaseId}
        Id = insertRecord(params)
        ' For example, an insertRecord result of 12 gives True, and -1 gives False.
        If Id >= 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Overloads Function delete() As Boolean
        ' Str puts a leading space before non-negative numbers, so an Id of 5 is passed as " 5".
        Return delete(Str(Id))
    End Function

    ''' <summary>
    ''' Setters only change the in-memory fields; nothing reaches the table until save is called.
    ''' </summary>
    Public Sub setId(ByVal id As Integer)
        Me.Id = id
    End Sub

    Public Sub setBuildingId(ByVal buildingId As Integer)
        Me.buildingId = buildingId

    End Sub

    Public Sub setLeaseId(ByVal LeaseId As Integer)
        Me.LeaseId = LeaseId
    End Sub

    Public Function getId() As Integer
        Return Id
    End Function

    Public Function getBuildingId() As Integer
        Return buildingId

    End Function

    Public Function getLeaseId() As Integer
        Return LeaseId
    End Function


End Class
