''' <summary>
''' One line of InsertFields.dat: the name shown in the field lists, and the marker (^name>) that
''' goes into a document.
''' </summary>
Public Class InsertFields
    Private myName As String
    Private myDisplay As String

    Public Sub New(ByVal name As String, ByVal display As String)
        myName = name
        myDisplay = display
    End Sub

    Public ReadOnly Property Name() As String
        Get
            Return myName
        End Get
    End Property

    Public ReadOnly Property Display() As String
        Get
            Return myDisplay
        End Get
    End Property
End Class
