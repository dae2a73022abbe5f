''' <summary>
''' Rates class II high-density polyethylene pipe from the requested service life, diameter and
''' structural-check choice on FrmMain, returning one Environmental_Results. A requested life above
''' 100 years fails at once. Otherwise the rounded diameter picks one of nine fixed sizes, each with
''' its own wall thickness in inches, and any other size is reported as unavailable. Accepted sizes
''' always report a 100-year life. When the structural box is ticked, they run the minimum cover
''' check and then, only if that passed, the maximum cover check on the same object. Non-numeric
''' form text makes CInt throw, and with no Try here the exception reaches the caller.
''' </summary>
Public Class HDPE_Cl_II
    Public Shared Function Gage_Calculations() As Environmental_Results
        Dim Results As New Environmental_Results
        ' Upper bound on the requested service life this pipe can meet. It is also the life
        ' reported for every accepted size, so a request of 75 still yields 100.
        Dim NumericServiceLife As Integer = 100
        Results.Pipe_Type = "High Density Polyethylene, CL  II"
        Results.Structural_Type = "HDPE"

        ' The comparison is inclusive: a request of exactly 100 goes on to the size table, while
        ' 101 goes to the "CANNOT be used" branch.
        If CInt(FrmMain.ServiceLifeSelector.Text) <= NumericServiceLife Then


            ' CInt rounds the diameter text to the nearest whole number, with halves going to the
            ' even neighbour, so "12.4" and "12.5" both match Case 12 while "13" falls to Case
            ' Else.
            Select Case CInt(FrmMain.txt_Diameter.Text)
                Case 12
                    Results.Passed_Environmental = True
                    Results.Passed_Structural = True
                    ' Stores the rounded integer rather than the typed text, so the cover checks
                    ' see 12 even when "12.4" was entered.
                    Results.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                    Results.ServiceLife = NumericServiceLife
                    Results.GageInches = 0.0937
                    ' The note depends on the requested life, not the reported one, so a request
                    ' of 50 years leaves it unset while 51 through 100 attach it.
                    If CInt(FrmMain.ServiceLifeSelector.Text) > 50 Then
                        Results.Environmental_SpecialNote = Common.HDPE_Cl_II
                    End If
                    ' Check_Max runs only after Check_Min has set Passed_Cover to True, so a
                    ' failed minimum-cover result is never followed by the maximum check. With the
                    ' box unticked neither check runs.
                    If FrmMain.StructuralCheck.Checked = True Then
                        Cover.Check_Min(Results)
                        If Results.Passed_Cover = True Then
                            Cover.Check_Max(Results)
                        End If
                    End If
                    ' Each case returns directly, so a listed size never reaches the code after
                    ' the Select.
                    Return Results

                Case 15
                    Results.Passed_Environmental = True
                    Results.Passed_Structural = True
                    Results.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                    Results.ServiceLife = NumericServiceLife
                    Results.GageInches = 0.11
                    If CInt(FrmMain.ServiceLifeSelector.Text) > 50 Then
                        Results.Environmental_SpecialNote = Common.HDPE_Cl_II
                    End If
                    If FrmMain.StructuralCheck.Checked = True Then
                        Cover.Check_Min(Results)
                        If Results.Passed_Cover = True Then
                            Cover.Check_Max(Results)
                        End If
                    End If
                    Return Results

                Case 18
                    Results.Passed_Environmental = True
                    Results.Passed_Structural = True
                    Results.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                    Results.ServiceLife = NumericServiceLife
                    Results.GageInches = 0.15
                    If CInt(FrmMain.ServiceLifeSelector.Text) > 50 Then
                        Results.Environmental_SpecialNote = Common.HDPE_Cl_II
                    End If
                    If FrmMain.StructuralCheck.Checked = True Then
                        Cover.Check_Min(Results)
                        If Results.Passed_Cover = True Then
                            Cover.Check_Max(Results)
                        End If
                    End If
                    Return Results
                Case 24
                    Results.Passed_Environmental = True
                    Results.Passed_Structural = True
                    Results.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                    Results.ServiceLife = NumericServiceLife
                    Results.GageInches = 0.1525
                    If CInt(FrmMain.ServiceLifeSelector.Text) > 50 Then
                        Results.Environmental_SpecialNote = Common.HDPE_Cl_II
                    End If
                    If FrmMain.StructuralCheck.Checked = True Then
                        Cover.Check_Min(Results)
                        If Results.Passed_Cover = True Then
                            Cover.Check_Max(Results)
                        End If
                    End If
                    Return Results
                Case 30
                    Results.Passed_Environmental = True
                    Results.Passed_Structural = True
                    Results.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                    Results.ServiceLife = NumericServiceLife
                    Results.GageInches = 0.1955
                    If CInt(FrmMain.ServiceLifeSelector.Text) > 50 Then
                        Results.Environmental_SpecialNote = Common.HDPE_Cl_II
                    End If
                    If FrmMain.StructuralCheck.Checked = True Then
                        Cover.Check_Min(Results)
                        If Results.Passed_Cover = True Then
                            Cover.Check_Max(Results)
                        End If
                    End If
                    Return Results

                Case 36
                    Results.Passed_Environmental = True
                    Results.Passed_Structural = True
                    Results.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                    Results.ServiceLife = NumericServiceLife
                    Results.GageInches = 0.2085
                    If CInt(FrmMain.ServiceLifeSelector.Text) > 50 Then
                        Results.Environmental_SpecialNote = Common.HDPE_Cl_II
                    End If
                    If FrmMain.StructuralCheck.Checked = True Then
                        Cover.Check_Min(Results)
                        If Results.Passed_Cover = True Then
                            Cover.Check_Max(Results)
                        End If
                    End If
                    Return Results

                ' For example, "41.6" rounds to 42 and lands here with a 0.178-inch wall.
                Case 42
                    Results.Passed_Environmental = True
                    Results.Passed_Structural = True
                    Results.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                    Results.ServiceLife = NumericServiceLife
                    Results.GageInches = 0.178
                    If CInt(FrmMain.ServiceLifeSelector.Text) > 50 Then
                        Results.Environmental_SpecialNote = Common.HDPE_Cl_II
                    End If
                    If FrmMain.StructuralCheck.Checked = True Then
                        Cover.Check_Min(Results)
                        If Results.Passed_Cover = True Then
                            Cover.Check_Max(Results)
                        End If
                    End If
                    Return Results

                Case 48
                    Results.Passed_Environmental = True
                    Results.Passed_Structural = True
                    Results.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                    Results.ServiceLife = NumericServiceLife
                    Results.GageInches = 0.293
                    If CInt(FrmMain.ServiceLifeSelector.Text) > 50 Then
                        Results.Environmental_SpecialNote = Common.HDPE_Cl_II
                    End If
                    If FrmMain.StructuralCheck.Checked = True Then
                        Cover.Check_Min(Results)
                        If Results.Passed_Cover = True Then
                            Cover.Check_Max(Results)
                        End If
                    End If
                    Return Results

                ' Sixty is the largest listed size; 54, 66 or any other unlisted value goes to
                ' Case Else.
                Case 60
                    Results.Passed_Environmental = True
                    Results.Passed_Structural = True
                    Results.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                    Results.ServiceLife = NumericServiceLife
                    Results.GageInches = 0.249
                    If CInt(FrmMain.ServiceLifeSelector.Text) > 50 Then
                        Results.Environmental_SpecialNote = Common.HDPE_Cl_II
                    End If
                    If FrmMain.StructuralCheck.Checked = True Then
                        Cover.Check_Min(Results)
                        If Results.Passed_Cover = True Then
                            Cover.Check_Max(Results)
                        End If
                    End If
                    Return Results


                ' This failure leaves Passed_Structural, Structural_Dimension, ServiceLife and
                ' GageInches unset, and no cover check runs.
                Case Else
                    Results.Passed_Environmental = False
                    Results.Pipe_Result = "UNAVAILABLE in this size"
                    ' The doubled quote inside the string literal emits one inch mark, so diameter
                    ' 20 gives "HDPE unavailable in this size. Diameter = 20"."
                    Results.MessageBoxText = Results.Structural_Type & " " & Results.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
                    Return Results
            End Select

        Else
            ' Reached when the requested life exceeds 100. The diameter is neither checked nor
            ' converted, but the message still quotes the typed diameter text.
            Results.Passed_Environmental = False
            Results.Pipe_Result = "CANNOT be used"
            Results.MessageBoxText = Results.Structural_Type & " " & Results.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
            Return Results
        End If

    End Function

End Class
