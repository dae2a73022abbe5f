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
                        L_Cover = CDec(CSng(Base_Cover_Int) - (CSng(CDec(Sendback.Structural_Dimension)) + Sendback.GageInches) - CSng(Pavement_Cover_Int))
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
End Class
