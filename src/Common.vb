''' <summary>
''' Holds the fixed text the program shows to users: notes and warnings tied to pipe materials,
''' environments and cover, plus hints that explain the red and yellow highlights, double-clicking a
''' list item and the red/green range check on text fields. Each text sits in a private Shared field
''' and is read through a Shared ReadOnly property, so callers use Common.Name without creating an
''' instance and cannot assign the value from outside. The nested enum names the two corrugation
''' profiles as the integers 0 and 1.
''' </summary>
Public Class Common


    ''' <summary>
    ''' A Shared field is initialised once, when the class is first used, and every caller then
    ''' reads the same string through NA.
    ''' </summary>
    Private Shared _NA As String = "UNAVAILABLE"
    Public Shared ReadOnly Property NA() As String
        Get
            Return _NA
        End Get
    End Property

    Private Shared _NS As String = "Not Suitable (For Highway H-20 or HS-20 Loadings)"
    Public Shared ReadOnly Property NS() As String
        Get
            Return _NS
        End Get
    End Property

    Private Shared _SRAP_DR As String = "Special Installation required. Refer to AASHTO Standard Specifications for Highway Bridges or ASTM B788-88 and manufacturer's recommendations."
    Public Shared ReadOnly Property SRAP_DR() As String
        Get
            Return _SRAP_DR
        End Get
    End Property

    ''' <summary>
    ''' One long paragraph kept on a single line; the two spaces after each sentence are part of the
    ''' value and appear wherever it is shown.
    ''' </summary>
    Private Shared _DR As String = "Design Review is recommended for each specific application.  The review should identify any specific handling, installation, backfill procedures, and construction load restrictions which may be required.  (The review performed by the designer does not relieve the contractor from analyzing and taking any necessary precautions required to protect partially or completely constructed pipe from the equipment used during construction.) (NOTE: The DESIGNER may use a thicker gage in lieu of the Design Review.)"
    Public Shared ReadOnly Property DR() As String
        Get
            Return _DR
        End Get
    End Property

    Private Shared _Aluminum_Black As String = "Special installation required.  Refer to AASHTO Standard Specifications for Highway Bridges or ASTM B788-88 and manufacturer's recommendations."
    Public Shared ReadOnly Property Aluminum_Black() As String
        Get
            Return _Aluminum_Black
        End Get
    End Property

    Private Shared _Aluminum_1 As String = "Limited availability of this product.  Check availability before specifying"
    Public Shared ReadOnly Property Aluminum_1() As String
        Get
            Return _Aluminum_1
        End Get
    End Property

    ''' <summary>
    ''' Stored as text, not a number, so a caller that needs it for arithmetic has to convert it,
    ''' for example with CInt, which turns "360" into 360.
    ''' </summary>
    Private Shared _Aluminum_2 As String = "360"
    Public Shared ReadOnly Property Aluminum_2() As String
        Get
            Return _Aluminum_2
        End Get
    End Property

    Private Shared _Steel_Asterisk As String = "Recorrugated end UNAVAILABLE.  May be considered for cross drain and side drain applications only."

    Public Shared ReadOnly Property Steel_Asterisk() As String
        Get
            Return _Steel_Asterisk
        End Get
    End Property

    ''' <summary>
    ''' Holds exactly the same text as _PPP; the two are separate fields, so editing one leaves the
    ''' other unchanged.
    ''' </summary>
    Private Shared _HDPE_Cl_II As String = "HDPE not allowed in the Florida Keys for 100 year service life. No restrictions for 50 year service life."
    Public Shared ReadOnly Property HDPE_Cl_II() As String
        Get
            Return _HDPE_Cl_II
        End Get
    End Property
    Private Shared _PPP As String = "HDPE not allowed in the Florida Keys for 100 year service life. No restrictions for 50 year service life."
    Public Shared ReadOnly Property PPP() As String
        Get
            Return _PPP
        End Get
    End Property
    Private Shared _Steel_Reinforced_Concrete As String = "Steel-Reinforced Concrete (RCP) culverts may only be used in this environment with approval from the State Drainage Engineer."
    Public Shared ReadOnly Property Steel_Reinforced_Concrete() As String
        Get
            Return _Steel_Reinforced_Concrete
        End Get
    End Property
    ''' <summary>
    ''' Each doubled quote inside the literal is the VB escape for one quote character, so the
    ''' returned text reads 12" to 30" with inch marks.
    ''' </summary>
    Private Shared _Min_Cover_Note_6 As String = "For Pipe Class S with diameters of 12"" to 30"", the minimum height of fill measured from top of finished grade to outside top of pipe is 3 feet."
    Public Shared ReadOnly Property Min_Cover_Note_6() As String
        Get
            Return _Min_Cover_Note_6
        End Get
    End Property

    Private Shared _Corrugated_Steel_1 As String = ""
    Public Shared ReadOnly Property Corrugated_Steel_1() As String
        Get
            Return _Corrugated_Steel_1
        End Get
    End Property

    Private Shared _Corrugated_Steel_2 As String = ""
    Public Shared ReadOnly Property Corrugated_Steel_2() As String
        Get
            Return _Corrugated_Steel_2
        End Get
    End Property

    Private Shared _Corrugated_Steel_3 As String = ""
    Public Shared ReadOnly Property Corrugated_Steel_3() As String
        Get
            Return _Corrugated_Steel_3
        End Get
    End Property

    Private Shared _Corrugated_Steel_4 As String = ""
    Public Shared ReadOnly Property Corrugated_Steel_4() As String
        Get
            Return _Corrugated_Steel_4
        End Get
    End Property

    ''' <summary>
    ''' This hint and the three after it are complete sentences that already begin with "Hint:", so
    ''' they can be shown as they are without adding a prefix.
    ''' </summary>
    Private Shared _Red_HighLight_Hint As String = "Hint: The red highlight indicates a warning from Drainage Manual Appendix C or PELTELIN Standard Specification 125 with the selected product."

    Public Shared ReadOnly Property Red_HighLight_Hint() As String
        Get
            Return _Red_HighLight_Hint
        End Get
    End Property

    Private Shared _Yellow_Highlight_Hint As String = "Hint: The yellow highlight indicates a warning based on the Environmental data."

    Public Shared ReadOnly Property Yellow_Highlight_Hint() As String
        Get
            Return _Yellow_Highlight_Hint
        End Get
    End Property
    Private Shared _Doubble_Click_Hint As String = "Hint: Double clicking on an item in the list will bring up a screen with all information and notes connected to that item."

    Public Shared ReadOnly Property Doubble_Click_Hint() As String
        Get
            Return _Doubble_Click_Hint
        End Get
    End Property

    Private Shared _Highlight_Hint As String = "Hint: The text fields will turn between red and green to indicate valid range of data, the program will calculate outside the range if you allow it."

    Public Shared ReadOnly Property HighLight_Hint() As String
        Get
            Return _Highlight_Hint
        End Get
    End Property

    ''' <summary>
    ''' Corrugation profile, compared with FrmMain.Pitch: 0 is 2-2/3 x 1/2 in., 1 is 3 x 1 in.
    ''' </summary>
    Public Enum Corrugation_Pitch
        ''' <summary>
        ''' The explicit values keep the integer behind each name fixed, so comparisons against a
        ''' plain integer still hold if members are reordered or added.
        ''' </summary>
        Two_Point_Sixty_Seven_By_Point_Five = 0
        Three_By_One = 1
    End Enum

End Class
