''' <summary>
''' Adds structural fields to Pipe_Type: a structural type, main and elliptical dimensions, a
''' warning, and minimum, maximum and added cover values. Environmental_Results builds on this
''' class, so these fields are carried into it as well.
''' </summary>
Public Class Structural_Results
    Inherits Pipe_Type

    Private _Structural_Type As String
    Public Property Structural_Type() As String
        Get
            Return _Structural_Type
        End Get
        Set(ByVal Value As String)
            _Structural_Type = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer, so a dimension holds whole numbers only; an unset dimension reads as 0.
    ''' </summary>
    Private _Structural_Dimension As Integer
    Public Property Structural_Dimension() As Integer
        Get
            Return _Structural_Dimension
        End Get
        Set(ByVal Value As Integer)
            _Structural_Dimension = Value
        End Set
    End Property

    Private _Elliptical_Dimension As Integer
    Public Property Elliptical_Dimension() As Integer
        Get
            Return _Elliptical_Dimension
        End Get
        Set(ByVal Value As Integer)
            _Elliptical_Dimension = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing until a warning is assigned, so code that reads it has to allow for a null string.
    ''' </summary>
    Private _Structural_Warning As String
    Public Property Structural_Warning() As String
        Get
            Return _Structural_Warning
        End Get
        Set(ByVal Value As String)
            _Structural_Warning = Value
        End Set
    End Property

    ''' <summary>
    ''' Cover_Min, Cover_Max and Cover_Add are independent Single values. Nothing here keeps
    ''' Cover_Min at or below Cover_Max, so any ordering between them rests with the code that sets
    ''' them.
    ''' </summary>
    Private _Cover_Min As Single
    Public Property Cover_Min() As Single
        Get
            Return _Cover_Min
        End Get
        Set(ByVal Value As Single)
            _Cover_Min = Value
        End Set
    End Property


    Private _Cover_Max As Single
    Public Property Cover_Max() As Single
        Get
            Return _Cover_Max
        End Get
        Set(ByVal Value As Single)
            _Cover_Max = Value
        End Set
    End Property

    Private _Cover_Add As Single
    Public Property Cover_Add() As Single
        Get
            Return _Cover_Add
        End Get
        Set(ByVal Value As Single)
            _Cover_Add = Value
        End Set
    End Property

End Class
