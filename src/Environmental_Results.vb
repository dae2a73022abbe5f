''' <summary>
''' Adds material gage, its thickness in inches, pipe thickness, service life and an environmental
''' note to the structural fields. One object therefore carries a pipe type's whole result through
''' Pipe_Type and Structural_Results. The properties simply store and return values, with no checks.
''' </summary>
Public Class Environmental_Results
    Inherits Structural_Results

    Private _Gage As Single
    Public Property Gage() As Single
        Get
            Return _Gage
        End Get
        Set(ByVal Value As Single)
            _Gage = Value
        End Set
    End Property

    Private _GageInches As Single
    Public Property GageInches() As Single
        Get
            Return _GageInches
        End Get
        Set(ByVal Value As Single)
            _GageInches = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer, so it holds whole numbers only; when unset, it reads as 0.
    ''' </summary>
    Private _ServiceLife As Integer
    Public Property ServiceLife() As Integer
        Get
            Return _ServiceLife
        End Get
        Set(ByVal Value As Integer)
            _ServiceLife = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing until assigned, unlike the numeric fields here, which start at 0.
    ''' </summary>
    Private _Environmental_SpecialNote As String
    Public Property Environmental_SpecialNote() As String
        Get
            Return _Environmental_SpecialNote
        End Get
        Set(ByVal Value As String)
            _Environmental_SpecialNote = Value
        End Set
    End Property

    Private _PipeThickness As Single
    Public Property PipeThickness() As Single
        Get
            Return _PipeThickness
        End Get
        Set(ByVal Value As Single)
            _PipeThickness = Value
        End Set
    End Property

End Class
