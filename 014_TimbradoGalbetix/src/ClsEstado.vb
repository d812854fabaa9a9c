''' <summary>
''' Shape of a status query result, written to the .out with XmlSerializer.
''' </summary>
Public Structure ClsEstado
    Dim codigoEstatus As String
    Dim esCancelable As String
    Dim estado As String
    Dim estatusCancelacion As String
End Structure
