Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' The renters and lease entries of one lease, as frmTenant takes them. getField gives the values
''' of the merge fields, and serialize keeps the whole entry in a .ser file in the data folder.
''' </summary>
<Serializable()>
Public Class clsTenant
    ''' <summary>
    ''' Each renter is rebuilt as a new clsRenter from the caller's, so this array is never the
    ''' caller's array.
    ''' </summary>
    Protected renters() As clsRenter
    Protected apartment As String
    Protected termYears As Integer
    Protected termMonths As Integer
    Protected termDays As Integer
    Protected leaseStart As Date
    Protected leaseEnd As Date
    Protected legalRent As Decimal
    Protected paidRent As Decimal
    Protected security As Decimal
    Protected priorApartment As String
    Protected priorSecurity As Decimal
    Protected promptPayDisc As Decimal
    Protected buildingId As Integer
    Protected printDocId As Integer
    ''' <summary>
    ''' Unlike renters, this keeps the caller's own array, so later changes to that array show up
    ''' here.
    ''' </summary>
    Protected riders() As Integer
    Protected leaseId As Integer
    ''' <summary>
    ''' Set only by serialize, just before writing, so an entry read back by deSerialize carries its
    ''' save time; until then it is the default Date.
    ''' </summary>
    Protected savedOn As Date

    Public Sub New(ByVal renters() As clsRenter, ByVal apartment As String, ByVal termYears As Integer, ByVal termMonths As Integer, ByVal termDays As Integer, ByVal leaseStart As Date, ByVal leaseEnd As Date, ByVal legalRent As Decimal, ByVal paidRent As Decimal, ByVal security As Decimal, ByVal priorApartment As String, ByVal priorSecurity As Decimal, ByVal promptPayDisc As Decimal, ByVal buildingId As Integer, ByVal printDocId As Integer, ByVal riders() As Integer, ByVal leaseId As Integer)
        ' ReDim to Length - 1 gives an empty array when no renters are passed; passing Nothing
        ' throws here.
        ReDim Me.renters(renters.Length - 1)
        For i As Integer = 0 To renters.Length - 1
            Me.renters(i) = New clsRenter(renters(i))
        Next
        Me.apartment = apartment
        Me.termYears = termYears
        Me.termMonths = termMonths
        Me.termDays = termDays
        Me.leaseStart = leaseStart
        Me.leaseEnd = leaseEnd
        Me.legalRent = legalRent
        Me.paidRent = paidRent
        Me.security = security
        Me.priorApartment = priorApartment
        Me.priorSecurity = priorSecurity
        Me.promptPayDisc = promptPayDisc
        Me.buildingId = buildingId
        Me.printDocId = printDocId
        Me.riders = riders
        Me.leaseId = leaseId
    End Sub

    ''' <summary>
    ''' The value of a merge field, Nothing for a name it does not know. Renter fields take the
    ''' renter's number (1 up), 0 for the first renter, or -2 for all renters.
    ''' </summary>
    Public Function getField(ByVal name As String, ByVal renterIndex As Integer) As Object
        Dim b As Buildings
        Select Case LCase(name)
            Case "renter"
                ' Renter numbers 0 and 1 both map to index 0, and 3 maps to renters(2). A number
                ' past the last renter makes getRenter throw. This case returns the clsRenter
                ' itself, not text.
                If renterIndex <> -2 Then Return getRenter(Math.Max(renterIndex - 1, 0))
                ' For -2 each renter becomes an RTF address block ending in \par, with blank
                ' address lines left out, so two renters give two blocks one after the other.
                Dim s As String = ""
                For Each r As clsRenter In renters
                    s &= r.getName() & "\par "
                    If Trim(r.getAddress1()) <> "" Then s &= r.getAddress1() & "\par "
                    If Trim(r.getAddress2()) <> "" Then s &= r.getAddress2() & "\par "
                    s &= r.getCity() & ", " & r.getState() & " " & r.getZip() & "\par "
                Next
                Return s
            Case "rentername", "renterss", "renterphone"
                Dim values As New List(Of String)
                For i As Integer = 0 To renters.Length - 1
                    ' With renterIndex 2 only i = 1 matches. A number past the last renter matches
                    ' nothing and yields "" rather than throwing as the "renter" case does.
                    If renterIndex = -2 OrElse i = Math.Max(renterIndex - 1, 0) Then
                        Select Case LCase(name)
                            Case "rentername" : values.Add(renters(i).getName)
                            Case "renterss" : values.Add(renters(i).getSsNumber)
                            Case Else : values.Add(renters(i).getPhone)
                        End Select
                    End If
                Next
                ' Several renters are joined as "name1, name2".
                Return String.Join(", ", values.ToArray())
            Case "apartment" : Return apartment
            Case "priorapartment" : Return priorApartment
            Case "term" : Return getTerm()
            Case "termyears" : Return termYears
            Case "termmonths" : Return termMonths
            Case "termdays" : Return termDays
            ' A lease date never set equals the default Date, so Nothing is returned instead of
            ' that date.
            Case "leasestart" : Return IIf(leaseStart = Nothing, Nothing, leaseStart)
            Case "leaseend" : Return IIf(leaseEnd = Nothing, Nothing, leaseEnd)
            Case "legalrent" : Return legalRent
            Case "paidrent" : Return paidRent
            Case "security" : Return security
            Case "priorsecurity" : Return priorSecurity
            Case "promptpaydisc" : Return promptPayDisc
            Case "buildingname", "buildingaddress1", "buildingaddress2", "buildingcity", "buildingstate", "buildingzip", _
                 "ownername", "owneraddress1", "owneraddress2", "owneraddress3", "ownerbank"
                ' Buildings.load is called again for every building or owner field; nothing is
                ' kept between calls.
                b = Buildings.load(buildingId)
                Select Case LCase(name)
                    Case "buildingname" : Return b.getName
                    Case "buildingaddress1" : Return b.getAddress1
                    Case "buildingaddress2" : Return b.getAddress2
                    Case "buildingcity" : Return b.getCity
                    Case "buildingstate" : Return b.getState
                    Case "buildingzip" : Return b.getZip
                    Case "ownername" : Return b.getOwnerName
                    Case "owneraddress1" : Return b.getOwnerAddress1
                    Case "owneraddress2" : Return b.getOwnerAddress2
                    Case "owneraddress3" : Return b.getOwnerAddress3
                    ' The outer Case allows only the listed names, so anything reaching Else is
                    ' ownerbank.
                    Case Else : Return b.getOwnerBank
                End Select
        End Select
        ' Reached only for a name no Case takes.
        Return Nothing
    End Function

    ''' <summary>
    ''' The term in words, e.g. "1 Year, 6 Months".
    ''' </summary>
    Public Function getTerm() As String
        Dim parts As New List(Of String)
        ' Zero or negative parts are left out, so 2 years, 0 months and 1 day gives "2 Years, 1
        ' Day", and all zeros give "".
        If termYears > 0 Then parts.Add(termYears & IIf(termYears = 1, " Year", " Years"))
        If termMonths > 0 Then parts.Add(termMonths & IIf(termMonths = 1, " Month", " Months"))
        If termDays > 0 Then parts.Add(termDays & IIf(termDays = 1, " Day", " Days"))
        Return String.Join(", ", parts.ToArray())
    End Function

    ''' <summary>
    ''' Writes this entry to a new .ser file in the data folder. False when it cannot be written.
    ''' </summary>
    Public Function serialize() As Boolean
        Dim fileName As String
        Dim s As FileStream = Nothing
        ' Set before the write so it is saved in the file; it stays set even when the write fails.
        savedOn = Now
        Try
            Do
                ' The name is the current time to the millisecond. Within the same millisecond the
                ' loop keeps trying until the clock moves on to a free name.
                fileName = datPath & "\" & Format(Now, "yyyyMMddHHmmssfff") & ".ser"
            Loop While File.Exists(fileName)
            ' CreateNew throws if the file appeared after the check; the Catch then returns False.
            s = New FileStream(fileName, FileMode.CreateNew)
            Dim formatter As New BinaryFormatter()
            ' Every field, renters included, goes into the file, so each type held in a field must
            ' itself be serializable or this throws.
            formatter.Serialize(s, Me)
            Return True
        Catch ex As Exception
            Return False
        Finally
            ' Finally runs after the Return in Try as well, so the stream is closed on success and
            ' on failure.
            If s IsNot Nothing Then s.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reads back a renter saved by serialize, by its file name in the data folder; Nothing when it
    ''' cannot be read.
    ''' </summary>
    Public Shared Function deSerialize(ByVal fileName As String) As clsTenant
        Try
            ' fileName is the bare name within datPath, as serialize makes it; Using closes the
            ' stream on every path.
            Using s As New FileStream(datPath & "\" & fileName, FileMode.Open)
                ' A missing, unreadable or non-clsTenant file throws and ends in Nothing.
                Return CType(New BinaryFormatter().Deserialize(s), clsTenant)
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function getRenter(ByVal i As Integer) As clsRenter
        ' Zero-based, unlike the renter numbers getField takes.
        Return renters(i)
    End Function
    Public Function getRenters() As clsRenter()
        ' Returns the internal array itself, so changes made through it change this entry.
        Return renters
    End Function
    Public Function getNumberRenters() As Integer
        Return renters.Length
    End Function
    Public Function getApartment() As String
        Return apartment
    End Function
    Public Function getTermYears() As Integer
        Return termYears
    End Function
    Public Function getTermMonths() As Integer
        Return termMonths
    End Function
    Public Function getTermDays() As Integer
        Return termDays
    End Function
    Public Function getLeaseStart() As Date
        Return leaseStart
    End Function
    Public Function getLeaseEnd() As Date
        Return leaseEnd
    End Function
    Public Function getLegalRent() As Decimal
        Return legalRent
    End Function
    Public Function getPaidRent() As Decimal
        Return paidRent
    End Function
    Public Function getSecurity() As Decimal
        Return security
    End Function
    Public Function getPriorApartment() As String
        Return priorApartment
    End Function
    Public Function getPriorSecurity() As Decimal
        Return priorSecurity
    End Function
    Public Function getPromptPayDisc() As Decimal
        Return promptPayDisc
    End Function
    Public Function getBuildingId() As Integer
        Return buildingId
    End Function
    Public Function getPrintDocId() As Integer
        Return printDocId
    End Function
    Public Function getRiders() As Integer()
        ' The same array the constructor was given, not a copy.
        Return riders
    End Function
    Public Function getLeaseId() As Integer
        Return leaseId
    End Function
    Public Function getSavedOn() As Date
        Return savedOn
    End Function
End Class
