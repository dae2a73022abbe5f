''' <summary>
''' Rates ASTM F-949 polyvinyl chloride pipe from FrmMain's requested life, diameter and structural
''' box, returning an Environmental_Results. Requests up to 100 years are accepted for any whole
''' diameter from 12 through 36, each with a 0.25-inch wall and a reported 100-year life. Smaller or
''' larger sizes are unavailable, and longer requests fail without a size check.
''' </summary>
Public Class PVC
    Public Shared Function Gage_Calculations() As Environmental_Results
        Dim Results As New Environmental_Results
        Dim NumericServiceLife As Integer = 100
        Results.Pipe_Type = "Polyvinyl Chloride, ASTM F-949"
        Results.Structural_Type = "PVC"

        If CInt(FrmMain.ServiceLifeSelector.Text) <= NumericServiceLife Then

            Select Case CInt(FrmMain.txt_Diameter.Text)
                Case Is < 12
                    Results.Passed_Environmental = False
                    Results.Pipe_Result = "UNAVAILABLE in this size"
                    Results.MessageBoxText = Results.Structural_Type & " " & Results.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                    Return Results

                ' The range is inclusive and continuous, so sizes such as 20 or 33 are accepted as
                ' well as the usual steps.
                Case 12 To 36
                    Results.Passed_Environmental = True
                    Results.Passed_Structural = True
                    Results.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                    Results.ServiceLife = NumericServiceLife
                    Results.GageInches = 0.25
                    ' Minimum cover is checked first, and the maximum is checked only when the
                    ' minimum passed.
                    If FrmMain.StructuralCheck.Checked = True Then
                        Cover.Check_Min(Results)
                        If Results.Passed_Cover = True Then
                            Cover.Check_Max(Results)
                        End If
                    End If
                    Return Results


                Case Else
                    Results.Passed_Environmental = False
                    Results.Pipe_Result = "UNAVAILABLE in this size"
                    Results.MessageBoxText = Results.Structural_Type & " " & Results.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                    Return Results
            End Select


        Else
            Results.Passed_Environmental = False
            Results.Pipe_Result = "CANNOT be used"
            Results.MessageBoxText = Results.Structural_Type & " " & Results.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
            Return Results
        End If
    End Function
End Class
