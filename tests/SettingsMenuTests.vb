''' <summary>
''' Opens the settings dialogs over the shared main form and checks that OK writes their fields to
''' My.Settings while Cancel leaves them as they were. Reset_Form must restore the default inputs
''' and empty the results.
''' </summary>
Public Class SettingsMenuTests

    <Fact>
    Public Sub ConcreteDialog_ChangesReinforcedConcreteLife_AndCancelLeavesIt()
        Dim Form = MainForm()
        Form.ServiceLifeSelector.Text = "25"
        Form.OK.PerformClick()
        Dim Before = CInt(Row(Form, "(RCP)").SubItems(2).Text)

        Dim Dialog As New CSLE.FrmConcrete
        Dialog.Show()
        ' The dialog loads its boxes from My.Settings, which holds 6 sacks at the start and is set
        ' back to 6 at the end.
        Assert.Equal("6", Dialog.txtSacksofCement.Text)
        Dialog.txtSacksofCement.Text = "7"
        Dialog.btnOK.PerformClick()
        Form.OK.PerformClick()
        ' After OK stores 7 sacks, recalculating must lengthen the reinforced concrete life.
        Assert.True(CInt(Row(Form, "(RCP)").SubItems(2).Text) > Before)

        Dialog = New CSLE.FrmConcrete
        Dialog.Show()
        Dialog.txtWaterRatio.Text = "30"
        ' Cancel discards the edited water ratio, so the settings keep the 7 sacks from the first
        ' dialog and a ratio of 15.
        Dialog.btnCancel.PerformClick()
        Assert.Equal("7", CSLE.My.Settings.SacksofCement)
        Assert.Equal("15", CSLE.My.Settings.WaterRatio)
        CSLE.My.Settings.SacksofCement = "6"
    End Sub

    <Fact>
    Public Sub JobInformationDialog_StoresItsFieldsOnOkOnly()
        MainForm()
        CSLE.My.Settings.County = "Lake"
        Dim Dialog As New CSLE.FrmJobInformation
        Dialog.Show()
        ' The dialog fills its boxes from My.Settings when shown.
        Assert.Equal("Lake", Dialog.txtCounty.Text)
        Dialog.txtProjectName.Text = "Route 9 widening"
        Dialog.txtBoringNumberLocation.Text = "B-4"
        Dialog.dtpReportDate.Value = New Date(2026, 3, 2)
        Dialog.btnOK.PerformClick()
        Assert.Equal("Route 9 widening", CSLE.My.Settings.ProjectName)
        Assert.Equal("B-4", CSLE.My.Settings.BoringNumberLocation)
        Assert.Equal(New Date(2026, 3, 2), CSLE.My.Settings.ReportDate.Date)

        Dialog = New CSLE.FrmJobInformation
        Dialog.Show()
        Dialog.txtDesigner.Text = "Someone"
        Dialog.btnCancel.PerformClick()
        ' Cancel does not store the designer that was typed in.
        Assert.Equal("", CSLE.My.Settings.Designer)
    End Sub

    <Fact>
    Public Sub ResetForm_BringsDefaultInputsBack_AndEmptiesTheList()
        Dim Form = MainForm()
        Dim Caption = Form.Text
        Form.txt_pH.Text = "5"
        Form.txt_Diameter.Text = "48"
        Form.StructuralCheck.Checked = True
        Form.OK.PerformClick()

        ' Reset_Form returns the inputs to the values MainForm also sets, clears the list and
        ' disables Button3, but leaves the window caption unchanged.
        Form.Reset_Form()
        Assert.Equal("7", Form.txt_pH.Text)
        Assert.Equal("36", Form.txt_Diameter.Text)
        Assert.False(Form.StructuralCheck.Checked)
        Assert.Empty(Form.ListView1.Items)
        Assert.False(Form.Button3.Enabled)
        Assert.Equal(Caption, Form.Text)
    End Sub

End Class
