''' <summary>
''' Field-only structures: ClsCancela groups acuse, codEstatus, mensaje and a folios array, where
''' each folio holds a uuid, estatusUUID and mensaje.
''' </summary>
Public Structure ClsCancela
    Public acuse As String
    Public codEstatus As String
    Public folios() As folio
    Public mensaje As String
End Structure

Public Structure folio
    Public estatusUUID As String
    Public mensaje As String
    Public uuid As String
End Structure
