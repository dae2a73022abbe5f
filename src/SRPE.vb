''' <summary>
''' Rates steel-reinforced polyethylene pipe. Requests up to 100 years go on to a chemistry test and
''' a size list, while longer ones fail outright. The chemistry test alone sets Passed_Environmental
''' and the size list sets the structural result, so an accepted size can come back structurally
''' passed but environmentally failed.
''' </summary>
Public Class SRPE
    Public Shared Function Gage_Calculations() As Environmental_Results
        Dim Results As New Environmental_Results
        Dim NumericServiceLife As Integer = 100
        Results.Pipe_Type = "Steel Reinforced Polyethylene Pipe"
        Results.Structural_Type = "SRPE"

        If CInt(FrmMain.ServiceLifeSelector.Text) <= NumericServiceLife Then
            ' All four texts are converted before the size is checked, so bad chemistry text
            ' throws to the caller even for an unavailable diameter.
            Dim DblpH As Double = CDbl(FrmMain.txt_pH.Text)
            Dim DblRes As Double = CDbl(FrmMain.txt_Resistivity.Text)
            Dim DblChlorides As Double = CDbl(FrmMain.txt_Chlorides.Text)
            Dim DblSulfates As Double = CDbl(FrmMain.txt_Sulfates.Text)

            ' All three limits must hold: resistivity 1500, chlorides 200 and pH 6 pass, but a pH
            ' of 5.4 alone makes the test fail.
            If DblRes >= 1000 And DblChlorides <= 300 And
            DblpH >= 5.5 Then

                Results.Passed_Environmental = True
            Else
                Results.Passed_Environmental = False
            End If

            Select Case CInt(FrmMain.txt_Diameter.Text)
                ' Accepts every whole size from 30 to 72 plus 84, 96, 108 and 120; sizes such as
                ' 78 or 90 fall to Case Else.
                Case 30 To 72, 84, 96, 108, 120
                    Results.Passed_Structural = True
                    Results.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
                    Results.ServiceLife = NumericServiceLife
                    Results.GageInches = 0.0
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
