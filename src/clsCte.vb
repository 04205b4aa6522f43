Imports System.Xml.Serialization

''' <summary>
''' Record of the chosen CTE file: a list of strings saved as XML beside the file, with the
''' extension changed to .xml.
''' </summary>
Public Class clsCte

    Public Datos As New List(Of String)

    Public Sub vAgregarDato(ByVal sDato As String)
        Datos.Add(sDato)
    End Sub

    Public Sub vSalvaXml(ByVal sFichero As String)
        Using escritor As New IO.StreamWriter(IO.Path.ChangeExtension(sFichero, ".xml"))
            Dim serializador As New XmlSerializer(GetType(List(Of String)))
            serializador.Serialize(escritor, Datos)
        End Using
    End Sub

End Class
