''' <summary>
''' Selects an aluminum pipe gage from the diameter, pH, resistivity, required service life and
''' corrugation pitch read from FrmMain's controls. Gage_Calculations tries gages 16, 14, 12, 10 and
''' 8 in turn, from thinnest to thickest wall, and uses Calculate_ServiceLife to find the first gage
''' whose estimated life meets the required years. It then passes the result record to
''' Aluminum_Structural, which keeps stepping to thicker gages until one is offered at the entered
''' diameter, either as spiral rib or in the selected corrugation profile. The shared Mannings flag,
''' set at the start of Gage_Calculations, is how the structural step learns which table to use.
''' Optional Cover depth checks follow, and one Environmental_Results record carries the gage, life,
''' messages and pass flags through every step.
''' </summary>
Public Class Aluminum
    ''' <summary>
    ''' Mode flag for the whole class. Gage_Calculations stores its argument here, and
    ''' Aluminum_Structural, which takes no mode parameter, branches on it, so it must be assigned
    ''' before any structural lookup. True selects the spiral-rib (SRAP) table, and False selects
    ''' the CAP tables keyed by FrmMain.Pitch.
    ''' </summary>
    Private Shared Mannings As Boolean

#Region "Gage_Calculations"
    ''' <summary>
    ''' Calculates the service life for each gage type and compares it to the REQUIRED service life. If acceptable service life is met then move on to structural calculations to determine which pipe type (SRAP vs. CAP) and gage is acceptable for all environmental and structural parameters. If the acceptable service life is not met then move onto the next gage type and calculate again until the last gage is reached.
    ''' </summary>
    ''' <param name="type">Boolean: Mannings or NonMannings.</param>
    ''' <returns>Returns Environmental_Results structure.</returns>
    Public Shared Function Gage_Calculations(ByVal type As Boolean) As Environmental_Results
        ' Assigned first because both the failure message below and Aluminum_Structural read the
        ' shared flag rather than the parameter.
        Mannings = type
        Dim results As New Environmental_Results
        ' Holds the life of the gage tried most recently. When all five gages fall short, it still
        ' holds the gage-8 value, and that is what the failure branch reports.
        Dim calculated_Value As Integer = 0
        ' Index 1 through 5 maps to gages 16, 14, 12, 10 and 8, so wall thickness rises from 0.06
        ' to 0.164 inches and the first gage that meets the requirement is the thinnest acceptable
        ' one. Index 6 means every gage fell short.
        Dim Gage_Index As Integer = 1

        'Set The Lining Combobox Value
        results.Pipe_Type = "Aluminum"
        ' Placeholder covering both families. Aluminum_Structural overwrites it with "SRAP" or
        ' "CAP", and the environmental failure message keeps "CAP/SRAP".
        results.Structural_Type = "CAP/SRAP"

        'Get The Service Life For Each Gage
        Do
            ' Each pass computes the life for one gage and records that gage before the comparison
            ' below, so on the failure path results.Gage is the last gage tried.
            Select Case Gage_Index
                Case 1
                    calculated_Value = Calculate_ServiceLife(16)
                    results.Gage = 16
                Case 2
                    calculated_Value = Calculate_ServiceLife(14)
                    results.Gage = 14
                Case 3
                    calculated_Value = Calculate_ServiceLife(12)
                    results.Gage = 12
                Case 4
                    calculated_Value = Calculate_ServiceLife(10)
                    results.Gage = 10
                Case 5
                    calculated_Value = Calculate_ServiceLife(8)
                    results.Gage = 8
                ' Reached only after gage 8 also fell short of the required life. Here
                ' results.Gage is still 8 and PipeThickness keeps the gage-8 value set on the
                ' previous pass. The record returns with Passed_Environmental False, and no
                ' structural or cover checks run.
                Case Else
                    'FAILED ENVIRONMENTAL
                    results.Passed_Environmental = False
                    'STRUCTURAL POINTENDER
                    If Not Mannings Then
                        ' For CAP the message names the corrugation profile from FrmMain.Pitch. A
                        ' pitch other than these two leaves Pipe_Result and MessageBoxText as the
                        ' new record had them.
                        Select Case FrmMain.Pitch
                            Case Corrugation_Pitch.Two_Point_Sixty_Seven_By_Point_Five
                                results.Pipe_Result = " 2-2/3 x 1/2 in. CANNOT be used"
                                results.MessageBoxText = results.Structural_Type & " " & results.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                            Case Corrugation_Pitch.Three_By_One
                                results.Pipe_Result = " 3 x 1 in. CANNOT be used"
                                results.MessageBoxText = results.Structural_Type & " " & results.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                        End Select
                    Else
                        ' In Mannings mode the failure is reported against spiral rib, whatever
                        ' pitch is selected.
                        results.Pipe_Result = "SRAP CANNOT be used"
                        results.MessageBoxText = results.Structural_Type & " - " & results.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                    End If
                    ' Reports the computed life of gage 8, the thickest tried, rather than the
                    ' required value, so the shortfall can be shown.
                    results.ServiceLife = calculated_Value
                    Return results
            End Select
            ' Thickness of the gage now being tested. If this gage passes and Aluminum_Structural
            ' later moves to a thicker gage, PipeThickness keeps this value and the thicker gage's
            ' thickness goes to GageInches instead.
            results.PipeThickness = Thickness(results.Gage)
            ' CInt throws InvalidCastException if the selector text is not numeric. Example:
            ' resistivity 1000 and pH 7 give 149 years at gage 16, so a 100-year requirement
            ' passes on the first gage. A 150-year requirement moves on to gage 14, which gives
            ' 186 years.
            If calculated_Value >= CInt(FrmMain.ServiceLifeSelector.Text) Then
                'PASSED ENVIRONMENTAL
                results.Passed_Environmental = True
                results.ServiceLife = calculated_Value
                ' Either condition alone adds the note, for example pH 4.8 with resistivity 5000,
                ' or pH 7 with resistivity 850. Or evaluates both operands, so both fields are
                ' parsed here and both must be numeric.
                If (CDbl(FrmMain.txt_pH.Text) < 5 Or CDbl(FrmMain.txt_Resistivity.Text) < 900) Then
                    results.Environmental_SpecialNote = "ONLY in clean backfill"
                End If

                ' Aluminum_Structural may step to a thicker gage and recompute ServiceLife. The
                ' returned record replaces results, so the cover checks and GageInches below see
                ' the structurally chosen gage.
                results = Aluminum_Structural(results)

                ' Cover depth is checked only when the structural check box is ticked. Check_Max
                ' runs only when Check_Min leaves Passed_Cover True.
                If FrmMain.StructuralCheck.Checked Then
                    'Check Cover Depth
                    Cover.Check_Min(results)
                    If results.Passed_Cover Then
                        Cover.Check_Max(results)
                    End If
                End If
                ' GageInches is filled only when cover passed. It uses the gage left by the
                ' structural step, and a gage outside the thickness table gives 0.
                If results.Passed_Cover Then results.GageInches = Thickness(results.Gage)
                ' Returns at the first environmentally passing gage even if the structural or
                ' cover checks failed. Thicker gages are not retried here, because
                ' Aluminum_Structural does its own stepping.
                Return results
            Else
                ' The next index is a thicker wall. Life is thickness divided by rates that do not
                ' depend on gage, so each later gage's life is at least as long as the one before.
                Gage_Index += 1
            End If
        Loop
    End Function

    ''' <summary>
    ''' Function that returns the Pipe Thickness
    ''' </summary>
    ''' <param name="Gage">Integer: Gage</param>
    ''' <returns>INCHES</returns>
    Private Shared Function Thickness(ByVal Gage As Integer) As Single

        ' Must match the thickness table in Calculate_ServiceLife, or PipeThickness would disagree
        ' with the thickness used to compute life. Any gage outside 16, 14, 12, 10 and 8 yields 0.
        Select Case Gage
            Case 16 : Return 0.06
            Case 14 : Return 0.075
            Case 12 : Return 0.105
            Case 10 : Return 0.135
            Case 8 : Return 0.164
            Case Else : Return 0
        End Select
    End Function

    ''' <summary>
    ''' Calculates service life in years.
    ''' </summary>
    ''' <param name="Gage">Integer: Gage</param>
    ''' <returns>Service Life</returns>
    Private Shared Function Calculate_ServiceLife(ByVal Gage As Integer) As Integer
        ' Life is thickness divided by a yearly loss rate. That rate is the sum of a resistivity
        ' term Rt and a pH term Rph, and both are filled below before the division.
        Dim NominalThickness As Double = 0
        Dim Rt As Double = 0
        Dim Rph As Double = 0
        Dim Service_Life As Integer

        ' A gage outside the table returns 0 years before any form field is read.
        Select Case Gage
            Case 16 : NominalThickness = 0.06
            Case 14 : NominalThickness = 0.075
            Case 12 : NominalThickness = 0.105
            Case 10 : NominalThickness = 0.135
            Case 8 : NominalThickness = 0.164
            Case Else : Return 0
        End Select

        ' At or below 200 the resistivity term is the constant 0.0005. Above 200 it falls off as
        ' 0.0021 times R to the power -0.28, so R = 1000 gives about 0.000304 and R = 201 gives
        ' about 0.000476. The final Else is reached only by a value that is neither at most 200
        ' nor above 200, such as NaN.
        If CDbl(FrmMain.txt_Resistivity.Text) <= 200 Then
            Rt = 0.0005
        ElseIf CDbl(FrmMain.txt_Resistivity.Text) > 200 Then
            Rt = 0.0021 * (CDbl(FrmMain.txt_Resistivity.Text) ^ -0.28)
        Else
            Return 0
        End If

        ' A pH below 4.5 or above 9 returns 0 years, which fails every gage in Gage_Calculations
        ' unless the required life is 0 or less.
        Dim PH As Double = CDbl(FrmMain.txt_pH.Text)
        If PH < 4.5 Then
            Return 0
        ElseIf PH >= 4.5 And PH < 6 Then
            ' Falls linearly from 0.00115 at pH 4.5 toward 0.0001 near pH 6, where it meets the
            ' constant used from 6 to 8.1. For example, pH 5 gives 0.0008.
            Rph = -0.0007 * CDbl(FrmMain.txt_pH.Text) + 0.0043
        ElseIf PH >= 6 And PH < 8.1 Then
            Rph = 0.0001
        ElseIf PH >= 8.1 And PH <= 9 Then
            ' This quadratic rises from about 0.000248 at pH 8.1 to 0.00112 at pH 9. Every pH
            ' branch keeps Rph positive, and Rt is always positive, so the division below never
            ' divides by zero.
            Rph = -0.00061 * (CDbl(FrmMain.txt_pH.Text) ^ 2) + 0.0114 * CDbl(FrmMain.txt_pH.Text) - 0.05207
        Else
            Return 0
        End If

        ' CInt rounds to the nearest integer, with halves going to even. Example: gage 16 at
        ' resistivity 1000 and pH 7 gives 0.06 / (0.0001 + 0.000304), about 148.7, which rounds to
        ' 149.
        Service_Life = CInt((NominalThickness / (Rph + Rt)))
        ' Capped at 360 years. For example, gage 8 at pH 7 and resistivity 100000 computes about
        ' 893 and is returned as 360.
        If Service_Life > 360 Then Service_Life = 360

        Return Service_Life

    End Function
#End Region

#Region "Structural Determinations"
    ''' <summary>
    ''' Starts from the gage that passed environmentally and checks whether that gage is offered at
    ''' the entered diameter. If it is not, the method steps two gage numbers at a time toward
    ''' thicker walls until one is offered. Only the FrmMain diameter, the pitch and the shared
    ''' Mannings flag drive the choice. Gage, ServiceLife, Structural_Dimension, Structural_Warning,
    ''' Pipe_Result, MessageBoxText and Passed_Structural are updated on the record, and the record
    ''' is returned.
    ''' </summary>
    Private Shared Function Aluminum_Structural(ByVal Sendback As Environmental_Results) As Environmental_Results

        ' True takes the spiral-rib table, and False takes the CAP table for the selected pitch.
        Select Case Mannings
#Region "SRAP"
            Case True

                'MANNINGS
                'SRAP
                Sendback.Pipe_Type = "Aluminum - Spiral Rib"
                ' Set before the loop because every failure message below begins with
                ' Structural_Type.
                Sendback.Structural_Type = "SRAP"


                ' The walk starts at the environmental gage, so a thinner wall that would miss the
                ' required life is never considered.
                Dim i As Integer = CInt(Sendback.Gage)
                ' The condition is tested before each pass, so a record that arrives with
                ' Passed_Structural already True skips the lookup. Each failing pass overwrites
                ' Pipe_Result and MessageBoxText, so after every gage fails, the record carries
                ' the gage-8 message.
                Do Until Sendback.Passed_Structural
                    Select Case i
                        Case 16
                            ' Cleared so that a passing diameter keeps no message left by a
                            ' thinner gage tried earlier.
                            Sendback.Pipe_Result = Nothing
                            ' CInt rounds the diameter text, so 15.4 is looked up as 15, and
                            ' non-numeric text throws InvalidCastException.
                            Select Case CInt(FrmMain.txt_Diameter.Text)
                                Case 12
                                    Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                    Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                    ' Zeroed on this failure. If a thicker gage later passes,
                                    ' ServiceLife is recomputed; otherwise the record reports 0
                                    ' years. Example: a 12-inch diameter is zeroed at gages 16,
                                    ' 14, 12 and 10 and rejected at gage 8, so it ends at 0 years
                                    ' with Passed_Structural False.
                                    Sendback.ServiceLife = 0
                                    Sendback.Passed_Structural = False
                                Case 15                                ' SRAP available in 15,18,21,24 in.
                                    Sendback.Gage = i
                                    ' Recomputed for the gage actually chosen. That gage is the
                                    ' starting one or thicker, so the life is at least the value
                                    ' that met the requirement.
                                    Sendback.ServiceLife = Calculate_ServiceLife(i)
                                    Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                    Sendback.Passed_Structural = True
                                Case 18, 21, 24
                                    Sendback.Gage = i
                                    Sendback.ServiceLife = Calculate_ServiceLife(i)
                                    Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                    Sendback.Passed_Structural = True
                                Case 30          ' SRAP available in 16,14 ga
                                    Sendback.Gage = i
                                    Sendback.ServiceLife = Calculate_ServiceLife(i)
                                    Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                    Sendback.Passed_Structural = True
                                Case 36          'SRAP available in 14,16  ga 36"
                                    Sendback.Gage = i
                                    Sendback.ServiceLife = Calculate_ServiceLife(i)
                                    Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                    ' 36 inches is the largest SRAP size at 16 gage and carries
                                    ' the SRAP_DR warning.
                                    Sendback.Structural_Warning = SRAP_DR
                                    Sendback.Passed_Structural = True
                                ' Larger than this gage's largest size, so it is marked not
                                ' suitable and the loop tries a thicker gage, which takes larger
                                ' diameters. Example: a 42-inch pipe fails here at 16 gage, then
                                ' passes at 14 gage with the SRAP_DR warning.
                                Case Is > 36
                                    Sendback.Pipe_Result = "NOT SUITABLE in this size"
                                    Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                    Sendback.Passed_Structural = False
                                Case Else
                                    ' Any size not listed, such as 20 or 27, is unavailable at
                                    ' this gage and the walk continues.
                                    Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                    Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                    Sendback.Passed_Structural = False
                            End Select
                        Case 14
                            Sendback.Pipe_Result = Nothing
                            Select Case CInt(FrmMain.txt_Diameter.Text)
                                Case 12
                                    Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                    Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                    Sendback.ServiceLife = 0
                                    Sendback.Passed_Structural = False
                                Case 15                                ' SRAP available in 15,18,21,24 in.
                                    Sendback.Gage = i
                                    Sendback.ServiceLife = Calculate_ServiceLife(i)
                                    Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                    Sendback.Passed_Structural = True
                                ' At 14 gage, spiral rib covers 15 through 42 inches, and 42
                                ' carries the warning.
                                Case 18, 21, 24, 30 ' SRAP available in 16,14 ga
                                    Sendback.Gage = i
                                    Sendback.ServiceLife = Calculate_ServiceLife(i)
                                    Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                    Sendback.Passed_Structural = True
                                Case 36          'SRAP available in 14,16  ga 36"
                                    Sendback.Gage = i
                                    Sendback.ServiceLife = Calculate_ServiceLife(i)
                                    Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                    Sendback.Passed_Structural = True
                                Case 42
                                    Sendback.Gage = i
                                    Sendback.ServiceLife = Calculate_ServiceLife(i)
                                    Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                    Sendback.Structural_Warning = SRAP_DR
                                    Sendback.Passed_Structural = True
                                Case Is > 42
                                    Sendback.Pipe_Result = "NOT SUITABLE in this size"
                                    Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                    Sendback.Passed_Structural = False
                                Case Else
                                    Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                    Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                    Sendback.Passed_Structural = False
                            End Select

                        Case 12
                            Sendback.Pipe_Result = Nothing
                            Select Case CInt(FrmMain.txt_Diameter.Text)
                                ' 12-gage spiral rib starts at 30 inches. Smaller sizes fail here
                                ' and again at 10 and 8 gage, so a small pipe starting at 12 gage
                                ' never passes.
                                Case 12, 15, 18, 21, 24
                                    Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                    Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                    Sendback.ServiceLife = 0
                                    Sendback.Passed_Structural = False
                                Case 30, 36, 42, 48, 54, 60
                                    Sendback.Gage = i
                                    Sendback.ServiceLife = Calculate_ServiceLife(i)
                                    Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                    ' Only 60 inches, the largest size here, gets SRAP_DR. Other
                                    ' sizes clear any warning set by a thinner gage tried earlier.
                                    If CInt(FrmMain.txt_Diameter.Text) = 60 Then
                                        Sendback.Structural_Warning = SRAP_DR
                                    Else : Sendback.Structural_Warning = Nothing
                                    End If

                                    Sendback.Passed_Structural = True
                                Case Is > 60
                                    Sendback.Pipe_Result = "NOT SUITABLE in this size"
                                    Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                    Sendback.Passed_Structural = False
                                Case Else
                                    Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                    Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                    Sendback.Passed_Structural = False
                            End Select

                        Case 10
                            Sendback.Pipe_Result = Nothing
                            Select Case CInt(FrmMain.txt_Diameter.Text)
                                Case 12, 15, 18, 21, 24, 30, 36, 42
                                    Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                    Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                    Sendback.ServiceLife = 0
                                    Sendback.Passed_Structural = False
                                ' 10-gage spiral rib covers 48 through 66 inches. 66 gets the
                                ' warning, and other sizes clear it.
                                Case 48, 54, 60, 66
                                    Sendback.Gage = i
                                    Sendback.ServiceLife = Calculate_ServiceLife(i)
                                    Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                    If CInt(FrmMain.txt_Diameter.Text) = 66 Then
                                        Sendback.Structural_Warning = SRAP_DR
                                    Else : Sendback.Structural_Warning = Nothing
                                    End If
                                    Sendback.Passed_Structural = True
                                Case Is > 66
                                    Sendback.Pipe_Result = "NOT SUITABLE in this size"
                                    Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                    Sendback.Passed_Structural = False
                                Case Else
                                    Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                    Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                    Sendback.Passed_Structural = False
                            End Select
                        Case 8
                            Sendback.Pipe_Result = Nothing
                            Select Case CInt(FrmMain.txt_Diameter.Text)
                                ' No diameter passes at 8 gage in spiral rib: the listed sizes are
                                ' not suitable and anything else is unavailable, so reaching 8
                                ' gage always ends in failure.
                                Case 12, 15, 18, 21, 24, 30, 36, 42, 48, 54, 60, 66, 72, 78, 84, 90, 96
                                    Sendback.Pipe_Result = "NOT SUITABLE in this size"
                                    Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                    Sendback.Passed_Structural = False
                                Case Else
                                    Sendback.Pipe_Result = "UNAVAILABLE in this size"
                                    Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                    Sendback.Passed_Structural = False
                            End Select
                        Case Else
                            ' After 8 gage, i becomes 6 and the loop exits. A starting gage
                            ' outside the table exits on the first pass without any lookup.
                            Exit Do
                    End Select
                    ' Subtracting 2 moves to the next thicker gage in the order 16, 14, 12, 10, 8.
                    i -= 2
                Loop
                ' Returned whether or not a gage passed. On failure Gage is left at the
                ' environmental gage, so callers must read Passed_Structural.
                Return Sendback
#End Region

#Region "CAP Only"
            Case False
                'NON-MANNINGS
                'CAP Only
                Sendback.Pipe_Type = "Aluminum"
                ' CAP sizes depend on the corrugation profile in FrmMain.Pitch, and only the two
                ' profiles below have tables.
                Sendback.Structural_Type = "CAP"

                Select Case FrmMain.Pitch
                    Case Corrugation_Pitch.Two_Point_Sixty_Seven_By_Point_Five
                        ' Same thicker-gage walk as the spiral-rib branch, over the 2-2/3 x 1/2
                        ' table.
                        Dim i As Integer = CInt(Sendback.Gage)
                        Do Until Sendback.Passed_Structural
                            Select Case i
                                Case 16
                                    Sendback.Pipe_Result = Nothing
                                    Select Case CInt(FrmMain.txt_Diameter.Text)
                                        ' 16 gage covers 12 through 30 inches, and 30 carries the
                                        ' DR warning.
                                        Case 12, 15, 18, 21, 24
                                            Sendback.Gage = i
                                            Sendback.ServiceLife = Calculate_ServiceLife(i)
                                            Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                            Sendback.Passed_Structural = True
                                        Case 30
                                            Sendback.Gage = i
                                            Sendback.ServiceLife = Calculate_ServiceLife(i)
                                            Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                            Sendback.Structural_Warning = DR
                                            Sendback.Passed_Structural = True
                                        ' These sizes are marked not suitable and retried at
                                        ' thicker gages. Sizes off the list are unavailable.
                                        Case 36, 42, 48, 54, 60, 66, 72
                                            Sendback.Pipe_Result = "2-2/3 x 1/2 in. NOT SUITABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                        Case Else
                                            Sendback.Pipe_Result = "2-2/3 x 1/2 UNAVAILABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                    End Select
                                Case 14
                                    Sendback.Pipe_Result = Nothing
                                    Select Case CInt(FrmMain.txt_Diameter.Text)
                                        ' 14 gage extends coverage to 36 inches, which carries the
                                        ' DR warning.
                                        Case 12, 15, 18, 21, 24, 30
                                            Sendback.Gage = i
                                            Sendback.ServiceLife = Calculate_ServiceLife(i)
                                            Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                            Sendback.Passed_Structural = True
                                        Case 36
                                            Sendback.Gage = i
                                            Sendback.ServiceLife = Calculate_ServiceLife(i)
                                            Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                            Sendback.Structural_Warning = DR
                                            Sendback.Passed_Structural = True
                                        Case 42, 48, 54, 60, 66, 72
                                            Sendback.Pipe_Result = "2-2/3 x1/2 in. NOT SUITABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                        Case Else
                                            Sendback.Pipe_Result = "2-2/3 x 1/2 UNAVAILABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                    End Select
                                Case 12
                                    Sendback.Pipe_Result = Nothing
                                    Select Case CInt(FrmMain.txt_Diameter.Text)
                                        ' Reached only when the walk starts at 12 gage. A 15-inch
                                        ' pipe in that case fails outright, because 10 and 8 gage
                                        ' also start at larger sizes.
                                        Case 12, 15
                                            Sendback.Pipe_Result = "2-2/3 x 1/2 UNAVAILABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                        Case 18, 21, 24, 30, 36, 42, 48
                                            Sendback.Gage = i
                                            Sendback.ServiceLife = Calculate_ServiceLife(i)
                                            Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                            Sendback.Passed_Structural = True
                                        Case 54, 60, 66, 72
                                            Sendback.Pipe_Result = "2-2/3 x1/2 in. NOT SUITABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                        Case Else
                                            Sendback.Pipe_Result = "2-2/3 x 1/2 UNAVAILABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                    End Select
                                Case 10
                                    Sendback.Pipe_Result = Nothing
                                    Select Case CInt(FrmMain.txt_Diameter.Text)
                                        Case 12, 15, 18, 21, 24, 30
                                            Sendback.Pipe_Result = "2-2/3 x 1/2 UNAVAILABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                        ' 10 gage covers 36 through 54 inches.
                                        Case 36, 42, 48, 54
                                            Sendback.Gage = i
                                            Sendback.ServiceLife = Calculate_ServiceLife(i)
                                            Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                            Sendback.Passed_Structural = True
                                        Case 60, 66, 72
                                            Sendback.Pipe_Result = "2-2/3 x1/2 in. NOT SUITABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                        Case Else
                                            Sendback.Pipe_Result = "2-2/3 x 1/2 UNAVAILABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                    End Select
                                Case 8
                                    Sendback.Pipe_Result = Nothing
                                    Select Case CInt(FrmMain.txt_Diameter.Text)
                                        Case 12, 15, 18, 21, 24, 30, 36, 42
                                            Sendback.Pipe_Result = "2-2/3 x 1/2 UNAVAILABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                        ' 8 gage covers only 48 and 54 inches. Sizes 60 through 72
                                        ' are not suitable at every gage in this profile, so they
                                        ' always end with the not-suitable message.
                                        Case 48, 54
                                            Sendback.Gage = i
                                            Sendback.ServiceLife = Calculate_ServiceLife(i)
                                            Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                            Sendback.Passed_Structural = True
                                        Case 60, 66, 72
                                            Sendback.Pipe_Result = "2-2/3 x1/2 in. NOT SUITABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                        Case Else
                                            Sendback.Pipe_Result = "2-2/3 x 1/2 UNAVAILABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                    End Select
                                Case Else
                                    ' After 8 gage, or for a starting gage outside the table, the
                                    ' walk stops.
                                    Exit Do
                            End Select
                            i -= 2
                        Loop
                        ' Returned on a pass or after the gages are exhausted, with
                        ' Passed_Structural telling which.
                        Return Sendback

                    Case Corrugation_Pitch.Three_By_One

#Region "3 x 1"
                        ' Same walk over the 3 x 1 table. No gage takes diameters below 36 inches,
                        ' and 10 and 8 gage start at 48 and 66 inches. For example, a 42-inch pipe
                        ' starting at 10 gage fails at both 10 and 8 gage.
                        Dim i As Integer = CInt(Sendback.Gage)
                        Do Until Sendback.Passed_Structural
                            Select Case i
                                Case 16
                                    Sendback.Pipe_Result = Nothing
                                    Select Case CInt(FrmMain.txt_Diameter.Text)
                                        Case 36, 42, 48, 54, 60, 66
                                            Sendback.Gage = i
                                            Sendback.ServiceLife = Calculate_ServiceLife(i)
                                            Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                            Sendback.Passed_Structural = True
                                        ' Upper limits grow with thickness: 66 inches at 16 gage,
                                        ' 78 at 14, 96 at 12, and 102 at 10 and 8.
                                        Case Is > 66
                                            Sendback.Pipe_Result = "3 x 1 in. NOT SUITABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                        Case Else
                                            Sendback.Pipe_Result = "3 x 1 in. UNAVAILABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                    End Select
                                Case 14
                                    Sendback.Pipe_Result = Nothing
                                    Select Case CInt(FrmMain.txt_Diameter.Text)
                                        Case 36, 42, 48, 54, 60, 66, 72, 78
                                            Sendback.Gage = i
                                            Sendback.ServiceLife = Calculate_ServiceLife(i)
                                            Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                            Sendback.Passed_Structural = True
                                        Case Is > 78
                                            Sendback.Pipe_Result = "3 x 1 in. NOT SUITABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                        Case Else
                                            Sendback.Pipe_Result = "3 x 1 in. UNAVAILABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                    End Select
                                Case 12
                                    Sendback.Pipe_Result = Nothing
                                    Select Case CInt(FrmMain.txt_Diameter.Text)
                                        Case 36, 42, 48, 54, 60, 66, 72, 78, 84, 90, 96
                                            Sendback.Gage = i
                                            Sendback.ServiceLife = Calculate_ServiceLife(i)
                                            Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                            Sendback.Passed_Structural = True
                                        Case Is > 96
                                            Sendback.Pipe_Result = "3 x 1 in. NOT SUITABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                        Case Else
                                            Sendback.Pipe_Result = "3 x 1 in. UNAVAILABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                    End Select
                                Case 10
                                    Sendback.Pipe_Result = Nothing
                                    Select Case CInt(FrmMain.txt_Diameter.Text)
                                        Case 48, 54, 60, 66, 72, 78, 84, 90, 96, 102
                                            Sendback.Gage = i
                                            Sendback.ServiceLife = Calculate_ServiceLife(i)
                                            Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                            Sendback.Passed_Structural = True
                                        Case Is > 102
                                            Sendback.Pipe_Result = "3 x 1 in. NOT SUITABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                        Case Else
                                            Sendback.Pipe_Result = "3 x 1 in. UNAVAILABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                    End Select
                                Case 8
                                    Sendback.Pipe_Result = Nothing
                                    Select Case CInt(FrmMain.txt_Diameter.Text)
                                        Case 66, 72, 78, 84, 90, 96, 102
                                            Sendback.Gage = i
                                            Sendback.ServiceLife = Calculate_ServiceLife(i)
                                            Sendback.Structural_Dimension = FrmMain.txt_Diameter.Text
                                            Sendback.Passed_Structural = True
                                        ' Beyond 102 inches no gage passes, so these diameters
                                        ' always end with the 3 x 1 not-suitable message.
                                        Case Is > 102
                                            Sendback.Pipe_Result = "3 x 1 in. NOT SUITABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                        Case Else
                                            Sendback.Pipe_Result = "3 x 1 in. UNAVAILABLE"
                                            Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                                            Sendback.Passed_Structural = False
                                    End Select
                                Case Else
                                    Exit Do
                            End Select
                            i -= 2
                        Loop
                        ' Returned on a pass or after the gages are exhausted.
                        Return Sendback

#End Region

                End Select
#End Region

            Case Else
                'NO CASES MET
                Sendback.Pipe_Result = "UNAVAILABLE in this size"
                Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                Sendback.Structural_Type = "CAP/SRAP"
                Sendback.Passed_Structural = False
        End Select
        ' Reached only when Mannings is False and FrmMain.Pitch is neither of the two handled
        ' profiles. The gage is cleared and the record is marked unavailable.
        Sendback.Gage = Nothing
        Sendback.Pipe_Result = "UNAVAILABLE in this size"
        ' The message is built before the next line resets Structural_Type, so it begins with
        ' "CAP", while the returned type reads "CAP/SRAP".
        Sendback.MessageBoxText = Sendback.Structural_Type & " " & Sendback.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
        Sendback.Structural_Type = "CAP/SRAP"
        Sendback.Passed_Structural = False
        Return Sendback
    End Function
#End Region

End Class
