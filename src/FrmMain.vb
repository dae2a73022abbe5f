<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One flag per input box that is checked. The flag is True while that box holds a bad value.
    ''' Index 0 belongs to pH.
    ''' </summary>
    Dim Errors(6) As Boolean '7 input boxes to check
    Dim Sendback() As Environmental_Results
    Dim _AnalysisGage As Single
    Dim _AnalysisServiceLife As Single
    Dim _AnalysisCasing As Single
    Dim _AnalysisResult As Single
    Private _hasChanged As Boolean
    Dim _Elliptical As Boolean
    Dim _Pitch As Integer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ServiceLifeSelector As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_Diameter As System.Windows.Forms.TextBox
    Friend WithEvents Diameter_Scroll As System.Windows.Forms.HScrollBar
    Friend WithEvents txt_Sulfates As System.Windows.Forms.TextBox
    Friend WithEvents Sulfates_Scroll As System.Windows.Forms.HScrollBar
    Friend WithEvents txt_Chlorides As System.Windows.Forms.TextBox
    Friend WithEvents Chlorides_Scroll As System.Windows.Forms.HScrollBar
    Friend WithEvents txt_Resistivity As System.Windows.Forms.TextBox
    Friend WithEvents Resistivity_Scroll As System.Windows.Forms.HScrollBar
    Friend WithEvents txt_pH As System.Windows.Forms.TextBox
    Friend WithEvents pH_Scroll As System.Windows.Forms.HScrollBar
    Friend WithEvents Mannings20 As System.Windows.Forms.RadioButton
    Friend WithEvents Mannings12 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents StructuralCheck As System.Windows.Forms.CheckBox
    Friend WithEvents txtCover_Min As System.Windows.Forms.TextBox
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutCulvertServiceLifeEstimatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Select_Cover_Type As System.Windows.Forms.ComboBox
    Friend WithEvents TypeofCulvert As System.Windows.Forms.ColumnHeader
    Friend WithEvents Gage As System.Windows.Forms.ColumnHeader
    Friend WithEvents ServiceLife As System.Windows.Forms.ColumnHeader
    Friend WithEvents CoverCheck As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Timer1 As System.Timers.Timer
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EMailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ResetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents AnalysisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SteelCasingPipeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CulvertServiceLifeEstimatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gb_CSLE As System.Windows.Forms.GroupBox
    Friend WithEvents gb_SteelCasing As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CoverThickness As System.Windows.Forms.TextBox
    Friend WithEvents EslTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PipeSizeCB As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents p_SteelCasing As System.Windows.Forms.Panel
    Friend WithEvents MtTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents CmtTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SlTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents StCheckPanel As System.Windows.Forms.Panel
    Friend WithEvents CloseSTWindow As System.Windows.Forms.Button
    Friend WithEvents ShowSTWindow As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents PavementThickness As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents PTLabel As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents JbscCalc As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Passing True disables Print, Print Preview and Button3 and greys the button. Passing False
    ''' enables them again. Every input edit passes True, so stale results cannot be printed after a
    ''' value changes.
    ''' </summary>
    Private WriteOnly Property hasChanged() As Boolean
        Set(ByVal value As Boolean)
            If value = True Then
                Button3.Enabled = False
                PrintToolStripMenuItem.Enabled = False
                PrintPreviewToolStripMenuItem.Enabled = False
                Button3.BackColor = Color.SlateGray

            Else
                Button3.Enabled = True
                PrintToolStripMenuItem.Enabled = True
                PrintPreviewToolStripMenuItem.Enabled = True
                Button3.BackColor = Color.MediumSpringGreen
            End If
        End Set
    End Property

    Public Property Ellipse() As Boolean
        Set(ByVal value As Boolean)
            _Elliptical = value
        End Set
        Get
            Return _Elliptical
        End Get
    End Property
    Public Property Pitch() As Integer
        Set(ByVal value As Integer)
            _Pitch = value
        End Set
        Get
            Return _Pitch
        End Get
    End Property

    ''' <summary>
    ''' This runs for both Button2 and the Exit menu item, because both call Close. Whatever is in
    ''' the boxes is stored, including values shown in red.
    ''' </summary>
    Private Sub FrmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'SAVE SETTINGS

        My.Settings.DesignLife = ServiceLifeSelector.Text
        My.Settings.Mannings12 = Mannings12.Checked
        My.Settings.Mannings20 = Mannings20.Checked
        My.Settings.pH = txt_pH.Text
        My.Settings.Resistivity = txt_Resistivity.Text
        My.Settings.Chlorides = txt_Chlorides.Text
        My.Settings.Sulfates = txt_Sulfates.Text
        My.Settings.Diameter = txt_Diameter.Text
        My.Settings.StructuralCheck = StructuralCheck.Checked
        My.Settings.CoverType = Select_Cover_Type.Text
        My.Settings.CoverMin = txtCover_Min.Text
        My.Settings.CoverMax = txtCover_Min.Text

    End Sub

    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The product version is appended to the designer caption on every start.
        Me.Text = Me.Text & Application.ProductVersion
        Load_Settings()
    End Sub

    ''' <summary>
    ''' Fills the inputs from the settings at start, and again when Reset Form has reset them.
    ''' </summary>
    Private Sub Load_Settings()
        ServiceLifeSelector.Text = My.Settings.DesignLife
        Mannings12.Checked = My.Settings.Mannings12
        Mannings20.Checked = My.Settings.Mannings20
        txt_pH.Text = My.Settings.pH
        txt_Resistivity.Text = My.Settings.Resistivity
        txt_Chlorides.Text = My.Settings.Chlorides
        txt_Sulfates.Text = My.Settings.Sulfates
        txt_Diameter.Text = My.Settings.Diameter
        ' ComboSelect reads Diameter_Scroll.Value, not txt_Diameter. The pipe size list therefore
        ' follows whatever value the scroll bar holds at this point.
        ComboSelect()
        StructuralCheck.Checked = My.Settings.StructuralCheck
        Select_Cover_Type.Text = My.Settings.CoverType
        CoverThickness.Text = My.Settings.CoverMin
        ' The job details are blanked and the report date is set to now on every start. A report
        ' never carries the previous session's job information.
        My.Settings.ProjectName = ""
        My.Settings.FMNumber = ""
        My.Settings.SectionNumber = ""
        My.Settings.StructureNumber = ""
        My.Settings.County = ""
        My.Settings.ReportDate = Date.Now
        My.Settings.Station = ""
        My.Settings.Designer = ""
        My.Settings.BoringNumberLocation = ""

        ' Printer and page settings are restored from the saved settings. The page setup dialog is
        ' tied to PrintDocument1 only.
        PrintDialog1.PrinterSettings = My.Settings.Printer
        PageSetupDialog1.Document = PrintDocument1
        PageSetupDialog1.PageSettings = My.Settings.Page
        PrintDocument1.PrinterSettings = My.Settings.Printer
        ' Printing stays disabled after start-up even if no loaded value raised a TextChanged
        ' event.
        hasChanged = True

    End Sub

    ''' <summary>
    ''' Ticked, the structural input window opens with its inputs enabled; unticked, it closes with
    ''' its summary.
    ''' </summary>
    Private Sub StructuralCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StructuralCheck.CheckedChanged
        ' Opening the window hides its button and summary; unticked, the window closes again.
        ShowSTWindow_Click(sender, e)
        StCheckPanel.Visible = StructuralCheck.Checked
        Select_Cover_Type.Enabled = StructuralCheck.Checked
        CoverThickness.Enabled = StructuralCheck.Checked
        ' The sketch is drawn only while the check is ticked.
        PictureBox1.Image = CoverPicture(5.5, Select_Cover_Type.Text, Color.LightSkyBlue, 46, 34)
        hasChanged = True
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then Save_Inputs(SaveFileDialog1.FileName)
    End Sub

    ''' <summary>
    ''' Writes the inputs as plain text, one Name=Value line each, named like the settings that
    ''' FrmMain_FormClosing stores.
    ''' </summary>
    Friend Sub Save_Inputs(ByVal FileName As String)
        System.IO.File.WriteAllLines(FileName, New String() { _
            "DesignLife=" & ServiceLifeSelector.Text, _
            "Mannings12=" & Mannings12.Checked, _
            "Mannings20=" & Mannings20.Checked, _
            "pH=" & txt_pH.Text, _
            "Resistivity=" & txt_Resistivity.Text, _
            "Chlorides=" & txt_Chlorides.Text, _
            "Sulfates=" & txt_Sulfates.Text, _
            "Diameter=" & txt_Diameter.Text, _
            "StructuralCheck=" & StructuralCheck.Checked, _
            "CoverType=" & Select_Cover_Type.Text, _
            "CoverMin=" & txtCover_Min.Text})
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then Open_Inputs(OpenFileDialog1.FileName)
    End Sub

    ''' <summary>
    ''' Reads a file that Save_Inputs wrote back into the controls that FrmMain_Load fills. A line
    ''' with another name is passed over.
    ''' </summary>
    Friend Sub Open_Inputs(ByVal FileName As String)
        For Each Line As String In System.IO.File.ReadAllLines(FileName)
            Dim Value As String = Mid(Line, InStr(Line, "=") + 1)
            Select Case Split(Line, "=")(0)
                Case "DesignLife" : ServiceLifeSelector.Text = Value
                Case "Mannings12" : Mannings12.Checked = CBool(Value)
                Case "Mannings20" : Mannings20.Checked = CBool(Value)
                Case "pH" : txt_pH.Text = Value
                Case "Resistivity" : txt_Resistivity.Text = Value
                Case "Chlorides" : txt_Chlorides.Text = Value
                Case "Sulfates" : txt_Sulfates.Text = Value
                Case "Diameter" : txt_Diameter.Text = Value
                Case "StructuralCheck" : StructuralCheck.Checked = CBool(Value)
                Case "CoverType" : Select_Cover_Type.Text = Value
                Case "CoverMin" : CoverThickness.Text = Value
            End Select
        Next
    End Sub

    Private Sub AboutCulvertServiceLifeEstimatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutCulvertServiceLifeEstimatorToolStripMenuItem.Click
        With My.Application.Info
            MsgBox(.Title & vbNewLine & "Version " & .Version.ToString & vbNewLine & .Copyright & vbNewLine & vbNewLine & .Description, MsgBoxStyle.Information, "About " & .Title)
        End With
    End Sub

    ''' <summary>
    ''' Every 5 seconds the hint box shows the next of Common's hints.
    ''' </summary>
    Private Sub Timer1_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer1.Elapsed
        Select Case TextBox1.Text
            Case HighLight_Hint : TextBox1.Text = Red_HighLight_Hint
            Case Red_HighLight_Hint : TextBox1.Text = Yellow_Highlight_Hint
            Case Yellow_Highlight_Hint : TextBox1.Text = Doubble_Click_Hint
            Case Else : TextBox1.Text = HighLight_Hint
        End Select
    End Sub

    Private Sub CementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CementToolStripMenuItem.Click
        Using Dialog As New FrmConcrete
            Dialog.ShowDialog(Me)
        End Using
    End Sub

    Private Sub JobInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JobInformationToolStripMenuItem.Click
        Using Dialog As New FrmJobInformation
            Dialog.ShowDialog(Me)
        End Using
    End Sub

    Private Sub ResetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripMenuItem.Click
        If MsgBox("Every input goes back to its default and the results are cleared." & vbNewLine & vbNewLine & _
                  "Do you want to reset the form", MsgBoxStyle.OkCancel, "Reset Form") = MsgBoxResult.Ok Then Reset_Form()
    End Sub

    ''' <summary>
    ''' Puts the inputs back to their defaults, empties the results list and withdraws printing.
    ''' </summary>
    Friend Sub Reset_Form()
        My.Settings.Reset()
        Load_Settings()
        ListView1.Items.Clear()
        hasChanged = True
    End Sub

    Private Sub pH_Scroll_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles pH_Scroll.Scroll
        ' The text box only receives the whole-number scroll value. Its TextChanged handler then
        ' validates the value and colours the box.
        txt_pH.Text = pH_Scroll.Value.ToString
    End Sub
    Private Sub Resistivity_Scroll_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Resistivity_Scroll.Scroll
        txt_Resistivity.Text = Resistivity_Scroll.Value.ToString
    End Sub
    Private Sub Chlorides_Scroll_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Chlorides_Scroll.Scroll
        txt_Chlorides.Text = Chlorides_Scroll.Value.ToString
    End Sub
    Private Sub Sulfates_Scroll_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Sulfates_Scroll.Scroll
        txt_Sulfates.Text = Sulfates_Scroll.Value.ToString
    End Sub
    ''' <summary>
    ''' Snaps the scroll value up to the next listed diameter. Sizes go in steps of 3 up to 24,
    ''' steps of 6 up to 120, and then 132. For example, 25 becomes 30 and 121 becomes 132. A value
    ''' above 132 matches no case and is left unchanged.
    ''' </summary>
    Private Sub Diameter_Scroll_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Diameter_Scroll.Scroll
        ' Round up Scroll to nearest diameter
        Select Case Diameter_Scroll.Value
            Case Is <= 12
                Diameter_Scroll.Value = 12
            Case Is <= 15
                Diameter_Scroll.Value = 15
            Case Is <= 18
                Diameter_Scroll.Value = 18
            Case Is <= 21
                Diameter_Scroll.Value = 21
            Case Is <= 24
                Diameter_Scroll.Value = 24
            Case Is <= 30
                Diameter_Scroll.Value = 30
            Case Is <= 36
                Diameter_Scroll.Value = 36
            Case Is <= 42
                Diameter_Scroll.Value = 42
            Case Is <= 48
                Diameter_Scroll.Value = 48
            Case Is <= 54
                Diameter_Scroll.Value = 54
            Case Is <= 60
                Diameter_Scroll.Value = 60
            Case Is <= 66
                Diameter_Scroll.Value = 66
            Case Is <= 72
                Diameter_Scroll.Value = 72
            Case Is <= 78
                Diameter_Scroll.Value = 78
            Case Is <= 84
                Diameter_Scroll.Value = 84
            Case Is <= 90
                Diameter_Scroll.Value = 90
            Case Is <= 96
                Diameter_Scroll.Value = 96
            Case Is <= 102
                Diameter_Scroll.Value = 102
            Case Is <= 108
                Diameter_Scroll.Value = 108
            Case Is <= 114
                Diameter_Scroll.Value = 114
            Case Is <= 120
                Diameter_Scroll.Value = 120
            Case Is <= 132
                Diameter_Scroll.Value = 132
        End Select
        ' The snapped value is written to the text box before ComboSelect, so the text and the
        ' list show the same size.
        txt_Diameter.Text = Diameter_Scroll.Value.ToString


        ComboSelect()
    End Sub
    ''' <summary>
    ''' Selects the PipeSizeCB item whose text is the scroll value followed by " Inches", for
    ''' example "30 Inches". If no item matches, the first item is selected. If the list is empty,
    ''' setting SelectedIndex to 0 throws.
    ''' </summary>
    Private Sub ComboSelect()
        Dim items As System.Windows.Forms.ComboBox.ObjectCollection = PipeSizeCB.Items
        Dim SelectSize As Integer = 0
        Dim Compare As String
        Compare = Diameter_Scroll.Value.ToString & " Inches"
        For i As Integer = 0 To items.Count - 1
            If items(i).ToString = Compare Then
                SelectSize = i
                Exit For

            End If
        Next
        PipeSizeCB.SelectedIndex = SelectSize
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click, ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub txt_pH_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_pH.DoubleClick
        'Double click selects all text in textbox
        txt_pH.SelectAll()
    End Sub

    Private Sub txt_pH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_pH.TextChanged
        Dim pH As Single
        ' IsNumeric is tested first so that the implicit conversion below is only attempted on
        ' text that can be read as a number.
        If IsNumeric(txt_pH.Text) Then
            pH = txt_pH.Text
            ' pH is accepted from 1 to 14 inclusive. The test is done on the Single value, so a
            ' decimal such as 7.5 passes.
            If pH >= 1 And pH <= 14 Then
                txt_pH.BackColor = Color.LightGreen
                Errors(0) = False
                ' The text is converted to a whole number for the scroll bar, so a decimal pH
                ' moves the bar to a rounded position while the text keeps its decimals. Setting
                ' Value in code does not raise the Scroll event, so this does not loop back into
                ' pH_Scroll_Scroll.
                pH_Scroll.Value = txt_pH.Text
            Else : txt_pH.BackColor = Color.Red
                Errors(0) = True
            End If
        Else : txt_pH.BackColor = Color.Red
            Errors(0) = True
        End If
        ' This is set even when the new value is invalid, so any edit withdraws printing until it
        ' is enabled again.
        hasChanged = True
    End Sub
    Private Sub txt_Resistivity_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Resistivity.DoubleClick
        'Double click selects all text in textbox
        txt_Resistivity.SelectAll()
    End Sub

End Class
