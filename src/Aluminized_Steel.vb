''' <summary>
''' Finds the thinnest aluminized steel gauge, trying 16, 14, 12, 10 and then 8, whose estimated
''' corrosion service life meets the life chosen on FrmMain, and then checks that gauge against
''' diameter tables for spiral rib (SRASP) or corrugation-pitch (CASP) pipe. Gage_Calculations
''' stores its Boolean argument in the shared Mannings field, which Aluminized_Steel_Structural
''' later reads to choose between those tables, so that field must be set first.
''' Calculate_ServiceLife reads pH and resistivity from the form and multiplies a pH-band multiplier
''' by a per-gauge factor. If a gauge is not allowed at the entered diameter, the structural methods
''' move to the next thicker gauge and recompute its life. The single Environmental_Results object
''' carries gauge, thickness, messages and pass flags back to the caller.
''' </summary>
Public Class Aluminized_Steel

    ''' <summary>
    ''' Shared flag copied from the argument of Gage_Calculations and read by
    ''' Aluminized_Steel_Structural: True selects the spiral rib table, False selects the
    ''' corrugation-pitch tables. The flag is class-wide, so each call to Gage_Calculations
    ''' overwrites it for every later structural check.
    ''' </summary>
    Private Shared Mannings As Boolean

    ''' <summary>
    ''' Builds one result object and walks Gage_Index from 1 to 5, which maps to gauges 16, 14, 12,
    ''' 10 and 8. Higher indexes give larger thickness factors in Calculate_ServiceLife, so the
    ''' first gauge whose life reaches the required years is the thinnest one that lasts. For
    ''' example, at pH 7.5 and resistivity 5000 with 120 years required, gauge 16 gets 97 and fails,
    ''' and gauge 14 gets 126 and passes. The passing gauge then goes through the structural and
    ''' cover checks before it is returned.
    ''' </summary>
    Public Shared Function Gage_Calculations(ByVal type As Boolean) As Environmental_Results
        ' This must happen before Aluminized_Steel_Structural runs, because that method branches
        ' on the shared field instead of taking a parameter.
        Mannings = type

        Dim _Aluminized_Steel As New Environmental_Results
        Dim Life As Single = 0
        Dim Gage_Index As Integer = 1

        _Aluminized_Steel.Pipe_Type = "Aluminized Steel"
        _Aluminized_Steel.Structural_Type = "CASP/SRASP"

        ' The literal 1 converts to True, so this loop never ends by its condition. It leaves only
        ' through one of the two Return statements, either when a gauge passes or when Gage_Index
        ' goes past 5.
        While (1)
            ' Each case computes the life for one gauge and records that gauge on the result. The
            ' thickness and pass test after the Select then apply to whichever gauge was just set.
            Select Case Gage_Index
                Case 1
                    Life = Calculate_ServiceLife(16)
                    _Aluminized_Steel.Gage = 16
                Case 2
                    Life = Calculate_ServiceLife(14)
                    _Aluminized_Steel.Gage = 14
                Case 3
                    Life = Calculate_ServiceLife(12)
                    _Aluminized_Steel.Gage = 12
                Case 4
                    Life = Calculate_ServiceLife(10)
                    _Aluminized_Steel.Gage = 10
                Case 5
                    Life = Calculate_ServiceLife(8)
                    _Aluminized_Steel.Gage = 8
                ' This is reached once gauges 16 through 8 have all failed the life test, for
                ' example when the required life is above the 360-year cap in
                ' Calculate_ServiceLife. It can also happen when a pH outside 5 to 9 makes every
                ' life 0 while the requirement is above 0.
                Case Else
                    'Use Worst case so we meet service life.
                    _Aluminized_Steel.Passed_Environmental = False

                    ' The failure text depends on the shared flag. With it False, only the two
                    ' listed corrugation pitches produce a Pipe_Result and MessageBoxText, each
                    ' including the diameter typed on the form.
                    If Not Mannings Then
                        Select Case FrmMain.Pitch
                            Case Corrugation_Pitch.Two_Point_Sixty_Seven_By_Point_Five
                                _Aluminized_Steel.Pipe_Result = " 2-2/3 x 1/2 in. CANNOT be used"
                                _Aluminized_Steel.MessageBoxText = _Aluminized_Steel.Structural_Type & " " & _Aluminized_Steel.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                            Case Corrugation_Pitch.Three_By_One
                                _Aluminized_Steel.Pipe_Result = " 3 x 1 in. CANNOT be used"
                                _Aluminized_Steel.MessageBoxText = _Aluminized_Steel.Structural_Type & " " & _Aluminized_Steel.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                        End Select
                    Else
                        _Aluminized_Steel.Pipe_Result = "SRASP CANNOT be used"
                        _Aluminized_Steel.MessageBoxText = _Aluminized_Steel.Structural_Type & " - " & _Aluminized_Steel.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                    End If

                    ' Life still holds the value computed for gauge 8, the last gauge tried, so
                    ' the failed result reports the longest life any gauge reached.
                    _Aluminized_Steel.ServiceLife = Life
                    Return _Aluminized_Steel
            End Select

            ' PipeThickness records the thickness of the gauge that met the life requirement. The
            ' structural step below may move to a thicker gauge, and only GageInches is later
            ' updated to reflect that.
            _Aluminized_Steel.PipeThickness = Thickness(_Aluminized_Steel.Gage)

            ' The requirement comes from the selector text converted with CInt. A life exactly
            ' equal to it counts as a pass.
            If Life >= CInt(FrmMain.ServiceLifeSelector.Text) Then
                _Aluminized_Steel.Passed_Environmental = True

                _Aluminized_Steel.ServiceLife = Life

                ' The structural check may replace Gage with a thicker gauge and recompute
                ' ServiceLife for it. It may also mark the result Passed_Structural = False when
                ' no gauge fits the diameter.
                _Aluminized_Steel = Aluminized_Steel_Structural(_Aluminized_Steel)

                ' The cover checks run only when the form's structural check box is ticked.
                ' Check_Max runs only if Passed_Cover is True after Check_Min.
                If FrmMain.StructuralCheck.Checked Then
                    Cover.Check_Min(_Aluminized_Steel)
                    If _Aluminized_Steel.Passed_Cover Then
                        Cover.Check_Max(_Aluminized_Steel)
                    End If
                End If

                ' GageInches uses the gauge as it stands after the structural step, so it can
                ' differ from PipeThickness set above.
                If _Aluminized_Steel.Passed_Cover Then
                    _Aluminized_Steel.GageInches = Thickness(_Aluminized_Steel.Gage)
                End If

                Return _Aluminized_Steel
            Else
                ' Moving to the next index means moving to the next thicker gauge, for example
                ' from 16 to 14.
                Gage_Index += 1
            End If
        End While
    End Function

    ''' <summary>
    ''' Maps a gauge number to its wall thickness in inches. Any gauge other than 16, 14, 12, 10 or
    ''' 8 matches no case, so the function falls through and returns the Single default, 0.
    ''' </summary>
    Private Shared Function Thickness(ByVal Gage As Integer) As Single
        Select Case Gage
            Case 16
                Return 0.064
            Case 14
                Return 0.079
            Case 12
                Return 0.109
            Case 10
                Return 0.138
            Case 8
                Return 0.168
        End Select
    End Function

    ''' <summary>
    ''' Estimates service life in whole years. A multiplier is chosen from the pH band, using log10
    ''' of the resistivity, and is then scaled by a per-gauge factor. The result is truncated to an
    ''' Integer and capped at 360.
    ''' </summary>
    Private Shared Function Calculate_ServiceLife(ByVal Gage As Integer) As Integer
        Dim pH_Multi As Single = 0
        Dim GageThickness As Double = 0
        Dim pH As Double = 0

        ' The pH text is converted implicitly to Double. The band formulas below read the text
        ' boxes again rather than reusing this value.
        pH = FrmMain.txt_pH.Text

        ' Below pH 5 and above 9, the multiplier is 0, so every gauge lasts 0 years.
        ' Gage_Calculations then reaches its failure branch unless the required life is 0.
        If pH < 5 Then
            pH_Multi = 0
        ElseIf pH >= 5 And pH < 7 Then
            ' In this band the log term's argument, 2160 − 2490·log10(pH), runs from about 419.6
            ' at pH 5 down to about 55.7 at pH 7. For example, at pH 6 and resistivity 2000, 50 ×
            ' (3.3010 − 2.3471) ≈ 47.7.
            pH_Multi = 50 * _
            (Math.Log(CInt(FrmMain.txt_Resistivity.Text)) / Math.Log(10) - Math.Log(2160 - 2490 * (Math.Log(FrmMain.txt_pH.Text) / Math.Log(10))) / Math.Log(10))
        ElseIf pH >= 7 And pH <= 8.5 Then
            ' The constant 1.7459 is about log10(55.7), the value the neighbouring bands' log term
            ' reaches at pH 7 and 8.5, so life does not jump at either band edge. For example,
            ' resistivity 5000 gives 50 × (3.6990 − 1.7459) ≈ 97.65. A resistivity below about 56
            ' makes the multiplier negative, and the resulting life then fails any requirement of
            ' 0 or more.
            pH_Multi = 50 * _
            (Math.Log(CInt(FrmMain.txt_Resistivity.Text)) / Math.Log(10) - 1.7459)
        ElseIf pH > 8.5 And pH <= 9 Then
            ' The argument 7 − 4 × (pH − 8.5) runs from 7 at pH 8.5, where this band meets the
            ' middle one, down to 5.0 at pH 9. That keeps the log term between about 55.7 and
            ' 419.6, always positive.
            pH_Multi = 50 * _
            (Math.Log10(CInt(FrmMain.txt_Resistivity.Text)) - Math.Log10((2160 - (2490 * Math.Log10((7 - 4 * ((CDbl(FrmMain.txt_pH.Text)) - 8.5)))))))
        ElseIf pH > 9 Then
            pH_Multi = 0
        End If

        ' The per-gauge factor grows as the gauge number falls. Using the 97.65 multiplier, gauge
        ' 16 (×1) gives 97.65, gauge 14 (×1.3) gives 126.9 and gauge 8 (×2.8) gives 273.4.
        Select Case Gage
            Case 16
                GageThickness = 1
            Case 14
                GageThickness = 1.3
            Case 12
                GageThickness = 1.8
            Case 10
                GageThickness = 2.3
            Case 8
                GageThickness = 2.8
            Case Else
                ' Only gauges 16, 14, 12, 10 and 8 have a factor. Any other gauge returns 0 years
                ' without checking the pH.
                Return 0
        End Select

        ' Keeping the text before the decimal point truncates toward zero instead of rounding. For
        ' example, 126.95 becomes 126 and −37.3 becomes −37.
        Dim Total As Integer = CStr(pH_Multi * GageThickness).Split("."c)(0)

        ' Long lives are capped at 360 years. For example, resistivity 100000 in the middle pH
        ' band gives about 162.7 × 2.8 ≈ 455 for gauge 8, which is reported as 360. Any
        ' requirement above 360 therefore fails every gauge.
        If Total > 360 Then
            Total = 360
        End If

        Return Total
    End Function

    ''' <summary>
    ''' Starts at the gauge that met the life requirement and checks the entered diameter against
    ''' that gauge's table. On a miss it steps the local Gage down by 2, meaning a thicker wall, and
    ''' tries again, until a gauge passes or the gauge drops below 8. Each passing branch recomputes
    ''' ServiceLife for the gauge it settles on.
    ''' </summary>
    Private Shared Function Aluminized_Steel_Structural(ByVal Sendback As Environmental_Results) As Environmental_Results
        ' The shared flag chooses the table set here. True uses the spiral rib sizes, and False
        ' uses the corrugation-pitch sizes selected by FrmMain.Pitch.
        If Mannings Then
            'Can't use SRASP in larger sizes
            Sendback.Pipe_Type = "Aluminized Steel - Spiral Rib"
            Sendback.Structural_Type = "SRASP"
            ' A local copy of the gauge is used for stepping. Sendback.Gage is written only when a
            ' gauge passes, or cleared in a few failure branches.
            Dim Gage As Integer = Sendback.Gage

            ' The loop runs only while Passed_Structural is False. A passing branch sets it to
            ' True, which ends the loop after the gauge decrement, and a Case Else ends it with
            ' Exit While.
            While Not Sendback.Passed_Structural
                Select Case Gage
                    Case 16
                        ' Pipe_Result is cleared at the start of each gauge's check. A failure
                        ' message from a thinner gauge therefore does not stay in Pipe_Result once
                        ' a thicker gauge passes.
                        Sendback.Pipe_Result = Nothing
                        Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                        Select Case Diameter
                            Case 12 To 42
                                Sendback.Gage = Gage
                                Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                                Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                Sendback.Passed_Structural = True
                            ' For example, diameter 48 starting at gauge 16 fails here, steps to
                            ' gauge 14 (48 is in its list), and passes with ServiceLife recomputed
                            ' for gauge 14.
                            Case 48 To 108
                                Sendback.Pipe_Result = "NOT SUITABLE in this size"
                                Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                Sendback.ServiceLife = Nothing
                                Sendback.Passed_Structural = False
                            ' Diameters outside 12 to 108 also fail at every thicker gauge below,
                            ' so this path ends at the Case Else once the local gauge reaches 6.
                            Case Else
                                Sendback.Gage = Nothing
                                Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                Sendback.ServiceLife = Nothing
                                Sendback.Passed_Structural = False
                        End Select
                    Case 14
                        Sendback.Pipe_Result = Nothing
                        Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                        Select Case Diameter
                            Case 12, 15
                                Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                Sendback.ServiceLife = Nothing
                                Sendback.Passed_Structural = False
                            ' Only these listed sizes pass at gauge 14. A diameter from 72 up
                            ' fails here and is retried at gauge 12, where 72 and 84 pass.
                            Case 18, 21, 24, 30, 36, 42, 48, 54, 60, 66
                                Sendback.Gage = Gage
                                Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                                Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                Sendback.Passed_Structural = True
                            Case 72 To 108
                                Sendback.Pipe_Result = "NOT SUITABLE in this size"
                                Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                Sendback.ServiceLife = Nothing
                                Sendback.Passed_Structural = False
                            Case Else
                                Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                Sendback.ServiceLife = Nothing
                                Sendback.Passed_Structural = False
                        End Select
                    Case 12
                        Sendback.Pipe_Result = Nothing
                        Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                        Select Case Diameter
                            Case 12 To 18
                                Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                Sendback.ServiceLife = Nothing
                                Sendback.Passed_Structural = False
                            ' For example, diameter 78 starting at gauge 16 fails at 16 (not
                            ' suitable) and at 14 (72 To 108), then passes here at gauge 12.
                            Case 21 To 84
                                Sendback.Gage = Gage
                                Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                                Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                Sendback.Passed_Structural = True
                            Case 90 To 108
                                Sendback.Pipe_Result = "NOT SUITABLE in this size"
                                Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                Sendback.ServiceLife = Nothing
                                Sendback.Passed_Structural = False
                            Case Else
                                Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                Sendback.ServiceLife = Nothing
                                Sendback.Passed_Structural = False
                        End Select
                    Case 10
                        Sendback.Pipe_Result = Nothing
                        Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                        Select Case Diameter
                            Case 12 To 21
                                Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                Sendback.ServiceLife = Nothing
                                Sendback.Passed_Structural = False
                            ' At gauge 10, sizes 24 to 90 pass. Sizes 96 to 108 fail here and
                            ' again at gauge 8, so they can never pass in this table.
                            Case 24 To 90
                                Sendback.Gage = Gage
                                Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                                Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                Sendback.Passed_Structural = True
                            Case 96 To 108
                                Sendback.Pipe_Result = "NOT SUITABLE in this size"
                                Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                Sendback.ServiceLife = Nothing
                                Sendback.Passed_Structural = False
                            Case Else
                                Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                Sendback.ServiceLife = Nothing
                                Sendback.Passed_Structural = False
                        End Select
                    ' Every diameter fails at gauge 8 in this table, so an environmental gauge of
                    ' 8 always leaves the spiral rib result with Passed_Structural = False.
                    Case 8
                        Sendback.Pipe_Result = Nothing
                        Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                        Select Case Diameter
                            Case 12 To 108
                                Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                Sendback.ServiceLife = Nothing
                                Sendback.Passed_Structural = False
                            Case Else
                                Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                Sendback.ServiceLife = Nothing
                                Sendback.Passed_Structural = False
                        End Select
                    ' The local gauge has dropped below 8, so no thicker gauge remains. The loop
                    ' is left with the last failure recorded.
                    Case Else
                        Sendback.Pipe_Result = "UNAVAILABLE in this size"
                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                        Sendback.ServiceLife = Nothing
                        Sendback.Passed_Structural = False
                        Exit While
                End Select
                ' This runs after every gauge case except the Case Else. After a pass the loop
                ' condition is then False, so the changed local value is never used.
                Gage -= 2
            End While
            Return Sendback
        Else
            ' The corrugated branch relabels the result as CASP before looking up the table for
            ' the form's corrugation pitch.
            Sendback.Pipe_Type = "Aluminized Steel"
            Sendback.Structural_Type = "CASP"
            Dim Gage As Integer = Sendback.Gage

            Select Case FrmMain.Pitch
                Case Corrugation_Pitch.Two_Point_Sixty_Seven_By_Point_Five
                    ' Same stepping scheme as the spiral rib branch, using the 2-2/3 x 1/2 in.
                    ' limits. Gauges 14 and 16 share one size range.
                    While Not Sendback.Passed_Structural
                        Select Case Gage
                            Case 14, 16
                                Sendback.Pipe_Result = Nothing
                                Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                                Select Case Diameter
                                    ' Select Case takes the first matching clause, so diameter 54
                                    ' passes here as part of 12 To 54. For example, diameter 60
                                    ' starting at gauge 16 fails at 16 and at 14, then passes at
                                    ' gauge 12.
                                    Case 12 To 54
                                        Sendback.Gage = Gage
                                        Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                                        Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                        Sendback.Passed_Structural = True
                                    Case 54, 60, 66, 72, 78, 84
                                        Sendback.Pipe_Result = "2-2/3 x 1/2 in. NOT SUITABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                    Case Else
                                        Sendback.Pipe_Result = "2-2/3 x 1/2 in. UNAVAILABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                End Select
                            Case 12
                                Sendback.Pipe_Result = Nothing
                                Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                                Select Case Diameter
                                    Case 12 To 15
                                        Sendback.Pipe_Result = "2-2/3 x 1/2 in. UNAVAILABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                    ' Diameters 12 and 15 are unavailable at gauge 12 but pass at
                                    ' gauges 14 and 16. Those thinner gauges are never revisited,
                                    ' so such a pipe passes only if the life check stopped at 16
                                    ' or 14.
                                    Case 18 To 66
                                        Sendback.Gage = Gage
                                        Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                                        Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                        Sendback.Passed_Structural = True
                                    Case 72, 78, 84
                                        Sendback.Pipe_Result = "2-2/3 x 1/2 in. NOT SUITABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                    Case Else
                                        Sendback.Pipe_Result = "2-2/3 x 1/2 in. NOT SUITABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                End Select
                            Case 10
                                Sendback.Pipe_Result = Nothing
                                Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                                Select Case Diameter
                                    ' Small diameters fail at gauge 10 and at gauge 8 (12 To 42).
                                    ' A small pipe that needs gauge 10 for service life therefore
                                    ' ends without a structural pass.
                                    Case 12 To 30
                                        Sendback.Pipe_Result = "2-2/3 x 1/2 in. NOT SUITABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                    Case 36, 42, 48, 54, 60, 66, 72
                                        Sendback.Gage = Gage
                                        Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                                        Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                        Sendback.Passed_Structural = True
                                    Case 78, 84
                                        Sendback.Pipe_Result = "2-2/3 x 1/2 in. NOT SUITABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                    Case Else
                                        Sendback.Pipe_Result = "2-2/3 x 1/2 in. NOT SUITABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                End Select
                            ' Gauge 8 passes only the larger sizes, from 48 to 84 in steps of 6.
                            ' Any other diameter reaching gauge 8 ends the search at the next
                            ' step.
                            Case 8
                                Sendback.Pipe_Result = Nothing
                                Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                                Select Case Diameter
                                    Case 12 To 42
                                        Sendback.Pipe_Result = "2-2/3 x 1/2 in. NOT SUITABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                    Case 48, 54, 60, 66, 72, 78, 84
                                        Sendback.Gage = Gage
                                        Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                                        Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                        Sendback.Passed_Structural = True
                                        ' Only a gauge-8 pass sets this warning text, and it is
                                        ' set only in this pitch's table and the arch table.
                                        Sendback.Structural_Warning = Common.Steel_Asterisk
                                    Case Else
                                        Sendback.Pipe_Result = "2-2/3 x 1/2 in. NOT SUITABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                End Select
                            ' The gauge has dropped below 8, so no thicker gauge remains for this
                            ' pitch and the search stops here.
                            Case Else
                                Sendback.Pipe_Result = "2-2/3 x 1/2 in. NOT SUITABLE"
                                Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                Sendback.ServiceLife = Nothing
                                Sendback.Passed_Structural = False
                                Exit While
                        End Select
                        Gage -= 2
                    End While
                Case Corrugation_Pitch.Three_By_One
                    ' The 3 x 1 in. table starts at diameter 36 for gauges 16 to 12, at 48 for
                    ' gauge 10 and at 66 for gauge 8. A diameter under 36 fails at every gauge
                    ' until the Case Else.
                    While Not Sendback.Passed_Structural
                        Select Case Gage
                            Case 16
                                Sendback.Pipe_Result = Nothing
                                Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                                Select Case Diameter
                                    ' For example, diameter 108 starting at gauge 16 is not
                                    ' suitable here and is over 102 at gauge 14, then passes at
                                    ' gauge 12 (36 To 120).
                                    Case 36 To 90
                                        Sendback.Gage = Gage
                                        Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                                        Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                        Sendback.Passed_Structural = True
                                    Case 96 To 132
                                        Sendback.Pipe_Result = "3 x 1 in. NOT SUITABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                    Case Else
                                        Sendback.Pipe_Result = "3 x 1 in. UNAVAILABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                End Select
                            Case 14
                                Sendback.Pipe_Result = Nothing
                                Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                                Select Case Diameter
                                    Case 36 To 102
                                        Sendback.Gage = Gage
                                        Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                                        Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                        Sendback.Passed_Structural = True
                                    Case Is > 102
                                        Sendback.Pipe_Result = "3 x 1 in. NOT SUITABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                    Case Else
                                        Sendback.Pipe_Result = "3 x 1 in. UNAVAILABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                End Select
                            Case 12
                                Sendback.Pipe_Result = Nothing
                                Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                                Select Case Diameter
                                    Case 36 To 120
                                        Sendback.Gage = Gage
                                        Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                                        Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                        Sendback.Passed_Structural = True
                                    Case Is > 120
                                        Sendback.Pipe_Result = "3 x 1 in. NOT SUITABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                    Case Else
                                        Sendback.Pipe_Result = "3 x 1 in. UNAVAILABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                End Select
                            Case 10
                                Sendback.Pipe_Result = Nothing
                                Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                                Select Case Diameter
                                    ' Gauges 10 and 8 have no "not suitable" range. Any diameter
                                    ' outside their pass range is reported as unavailable and
                                    ' stepped to the next thicker gauge.
                                    Case 48 To 132
                                        Sendback.Gage = Gage
                                        Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                                        Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                        Sendback.Passed_Structural = True
                                    Case Else
                                        Sendback.Pipe_Result = "3 x 1 in. UNAVAILABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                End Select
                            Case 8
                                Sendback.Pipe_Result = Nothing
                                Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                                Select Case Diameter
                                    ' For example, diameter 60 starting at gauge 10 passes at 10.
                                    ' Starting at gauge 8, the same diameter is below 66, so it
                                    ' fails and the loop ends at the Case Else.
                                    Case 66 To 132
                                        Sendback.Gage = Gage
                                        Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                                        Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                        Sendback.Passed_Structural = True
                                    Case Else
                                        Sendback.Pipe_Result = "3 x 1 in. UNAVAILABLE"
                                        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        Sendback.ServiceLife = Nothing
                                        Sendback.Passed_Structural = False
                                End Select
                            Case Else
                                Sendback.Pipe_Result = "3 x 1 in. UNAVAILABLE"
                                Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                Sendback.ServiceLife = Nothing
                                Sendback.Passed_Structural = False
                                Exit While
                        End Select
                        Gage -= 2
                    End While
                ' Any other pitch value skips the gauge search entirely. The result is marked
                ' failed with its gauge cleared.
                Case Else
                    Sendback.Gage = Nothing
                    Sendback.Passed_Structural = False
                    Sendback.Pipe_Result = "UNAVAILABLE in this size"
                    Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                    ' The message above has already been built with "CASP". Only the stored
                    ' Structural_Type is then changed to the combined label.
                    Sendback.Structural_Type = "CASP/SRASP"
            End Select
            Return Sendback
        End If
    End Function

    ''' <summary>
    ''' Arch variant of the spiral rib check. It uses the same gauge-stepping loop as
    ''' Aluminized_Steel_Structural, but each gauge accepts its own fixed set of sizes, and those
    ''' sets do not overlap. For example, diameter 42 starting at gauge 16 fails at 16 and passes at
    ''' 14. Starting at gauge 12, the same diameter fails at 12, 10 and 8 and ends at the Case Else.
    ''' </summary>
    Private Shared Function Aluminized_Steel_Structural_Arch(ByVal Sendback As Environmental_Results) As Environmental_Results
        Sendback.Pipe_Type = "Aluminized Steel - Spiral Rib - Arch"
        Sendback.Structural_Type = "SRASPA"
        ' Stepping starts from the gauge already on the result. Thinner gauges are never tried, so
        ' any size listed only under a thinner gauge fails.
        Dim Gage As Integer = Sendback.Gage

        While Not Sendback.Passed_Structural
            Select Case Gage
                Case 16
                    Sendback.Pipe_Result = Nothing
                    Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                    Select Case Diameter
                        ' Gauge 16 covers the smallest arch sizes, 15 to 36. Anything else moves
                        ' on to gauge 14, which accepts only 42.
                        Case 15, 18, 21, 24, 30, 36
                            Sendback.Gage = Gage
                            Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                            Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                            Sendback.Passed_Structural = True
                        Case Else
                            Sendback.Pipe_Result = "UNAVAILABLE in this size"
                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                            Sendback.ServiceLife = Nothing
                            Sendback.Passed_Structural = False
                    End Select
                Case 14
                    Sendback.Pipe_Result = Nothing
                    Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                    Select Case Diameter
                        Case 42
                            Sendback.Gage = Gage
                            Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                            Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                            Sendback.Passed_Structural = True
                        Case Else
                            Sendback.Pipe_Result = "UNAVAILABLE in this size"
                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                            Sendback.ServiceLife = Nothing
                            Sendback.Passed_Structural = False
                    End Select
                Case 12
                    Sendback.Pipe_Result = Nothing
                    Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                    Select Case Diameter
                        Case 48, 54
                            Sendback.Gage = Gage
                            Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                            Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                            Sendback.Passed_Structural = True
                        Case Else
                            Sendback.Pipe_Result = "UNAVAILABLE in this size"
                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                            Sendback.ServiceLife = Nothing
                            Sendback.Passed_Structural = False
                    End Select
                Case 10
                    Sendback.Pipe_Result = Nothing
                    Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                    Select Case Diameter
                        Case 60
                            Sendback.Gage = Gage
                            Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                            Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                            Sendback.Passed_Structural = True
                        Case Else
                            Sendback.Pipe_Result = "UNAVAILABLE in this size"
                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                            Sendback.ServiceLife = Nothing
                            Sendback.Passed_Structural = False
                    End Select
                Case 8
                    Sendback.Pipe_Result = Nothing
                    Dim Diameter As Integer = CInt(FrmMain.txt_Diameter.Text)
                    Select Case Diameter
                        ' Gauge 8 passes only sizes 66 and 72, and it marks them with the same
                        ' warning text used by the corrugated gauge-8 passes.
                        Case 66, 72
                            Sendback.Gage = Gage
                            Sendback.ServiceLife = Calculate_ServiceLife(Gage)
                            Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                            Sendback.Passed_Structural = True
                            Sendback.Structural_Warning = Common.Steel_Asterisk
                        Case Else
                            Sendback.Pipe_Result = "UNAVAILABLE in this size"
                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                            Sendback.ServiceLife = Nothing
                            Sendback.Passed_Structural = False
                    End Select
                ' The gauge has dropped below 8, so the size matched no arch gauge from the
                ' starting gauge down. The loop is left with the failure recorded.
                Case Else
                    Sendback.Pipe_Result = "UNAVAILABLE in this size"
                    Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                    Sendback.ServiceLife = Nothing
                    Sendback.Passed_Structural = False
                    Exit While
            End Select
            ' The decrement also runs after a pass, but the loop then ends because
            ' Passed_Structural is True.
            Gage -= 2
        End While
        Return Sendback
    End Function

End Class
