''' <summary>
''' Rates steel-reinforced concrete pipe, round or elliptical, by estimating a service life from
''' wall thickness, two stored mix settings and the chloride, sulfate and pH text on FrmMain. A
''' minimum thickness comes from the diameter and feeds one of two life formulas, split at 72
''' inches. That result must reach the requested life before a size table supplies the wall and, for
''' ellipses, a replacement dimension. Cover checks then run minimum first, then maximum, and any
''' exception turns the result into "CANNOT be used".
''' </summary>
Public Class Steel_Reinforced_Concrete
	Public Shared Function Gage_Calculations() As Environmental_Results
		Dim Results As New Environmental_Results
		Dim SRC_SacksofCement As Single
		Dim SRC_WaterRatio As Single
		Dim EC As Integer = 0
		Dim MinThick As Double = 0

		Results.Pipe_Type = "Steel-Reinforced Concrete"
		Results.Structural_Type = "RCP"

		If FrmMain.Ellipse = True Then
			Results.Pipe_Shape = "Ellipse"
		Else
			Results.Pipe_Shape = "Round"
		End If

		Try
			' The divisor is 12 from 36 up, 11 for 30 through 35 and 10 below, with a floor of
			' 0.75. For example, 48 gives 16.8 / 12 = 1.4, 24 gives 0.84, and 12 gives 0.42, which
			' is raised to 0.75.
			If CInt(FrmMain.txt_Diameter.Text) >= 36 Then
				MinThick = (CInt(FrmMain.txt_Diameter.Text) * 0.35) / 12
				If MinThick < 0.75 Then
					MinThick = 0.75
				End If
			ElseIf CInt(FrmMain.txt_Diameter.Text) >= 30 AndAlso CInt(FrmMain.txt_Diameter.Text) <= 35 Then
				MinThick = (CInt(FrmMain.txt_Diameter.Text) * 0.35) / 11
				If MinThick < 0.75 Then
					MinThick = 0.75
				End If
			Else
				MinThick = (CInt(FrmMain.txt_Diameter.Text) * 0.35) / 10
				If MinThick < 0.75 Then
					MinThick = 0.75
				End If
			End If
			SRC_SacksofCement = CSng(My.Settings.SacksofCement)
			SRC_WaterRatio = CSng(My.Settings.WaterRatio)
			' These values are rounded by CInt, so in the dry-cast formula a pH of "6.7" counts as
			' 7. The wet-cast formula reads chlorides and sulfates the same way but keeps pH
			' unrounded.
			Dim SRC_ESNaCload As Integer = CInt(FrmMain.txt_Chlorides.Text)
			Dim SRC_ESNa2SO4load As Integer = CInt(FrmMain.txt_Sulfates.Text)
			Dim SRC_ESH2SO4load As Integer = CInt(FrmMain.txt_pH.Text)

			' The two cases cover every integer, so EC is always set. A zero chloride or pH makes
			' a negative power infinite, and storing that in the Integer EC throws into the Catch.
			Select Case CInt(FrmMain.txt_Diameter.Text)
				Case Is <= 72
					EC = 1000 * ((1.107 ^ SRC_SacksofCement) * (SRC_SacksofCement ^ 0.717) * (MinThick ^ 1.22) *
							   (SRC_ESNaCload ^ -0.37) * (SRC_WaterRatio ^ -0.631)) - (4.22 * 10 ^ 10) * (SRC_ESH2SO4load ^ -14.1) -
							   (0.00294 * SRC_ESNa2SO4load) + 4.41
					Results.Pipe_Result = ", Typical Dry Cast"

				Case Is > 72
					' Worked example for 84 with chlorides 100, sulfates 1000 and pH 7: thickness
					' 2.45, and 1201.19 × 2.45^1.22 ≈ 3584. Multiplying by 100^-0.37 ≈ 0.182 gives
					' about 652. Subtracting 2.94 and 0.05 and adding 4.41 gives EC 654, which is
					' later capped to 360.
					EC = (1201.19 * MinThick ^ 1.22) * (CInt(FrmMain.txt_Chlorides.Text) ^ -0.37) -
							   (0.00294 * CInt(FrmMain.txt_Sulfates.Text)) - 4.22 * 10 ^ 10 *
							   CDbl(FrmMain.txt_pH.Text) ^ -14.1 + 4.41
					Results.Pipe_Result = ", Typical Wet Cast"
			End Select

			' Replaces the cast text for ellipses, so an elliptical result never names its cast
			' type.
			If Results.Pipe_Shape = "Ellipse" Then
				Results.Pipe_Result = ", Elliptical Only."
			End If

			' Compared before the 360 cap, as in the example above where 654 passes and 360 is
			' reported.
			If EC >= CInt(FrmMain.ServiceLifeSelector.Text) Then
				Results.Passed_Environmental = True
				Results.Passed_Structural = True
				Results.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)

				If EC > 360 Then
					EC = 360
				End If
				Results.ServiceLife = EC
				' The note depends only on a pH below 4.5 and is set only on this passing path.
				If CDbl(FrmMain.txt_pH.Text) < 4.5 Then
					Results.Environmental_SpecialNote = Common.Steel_Reinforced_Concrete
				End If

				' Diameters missing from these tables are unavailable.
				If Results.Pipe_Shape = "Round" Then
					Select Case Results.Structural_Dimension
						Case 12
							Results.GageInches = 2.0
						Case 15
							Results.GageInches = 2.25
						Case 18
							Results.GageInches = 2.5
						Case 24
							Results.GageInches = 3.0
						Case 30
							Results.GageInches = 3.5
						Case 36
							Results.GageInches = 4.0
						Case 42
							Results.GageInches = 4.5
						Case 48
							Results.GageInches = 5.0
						Case 54
							Results.GageInches = 5.5
						Case 60
							Results.GageInches = 6.0
						Case 66
							Results.GageInches = 6.5
						Case 72
							Results.GageInches = 7.0
						Case 78
							Results.GageInches = 7.5
						Case 84
							Results.GageInches = 8.0
						Case 90
							Results.GageInches = 8.5
						Case 96
							Results.GageInches = 9.0
						Case 102
							Results.GageInches = 9.5
						Case 108
							Results.GageInches = 10.0
						Case 114
							Results.GageInches = 10.5
						Case 120
							Results.GageInches = 11.0
						Case Else
							Results.GageInches = 0.0
							Results.Passed_Environmental = False
							Results.Passed_Structural = False
							Results.Pipe_Result = "UNAVAILABLE in this size"
							Results.MessageBoxText = Results.Structural_Type & " " & Results.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
							Return Results
					End Select

				Else 'pipe is elliptical
					' Elliptical sizes start at 18, so 12 and 15 are unavailable here. Each listed
					' size swaps Structural_Dimension for a smaller figure, such as 48 becoming
					' 38, and that is the value the cover checks then receive.
					Select Case Results.Structural_Dimension
						Case 18
							Results.GageInches = 2.75
							Results.Structural_Dimension = 14
						Case 24
							Results.GageInches = 3.25
							Results.Structural_Dimension = 19
						Case 30
							Results.GageInches = 3.75
							Results.Structural_Dimension = 24
						Case 36
							Results.GageInches = 4.5
							Results.Structural_Dimension = 29
						Case 42
							Results.GageInches = 5.0
							Results.Structural_Dimension = 34
						Case 48
							Results.GageInches = 5.5
							Results.Structural_Dimension = 38
						Case 54
							Results.GageInches = 6.0
							Results.Structural_Dimension = 43
						Case 60
							Results.GageInches = 6.5
							Results.Structural_Dimension = 48
						Case 66
							Results.GageInches = 7.0
							Results.Structural_Dimension = 53
						Case 72
							Results.GageInches = 7.5
							Results.Structural_Dimension = 58
						Case 78
							Results.GageInches = 8.0
							Results.Structural_Dimension = 63
						Case 84
							Results.GageInches = 8.5
							Results.Structural_Dimension = 68
						Case 90
							Results.GageInches = 9.0
							Results.Structural_Dimension = 72
						Case 96
							Results.GageInches = 9.5
							Results.Structural_Dimension = 77
						Case 102
							Results.GageInches = 10.0
							Results.Structural_Dimension = 82
						Case 108
							Results.GageInches = 10.5
							Results.Structural_Dimension = 87
						Case 114
							Results.GageInches = 11.0
							Results.Structural_Dimension = 92
						Case 120
							Results.GageInches = 11.5
							Results.Structural_Dimension = 97
						Case Else
							Results.GageInches = 0.0
							Results.Passed_Environmental = False
							Results.Passed_Structural = False
							Results.Pipe_Result = "UNAVAILABLE in this size"
							Results.MessageBoxText = Results.Structural_Type & " " & Results.Pipe_Result.ToLower & ". Diameter = " & FrmMain.txt_Diameter.Text & """."
							Return Results
					End Select
				End If

				If FrmMain.StructuralCheck.Checked = True Then
					Cover.Check_Min(Results)
					If Results.Passed_Cover = True Then
						Cover.Check_Max(Results)
					End If
				End If
				Return Results
			Else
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
