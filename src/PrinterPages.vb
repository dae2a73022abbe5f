''' <summary>
''' Each Ppage call returns a new, default-constructed PrintDocument instance.
''' </summary>
Public Class PrinterPages

    Public Function Ppage() As Printing.PrintDocument
        Return New Printing.PrintDocument
    End Function

End Class
