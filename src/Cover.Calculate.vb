Partial Public Class Cover
    ''' <summary>
    ''' Returns cover as an Integer. Nothing clamps the result, so it goes negative when the pipe
    ''' dimensions plus pavement exceed the base cover.
    ''' </summary>
    Public Shared Function Calculate_Cover(ByVal pavement_type As String, ByVal pipe_type As String, ByVal base_cover As String, ByVal p_cover As String, ByVal Sendback As Environmental_Results) As Integer
        Dim L_Cover As Integer
        Dim Base_Cover_Int As Integer
        Dim Pavement_Cover_Int As Integer
        ' CInt rounds half to even, so "12.5" becomes 12 and "13.5" becomes 14. Non-numeric text
        ' throws.
        Base_Cover_Int = CInt(base_cover)
        Pavement_Cover_Int = CInt(p_cover)
        Select Case pavement_type
            Case Is = "Rigid Pavement"
                Select Case pipe_type
                    Case Is = "Rigid"
                        ' For example, base 48, dimension 24, gage 1 and pavement 8 gives 48 - 25
                        ' - 8 = 15.
                        L_Cover = Base_Cover_Int - (Sendback.Structural_Dimension + Sendback.GageInches) - Pavement_Cover_Int
                        Exit Select

                    Case Is = "Flex"
                        'NOTE: Normally you would use thickness, not rise, to calculate cover,
                        'however, due to the dimension of the COLLAR tensile, compressive,
                        'and equivalent stresses APPEAR to become excessive, using
                        'thickness as an input parameter.  Even though the outer diameter is only slightly larger,
                        'STRESSES ARE MAGNIFIED.  If you use rise instead, you will get rise as
                        'the answer with no concern for stresses.

                        L_Cover = Base_Cover_Int - (Sendback.Structural_Dimension)

                        Exit Select

                End Select
            Case Is = "Flexible Pavement", "Unpaved"
                'FLEXIBLE PAVEMENT PLUS ANY BACKFILL SURROUNDING THE PIPE,
                'UNPAVED (GRAVEL ROAD) COVER CONSISTS OF NONE AT THIS TIME

                Select Case pipe_type
                    Case Is = "Rigid"
                        ' Pavement thickness is not subtracted here, so the same inputs give 48 -
                        ' 25 = 23.
                        L_Cover = Base_Cover_Int - (Sendback.Structural_Dimension + Sendback.GageInches)
                        Exit Select

                    Case Is = "Flex"
                        ' Gage is not subtracted for a flexible pipe, but pavement thickness is.
                        L_Cover = Base_Cover_Int - Sendback.Structural_Dimension - Pavement_Cover_Int
                        Exit Select

                End Select
            ' An unknown pavement type returns 0, the same as zero cover. An unknown pipe type
            ' also leaves the default 0.
            Case Else
                L_Cover = 0

        End Select

        Return L_Cover
    End Function

    ''' <summary>
    ''' Same cases as Calculate_Cover, but keeps fractional inches instead of rounding the inputs.
    ''' </summary>
    Public Shared Function Calculate_Cover_Decimal(ByVal pavement_type As String, ByVal pipe_type As String, ByVal base_cover As String, ByVal p_cover As String, ByVal Sendback As Environmental_Results) As Decimal
        Dim L_Cover As Decimal
        Dim Base_Cover_Int As Decimal
        Dim Pavement_Cover_Int As Decimal

        Base_Cover_Int = Convert.ToDecimal(base_cover)
        Pavement_Cover_Int = Convert.ToDecimal(p_cover)

        Select Case pavement_type
            Case Is = "Rigid Pavement"
                Select Case pipe_type
                    Case Is = "Rigid"
                        ' This result passes through Single, so only about seven significant
                        ' digits survive.
                        L_Cover = CDec(CSng(Base_Cover_Int) - (CSng(Sendback.Structural_Dimension) + Sendback.GageInches) - CSng(Pavement_Cover_Int))
                        Exit Select

                    Case Is = "Flex"
                        'NOTE: Normally you would use thickness, not rise, to calculate cover,
                        'however, due to the dimension of the COLLAR tensile, compressive,
                        'and equivalent stresses APPEAR to become excessive, using
                        'thickness as an input parameter.  Even though the outer diameter is only slightly larger,
                        'STRESSES ARE MAGNIFIED.  If you use rise instead, you will get rise as
                        'the answer with no concern for stresses.

                        L_Cover = Base_Cover_Int - (Sendback.Structural_Dimension)

                        Exit Select

                End Select
            Case Is = "Flexible Pavement", "Unpaved"
                'FLEXIBLE PAVEMENT PLUS ANY BACKFILL SURROUNDING THE PIPE,
                'UNPAVED (GRAVEL ROAD) COVER CONSISTS OF NONE AT THIS TIME

                Select Case pipe_type
                    Case Is = "Rigid"
                        L_Cover = Base_Cover_Int - CDec(Sendback.Structural_Dimension + Sendback.GageInches)
                        Exit Select

                    Case Is = "Flex"
                        L_Cover = Base_Cover_Int - Sendback.Structural_Dimension - Pavement_Cover_Int
                        Exit Select

                End Select
            Case Else
                L_Cover = 0

        End Select

        Return L_Cover
    End Function

    ''' <summary>
    ''' Maximum-cover check, run after Check_Min has passed. Cover_Max gets the largest height of
    ''' fill over the pipe, in inches, and Passed_Cover turns False when the same computed cover
    ''' that Check_Min tests lies above it. A type with no maximum named here passes.
    ''' </summary>
    Public Shared Function Check_Max(Sendback As Environmental_Results) As Environmental_Results
        Dim Feet_Times_Diameter As Single
        Select Case Sendback.Structural_Type
            Case "CASP", "CSP"
                ' NCSPA Corrugated Steel Pipe Design Manual, height of cover limits for HS-20 live
                ' load, 2-2/3 x 1/2 in. corrugations: each gage's maximum fill in feet is this
                ' constant over the diameter in inches (16 ga at 12 in. is 199 ft).
                If FrmMain.Pitch <> Corrugation_Pitch.Two_Point_Sixty_Seven_By_Point_Five Then Return Sendback
                Select Case Sendback.Gage
                    Case 16 : Feet_Times_Diameter = 2388
                    Case 14 : Feet_Times_Diameter = 2976
                    Case 12 : Feet_Times_Diameter = 4164
                    Case 10 : Feet_Times_Diameter = 5364
                    Case 8 : Feet_Times_Diameter = 6552
                    Case Else : Return Sendback
                End Select
            Case Else
                Return Sendback
        End Select
        Sendback.Cover_Max = Int(Feet_Times_Diameter / CInt(FrmMain.txt_Diameter.Text)) * 12
        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) > Sendback.Cover_Max Then
            Sendback.Passed_Cover = False
        End If
        Return Sendback
    End Function
End Class
