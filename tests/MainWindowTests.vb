Imports System.Drawing.Printing

''' <summary>
''' Drives the shared main window through its controls and public methods as a user would. Each test
''' starts from MainForm's default inputs and presses OK where it needs listed results. Settings
''' changed along the way, such as the page setup and timer interval, are put back at the end so
''' later tests see the form as MainForm leaves it.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub StructuralCheck_OpensCoverInputs_AndCalculateFillsCoverColumn()
        Dim Form = MainForm()
        Form.StructuralCheck.Checked = True
        ' Checking StructuralCheck shows the cover panel and enables its boxes, while the summary
        ' window stays hidden until CloseSTWindow is clicked.
        Assert.True(Form.StCheckPanel.Visible)
        Assert.True(Form.Select_Cover_Type.Enabled And Form.CoverThickness.Enabled)
        Assert.False(Form.ShowSTWindow.Visible)

        Form.CoverThickness.Text = "100"
        Form.OK.PerformClick()
        Dim Covers As New List(Of String)
        For Each Item As ListViewItem In Form.ListView1.Items
            ' Only rows with a fourth column carry a cover result. Rows with fewer subitems are
            ' skipped instead of being indexed out of range.
            If Item.SubItems.Count > 3 Then Covers.Add(Item.SubItems(3).Text)
        Next
        Assert.Contains("Pass", Covers)
        Assert.All(Covers, Sub(Cover) Assert.Contains(Cover, {"Pass", "Fail"}))

        Form.StructuralCheck.Checked = False
        ' Unchecking must hide the panel, the summary window and the labels that
        ' CloseSTWindow_Click shows.
        Assert.False(Form.StCheckPanel.Visible Or Form.ShowSTWindow.Visible Or Form.Label18.Visible)
        Assert.False(Form.CoverThickness.Enabled)
    End Sub

    <Fact>
    Public Sub PageSetupChoice_AndReportPrintOfLastResults()
        Dim Form = MainForm()
        Form.StructuralCheck.Checked = True
        Form.OK.PerformClick()
        Form.PageSetupDialog1.PageSettings = New PageSettings With {.Landscape = True}
        Form.Store_Page_Setup()
        ' Store_Page_Setup keeps the dialog's settings and Set_Page applies them to the document.
        ' The left margin of 100 is the PageSettings default, in hundredths of an inch.
        Form.Set_Page(Form.PrintDocument1)
        Assert.True(Form.PrintDocument1.DefaultPageSettings.Landscape)
        Assert.Equal(100, Form.PrintDocument1.DefaultPageSettings.Margins.Left)

        Dim Preview As New PreviewPrintController
        Form.PrintDocument1.PrintController = Preview
        ' PreviewPrintController draws the pages in memory instead of sending them to a printer,
        ' so the page count can be checked.
        Form.PrintDocument1.Print()
        Assert.Single(Preview.GetPreviewPageInfo())

        ' The report prints the diameter box as it stands, even when it was cleared.
        Form.txt_Diameter.Text = ""
        Preview = New PreviewPrintController
        Form.PrintDocument1.PrintController = Preview
        Form.PrintDocument1.Print()
        Assert.Single(Preview.GetPreviewPageInfo())
        ' The stored page settings are replaced so that later tests do not print in landscape.
        CSLE.My.Settings.Page = New PageSettings
    End Sub

    <Fact>
    Public Sub SaveThenOpen_BringsBackTheInputs()
        Dim Form = MainForm()
        Form.txt_pH.Text = "6.5"
        Form.txt_Diameter.Text = "48"
        Form.Mannings20.Checked = True
        Form.ServiceLifeSelector.Text = "50"
        Dim File = IO.Path.GetTempFileName()
        Form.Save_Inputs(File)
        ' The extra lines check that Open_Inputs passes over an unknown key and a line with no
        ' equals sign and still loads the rest.
        IO.File.AppendAllText(File, "Unknown=1" & vbNewLine & "no equals sign" & vbNewLine)

        ' MainForm sets the inputs back to their defaults, so the changed values below can only
        ' come from the file.
        Form = MainForm()
        Form.Open_Inputs(File)
        IO.File.Delete(File)
        Assert.Equal("6.5", Form.txt_pH.Text)
        Assert.Equal("48", Form.txt_Diameter.Text)
        Assert.True(Form.Mannings20.Checked And Not Form.Mannings12.Checked)
        Assert.Equal("50", Form.ServiceLifeSelector.Text)
        ' Resistivity was not changed before saving, so 2500 is expected either way.
        Assert.Equal("2500", Form.txt_Resistivity.Text)
    End Sub

    <Fact>
    Public Sub HintBox_ShowsEachHintInTurn()
        Dim Form = MainForm()
        ' The timer is stopped and set to fire once, 10 ms after each Start, so the hints can be
        ' stepped through one at a time.
        Form.Timer1.Stop()
        Form.Timer1.AutoReset = False
        Form.Timer1.Interval = 10
        Application.DoEvents()
        Form.TextBox1.Text = ""
        Dim Shown As New List(Of String)
        For Tick = 1 To 4
            Dim Before = Form.TextBox1.Text
            Form.Timer1.Start()
            Dim Until = Date.Now.AddSeconds(2)
            ' DoEvents lets the form process messages while the test waits for TextBox1 to change.
            ' The two-second limit ends the wait if it never does.
            While Form.TextBox1.Text = Before And Date.Now < Until
                Application.DoEvents()
            End While
            Shown.Add(Form.TextBox1.Text)
        Next
        ' The timer goes back to repeating every 5000 ms.
        Form.Timer1.AutoReset = True
        Form.Timer1.Interval = 5000
        Form.Timer1.Start()
        ' Starting from an empty box, the four hints must appear in this order.
        Assert.Equal(New List(Of String)({CSLE.Common.HighLight_Hint, CSLE.Common.Red_HighLight_Hint, CSLE.Common.Yellow_Highlight_Hint, CSLE.Common.Doubble_Click_Hint}), Shown)
    End Sub

    <Fact>
    Public Sub EnterInServiceLifeBox_FillsMetalThickness()
        Dim Form = MainForm()
        Form.OK.PerformClick()
        Form.CmtTextBox.Text = ""
        Form.SlTextBox.Text = "40"
        ' OnKeyPress is protected, so it is called through reflection to simulate Enter, character
        ' 13, in the box.
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.SlTextBox, {New KeyPressEventArgs(ChrW(13))})
        ' The expected value is 0.168 × 40 ÷ (Calculate_ServiceLife(8) − 10), formatted to two
        ' decimals.
        Assert.Equal(Format(0.168 / (CSLE.Galvanized_Steel.Calculate_ServiceLife(8) - 10) * 40, "n2"), Form.CmtTextBox.Text)
    End Sub

    <Fact>
    Public Sub CasingThickness_TextThatIsNotANumberLeavesTheLifeAsItWas()
        Dim Form = MainForm()
        Form.OK.PerformClick()
        Form.SteelCasingPipeToolStripMenuItem.PerformClick()
        Dim Life = Form.EslTextBox.Text
        Form.MtTextBox.Text = "abc"
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.MtTextBox, {New KeyPressEventArgs(ChrW(13))})
        ' "abc" is not numeric, so JbscCalc_Click skips CalculateData and EslTextBox must keep the
        ' life it showed before.
        Form.JbscCalc.PerformClick()
        Assert.Equal(Life, Form.EslTextBox.Text)
        Form.Button4.PerformClick()
    End Sub

End Class
