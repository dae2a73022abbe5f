Public Class PrinterPages

    ''' <summary>
    ''' Returns a new, unconfigured PrintDocument on each call.
    ''' </summary>
    Public Function Ppage() As Printing.PrintDocument
        Dim doFirstPage As New Printing.PrintDocument
        Return doFirstPage
    End Function

End Class
