''' <summary>
''' Calls Cover.Check_Max and Check_Min directly on a result object. Cover thickness and cover type
''' come from the shared main form, so those boxes are set before each call and Passed_Cover is read
''' afterward.
''' </summary>
Public Class CoverTests

    <Fact>
    Public Sub Check_Max_FailsCorrugatedSteelAboveItsMaximumFill()
        Dim Form = MainForm()
        Form.Pitch = CSLE.Common.Corrugation_Pitch.Two_Point_Sixty_Seven_By_Point_Five
        Form.txt_Diameter.Text = "36"
        Form.Select_Cover_Type.Text = "Flexible Pavement"
        Form.PavementThickness.Text = "0"
        Dim Pipe As New CSLE.Environmental_Results With {.Structural_Type = "CSP", .Gage = 16, .Structural_Dimension = 36, .Passed_Cover = True}

        ' 16 gage at 36 in. allows 66 ft (792 in.) of fill over the pipe.
        Form.CoverThickness.Text = "828"
        CSLE.Cover.Check_Max(Pipe)
        Assert.Equal(792.0F, Pipe.Cover_Max)
        Assert.True(Pipe.Passed_Cover)

        ' CoverThickness is the depth to the invert: 828 − 36 = 792 in. over the pipe is exactly
        ' the maximum and passes, while 829 leaves 793 and fails.
        Form.CoverThickness.Text = "829"
        CSLE.Cover.Check_Max(Pipe)
        Assert.False(Pipe.Passed_Cover)

        Dim Plastic As New CSLE.Environmental_Results With {.Structural_Type = "HDPE", .Structural_Dimension = 36, .Passed_Cover = True}
        ' Plastic pipe has no gage and still passes at 829 in.
        CSLE.Cover.Check_Max(Plastic)
        Assert.True(Plastic.Passed_Cover)
    End Sub

    <Fact>
    Public Sub Check_Min_TestsPlastic60InchPipeAgainstTheComputedCover()
        Dim Form = MainForm()
        Form.txt_Diameter.Text = "60"
        Form.Select_Cover_Type.Text = "Unpaved"
        Dim Pipe As New CSLE.Environmental_Results With {.Structural_Type = "HDPE", .Structural_Dimension = 60}

        ' 50 in. to the invert of a 60 in. pipe leaves no cover over it.
        Form.CoverThickness.Text = "50"
        CSLE.Cover.Check_Min(Pipe)
        Assert.False(Pipe.Passed_Cover)

        ' 72 in. to the invert leaves 72 − 60 = 12 in. over the pipe, which is enough when
        ' unpaved.
        Form.CoverThickness.Text = "72"
        CSLE.Cover.Check_Min(Pipe)
        Assert.True(Pipe.Passed_Cover)

        ' Under pavement 30 in. are needed; 72 in. leaves 12.
        Form.Select_Cover_Type.Text = "Flexible Pavement"
        CSLE.Cover.Check_Min(Pipe)
        Assert.False(Pipe.Passed_Cover)
    End Sub

End Class
