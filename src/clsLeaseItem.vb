''' <summary>
''' Holds a short and a long name, set once by the constructor and read through read-only
''' properties; ToString joins them for display.
''' </summary>
Public Class clsLeaseItem
#Region " Instance Variables "
    Private myShortName As String               'Leases Abbreviation
    Private myLongName As String                'Leases Name
#End Region
#Region " Constructors "
    ''' <summary>
    ''' The long name comes first, so New("Monthly", "MO") shows as "MO - Monthly".
    ''' </summary>
    Public Sub New(ByVal strLongName As String, ByVal strShortName As String)
        MyBase.New()
        myShortName = strShortName
        myLongName = strLongName
    End Sub
#End Region
#Region " Interface Class Properties "
    Public ReadOnly Property ShortName() As String
        Get
            Return myShortName
        End Get
    End Property

    Public ReadOnly Property LongName() As String
        Get
            Return myLongName
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return Me.ShortName & " - " & Me.LongName
    End Function
#End Region
End Class
