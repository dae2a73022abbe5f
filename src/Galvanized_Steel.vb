''' <summary>
''' Picks a galvanized steel pipe gauge for the pH, resistivity, diameter and service-life target
''' entered on FrmMain, and reports the outcome in an Environmental_Results. Gage_Calculations tries
''' gauges from 16 down to 8 and takes the first whose corrosion service life from
''' Calculate_ServiceLife meets the target. It then hands that result to
''' Galvanized_Steel_Structural, which steps to heavier gauges until one is listed for the diameter,
''' using either the corrugation-pitch tables or the spiral rib table. The shared Mannings flag
''' carries that mode from Gage_Calculations into the structural step, so that step depends on
''' Gage_Calculations setting it first. Apart from that flag, every input is read from FrmMain
''' controls at the moment it is used.
''' </summary>
Public Class Galvanized_Steel
    ''' <summary>
    ''' True selects the spiral rib (SRSP) table and messages, False selects the corrugated (CSP)
    ''' tables keyed by FrmMain.Pitch. Gage_Calculations sets it at the start of each call, and
    ''' Galvanized_Steel_Structural reads it later in the same call because that method takes no
    ''' parameter for the mode.
    ''' </summary>
    Private Shared Mannings As Boolean


    ''' <summary>
    ''' The loop index t maps 1 to 5 onto gauges 16, 14, 12, 10 and 8, and t = 6 means no gauge met
    ''' the target. The result carries the chosen gauge, the pass flags and any message text.
    ''' </summary>
    Public Shared Function Gage_Calculations(type As Boolean) As Environmental_Results
        Mannings = type
        Dim Return_Value As New Environmental_Results
        Dim Caclulated_ServiceLife As Single = 0
        Return_Value.Pipe_Type = "Galvanized Steel"
        ' Generic label used by the all-gauges-failed messages below; Galvanized_Steel_Structural
        ' replaces it with CSP or SRSP once a gauge passes the environmental check.
        Return_Value.Structural_Type = "CSP/SRSP"
        ' Gauges run thinnest first, so the first one that qualifies is the lightest. Example with
        ' a 50-year target and F of about 31.2 in Calculate_ServiceLife: gauge 16 gives 31, 14
        ' gives 38 and 12 gives 53, so gauge 12 is taken and 10 and 8 are never evaluated.
        For t As Integer = 1 To 6
            Select Case t
                Case 1
                    Caclulated_ServiceLife = Calculate_ServiceLife(16)
                    Return_Value.Gage = 16
                Case 2
                    Caclulated_ServiceLife = Calculate_ServiceLife(14)
                    Return_Value.Gage = 14
                Case 3
                    Caclulated_ServiceLife = Calculate_ServiceLife(12)
                    Return_Value.Gage = 12
                Case 4
                    Caclulated_ServiceLife = Calculate_ServiceLife(10)
                    Return_Value.Gage = 10
                Case 5
                    Caclulated_ServiceLife = Calculate_ServiceLife(8)
                    Return_Value.Gage = 8
                ' Reached only after all five gauges fell short of the target.
                Case Else
                    Return_Value.Passed_Environmental = False
                    If Mannings = False Then
                        Select Case FrmMain.Pitch
                            Case Corrugation_Pitch.Two_Point_Sixty_Seven_By_Point_Five
                                Return_Value.Pipe_Result = " 2-2/3 x 1/2 in. CANNOT be used"
                                ' The doubled quote inside the literal emits a single inch mark,
                                ' so the text ends like Diameter = 48".
                                Return_Value.MessageBoxText = Return_Value.Structural_Type & " " & Return_Value.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                            Case Corrugation_Pitch.Three_By_One
                                Return_Value.Pipe_Result = " 3 x 1 in. CANNOT be used"
                                Return_Value.MessageBoxText = Return_Value.Structural_Type & " " & Return_Value.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                        End Select
                    Else
                        Return_Value.Pipe_Result = "SRSP CANNOT be used"
                        Return_Value.MessageBoxText = Return_Value.Structural_Type & " - " & Return_Value.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                    End If
                    ' On failure the reported life is the gauge 8 value, because that is the last
                    ' one the loop computed.
                    Return_Value.ServiceLife = Caclulated_ServiceLife
                    Return Return_Value
            End Select
            ' Set from the gauge that passed the environmental check, before the structural step
            ' can move to a heavier gauge.
            Return_Value.PipeThickness = Thickness(Return_Value.Gage)
            ' The target is re-read from the selector text on every pass, and a non-numeric entry
            ' makes CInt throw. Service life is already a whole number of years, so a life equal
            ' to the target passes.
            If Caclulated_ServiceLife >= CInt(FrmMain.ServiceLifeSelector.Text) Then
                ' Stays True even if the structural step later finds no gauge; that outcome shows
                ' only in Passed_Structural and the structural fields.
                Return_Value.Passed_Environmental = True
                Return_Value.ServiceLife = Caclulated_ServiceLife
                ' The returned object may carry a heavier Gage than the one tested here, or a
                ' failure message if no gauge fits the diameter.
                Return_Value = Galvanized_Steel_Structural(Return_Value)
                If FrmMain.StructuralCheck.Checked Then
                    ' Check_Max runs only when Check_Min leaves Passed_Cover True, and neither
                    ' runs unless the structural check box is ticked.
                    Check_Min(Return_Value)
                    If Return_Value.Passed_Cover Then
                        Check_Max(Return_Value)
                    End If
                End If
                ' Uses the gauge left by the structural step, so it differs from PipeThickness
                ' when that step moved on. For example, a move from gauge 12 to gauge 10 gives
                ' 0.138 here and 0.109 there.
                Return_Value.GageInches = Thickness(Return_Value.Gage)
                Return Return_Value
            End If
        Next
        Return Return_Value
    End Function
    ''' <summary>
    ''' Wall thickness in inches for gauges 8 to 16 in steps of two. Calculate_ServiceLife repeats
    ''' the same table, so both tables must change together. Any other gauge returns Nothing, which
    ''' becomes 0 for a Single.
    ''' </summary>
    Private Shared Function Thickness(Gage As Integer) As Single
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
            Case Else
                Return Nothing
        End Select

    End Function


    ''' <summary>
    ''' Returns whole years as thickness times F divided by 0.064, since TE is 0.064 / F. F depends
    ''' on the pH band and on resistivity read from the form. For gauge 16 the result is F itself,
    ''' truncated, and heavier gauges scale it by their thickness ratio. Example: F = 31.2 gives 31
    ''' years at gauge 16 and 0.109 / 0.064 × 31.2 = 53 years at gauge 12.
    ''' </summary>
    Public Shared Function Calculate_ServiceLife(Gage As Integer) As Integer
        Dim TE As Double = 0.0
        Dim F_coefficient As Single = 0.0
        Dim Thickness As Double = 0.0
        Dim pH As Double = 0.0

        ' Implicit conversion from the text box; a non-numeric pH throws here before any band is
        ' chosen.
        pH = FrmMain.txt_pH.Text
        ' Below pH 5 and above pH 9, F is 0, which drives the result to 0 years through the
        ' division further down.
        If pH < 5.0 Then
            F_coefficient = 0.0
        ElseIf pH >= 5.0 And pH < 7.3 Then
            ' F = 17.24 × (log10(R) − log10(2160 − 2490 × log10(pH))), with base-10 logs formed as
            ' ratios of natural logs. Example at pH 6 and R 2000: log10(6) = 0.778, 2160 − 1937.6
            ' = 222.4, log10 of that is 2.347, log10(2000) = 3.301, so F = 17.24 × 0.954 ≈ 16.4.
            ' The inner term stays positive across this band and is about 10 at pH 7.3.
            F_coefficient = (17.24 * (Math.Log(FrmMain.txt_Resistivity.Text) / Math.Log(10) - Math.Log(2160 - 2490 * Math.Log(FrmMain.txt_pH.Text) / Math.Log(10)) / Math.Log(10)))
        ElseIf pH >= 7.3 And pH <= 9.0 Then
            ' F = 1.84 × R^0.41. Example R = 1000: 1000^0.41 ≈ 16.98, so F ≈ 31.2.
            F_coefficient = 1.84 * (FrmMain.txt_Resistivity.Text ^ 0.41)
        ElseIf pH > 9.0 Then

            F_coefficient = 0.0
        End If

        Select Case Gage 'Wall Thickness(in.) for a given Gage
            Case 16
                Thickness = 0.064
            Case 14
                Thickness = 0.079
            Case 12
                Thickness = 0.109
            Case 10
                Thickness = 0.138
            Case 8
                Thickness = 0.168
            Case Else
                ' An unknown gauge returns Nothing, which is 0 years for an Integer, before F is
                ' used.
                Return Nothing
        End Select

        ' When F is 0 this is a floating-point division by zero, which gives infinity rather than
        ' an exception. Thickness / TE then becomes 0, so the result is 0 years.
        TE = 0.064 / F_coefficient ' TE ( yrs - years):
        ' Cuts the text at the decimal point, truncating toward zero, and the remaining digits
        ' convert implicitly to Integer. For example, 31.25 becomes 31. A negative F, which the 5
        ' to 7.3 band yields when log10(R) is below the inner log (pH 6, R 100 gives F ≈ −5.98),
        ' becomes −5.
        Return Split(CStr((Thickness / TE)), ".")(0)

    End Function
    ''' <summary>
    ''' Steps from the gauge that passed the environmental check toward heavier ones (Gage -= 2) until
    ''' one accepts the diameter. The loop ends when a gauge fits or when Gage drops below 8, where
    ''' Case Else exits. It relies on Passed_Structural being False on entry; if it is already True,
    ''' no gauge is checked. A failing gauge sets ServiceLife to 0, and a fitting one recomputes it
    ''' for that gauge.
    ''' </summary>
    Private Shared Function Galvanized_Steel_Structural(Sendback As Environmental_Results) As Environmental_Results
        ' Each diameter variable is read from FrmMain.txt_Diameter again on every pass of the
        ' loops below and converted to whole inches.
        Dim Dia_16 As Integer
        Dim Dia_12 As Integer
        Dim Dia_10 As Integer
        Dim Dia_8 As Integer
        Dim Large_Dia As Integer
        Dim Rib_Dia As Integer
        Dim Rib_Dia14 As Integer
        ' False uses the corrugated tables chosen by FrmMain.Pitch; True uses the spiral rib table
        ' in the Else branch.
        If Mannings = False Then
            Sendback.Pipe_Type = "Galvanized Steel"
            Sendback.Structural_Type = "CSP"
            ' Only this local copy is decremented. .Gage is written only when a gauge fits, so on
            ' total failure the result keeps the gauge that passed the environmental check.
            Dim Gage As Integer = Sendback.Gage
            Select Case FrmMain.Pitch
                Case Corrugation_Pitch.Two_Point_Sixty_Seven_By_Point_Five
                    ' The only way out of this loop without a fit is the Case Else exit. Because
                    ' that exit overwrites the message, total failure always ends as 2-2/3 x 1/2
                    ' in. UNAVAILABLE, even when lighter gauges reported NOT SUITABLE.
                    Do While Not Sendback.Passed_Structural
                        With Sendback
                            Select Case Gage
                                ' Gauges 14 and 16 share one range, so a diameter that fails at 16
                                ' fails again at 14. Example 60 in.: gauge 16 and gauge 14 both
                                ' give NOT SUITABLE, then gauge 12 accepts it because 60 lies
                                ' within 18 to 66.
                                Case 14, 16 'Gage
                                    .Pipe_Result = Nothing
                                    Dia_16 = FrmMain.txt_Diameter.Text
                                    If Dia_16 >= 12 And Dia_16 <= 54 Then
                                        .Gage = Gage
                                        .ServiceLife = Calculate_ServiceLife(Gage)
                                        .Structural_Dimension = FrmMain.txt_Diameter.Text
                                        .Passed_Structural = True
                                    Else
                                        Select Case Dia_16
                                            Case 54, 60, 66, 72, 78, 84


                                                .Pipe_Result = "2-2/3 x 1/2 in. NOT SUITABLE"
                                                .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                                .ServiceLife = 0
                                                .Passed_Structural = False

                                            Case Else


                                                .Pipe_Result = "2-2/3 x 1/2 in. UNAVAILABLE"
                                                .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                                .ServiceLife = 0
                                                .Passed_Structural = False

                                        End Select
                                    End If

                                ' Gauge 12 starts at 18 in. A 12 in. pipe is UNAVAILABLE here and
                                ' at gauges 10 and 8 as well, so it ends at the Case Else exit.
                                Case 12
                                    .Pipe_Result = Nothing
                                    Dia_12 = FrmMain.txt_Diameter.Text
                                    If Dia_12 >= 12 And Dia_12 <= 15 Then
                                        .Pipe_Result = "2-2/3 x 1/2 in. UNAVAILABLE"
                                        .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        .ServiceLife = 0
                                        .Passed_Structural = False
                                    ElseIf Dia_12 >= 18 And Dia_12 <= 66 Then
                                        .Gage = Gage
                                        .ServiceLife = Calculate_ServiceLife(Gage)
                                        .Structural_Dimension = FrmMain.txt_Diameter.Text
                                        .Passed_Structural = True
                                    Else
                                        Select Case Dia_12
                                            Case 72, 78, 84


                                                .Pipe_Result = "2-2/3 x 1/2 in. NOT SUITABLE"
                                                .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                                .ServiceLife = 0
                                                .Passed_Structural = False

                                            Case Else


                                                .Pipe_Result = "2-2/3 x 1/2 in. UNAVAILABLE"
                                                .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                                .ServiceLife = 0
                                                .Passed_Structural = False

                                        End Select
                                    End If

                                Case 10
                                    .Pipe_Result = Nothing
                                    Dia_10 = FrmMain.txt_Diameter.Text
                                    If Dia_10 >= 12 And Dia_10 <= 30 Then
                                        .Pipe_Result = "2-2/3 x 1/2 in. UNAVAILABLE"
                                        .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        .ServiceLife = 0
                                        .Passed_Structural = False
                                    Else
                                        ' Only the listed standard sizes pass at gauge 10. A value
                                        ' such as 40 is not listed and not 78 or 84, so it is
                                        ' UNAVAILABLE.
                                        Select Case Dia_10
                                            Case 36, 42, 48, 54, 60, 66, 72
                                                .Gage = Gage
                                                .ServiceLife = Calculate_ServiceLife(Gage)
                                                .Structural_Dimension = FrmMain.txt_Diameter.Text
                                                .Passed_Structural = True
                                            Case Else
                                                If Dia_10 = 78 Or Dia_10 = 84 Then
                                                    .Pipe_Result = "2-2/3 x 1/2 in. NOT SUITABLE"
                                                    .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                                    .ServiceLife = 0
                                                    .Passed_Structural = False
                                                Else
                                                    .Pipe_Result = "2-2/3 x 1/2 in. UNAVAILABLE"
                                                    .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                                    .ServiceLife = 0
                                                    .Passed_Structural = False
                                                End If
                                        End Select
                                    End If
                                Case 8
                                    .Pipe_Result = Nothing
                                    Dia_8 = FrmMain.txt_Diameter.Text
                                    If Dia_8 >= 12 And Dia_8 <= 42 Then
                                        .Pipe_Result = "2-2/3 x 1/2 in. UNAVAILABLE"
                                        .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        .ServiceLife = 0
                                        .Passed_Structural = False
                                    Else
                                        Select Case Dia_8
                                            Case 48, 54, 60, 66, 72, 78, 84
                                                .Gage = Gage
                                                .ServiceLife = Calculate_ServiceLife(Gage)
                                                .Structural_Dimension = FrmMain.txt_Diameter.Text
                                                .Passed_Structural = True
                                                ' This gauge 8 pass is the only branch in this class
                                                ' that sets Structural_Warning.
                                                .Structural_Warning = Common.Steel_Asterisk
                                            Case Else
                                                .Pipe_Result = "2-2/3 x 1/2 in. UNAVAILABLE"
                                                .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                                .ServiceLife = 0
                                                .Passed_Structural = False
                                        End Select
                                    End If
                                ' Reached once Gage has dropped below 8; Exit Do is the loop's
                                ' only exit without a fit.
                                Case Else
                                    .Pipe_Result = "2-2/3 x 1/2 in. UNAVAILABLE"
                                    .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                    .ServiceLife = 0
                                    .Passed_Structural = False
                                    Exit Do
                            End Select
                        End With
                        Gage -= 2
                    Loop
                    Return Sendback
                ' Same stepping as above with the 3 x 1 in. table. The upper limit grows with each
                ' heavier gauge: 90 in. at 16, 102 at 14, 120 at 12 and 132 at 10 and 8. Gauges 10
                ' and 8 raise the lower limit to 48 and 66. Example 110 in.: NOT SUITABLE at 16
                ' and 14, accepted at 12.
                Case Corrugation_Pitch.Three_By_One
                    Do While Not Sendback.Passed_Structural
                        With Sendback
                            Select Case Gage
                                Case 16 'Gage
                                    .Pipe_Result = Nothing
                                    Large_Dia = FrmMain.txt_Diameter.Text
                                    If Large_Dia >= 36 And Large_Dia <= 90 Then
                                        .Gage = Gage
                                        .ServiceLife = Calculate_ServiceLife(Gage)
                                        .Structural_Dimension = FrmMain.txt_Diameter.Text
                                        .Passed_Structural = True
                                    ElseIf Large_Dia >= 96 And Large_Dia <= 132 Then
                                        .Pipe_Result = "3 x 1  in. NOT SUITABLE"
                                        .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        .ServiceLife = 0
                                        .Passed_Structural = False
                                    Else
                                        .Pipe_Result = "3 x 1  in. UNAVAILABLE"
                                        .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        .ServiceLife = 0
                                        .Passed_Structural = False
                                    End If
                                Case 14
                                    .Pipe_Result = Nothing
                                    Large_Dia = FrmMain.txt_Diameter.Text
                                    If Large_Dia >= 36 And Large_Dia <= 102 Then
                                        .Gage = Gage
                                        .ServiceLife = Calculate_ServiceLife(Gage)
                                        .Structural_Dimension = FrmMain.txt_Diameter.Text
                                        .Passed_Structural = True
                                    ElseIf Large_Dia > 102 Then
                                        .Pipe_Result = "3 x 1  in. NOT SUITABLE"
                                        .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        .ServiceLife = 0
                                        .Passed_Structural = False
                                    Else
                                        .Pipe_Result = "3 x 1  in. UNAVAILABLE"
                                        .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        .ServiceLife = 0
                                        .Passed_Structural = False
                                    End If
                                Case 12
                                    .Pipe_Result = Nothing
                                    Large_Dia = FrmMain.txt_Diameter.Text
                                    If Large_Dia >= 36 And Large_Dia <= 120 Then
                                        .Gage = Gage
                                        .ServiceLife = Calculate_ServiceLife(Gage)
                                        .Structural_Dimension = FrmMain.txt_Diameter.Text
                                        .Passed_Structural = True
                                    ElseIf Large_Dia > 120 Then
                                        .Pipe_Result = "3 x 1  in. NOT SUITABLE"
                                        .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        .ServiceLife = 0
                                        .Passed_Structural = False
                                    Else
                                        .Pipe_Result = "3 x 1  in. UNAVAILABLE"
                                        .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        .ServiceLife = 0
                                        .Passed_Structural = False
                                    End If
                                Case 10
                                    .Pipe_Result = Nothing
                                    Large_Dia = FrmMain.txt_Diameter.Text
                                    If Large_Dia >= 48 And Large_Dia <= 132 Then
                                        .Gage = Gage
                                        .ServiceLife = Calculate_ServiceLife(Gage)
                                        .Structural_Dimension = FrmMain.txt_Diameter.Text
                                        .Passed_Structural = True
                                    Else
                                        .Pipe_Result = "3 x 1  in. UNAVAILABLE"
                                        .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        .ServiceLife = 0
                                        .Passed_Structural = False
                                    End If
                                Case 8
                                    .Pipe_Result = Nothing
                                    Large_Dia = FrmMain.txt_Diameter.Text
                                    If Large_Dia >= 66 And Large_Dia <= 132 Then
                                        .Gage = Gage
                                        .ServiceLife = Calculate_ServiceLife(Gage)
                                        .Structural_Dimension = FrmMain.txt_Diameter.Text
                                        .Passed_Structural = True
                                    Else
                                        .Pipe_Result = "3 x 1  in. UNAVAILABLE"
                                        .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                        .ServiceLife = 0
                                        .Passed_Structural = False
                                    End If
                                ' Overwrites whatever the last failing gauge set, so total failure
                                ' in this pitch always ends as 3 x 1 in. UNAVAILABLE.
                                Case Else
                                    .Pipe_Result = "3 x 1  in. UNAVAILABLE"
                                    .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                    .ServiceLife = 0
                                    .Passed_Structural = False
                                    Exit Do
                            End Select
                        End With
                        Gage -= 2
                    Loop
                    Return Sendback
            End Select
        Else
            ' Spiral rib mode relabels the result so all of its messages start with SRSP.
            Sendback.Pipe_Type = "Galvanized Steel - Spiral Rib"
            Sendback.Structural_Type = "SRSP"
            Dim Gage As Integer = Sendback.Gage
            ' Example 72 in.: gauge 16 and gauge 14 both give NOT SUITABLE because 72 lies within
            ' 48 to 108 and 72 to 108, then gauge 12 accepts it because 72 lies within 21 to 84.
            Do While Not Sendback.Passed_Structural
                With Sendback
                    Select Case Gage
                        Case 16 'Gage
                            .Pipe_Result = Nothing
                            Rib_Dia = FrmMain.txt_Diameter.Text
                            If Rib_Dia >= 12 And Rib_Dia <= 42 Then
                                .Gage = Gage
                                .ServiceLife = Calculate_ServiceLife(Gage)
                                .Structural_Dimension = FrmMain.txt_Diameter.Text
                                .Passed_Structural = True
                            ElseIf Rib_Dia >= 48 And Rib_Dia <= 108 Then
                                .Pipe_Result = "NOT SUITABLE in this size"
                                .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                .ServiceLife = 0
                                .Passed_Structural = False
                            Else
                                ' This is the only failure branch that clears .Gage to 0. The
                                ' local Gage still steps on, and a later fit restores .Gage.
                                ' Example 45 in.: cleared here, UNAVAILABLE at 14 because 45 is
                                ' not listed, then accepted at 12.
                                .Gage = 0
                                .Pipe_Result = "UNAVAILABLE in this size"
                                .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                .ServiceLife = 0
                                .Passed_Structural = False
                            End If
                        Case 14
                            .Pipe_Result = Nothing
                            Rib_Dia14 = FrmMain.txt_Diameter.Text
                            ' Gauge 14 accepts only the listed diameters. Anything else is NOT
                            ' SUITABLE if it lies in 72 to 108 and UNAVAILABLE otherwise.
                            If Rib_Dia14 = 12 Or Rib_Dia14 = 15 Then
                                .Pipe_Result = "UNAVAILABLE in this size"
                                .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                .ServiceLife = 0
                                .Passed_Structural = False
                            Else
                                Select Case Rib_Dia14
                                    Case 18, 21, 24, 30, 36, 42, 48, 54, 60, 66
                                        .Gage = Gage
                                        .ServiceLife = Calculate_ServiceLife(Gage)
                                        .Structural_Dimension = FrmMain.txt_Diameter.Text
                                        .Passed_Structural = True

                                    Case Else
                                        If Rib_Dia14 >= 72 And Rib_Dia14 <= 108 Then
                                            .Pipe_Result = "NOT SUITABLE in this size"
                                            .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            .ServiceLife = 0
                                            .Passed_Structural = False

                                        Else
                                            .Pipe_Result = "UNAVAILABLE in this size"
                                            .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            .ServiceLife = 0
                                            .Passed_Structural = False
                                        End If
                                End Select
                            End If
                        Case 12
                            .Pipe_Result = Nothing
                            Rib_Dia = FrmMain.txt_Diameter.Text
                            If Rib_Dia >= 12 And Rib_Dia <= 18 Then
                                .Pipe_Result = "UNAVAILABLE in this size"
                                .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                .ServiceLife = 0
                                .Passed_Structural = False
                            ElseIf Rib_Dia >= 21 And Rib_Dia <= 84 Then
                                .Gage = Gage
                                .ServiceLife = Calculate_ServiceLife(Gage)
                                .Structural_Dimension = FrmMain.txt_Diameter.Text
                                .Passed_Structural = True
                            ElseIf Rib_Dia >= 90 And Rib_Dia <= 108 Then
                                .Pipe_Result = "NOT SUITABLE in this size"
                                .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                .ServiceLife = 0
                                .Passed_Structural = False
                            Else
                                .Pipe_Result = "UNAVAILABLE in this size"
                                .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                .ServiceLife = 0
                                .Passed_Structural = False
                            End If
                        Case 10
                            .Pipe_Result = Nothing
                            Rib_Dia = FrmMain.txt_Diameter.Text
                            If Rib_Dia >= 12 And Rib_Dia <= 21 Then
                                .Pipe_Result = "UNAVAILABLE in this size"
                                .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                .ServiceLife = 0
                                .Passed_Structural = False
                            ElseIf Rib_Dia >= 24 And Rib_Dia <= 90 Then
                                .Gage = Gage
                                .ServiceLife = Calculate_ServiceLife(Gage)
                                .Structural_Dimension = FrmMain.txt_Diameter.Text
                                .Passed_Structural = True
                            ElseIf Rib_Dia >= 96 And Rib_Dia <= 108 Then
                                .Pipe_Result = "NOT SUITABLE in this size"
                                .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                .ServiceLife = 0
                                .Passed_Structural = False
                            Else
                                .Pipe_Result = "UNAVAILABLE in this size"
                                .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                .ServiceLife = 0
                                .Passed_Structural = False
                            End If
                        ' Both branches fail, so no spiral rib diameter passes at gauge 8, and
                        ' reaching it always leads on to the Case Else exit with UNAVAILABLE.
                        Case 8
                            .Pipe_Result = Nothing
                            Rib_Dia = FrmMain.txt_Diameter.Text
                            If Rib_Dia >= 12 And Rib_Dia <= 108 Then
                                .Pipe_Result = "UNAVAILABLE in this size"
                                .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                .ServiceLife = 0
                                .Passed_Structural = False
                            Else
                                .Pipe_Result = "UNAVAILABLE in this size"
                                .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                .ServiceLife = 0
                                .Passed_Structural = False
                            End If
                        ' The final message on total failure is always this one, whatever the
                        ' lighter gauges reported.
                        Case Else
                            .Pipe_Result = "UNAVAILABLE in this size"
                            .MessageBoxText = .Structural_Type & " " & .Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                            .ServiceLife = 0
                            .Passed_Structural = False
                            Exit Do
                    End Select
                End With
                Gage -= 2
            Loop
            Return Sendback
        End If
        ' Reached only when Mannings is False and FrmMain.Pitch matches neither listed pitch,
        ' because every other path returns earlier.
        Sendback.Gage = 0
        Sendback.Passed_Structural = False
        Sendback.Pipe_Result = "CANNOT be used"
        ' Built while Structural_Type still reads CSP, so the text reads CSP cannot be used. The
        ' label changes to CSP/SRSP only on the following line.
        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
        Sendback.Structural_Type = "CSP/SRSP"
        Return Sendback

    End Function

End Class
