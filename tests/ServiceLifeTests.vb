''' <summary>
''' Reads the SRASP and SRAP rows after OK. The checks cover how aluminized steel life changes as pH
''' rises toward 9 and whether SRAP is flagged at a 66 in. diameter.
''' </summary>
Public Class ServiceLifeTests

    <Fact>
    Public Sub AluminizedSteelLifeIsContinuousUpToPh9_AndSrapWarnsAtLargest10GageSize()
        Dim Form = MainForm()
        Form.ServiceLifeSelector.Text = "25"
        Form.txt_Resistivity.Text = "5000"
        Dim Lives As New List(Of Integer)
        For Each pH In {"8.5", "8.59", "8.6", "9"}
            Form.txt_pH.Text = pH
            Form.OK.PerformClick()
            Dim Item = Row(Form, "(SRASP)")
            Assert.Equal("16", Item.SubItems(1).Text)
            Lives.Add(CInt(Item.SubItems(2).Text))
        Next
        ' From 8.5 to 8.59 the life may fall by up to 15 years and from 8.59 to 8.6 by at most 2.
        ' At pH 9 it must be shorter again but still positive.
        Assert.InRange(Lives(0) - Lives(1), 0, 15)
        Assert.InRange(Lives(1) - Lives(2), 0, 2)
        Assert.InRange(Lives(3), 1, Lives(2) - 1)

        Form = MainForm()
        Form.txt_Diameter.Text = "66"
        Form.OK.PerformClick()
        Dim Srap = Row(Form, "(SRAP)")
        Assert.Equal("10", Srap.SubItems(1).Text)
        ' The Salmon background marks the 10 gage SRAP row at 66 in.
        Assert.Equal(Color.Salmon, Srap.BackColor)
    End Sub

End Class
