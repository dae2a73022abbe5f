''' <summary>
''' Base record for one pipe type: its name, shape, concrete class, note, result text, message text,
''' and three pass flags for the environmental, structural and cover checks. Structural_Results and
''' Environmental_Results inherit from it. Neither declares a constructor, so their implicit ones
''' call this New, and every instance starts with shape "Round".
''' </summary>
Public Class Pipe_Type

    ''' <summary>
    ''' Only the shape gets a default; the other strings stay Nothing and the three flags stay False
    ''' until they are set.
    ''' </summary>
    Public Sub New()
        _Pipe_Shape = "Round"
    End Sub
    Private _Pipe_Type As String
    Public Property Pipe_Type() As String
        Get
            Return _Pipe_Type
        End Get
        Set(ByVal Value As String)
            _Pipe_Type = Value
        End Set
    End Property

    Private _Pipe_Note As String
    Public Property Pipe_Note() As String
        Get
            Return _Pipe_Note
        End Get
        Set(ByVal Value As String)
            _Pipe_Note = Value
        End Set
    End Property

    Private _Pipe_Result As String
    Public Property Pipe_Result() As String
        Get
            Return _Pipe_Result
        End Get
        Set(ByVal Value As String)
            _Pipe_Result = Value
        End Set
    End Property

    Private _Pipe_Shape As String
    Public Property Pipe_Shape() As String
        Get
            Return _Pipe_Shape
        End Get
        Set(ByVal Value As String)
            _Pipe_Shape = Value
        End Set
    End Property

    Private _Pipe_Concrete_Class As String
    Public Property Pipe_Concrete_Class() As String
        Get
            Return _Pipe_Concrete_Class
        End Get
        Set(ByVal Value As String)
            _Pipe_Concrete_Class = Value
        End Set
    End Property


    ''' <summary>
    ''' The field name is spelled differently from its property Passed_Environmental; outside code
    ''' sees only the property name.
    ''' </summary>
    Private _Passed_Enviomental As Boolean
    Public Property Passed_Environmental() As Boolean
        Get
            Return _Passed_Enviomental
        End Get
        Set(ByVal Value As Boolean)
            _Passed_Enviomental = Value
        End Set
    End Property

    ''' <summary>
    ''' False is also the value of a new object, so an unset flag cannot be told apart from a failed
    ''' check.
    ''' </summary>
    Private _Passed_Structural As Boolean
    Public Property Passed_Structural() As Boolean
        Get
            Return _Passed_Structural
        End Get
        Set(ByVal Value As Boolean)
            _Passed_Structural = Value
        End Set
    End Property

    Private _Passed_Cover As Boolean
    Public Property Passed_Cover() As Boolean
        Get
            Return _Passed_Cover
        End Get
        Set(ByVal Value As Boolean)
            _Passed_Cover = Value
        End Set
    End Property

    Private _MessageBoxText As String
    Public Property MessageBoxText() As String
        Get
            Return _MessageBoxText
        End Get
        Set(ByVal Value As String)
            _MessageBoxText = Value
        End Set
    End Property

End Class
