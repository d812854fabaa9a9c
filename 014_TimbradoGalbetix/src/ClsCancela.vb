''' <summary>
''' Plain data holders with no logic, pairing an overall result with per-folio statuses.
''' </summary>
Public Structure ClsCancela
    Dim acuse As String
    ''' <summary>
    ''' Undimensioned array, so Nothing until assigned; check before looping.
    ''' </summary>
    Dim folios() As folio
    Dim mensaje As String
    Dim codEstatus As String
End Structure
Public Structure folio
    Dim uuid As String
    Dim estatusUUID As String
    Dim mensaje As String
End Structure
