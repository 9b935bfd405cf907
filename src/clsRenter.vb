''' <summary>
''' Holds one renter's name, social security number, address and phone as strings, set only by the
''' constructors and read through the getters. An instance can be built from separate values, copied
''' from another renter, or taken from an eight-element array. It is marked serializable, so
''' instances can be written out with .NET serialization.
''' </summary>
<Serializable()>
Public Class clsRenter


    Protected name As String
    Protected ssNumber As String
    Protected address1 As String
    Protected address2 As String
    Protected city As String
    Protected state As String
    Protected zip As String
    Protected phone As String

    Public Sub New(ByVal name As String, ByVal ssnumber As String, ByVal address1 As String, ByVal address2 As String, ByVal city As String, ByVal state As String, ByVal zip As String, ByVal phone As String)


        Me.address1 = address1
        Me.address2 = address2
        Me.city = city
        Me.name = name
        Me.phone = phone
        Me.ssNumber = ssnumber
        Me.state = state
        Me.zip = zip
    End Sub

    ''' <summary>
    ''' A null renter throws NullReferenceException on the first getter call.
    ''' </summary>
    Public Sub New(ByVal renter As clsRenter)
        Me.address1 = renter.getAddress1()
        Me.address2 = renter.getAddress2()
        Me.city = renter.getCity()
        Me.name = renter.getName()
        Me.phone = renter.getPhone()
        Me.ssNumber = renter.getSsNumber()
        Me.state = renter.getState()
        Me.zip = renter.getZip()
    End Sub

    ''' <summary>
    ''' Elements are read by position: 0 name, 1 ssNumber, 2 address1, 3 address2, 4 city, 5 state,
    ''' 6 zip, 7 phone. An array shorter than eight throws IndexOutOfRangeException, and extra
    ''' elements are ignored.
    ''' </summary>
    Public Sub New(ByVal v() As String)
        Me.name = v(0)
        Me.ssNumber = v(1)
        Me.address1 = v(2)
        Me.address2 = v(3)
        Me.city = v(4)
        Me.state = v(5)
        Me.zip = v(6)
        Me.phone = v(7)
    End Sub

    Public Function getAddress1() As String
        Return address1
    End Function

    Public Function getAddress2() As String
        Return address2
    End Function

    Public Function getCity() As String
        Return city
    End Function

    Public Function getName() As String
        Return name
    End Function

    Public Function getPhone() As String
        Return phone
    End Function

    Public Function getSsNumber() As String
        Return ssNumber
    End Function

    Public Function getState() As String
        Return state
    End Function

    Public Function getZip() As String
        Return zip
    End Function
End Class
