''' <summary>
''' Value types pairing an acuse, codEstatus and mensaje with folio entries, each holding uuid,
''' estatusUUID and mensaje.
''' </summary>
Public Structure ClsCancela
    Public acuse As String
    Public codEstatus As String
    Public folios() As TimbradoSolucionFactible.folio
    Public mensaje As String
End Structure

Public Structure folio
    Public estatusUUID As String
    Public mensaje As String
    Public uuid As String
End Structure
