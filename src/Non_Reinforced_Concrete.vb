''' <summary>
''' Rates non-reinforced concrete pipe by estimating its service life from the sulfate and pH text
''' on FrmMain and comparing that estimate with the requested life. Diameters above 36 are rejected
''' before the estimate is used. Passing sizes get a wall thickness from an If chain and a life
''' capped at 360. When the structural box is ticked, they also run the minimum and then the maximum
''' cover checks. Any exception inside, including one from unparseable input, becomes a "CANNOT be
''' used" result.
''' </summary>
Public Class Non_Reinforced_Concrete
    Public Shared Function Gage_Calculations() As Environmental_Results
        Dim Results As New Environmental_Results

        Results.Pipe_Type = "Non-Reinforced Concrete"
        Results.Structural_Type = "NRCP"

        Try
            ' Estimated life = 364.49 - 0.00294 × sulfates - 4.22e10 × pH^-14.1, rounded by CInt.
            ' With sulfates 1000 and pH 7 the pH term is about 0.05, giving 361.50 → 361; with
            ' sulfates 0 and pH 4 it is about 137, giving about 228. A pH of 0 makes the power
            ' infinite, and CInt then throws into the Catch.
            Results.ServiceLife = CInt((364.49 - (0.00294 *
                                                CDbl(FrmMain.txt_Sulfates.Text)) - (4.22 * 10 ^ 10) *
                                                CDbl(FrmMain.txt_pH.Text) ^ -14.1))
            ' Uses CDbl, so "36.4" is not over 36 and continues, while the CInt below rounds it to
            ' 36 for the table.
            If CDbl(FrmMain.txt_Diameter.Text) > 36 Then
                Results.Passed_Environmental = False
                Results.Pipe_Result = "UNAVAILABLE in this size"
                Results.MessageBoxText = Results.Structural_Type & " " & Results.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                Return Results
            ElseIf Results.ServiceLife >= CInt(FrmMain.ServiceLifeSelector.Text) Then
                Results.Passed_Environmental = True
                Results.Passed_Structural = True
                Results.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)

                If Results.ServiceLife > 360 Then
                    Results.ServiceLife = 360
                End If

                ' Sizes up to 36 that are absent from this chain, such as 20, are unavailable.
                If Results.Structural_Dimension = 12 Then
                    Results.GageInches = 2.0
                ElseIf Results.Structural_Dimension = 15 Then
                    Results.GageInches = 2.25
                ElseIf Results.Structural_Dimension = 18 Then
                    Results.GageInches = 2.5
                ElseIf Results.Structural_Dimension = 24 Then
                    Results.GageInches = 3.0
                ElseIf Results.Structural_Dimension = 30 Then
                    Results.GageInches = 3.5
                ElseIf Results.Structural_Dimension = 36 Then
                    Results.GageInches = 4.0
                ElseIf Results.Structural_Dimension = 42 Then
                    Results.GageInches = 4.5
                ElseIf Results.Structural_Dimension = 48 Then
                    Results.GageInches = 5.0
                ElseIf Results.Structural_Dimension = 54 Then
                    Results.GageInches = 5.5
                ElseIf Results.Structural_Dimension = 60 Then
                    Results.GageInches = 6.0
                ElseIf Results.Structural_Dimension = 66 Then
                    Results.GageInches = 6.5
                ElseIf Results.Structural_Dimension = 72 Then
                    Results.GageInches = 7.0
                ElseIf Results.Structural_Dimension = 78 Then
                    Results.GageInches = 7.5
                ElseIf Results.Structural_Dimension = 84 Then
                    Results.GageInches = 8.0
                ElseIf Results.Structural_Dimension = 90 Then
                    Results.GageInches = 8.5
                ElseIf Results.Structural_Dimension = 96 Then
                    Results.GageInches = 9.0
                ElseIf Results.Structural_Dimension = 102 Then
                    Results.GageInches = 9.5
                ElseIf Results.Structural_Dimension = 108 Then
                    Results.GageInches = 10.0
                ElseIf Results.Structural_Dimension = 114 Then
                    Results.GageInches = 10.5
                ElseIf Results.Structural_Dimension = 120 Then
                    Results.GageInches = 11.0
                Else
                    ' Sizes up to 36 that are not in the chain end here with both pass flags
                    ' cleared, after the earlier step had set them True.
                    Results.GageInches = 0.0
                    Results.Passed_Environmental = False
                    Results.Passed_Structural = False
                    Results.Pipe_Result = "UNAVAILABLE in this size"
                    Results.MessageBoxText = Results.Structural_Type & " " & Results.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                    Return Results
                End If

                ' Cover checks run only for a listed size and only in this order; an exception
                ' thrown by either is also caught below.
                If FrmMain.StructuralCheck.Checked = True Then
                    Cover.Check_Min(Results)
                    If Results.Passed_Cover = True Then
                        Cover.Check_Max(Results)
                    End If
                End If
                Return Results
            Else
                ' Reached when the estimate falls short of the requested life, for instance 228
                ' against a request of 250.
                Results.Passed_Environmental = False
                Results.Pipe_Result = "CANNOT be used"
                Results.MessageBoxText = Results.Structural_Type & " " & Results.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                Return Results
            End If
        Catch ex As Exception
            Results.Passed_Environmental = False
            Results.Pipe_Result = "CANNOT be used"
            Results.MessageBoxText = Results.Structural_Type & " " & Results.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
            Return Results
        End Try
    End Function
End Class
