Public Class HDPE_Cl_I
   Public Shared Function Gage_Calculations() As Environmental_Results
        Dim Max_Result As New Environmental_Results
        ' Service life limit: a selected value up to and including 50 passes and 51 fails, and
        ' every passing result reports 50 rather than the selected value.
        Dim HDPE_CONTROL As Integer = 50

        Max_Result.Pipe_Type = "High Density Polyethylene, CL  I"
        Max_Result.Structural_Type = "HDPE"

        ' CInt rounds the text, so "50.4" becomes 50 and passes while "50.6" becomes 51 and fails;
        ' empty or non-numeric text throws InvalidCastException.
        If CInt(FrmMain.ServiceLifeSelector.Text) <= HDPE_CONTROL Then
            ' Only whole diameters of 18, 24, 30, 36, 42, 48 and 60 have a gage; a diameter such
            ' as 20 or 12 falls to Case Else.
            Select Case CInt(FrmMain.txt_Diameter.Text)
            Case 18
                Max_Result.Passed_Environmental = True
                Max_Result.Passed_Structural = True
                Max_Result.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                ' Reports the limit itself, so a selection of 25 still yields ServiceLife = 50.
                Max_Result.ServiceLife = HDPE_CONTROL

                ' Gage in inches for the 18 size; the other cases differ only in this value, and
                ' gages do not rise steadily with diameter, e.g. 42 gets 0.178, below the 0.2085
                ' of 36.
                Max_Result.GageInches = 0.15
                If FrmMain.StructuralCheck.Checked = True Then
                    ' A failed minimum cover check skips the maximum check, and an unticked
                    ' StructuralCheck skips both, leaving the cover fields untouched.
                    Cover.Check_Min(Max_Result)
                    If Max_Result.Passed_Cover = True Then
                        Cover.Check_Max(Max_Result)
                    End If
                End If
                Return Max_Result
            Case 24
                Max_Result.Passed_Environmental = True
                Max_Result.Passed_Structural = True
                Max_Result.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                Max_Result.ServiceLife = HDPE_CONTROL

                Max_Result.GageInches = 0.1525
                If FrmMain.StructuralCheck.Checked = True Then
                    Cover.Check_Min(Max_Result)
                    If Max_Result.Passed_Cover = True Then
                        Cover.Check_Max(Max_Result)
                    End If
                End If
                Return Max_Result
            Case 30
                Max_Result.Passed_Environmental = True
                Max_Result.Passed_Structural = True
                Max_Result.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                Max_Result.ServiceLife = HDPE_CONTROL

                Max_Result.GageInches = 0.1955
                If FrmMain.StructuralCheck.Checked = True Then
                    Cover.Check_Min(Max_Result)
                    If Max_Result.Passed_Cover = True Then
                        Cover.Check_Max(Max_Result)
                    End If
                End If
                Return Max_Result
            Case 36
                Max_Result.Passed_Environmental = True
                Max_Result.Passed_Structural = True
                Max_Result.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                Max_Result.ServiceLife = HDPE_CONTROL

                Max_Result.GageInches = 0.2085
                If FrmMain.StructuralCheck.Checked = True Then
                    Cover.Check_Min(Max_Result)
                    If Max_Result.Passed_Cover = True Then
                        Cover.Check_Max(Max_Result)
                    End If
                End If
                Return Max_Result
            Case 42
                Max_Result.Passed_Environmental = True
                Max_Result.Passed_Structural = True
                Max_Result.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                Max_Result.ServiceLife = HDPE_CONTROL

                Max_Result.GageInches = 0.178
                If FrmMain.StructuralCheck.Checked = True Then
                    Cover.Check_Min(Max_Result)
                    If Max_Result.Passed_Cover = True Then
                        Cover.Check_Max(Max_Result)
                    End If
                End If
                Return Max_Result
            Case 48
                Max_Result.Passed_Environmental = True
                Max_Result.Passed_Structural = True
                Max_Result.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                Max_Result.ServiceLife = HDPE_CONTROL

                Max_Result.GageInches = 0.293
                If FrmMain.StructuralCheck.Checked = True Then
                    Cover.Check_Min(Max_Result)
                    If Max_Result.Passed_Cover = True Then
                        Cover.Check_Max(Max_Result)
                    End If
                End If
                Return Max_Result
            Case 60
                Max_Result.Passed_Environmental = True
                Max_Result.Passed_Structural = True
                Max_Result.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                Max_Result.ServiceLife = HDPE_CONTROL

                Max_Result.GageInches = 0.249
                If FrmMain.StructuralCheck.Checked = True Then
                    Cover.Check_Min(Max_Result)
                    If Max_Result.Passed_Cover = True Then
                        Cover.Check_Max(Max_Result)
                    End If
                End If
                Return Max_Result
            Case Else
                ' Neither failure path sets Passed_Structural, GageInches or ServiceLife.
                Max_Result.Passed_Environmental = False
                Max_Result.Pipe_Result = "UNAVAILABLE in this size"
                ' ControlChars.Quote is the inch mark, giving for example: HDPE
                ' unavailable in this size. Diameter = 20".
                Max_Result.MessageBoxText = Max_Result.Structural_Type + " " + Max_Result.Pipe_Result.ToLower + ". Diameter = " + FrmMain.txt_Diameter.Text + ControlChars.Quote + "."
                Return Max_Result
            End Select
        Else
            ' A service life above 50 fails whatever the diameter, giving for example: HDPE cannot
            ' be used. Diameter = 24".
            Max_Result.Passed_Environmental = False
            Max_Result.Pipe_Result = "CANNOT be used"
            Max_Result.MessageBoxText = Max_Result.Structural_Type + " " + Max_Result.Pipe_Result.ToLower + ". Diameter = " + FrmMain.txt_Diameter.Text + ControlChars.Quote + "."
            Return Max_Result
        End If
    End Function

End Class
