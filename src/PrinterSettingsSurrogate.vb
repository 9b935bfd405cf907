Imports System.Drawing.Printing
Imports System.Runtime.Serialization

''' <summary>
''' Writes a PrinterSettings in a document's .fmt file as its printer, copies and duplex: under
''' Mono a PrinterSettings holds collections that BinaryFormatter cannot write.
''' </summary>
Public Class PrinterSettingsSurrogate
    Implements ISerializationSurrogate

    Public Shared ReadOnly Selector As New SurrogateSelector

    Shared Sub New()
        Selector.AddSurrogate(GetType(PrinterSettings), New StreamingContext(StreamingContextStates.All), New PrinterSettingsSurrogate)
    End Sub

    Public Sub GetObjectData(ByVal obj As Object, ByVal info As SerializationInfo, ByVal context As StreamingContext) Implements ISerializationSurrogate.GetObjectData
        Dim prt As PrinterSettings = obj
        info.AddValue("PrinterName", prt.PrinterName)
        info.AddValue("Copies", prt.Copies)
        info.AddValue("Duplex", CInt(prt.Duplex))
    End Sub

    Public Function SetObjectData(ByVal obj As Object, ByVal info As SerializationInfo, ByVal context As StreamingContext, ByVal selector As ISurrogateSelector) As Object Implements ISerializationSurrogate.SetObjectData
        Dim prt As New PrinterSettings
        prt.PrinterName = info.GetString("PrinterName")
        prt.Copies = info.GetInt16("Copies")
        prt.Duplex = CType(info.GetInt32("Duplex"), Duplex)
        Return prt
    End Function
End Class
