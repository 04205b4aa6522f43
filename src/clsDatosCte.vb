''' <summary>
''' Contents of a .cte file (its XmlSerializer form): the closures and the elements of their layers.
''' </summary>
Public Class clsDatosCte
    Public Cerramientos_Agrupados As New List(Of clsCerramiento)
    Public Elementos_Agrupados As New List(Of clsElemento)

    Public Shared Function Leer(ByVal sFichero As String) As clsDatosCte
        Using lector As New IO.StreamReader(sFichero)
            Return CType(New Xml.Serialization.XmlSerializer(GetType(clsDatosCte)).Deserialize(lector), clsDatosCte)
        End Using
    End Function
End Class

''' <summary>A closure: its element IDs in layer order and their thicknesses in metres.</summary>
Public Class clsCerramiento
    Public Nombre_Cerramiento As String
    Public Nombres_Elementos As New List(Of String)
    Public Separacion_Elemento As New List(Of Double)
End Class

Public Class clsElemento
    Public ID_Elemento As String
    Public Lambda As Double
    Public h_interior As Double
    Public h_exterior As Double
    Public Material As String
End Class
