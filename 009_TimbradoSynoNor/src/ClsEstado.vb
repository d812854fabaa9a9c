''' <summary>
''' Shape of a status query result, written to the .out of option E with XmlSerializer.
''' </summary>
Public Structure ClsEstado
    Public codigoEstatus As String
    Public esCancelable As String
    Public estado As String
    Public estatusCancelacion As String
End Structure
