''' <summary>
''' Presses the main form's OK button on the default inputs from MainForm and checks the rows it
''' lists, their Pass and Fail groups, and how concrete pipe is shown at a diameter it does not come
''' in.
''' </summary>
Public Class CalculateTests

    <Fact>
    Public Sub Calculate_ListsEveryMaterialWithGageAndLife()
        Dim Form = MainForm()
        Form.Mannings12.Checked = True
        Form.OK.PerformClick()
        Assert.Equal(11, Form.ListView1.Items.Count)
        Dim Passed = Form.ListView1.Groups("Pass").Items
        Assert.NotEmpty(Passed)
        Assert.NotEmpty(Form.ListView1.Groups("Fail").Items)
        For Each Item As ListViewItem In Passed
            ' SubItems(2) is the third column, and each passing row must show a life there.
            Assert.NotEqual("", Item.SubItems(2).Text)
        Next
        Assert.True(Form.Button3.Enabled)

        Form.Mannings20.Checked = True
        Form.OK.PerformClick()
        Assert.Equal(17, Form.ListView1.Items.Count)
    End Sub

    <Fact>
    Public Sub Calculate_MarksConcreteUnavailableInASizeMissingFromItsWallTable()
        Dim Form = MainForm()
        Form.ServiceLifeSelector.Text = "25"
        Form.txt_Diameter.Text = "21"
        Form.OK.PerformClick()
        ' At 21 in. both concrete types stay listed but are moved to the Fail group with their
        ' text ending in the unavailable note.
        For Each Type In {"(NRCP)", "(RCP)"}
            Dim Item = Row(Form, Type)
            Assert.EndsWith("UNAVAILABLE in this size", Item.Text)
            Assert.Equal("Fail", Item.Group.Name)
        Next
    End Sub

End Class
