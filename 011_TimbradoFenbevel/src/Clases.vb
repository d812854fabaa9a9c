''' <summary>
''' ClsCancela bundles reply strings with an array of folio entries, each holding its own uuid,
''' status and message.
''' </summary>
Public Structure ClsCancela
    Dim acuse As String
    Dim folios() As folio
    Dim mensaje As String
    Dim codEstatus As String
End Structure
Public Structure folio
    Dim uuid As String
    Dim estatusUUID As String
    Dim mensaje As String
End Structure
