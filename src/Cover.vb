Partial Public Class Cover
    ''' <summary>
    ''' Runs the minimum-cover check for the pipe in Sendback against the inputs currently on
    ''' FrmMain, then returns Sendback. Structural_Type picks the table, and gage, Pitch, diameter
    ''' and cover type pick the required cover in inches within it. Passed_Cover becomes True only
    ''' when the computed cover reaches the threshold of the matched row. Cover_Min, and for CAP,
    ''' CASP and CSP also Pipe_Result, are written only on a pass, so after a failure they still
    ''' hold whatever the caller passed in.
    ''' </summary>
    Public Shared Function Check_Min(Sendback As Environmental_Results) As Environmental_Results
        ' Structural_Type is matched as exact text, and each Case lists the codes that share one
        ' cover table.
        Select Case Sendback.Structural_Type
            ' Only the exact texts "NRCP" and "RCP" reach this row; text with a stray space, such
            ' as " RCP", falls to the final Case Else. FrmMain.Pitch and Sendback.Gage are never
            ' consulted here, and txt_Diameter is never converted, so an empty diameter box cannot
            ' throw an exception on this path.
            Case "NRCP", "RCP"
                ' NRCP and RCP read neither gage nor diameter, so the result depends only on cover
                ' type and computed cover.
                Select Case FrmMain.Select_Cover_Type.Text
                    ' Only the exact cover type text "Rigid Pavement" enters this row. Its
                    ' threshold of 9 is the lowest in Check_Min, since every other table starts at
                    ' 12 inches or more.
                    Case "Rigid Pavement"
                        ' The test uses Calculate_Cover_Decimal, while the value stored on the
                        ' next line comes from Calculate_Cover with the same arguments, so any
                        ' change to the arguments belongs in both calls. The test is >=, so a
                        ' result of exactly 9 passes.
                        If Calculate_Cover_Decimal(FrmMain.Select_Cover_Type.Text, "Rigid", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 9 Then
                            ' Cover_Min here receives the value Calculate_Cover returns rather
                            ' than the constant 9, unlike the table rows further down that store
                            ' the threshold itself.
                            Sendback.Cover_Min = Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Rigid", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback)
                            ' Cover_Min is written on the line above before the flag is set, so a
                            ' caller that sees Passed_Cover True can rely on Cover_Min coming from
                            ' this same run.
                            Sendback.Passed_Cover = True
                        Else
                            ' On a failure only the flag changes. For example, a decimal cover of
                            ' 8.5 lands here, and Cover_Min still carries whatever value Sendback
                            ' held when it was passed in.
                            Sendback.Passed_Cover = False
                        End If
                    ' Both texts share one row. A decimal cover of 10 shows the difference from
                    ' rigid pavement: it passes the row above but fails here, because 10 is below
                    ' 12.
                    Case "Flexible Pavement", "Unpaved"

                        ' Flexible pavement and unpaved share the 12-inch threshold, which is 3
                        ' inches more than rigid pavement needs.
                        If Calculate_Cover_Decimal(FrmMain.Select_Cover_Type.Text, "Rigid", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                            ' The same "Rigid" second argument as in the row above goes to both
                            ' calls. The only thing that separates this row from rigid pavement is
                            ' the threshold.
                            Sendback.Cover_Min = Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Rigid", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback)
                            ' The stored Cover_Min is the computed value and not 12. A computed
                            ' cover of 18 therefore puts 18 in Cover_Min.
                            Sendback.Passed_Cover = True
                        Else
                            ' Cover_Min is not cleared on this branch, so callers must check
                            ' Passed_Cover before they trust Cover_Min.
                            Sendback.Passed_Cover = False
                        End If
                End Select
            ' CAP is looked up by FrmMain.Pitch first, then gage, then diameter. Pitch 0 selects
            ' the 2-2/3 x 1/2 profile and Pitch 1 the 3 x 1 profile, and each profile has its own
            ' diameter ranges per gage.
            Case "CAP"

                'complicated based on Pitch and PVC corrugation

                If FrmMain.Pitch = Corrugation_Pitch.Two_Point_Sixty_Seven_By_Point_Five Then

                    ' 2-2/3 x 1/2 corrugations.
                    Select Case Sendback.Gage
                        ' Gage rows run from 16 down to 8. A lower gage number is a heavier wall,
                        ' and here each heavier gage admits larger diameters: 16 up to 30, 14 up
                        ' to 36, 12 from 18 to 48, 10 from 36 to 54 and 8 from 48 to 54. A gage
                        ' outside these five fails at the Case Else.
                        Case 16

                            ' CInt rounds the diameter text to the nearest whole number, with
                            ' halves going to even. So "30.5" becomes 30 and matches 12 To 30,
                            ' while "31.5" becomes 32 and fails. Empty or non-numeric text throws
                            ' InvalidCastException here. The diameter is parsed only after a gage
                            ' row has matched, so an unlisted gage never reaches this conversion.
                            Select Case CInt(FrmMain.txt_Diameter.Text)
                                ' Case ranges include both ends, so 12 and 30 both pass this row.
                                Case 12 To 30
                                    ' Every row of the 2-2/3 x 1/2 profile uses the same 12-inch
                                    ' threshold, and gage only narrows which diameters are
                                    ' allowed. For example, gage 16 at 24 inches passes with 12
                                    ' inches of computed cover and fails with 11.
                                    If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                        ' Calculate_Cover runs a second time with the same
                                        ' arguments to produce the stored value. A pass with 15
                                        ' inches of computed cover stores 15, not 12, so the test
                                        ' call and this call must be edited together.
                                        Sendback.Cover_Min = Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback)
                                        ' Passed_Cover, Cover_Min and Pipe_Result are all written
                                        ' together, and only on this pass branch.
                                        Sendback.Passed_Cover = True
                                        ' Pipe_Result records which corrugation profile the pass
                                        ' was made under, for the service-life evaluation. It is
                                        ' set only when the check passes.
                                        Sendback.Pipe_Result = "2-2/3x1/2 in. corrugations."
                                    Else
                                        Sendback.Passed_Cover = False
                                    End If
                                ' Diameters outside 12 To 30 reach this Case Else without
                                ' Calculate_Cover being called, so no depth of cover can pass
                                ' them. A gage 16 pipe at 36 inches fails here even under 40
                                ' inches of cover.
                                Case Else
                                    ' This failure leaves Pipe_Result and Cover_Min as they came
                                    ' in, just as the too-shallow branch above does.
                                    Sendback.Passed_Cover = False
                            End Select

                        ' Gage 14 raises the upper bound to 36. A 33-inch pipe fails under gage 16
                        ' but passes here when it has at least 12 inches of computed cover.
                        Case 14

                            ' Each gage row parses the diameter text separately. Only one gage row
                            ' is entered per call, so CInt still runs at most once.
                            Select Case CInt(FrmMain.txt_Diameter.Text)
                                Case 12 To 36
                                    If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                        Sendback.Cover_Min = Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback)
                                        Sendback.Passed_Cover = True
                                        Sendback.Pipe_Result = "2-2/3x1/2 in. corrugations."
                                    Else
                                        Sendback.Passed_Cover = False
                                    End If
                                Case Else
                                    Sendback.Passed_Cover = False
                            End Select

                        ' Gage 12 drops the smallest sizes: 12 and 15 inches, which gages 16 and
                        ' 14 accept, fail here, while 42 and 48 become available.
                        Case 12

                            Select Case CInt(FrmMain.txt_Diameter.Text)
                                Case 18 To 48
                                    If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                        Sendback.Cover_Min = Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback)
                                        Sendback.Passed_Cover = True
                                        Sendback.Pipe_Result = "2-2/3x1/2 in. corrugations."
                                    Else
                                        Sendback.Passed_Cover = False
                                    End If
                                Case Else
                                    ' A 15-inch gage 12 pipe ends here even though the same pipe
                                    ' at gage 16 or 14 would pass with the same cover.
                                    Sendback.Passed_Cover = False
                            End Select
                        ' Gage 10 begins at 36, so a 30-inch pipe with this wall fails whatever
                        ' its cover. From 36 to 48 its range overlaps gage 12.
                        Case 10

                            Select Case CInt(FrmMain.txt_Diameter.Text)
                                Case 36 To 54
                                    If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                        Sendback.Cover_Min = Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback)
                                        Sendback.Passed_Cover = True
                                        Sendback.Pipe_Result = "2-2/3x1/2 in. corrugations."
                                    Else
                                        Sendback.Passed_Cover = False
                                    End If
                                Case Else
                                    ' Sizes above 54 have no row in the 2-2/3 x 1/2 profile for
                                    ' any gage, so a 60-inch pipe fails here and passes only under
                                    ' the 3 x 1 profile.
                                    Sendback.Passed_Cover = False
                            End Select

                        ' Gage 8 covers only 48 To 54, the narrowest band in this profile. A
                        ' 42-inch gage 8 pipe fails here, though gage 10 would pass it.
                        Case 8
                            Select Case CInt(FrmMain.txt_Diameter.Text)
                                Case 48 To 54
                                    If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                        Sendback.Cover_Min = Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback)
                                        Sendback.Passed_Cover = True
                                        Sendback.Pipe_Result = "2-2/3x1/2 in. corrugations."
                                    Else
                                        Sendback.Passed_Cover = False
                                    End If
                                Case Else
                                    Sendback.Passed_Cover = False
                            End Select

                        ' The diameter is never parsed on this path, so a gage such as 18 fails
                        ' even when txt_Diameter holds text that CInt could not convert.
                        Case Else
                            Sendback.Passed_Cover = False
                    End Select

                ElseIf FrmMain.Pitch = Corrugation_Pitch.Three_By_One Then

                    ' 3 x 1 inch corrugations
                    Select Case Sendback.Gage
                        ' With the 3 x 1 profile no gage accepts a diameter below 36. Gage 10
                        ' starts at 48, gage 8 starts at 66, and only gages 10 and 8 list 102.
                        Case 16

                            ' CInt rounding applies here too: 65.5 becomes 66 and still matches
                            ' the gage 16 row. Text beyond the Integer range throws
                            ' OverflowException rather than falling to Case Else.
                            Select Case CInt(FrmMain.txt_Diameter.Text)
                                ' Gage 16 under the 3 x 1 profile allows 36 To 66 at 12 inches. A
                                ' 72-inch pipe falls to Case Else and passes only with gage 14 or
                                ' a heavier wall.
                                Case 36 To 66
                                    If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                        Sendback.Cover_Min = Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback)
                                        Sendback.Passed_Cover = True
                                        ' The 3 x 1 label is written only on this pass branch, the
                                        ' same way the 2-2/3 x 1/2 rows write theirs.
                                        Sendback.Pipe_Result = "3x1 in. corrugations"
                                    Else
                                        Sendback.Passed_Cover = False
                                    End If
                                Case Else
                                    ' Every 3 x 1 gage rejects sizes below 36, so a 30-inch CAP
                                    ' pipe can pass only under the 2-2/3 x 1/2 profile.
                                    Sendback.Passed_Cover = False
                            End Select
                        Case 14

                            Select Case CInt(FrmMain.txt_Diameter.Text)
                                ' Gage 14 extends to 78. An 84-inch pipe fails here and first
                                ' passes under gage 12.
                                Case 36 To 78
                                    If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                        Sendback.Cover_Min = Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback)
                                        Sendback.Passed_Cover = True
                                        Sendback.Pipe_Result = "3x1 in. corrugations"
                                    Else
                                        Sendback.Passed_Cover = False
                                    End If
                                Case Else
                                    Sendback.Passed_Cover = False
                            End Select


                        Case 12

                            Select Case CInt(FrmMain.txt_Diameter.Text)
                                ' Gage 12 reaches 96 but has no 102 row, so a 102-inch CAP pipe
                                ' passes only with gage 10 or 8.
                                Case 36 To 96
                                    If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                        Sendback.Cover_Min = Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback)
                                        Sendback.Passed_Cover = True
                                        Sendback.Pipe_Result = "3x1 in. corrugations"
                                    Else
                                        ' A shallow cover fails here in the same way at any
                                        ' diameter from 36 to 96, since the threshold does not
                                        ' rise inside this range.
                                        Sendback.Passed_Cover = False
                                    End If
                                Case Else
                                    Sendback.Passed_Cover = False
                            End Select
                        Case 10

                            Select Case CInt(FrmMain.txt_Diameter.Text)
                                ' Gage 10 skips 36 To 42, which gages 16 through 12 accept, so a
                                ' 42-inch gage 10 pipe fails.
                                Case 48 To 96
                                    If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                        Sendback.Cover_Min = Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback)
                                        Sendback.Passed_Cover = True
                                        Sendback.Pipe_Result = "3x1 in. corrugations"
                                    Else
                                        Sendback.Passed_Cover = False
                                    End If
                                ' A 102-inch pipe needs 13 inches, one more than the 48 To 96 row.
                                ' A diameter between 96 and 102, such as 99, matches neither row
                                ' and fails.
                                Case 102
                                    ' With 12.5 inches of computed cover, a 96-inch gage 10 pipe
                                    ' passes the row above, but a 102-inch one fails here because
                                    ' 12.5 is below 13.
                                    If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 13 Then
                                        ' Unlike the gage 8 rows below, this pass stores the
                                        ' computed value, so 14 inches of computed cover puts 14
                                        ' in Cover_Min.
                                        Sendback.Cover_Min = Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback)
                                        Sendback.Passed_Cover = True
                                        Sendback.Pipe_Result = "3x1 in. corrugations"
                                    Else
                                        Sendback.Passed_Cover = False
                                    End If
                                Case Else
                                    Sendback.Passed_Cover = False
                            End Select

                        Case 8

                            Select Case CInt(FrmMain.txt_Diameter.Text)
                                ' Gage 8 starts at 66 and keeps the 12-inch threshold up to 96.
                                Case 66 To 96
                                    If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                        ' From this row on, Cover_Min takes the threshold
                                        ' constant, 12, instead of the Calculate_Cover result that
                                        ' the rows above store.
                                        Sendback.Cover_Min = 12
                                        ' At this point Cover_Min holds 12 whatever the computed
                                        ' cover is, so 20 inches of cover still stores 12.
                                        Sendback.Passed_Cover = True
                                        Sendback.Pipe_Result = "3x1 in. corrugations"
                                    Else
                                        Sendback.Passed_Cover = False
                                    End If
                                ' The 102 row matches gage 10: it needs 13 inches to pass, and
                                ' Cover_Min then holds the constant 13.
                                Case 102
                                    If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 13 Then
                                        Sendback.Cover_Min = 13
                                        Sendback.Passed_Cover = True
                                        Sendback.Pipe_Result = "3x1 in. corrugations"
                                    Else
                                        Sendback.Passed_Cover = False
                                    End If
                                Case Else
                                    Sendback.Passed_Cover = False
                            End Select
                        ' An unlisted gage, such as 18, fails under the 3 x 1 profile without the
                        ' diameter being parsed.
                        Case Else
                            Sendback.Passed_Cover = False
                    End Select

                End If

            ' SRAP reads no Pitch and writes no Pipe_Result. Each pass stores the table threshold
            ' rather than the computed cover, so a 15-inch gage 16 pipe under 20 inches of
            ' computed cover stores 12.
            Case "SRAP"
                'diameter and gage 
                'table 12.6
                Select Case Sendback.Gage
                    ' Gage 16 allows 15 To 24 at 12 inches, then 30 needs 15 and 36 needs 24. Only
                    ' the listed sizes match, so 27 or 33 fall to Case Else and fail.
                    Case 16

                        ' Rounding decides the row here: 24.4 becomes 24 and is tested at 12
                        ' inches, while 24.6 becomes 25, which no row lists, and fails.
                        Select Case CInt(FrmMain.txt_Diameter.Text)
                            Case 15 To 24
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                    ' Cover_Min is set to the same constant tested on the line
                                    ' above. When a table value changes, change both numbers
                                    ' together or the stored minimum will disagree with the test.
                                    Sendback.Cover_Min = 12
                                    ' With 30 inches of computed cover this row still stores 12,
                                    ' so Cover_Min reports the requirement and not the depth
                                    ' supplied.
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            ' A 30-inch pipe needs 15 inches, three more than the 15 To 24 row.
                            ' With 14 inches of computed cover it fails here.
                            Case 30
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 15 Then
                                    Sendback.Cover_Min = 15
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            ' Gage 16 at 36 inches needs 24, the steepest step in this table,
                            ' while gage 14 needs only 18 for the same diameter.
                            Case 36
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 24 Then
                                    Sendback.Cover_Min = 24
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case Else
                                Sendback.Passed_Cover = False
                        End Select


                    ' Gage 14 lowers the 36-inch requirement to 18 and adds a 42-inch row at 21. A
                    ' 36-inch pipe with 20 inches of computed cover fails under gage 16 but passes
                    ' here and stores 18.
                    Case 14

                        Select Case CInt(FrmMain.txt_Diameter.Text)
                            Case 15 To 24
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                    Sendback.Cover_Min = 12
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case 30
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 15 Then
                                    Sendback.Cover_Min = 15
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case 36
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 18 Then
                                    Sendback.Cover_Min = 18
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            ' 42 is the largest size gage 14 accepts. A 48-inch pipe falls to Case
                            ' Else and needs gage 12 or 10.
                            Case 42
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 21 Then
                                    Sendback.Cover_Min = 21
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case Else
                                Sendback.Passed_Cover = False
                        End Select

                    ' Gage 12 has no 15 To 24 row, so those small sizes fail with this wall even
                    ' under deep cover. The first size it accepts is 30.
                    Case 12

                        Select Case CInt(FrmMain.txt_Diameter.Text)
                            Case 30
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 15 Then
                                    Sendback.Cover_Min = 15
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case 36
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 18 Then
                                    Sendback.Cover_Min = 18
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case 42
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 21 Then
                                    ' A 42-inch pipe needs 21 inches under both gage 14 and gage
                                    ' 12, so for this size changing between those two gages does
                                    ' not change the result.
                                    Sendback.Cover_Min = 21
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            ' Every size from 48 to 60 needs 24 inches, and 45, between the 42 and
                            ' 48 rows, fails.
                            Case 48 To 60
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 24 Then
                                    Sendback.Cover_Min = 24
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case Else
                                Sendback.Passed_Cover = False
                        End Select
                    ' Gage 10 accepts only 48 To 66, all at 24 inches. Anything from 15 to 42
                    ' fails with this wall, and 66 is the largest size in any SRAP row.
                    Case 10

                        Select Case CInt(FrmMain.txt_Diameter.Text)
                            Case 48 To 66
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 24 Then
                                    Sendback.Cover_Min = 24
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case Else
                                Sendback.Passed_Cover = False
                        End Select
                    Case Else

                End Select

            ' CASP and CSP share one table, which reads Pitch before gage. Pitch 0 does not look
            ' at gage at all.
            Case "CASP", "CSP"
                'based on cover
                Select Case FrmMain.Pitch
                    ' With Pitch 0, any gage with a diameter from 15 to 84 needs 12 inches, and
                    ' Pipe_Result records the 2-2/3 x 1/2 profile.
                    Case Corrugation_Pitch.Two_Point_Sixty_Seven_By_Point_Five
                        'helical corrugations
                        Select Case CInt(FrmMain.txt_Diameter.Text)
                            ' This band is checked without looking at Sendback.Gage, so any gage,
                            ' even one that no other table lists, passes when the diameter fits
                            ' and the cover reaches 12. After rounding, 84.5 becomes 84 and
                            ' matches, while 85 fails.
                            Case 15 To 84
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                    Sendback.Cover_Min = 12
                                    Sendback.Passed_Cover = True
                                    ' This label has the same text, including its closing period,
                                    ' as the one the CAP 2-2/3 x 1/2 rows write.
                                    Sendback.Pipe_Result = "2-2/3x1/2 in. corrugations."
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case Else
                                ' A diameter outside 15 To 84, such as 90, fails here without
                                ' Calculate_Cover being called. With Pitch 1 the same 90-inch pipe
                                ' can pass.
                                Sendback.Passed_Cover = False
                        End Select
                    Case Corrugation_Pitch.Three_By_One
                        ' For Pitch 1 the requirement rises with diameter. 102 needs 13, 108 needs
                        ' 14 and 114 to 120 need 15, and for gages 10 and 8 only, 132 needs 17.
                        ' Gage 10 at 126 inches matches no row and fails however deep the cover
                        ' is. Gage 16 is never allowed past 90.
                        Select Case Sendback.Gage
                            Case 16
                                'ANNualar Corrugation 3x1-9x2.5 ft
                                Select Case CInt(FrmMain.txt_Diameter.Text)
                                    ' Gage 16 has one 12-inch band from 36 To 90. A 96-inch gage
                                    ' 16 pipe fails, while gage 14 accepts it at the same depth.
                                    Case 36 To 90
                                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                            Sendback.Cover_Min = 12
                                            Sendback.Passed_Cover = True
                                            Sendback.Pipe_Result = "3x1 in. corrugations."
                                        Else
                                            Sendback.Passed_Cover = False
                                        End If
                                    Case Else
                                        Sendback.Passed_Cover = False
                                End Select
                            ' Gage 14 stretches to 96 at 12 inches and adds 102 at 13. From 108 up
                            ' every size fails with this wall.
                            Case 14
                                Select Case CInt(FrmMain.txt_Diameter.Text)
                                    Case 36 To 96
                                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                            Sendback.Cover_Min = 12
                                            Sendback.Passed_Cover = True
                                            Sendback.Pipe_Result = "3x1 in. corrugations."
                                        Else
                                            Sendback.Passed_Cover = False
                                        End If
                                    ' A 102-inch gage 14 pipe with 13 inches of computed cover
                                    ' passes and stores 13, while at 12.9 inches it fails.
                                    Case 102
                                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 13 Then
                                            Sendback.Cover_Min = 13
                                            Sendback.Passed_Cover = True
                                            Sendback.Pipe_Result = "3x1 in. corrugations."
                                        Else
                                            Sendback.Passed_Cover = False
                                        End If
                                    Case Else
                                        Sendback.Passed_Cover = False
                                End Select
                            ' Gage 12 continues past 102 with 108 at 14 and 114 To 120 at 15, but
                            ' it has no 132 row.
                            Case 12
                                Select Case CInt(FrmMain.txt_Diameter.Text)
                                    Case 36 To 96
                                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                            Sendback.Cover_Min = 12
                                            Sendback.Passed_Cover = True
                                            Sendback.Pipe_Result = "3x1 in. corrugations."
                                        Else
                                            Sendback.Passed_Cover = False
                                        End If
                                    Case 102
                                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 13 Then
                                            Sendback.Cover_Min = 13
                                            Sendback.Passed_Cover = True
                                            Sendback.Pipe_Result = "3x1 in. corrugations."
                                        Else
                                            Sendback.Passed_Cover = False
                                        End If
                                    ' 108 needs 14. Sizes between listed rows, such as 105 or 111,
                                    ' match nothing and fail.
                                    Case 108
                                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 14 Then
                                            Sendback.Cover_Min = 14
                                            Sendback.Passed_Cover = True
                                            Sendback.Pipe_Result = "3x1 in. corrugations."
                                        Else
                                            Sendback.Passed_Cover = False
                                        End If
                                    ' Both ends and anything between them, such as 117, need 15
                                    ' inches. A 126-inch gage 12 pipe matches no row and fails.
                                    Case 114 To 120
                                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 15 Then
                                            Sendback.Cover_Min = 15
                                            Sendback.Passed_Cover = True
                                            Sendback.Pipe_Result = "3x1 in. corrugations."
                                        Else
                                            Sendback.Passed_Cover = False
                                        End If
                                    Case Else
                                        Sendback.Passed_Cover = False
                                End Select
                            ' Gage 10 repeats gage 12's rows and adds 132 at 17.
                            Case 10
                                Select Case CInt(FrmMain.txt_Diameter.Text)
                                    Case 36 To 96
                                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                            Sendback.Cover_Min = 12
                                            Sendback.Passed_Cover = True
                                            Sendback.Pipe_Result = "3x1 in. corrugations."
                                        Else
                                            Sendback.Passed_Cover = False
                                        End If
                                    Case 102
                                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 13 Then
                                            Sendback.Cover_Min = 13
                                            Sendback.Passed_Cover = True
                                            Sendback.Pipe_Result = "3x1 in. corrugations."
                                        Else
                                            Sendback.Passed_Cover = False
                                        End If
                                    Case 108
                                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 14 Then
                                            Sendback.Cover_Min = 14
                                            Sendback.Passed_Cover = True
                                            Sendback.Pipe_Result = "3x1 in. corrugations."
                                        Else
                                            Sendback.Passed_Cover = False
                                        End If
                                    Case 114 To 120
                                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 15 Then
                                            Sendback.Cover_Min = 15
                                            Sendback.Passed_Cover = True
                                            Sendback.Pipe_Result = "3x1 in. corrugations."
                                        Else
                                            Sendback.Passed_Cover = False
                                        End If
                                    ' A 132-inch pipe needs 17 inches: 16 inches of computed cover
                                    ' fails and 17 passes, storing 17.
                                    Case 132
                                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 17 Then
                                            Sendback.Cover_Min = 17
                                            Sendback.Passed_Cover = True
                                            Sendback.Pipe_Result = "3x1 in. corrugations."
                                        Else
                                            Sendback.Passed_Cover = False
                                        End If
                                    Case Else
                                        Sendback.Passed_Cover = False
                                End Select
                            ' From 102 up gage 8 has the same rows as gage 10, and it differs only
                            ' in its lower bound.
                            Case 8
                                Select Case CInt(FrmMain.txt_Diameter.Text)
                                    ' Gage 8 starts at 66, so smaller diameters fail with this
                                    ' wall even when the cover is deep enough.
                                    Case 66 To 96
                                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                            Sendback.Cover_Min = 12
                                            Sendback.Passed_Cover = True
                                            Sendback.Pipe_Result = "3x1 in. corrugations."
                                        Else
                                            Sendback.Passed_Cover = False
                                        End If
                                    Case 102
                                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 13 Then
                                            Sendback.Cover_Min = 13
                                            Sendback.Passed_Cover = True
                                            Sendback.Pipe_Result = "3x1 in. corrugations."
                                        Else
                                            Sendback.Passed_Cover = False
                                        End If
                                    Case 108
                                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 14 Then
                                            Sendback.Cover_Min = 14
                                            Sendback.Passed_Cover = True
                                            Sendback.Pipe_Result = "3x1 in. corrugations."
                                        Else
                                            Sendback.Passed_Cover = False
                                        End If
                                    Case 114 To 120
                                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 15 Then
                                            Sendback.Cover_Min = 15
                                            Sendback.Passed_Cover = True
                                            Sendback.Pipe_Result = "3x1 in. corrugations."
                                        Else
                                            Sendback.Passed_Cover = False
                                        End If
                                    Case 132
                                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 17 Then
                                            Sendback.Cover_Min = 17
                                            Sendback.Passed_Cover = True
                                            Sendback.Pipe_Result = "3x1 in. corrugations."
                                        Else
                                            Sendback.Passed_Cover = False
                                        End If
                                    Case Else
                                        Sendback.Passed_Cover = False
                                End Select
                            ' A gage outside 16, 14, 12, 10 and 8 fails under Pitch 1 without the
                            ' diameter being parsed.
                            Case Else
                                Sendback.Passed_Cover = False
                        End Select

                    Case Else
                End Select

            ' Both codes share one gage table. No Pitch is read and no Pipe_Result is written, and
            ' each pass stores the table threshold in Cover_Min.
            Case "SRSP", "SRASP"
                'based on gage
                Select Case Sendback.Gage
                    ' Each gage starts at 12 inches and then steps up with diameter. Gage 16 tops
                    ' out at 42, 14 at 66, 12 at 84 and 10 at 90. For example, gage 12 at 66
                    ' inches needs 17: a computed cover of 16.5 fails, while 17 passes and stores
                    ' 17 in Cover_Min.
                    Case 16
                        ' The diameter is parsed only after a gage row has matched, so on this
                        ' path an unlisted gage never reaches CInt.
                        Select Case CInt(FrmMain.txt_Diameter.Text)
                            ' Only the listed sizes match. A diameter between rows, such as 39 for
                            ' gage 16 or 51 for gage 14, fails.
                            Case 12 To 36
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                    Sendback.Cover_Min = 12
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            ' Gage 16 at 42 inches needs 14, two more than the 12 To 36 band, and
                            ' 42 is its largest size.
                            Case 42
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 14 Then
                                    Sendback.Cover_Min = 14
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case Else
                                Sendback.Passed_Cover = False
                        End Select
                    ' Gage 14 starts at 18, so 12-inch and 15-inch pipes that gage 16 accepts fail
                    ' here.
                    Case 14
                        Select Case CInt(FrmMain.txt_Diameter.Text)
                            Case 18 To 48
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                    Sendback.Cover_Min = 12
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            ' From 54 up gages 14, 12 and 10 share the same steps: 54 needs 14, 60
                            ' needs 15 and 66 needs 17.
                            Case 54
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 14 Then
                                    Sendback.Cover_Min = 14
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case 60
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 15 Then
                                    Sendback.Cover_Min = 15
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case 66
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 17 Then
                                    Sendback.Cover_Min = 17
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case Else
                                Sendback.Passed_Cover = False
                        End Select
                    ' Gage 12 starts at 21 and goes beyond gage 14's last size, with 72 at 18, 78
                    ' at 20 and 84 at 21.
                    Case 12
                        Select Case CInt(FrmMain.txt_Diameter.Text)
                            Case 21 To 48
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                    Sendback.Cover_Min = 12
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case 54
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 14 Then
                                    Sendback.Cover_Min = 14
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case 60
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 15 Then
                                    Sendback.Cover_Min = 15
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case 66
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 17 Then
                                    Sendback.Cover_Min = 17
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case 72
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 18 Then
                                    Sendback.Cover_Min = 18
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            ' A 78-inch gage 12 pipe with 19 inches of computed cover fails here;
                            ' with 20 inches it passes and stores 20.
                            Case 78
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 20 Then
                                    Sendback.Cover_Min = 20
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case 84
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 21 Then
                                    Sendback.Cover_Min = 21
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case Else
                                Sendback.Passed_Cover = False
                        End Select
                    ' Gage 10 starts at 24 and matches gage 12 row for row from 54 to 84, then
                    ' adds 90 at 23.
                    Case 10
                        Select Case CInt(FrmMain.txt_Diameter.Text)
                            Case 24 To 48
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                    Sendback.Cover_Min = 12
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case 54

                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 14 Then
                                    Sendback.Cover_Min = 14
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case 60

                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 15 Then
                                    Sendback.Cover_Min = 15
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case 66

                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 17 Then
                                    Sendback.Cover_Min = 17
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case 72

                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 18 Then
                                    Sendback.Cover_Min = 18
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case 78

                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 20 Then
                                    Sendback.Cover_Min = 20
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case 84

                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 21 Then
                                    Sendback.Cover_Min = 21
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            ' Gage 10 is the only gage that lists 90. It needs 23 inches, so 22
                            ' fails even though 21 was enough at 84.
                            Case 90

                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 23 Then
                                    Sendback.Cover_Min = 23
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case Else
                                Sendback.Passed_Cover = False
                        End Select
                    Case Else
                End Select

            ' SRPE checks the cover type text before the diameter, so the diameter is parsed only
            ' when the text is one of the three known cover types.
            Case "SRPE"
                'all are 12 in or greater?
                Select Case FrmMain.Select_Cover_Type.Text
                    ' All three cover types share one diameter table, so the threshold depends on
                    ' diameter alone. For example, 66 To 72 needs 18 and 120 needs 36. Sizes that
                    ' fall in gaps between rows, such as 78, 102 or 114, fail.
                    Case "Unpaved", "Flexible Pavement", "Rigid Pavement"
                        Select Case CInt(FrmMain.txt_Diameter.Text)
                            ' 30 To 60 need 12 inches. A 24-inch SRPE pipe is below every row and
                            ' fails.
                            Case 30 To 60
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                    Sendback.Cover_Min = 12
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            ' A 70-inch pipe needs 18 inches: 15 inches of computed cover fails,
                            ' and 18 passes and stores 18.
                            Case 66 To 72

                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 18 Then
                                    Sendback.Cover_Min = 18
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If

                            ' 84 To 96 need 24. A 90-inch pipe with 20 inches of computed cover
                            ' fails, and with 24 it passes and stores 24.
                            Case 84 To 96
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 24 Then
                                    Sendback.Cover_Min = 24
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If

                            ' 108 needs 30, six more than the 84 To 96 band.
                            Case 108
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 30 Then
                                    Sendback.Cover_Min = 30
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If

                            ' 120 needs 36, the highest threshold in Check_Min.
                            Case 120
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 36 Then
                                    Sendback.Cover_Min = 36
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If

                            Case Else
                                Sendback.Passed_Cover = False
                        End Select
                    Case Else
                        ' Any cover type text other than the three listed, including an empty
                        ' selection, shows a modal message box that blocks until it is dismissed,
                        ' then fails the check.
                        MsgBox("No condition for: " & FrmMain.Select_Cover_Type.Text)
                        ' Because the cover type is checked first, an unknown cover type fails
                        ' without the diameter text being converted, so a blank diameter box
                        ' cannot throw on this branch.
                        Sendback.Passed_Cover = False
                End Select

            ' Both codes share one table and read no gage or Pitch. Each pass stores the threshold
            ' constant and writes no Pipe_Result.
            Case "HDPE", "PP"
                ' Only Unpaved gets the 12-inch row. Flexible pavement, rigid pavement and any
                ' other cover type text fall to Case Else, which requires 24 inches for 12 to 48.
                ' Diameters between 48 and 60, such as 54, match no row in either branch and fail.
                Select Case FrmMain.Select_Cover_Type.Text
                    ' For these two codes the Unpaved rows 12 To 48 and 60 carry the same 12-inch
                    ' threshold.
                    Case "Unpaved"
                        Select Case CInt(FrmMain.txt_Diameter.Text)
                            Case 12 To 48
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                    Sendback.Cover_Min = 12
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            ' 60 needs 12 inches when unpaved but 30 under any other cover type,
                            ' the widest gap between the two branches.
                            Case 60
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                                    Sendback.Cover_Min = 12
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case Else
                                Sendback.Passed_Cover = False
                        End Select
                    ' A 36-inch pipe under flexible pavement with 20 inches of computed cover
                    ' fails here, though the Unpaved branch would pass it.
                    Case Else
                        Select Case CInt(FrmMain.txt_Diameter.Text)
                            Case 12 To 48
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 24 Then
                                    Sendback.Cover_Min = 24
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            ' In this branch 60 needs 30, so 24 inches of cover passes a 48-inch
                            ' pipe but fails a 60-inch one.
                            Case 60
                                If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 30 Then
                                    Sendback.Cover_Min = 30
                                    Sendback.Passed_Cover = True
                                Else
                                    Sendback.Passed_Cover = False
                                End If
                            Case Else
                                Sendback.Passed_Cover = False
                        End Select
                End Select


            ' Because the diameter text is never converted for PVC, an empty or non-numeric
            ' diameter box cannot throw here.
            Case "PVC" 'not Pitch and PVC corrugation
                ' PVC reads neither gage nor diameter, so the result depends only on cover type
                ' and computed cover. Unpaved needs 12 inches and every other cover type text
                ' needs 24.
                Select Case FrmMain.Select_Cover_Type.Text
                    Case "Unpaved"
                        ' With 18 inches of computed cover, Unpaved passes and stores 12, while
                        ' any other cover type fails.
                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 12 Then
                            Sendback.Cover_Min = 12
                            Sendback.Passed_Cover = True
                        Else
                            Sendback.Passed_Cover = False
                        End If
                    ' Unlike SRPE, PVC shows no message for unknown cover type text and applies
                    ' the 24-inch rule to it.
                    Case Else
                        If Calculate_Cover(FrmMain.Select_Cover_Type.Text, "Flex", FrmMain.CoverThickness.Text, FrmMain.PavementThickness.Text, Sendback) >= 24 Then
                            Sendback.Cover_Min = 24
                            Sendback.Passed_Cover = True
                        Else
                            Sendback.Passed_Cover = False
                        End If
                End Select
            ' A Structural_Type not listed above, including empty text, fails without
            ' Calculate_Cover being called and without gage or diameter being read.
            Case Else
                Sendback.Passed_Cover = False
        End Select

        ' The caller must take the updated results from this return value, since if
        ' Environmental_Results is a structure the changes made above reach the caller only
        ' through it.
        Return Sendback

    End Function


End Class
