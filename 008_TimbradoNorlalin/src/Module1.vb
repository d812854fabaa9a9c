''' <summary>
''' Defines an empty Main procedure that performs no work when called.
''' </summary>
Module Module1

    Sub Main()

    End Sub

End Module
