Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Dim ListViewGroup13 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Pass", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup14 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Fail", System.Windows.Forms.HorizontalAlignment.Left)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_Diameter = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Mannings20 = New System.Windows.Forms.RadioButton()
        Me.Mannings12 = New System.Windows.Forms.RadioButton()
        Me.Diameter_Scroll = New System.Windows.Forms.HScrollBar()
        Me.ServiceLifeSelector = New System.Windows.Forms.ComboBox()
        Me.txt_Sulfates = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Sulfates_Scroll = New System.Windows.Forms.HScrollBar()
        Me.txt_Chlorides = New System.Windows.Forms.TextBox()
        Me.Chlorides_Scroll = New System.Windows.Forms.HScrollBar()
        Me.txt_Resistivity = New System.Windows.Forms.TextBox()
        Me.Resistivity_Scroll = New System.Windows.Forms.HScrollBar()
        Me.txt_pH = New System.Windows.Forms.TextBox()
        Me.pH_Scroll = New System.Windows.Forms.HScrollBar()
        Me.StCheckPanel = New System.Windows.Forms.Panel()
        Me.PTLabel = New System.Windows.Forms.Label()
        Me.PavementThickness = New System.Windows.Forms.TextBox()
        Me.CloseSTWindow = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Select_Cover_Type = New System.Windows.Forms.ComboBox()
        Me.CoverThickness = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ShowSTWindow = New System.Windows.Forms.Button()
        Me.StructuralCheck = New System.Windows.Forms.CheckBox()
        Me.txtCover_Min = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.OK = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EMailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalysisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CulvertServiceLifeEstimatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SteelCasingPipeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutCulvertServiceLifeEstimatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TypeofCulvert = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Gage = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ServiceLife = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CoverCheck = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.Timer1 = New System.Timers.Timer()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.gb_CSLE = New System.Windows.Forms.GroupBox()
        Me.p_SteelCasing = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CmtTextBox = New System.Windows.Forms.TextBox()
        Me.SlTextBox = New System.Windows.Forms.TextBox()
        Me.gb_SteelCasing = New System.Windows.Forms.GroupBox()
        Me.JbscCalc = New System.Windows.Forms.Button()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.MtTextBox = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.EslTextBox = New System.Windows.Forms.TextBox()
        Me.PipeSizeCB = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.StCheckPanel.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_CSLE.SuspendLayout()
        Me.p_SteelCasing.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gb_SteelCasing.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txt_Diameter)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.Diameter_Scroll)
        Me.GroupBox1.Controls.Add(Me.ServiceLifeSelector)
        Me.GroupBox1.Controls.Add(Me.txt_Sulfates)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.Sulfates_Scroll)
        Me.GroupBox1.Controls.Add(Me.txt_Chlorides)
        Me.GroupBox1.Controls.Add(Me.Chlorides_Scroll)
        Me.GroupBox1.Controls.Add(Me.txt_Resistivity)
        Me.GroupBox1.Controls.Add(Me.Resistivity_Scroll)
        Me.GroupBox1.Controls.Add(Me.txt_pH)
        Me.GroupBox1.Controls.Add(Me.pH_Scroll)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(465, 156)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Environmental Check"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(172, 122)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Diameter"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(176, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Sulfates"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(170, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Chlorides"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(164, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Resistivity"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(206, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "pH"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Design Life (years)"
        '
        'txt_Diameter
        '
        Me.txt_Diameter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Diameter.Location = New System.Drawing.Point(239, 120)
        Me.txt_Diameter.Name = "txt_Diameter"
        Me.txt_Diameter.Size = New System.Drawing.Size(56, 20)
        Me.txt_Diameter.TabIndex = 11
        Me.txt_Diameter.Text = "36"
        Me.txt_Diameter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Mannings20)
        Me.Panel1.Controls.Add(Me.Mannings12)
        Me.Panel1.Location = New System.Drawing.Point(6, 72)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(143, 62)
        Me.Panel1.TabIndex = 19
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 26)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Max Allowable" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Manning's n Value"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Mannings20
        '
        Me.Mannings20.AutoSize = True
        Me.Mannings20.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.Mannings20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mannings20.Location = New System.Drawing.Point(72, 42)
        Me.Mannings20.Name = "Mannings20"
        Me.Mannings20.Size = New System.Drawing.Size(71, 17)
        Me.Mannings20.TabIndex = 2
        Me.Mannings20.TabStop = True
        Me.Mannings20.Text = ">=0.017"
        Me.Mannings20.UseVisualStyleBackColor = False
        '
        'Mannings12
        '
        Me.Mannings12.AutoSize = True
        Me.Mannings12.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.Mannings12.Checked = True
        Me.Mannings12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mannings12.Location = New System.Drawing.Point(9, 42)
        Me.Mannings12.Name = "Mannings12"
        Me.Mannings12.Size = New System.Drawing.Size(64, 17)
        Me.Mannings12.TabIndex = 1
        Me.Mannings12.TabStop = True
        Me.Mannings12.Text = "<0.017"
        Me.Mannings12.UseVisualStyleBackColor = False
        '
        'Diameter_Scroll
        '
        Me.Diameter_Scroll.LargeChange = 6
        Me.Diameter_Scroll.Location = New System.Drawing.Point(298, 120)
        Me.Diameter_Scroll.Maximum = 132
        Me.Diameter_Scroll.Minimum = 12
        Me.Diameter_Scroll.Name = "Diameter_Scroll"
        Me.Diameter_Scroll.Size = New System.Drawing.Size(164, 20)
        Me.Diameter_Scroll.SmallChange = 6
        Me.Diameter_Scroll.TabIndex = 12
        Me.Diameter_Scroll.Value = 24
        '
        'ServiceLifeSelector
        '
        Me.ServiceLifeSelector.FormattingEnabled = True
        Me.ServiceLifeSelector.Items.AddRange(New Object() {"100", "75", "50", "25"})
        Me.ServiceLifeSelector.Location = New System.Drawing.Point(6, 39)
        Me.ServiceLifeSelector.Name = "ServiceLifeSelector"
        Me.ServiceLifeSelector.Size = New System.Drawing.Size(143, 21)
        Me.ServiceLifeSelector.TabIndex = 0
        Me.ServiceLifeSelector.Text = "100"
        '
        'txt_Sulfates
        '
        Me.txt_Sulfates.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Sulfates.Location = New System.Drawing.Point(239, 94)
        Me.txt_Sulfates.Name = "txt_Sulfates"
        Me.txt_Sulfates.Size = New System.Drawing.Size(56, 20)
        Me.txt_Sulfates.TabIndex = 9
        Me.txt_Sulfates.Text = "1500"
        Me.txt_Sulfates.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Panel2.Location = New System.Drawing.Point(9, 75)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(143, 62)
        Me.Panel2.TabIndex = 20
        '
        'Sulfates_Scroll
        '
        Me.Sulfates_Scroll.LargeChange = 1
        Me.Sulfates_Scroll.Location = New System.Drawing.Point(298, 94)
        Me.Sulfates_Scroll.Maximum = 10000
        Me.Sulfates_Scroll.Minimum = 1
        Me.Sulfates_Scroll.Name = "Sulfates_Scroll"
        Me.Sulfates_Scroll.Size = New System.Drawing.Size(164, 20)
        Me.Sulfates_Scroll.TabIndex = 10
        Me.Sulfates_Scroll.Value = 1500
        '
        'txt_Chlorides
        '
        Me.txt_Chlorides.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Chlorides.Location = New System.Drawing.Point(239, 68)
        Me.txt_Chlorides.Name = "txt_Chlorides"
        Me.txt_Chlorides.Size = New System.Drawing.Size(56, 20)
        Me.txt_Chlorides.TabIndex = 7
        Me.txt_Chlorides.Text = "2000"
        Me.txt_Chlorides.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Chlorides_Scroll
        '
        Me.Chlorides_Scroll.LargeChange = 1
        Me.Chlorides_Scroll.Location = New System.Drawing.Point(298, 68)
        Me.Chlorides_Scroll.Maximum = 30000
        Me.Chlorides_Scroll.Minimum = 1
        Me.Chlorides_Scroll.Name = "Chlorides_Scroll"
        Me.Chlorides_Scroll.Size = New System.Drawing.Size(164, 20)
        Me.Chlorides_Scroll.TabIndex = 8
        Me.Chlorides_Scroll.Value = 2000
        '
        'txt_Resistivity
        '
        Me.txt_Resistivity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Resistivity.Location = New System.Drawing.Point(239, 42)
        Me.txt_Resistivity.Name = "txt_Resistivity"
        Me.txt_Resistivity.Size = New System.Drawing.Size(56, 20)
        Me.txt_Resistivity.TabIndex = 5
        Me.txt_Resistivity.Text = "2500"
        Me.txt_Resistivity.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Resistivity_Scroll
        '
        Me.Resistivity_Scroll.LargeChange = 1
        Me.Resistivity_Scroll.Location = New System.Drawing.Point(298, 42)
        Me.Resistivity_Scroll.Maximum = 10000
        Me.Resistivity_Scroll.Minimum = 1
        Me.Resistivity_Scroll.Name = "Resistivity_Scroll"
        Me.Resistivity_Scroll.Size = New System.Drawing.Size(164, 20)
        Me.Resistivity_Scroll.TabIndex = 6
        Me.Resistivity_Scroll.Value = 2500
        '
        'txt_pH
        '
        Me.txt_pH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_pH.Location = New System.Drawing.Point(239, 16)
        Me.txt_pH.Name = "txt_pH"
        Me.txt_pH.Size = New System.Drawing.Size(56, 20)
        Me.txt_pH.TabIndex = 3
        Me.txt_pH.Text = "7"
        Me.txt_pH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pH_Scroll
        '
        Me.pH_Scroll.LargeChange = 1
        Me.pH_Scroll.Location = New System.Drawing.Point(298, 16)
        Me.pH_Scroll.Maximum = 14
        Me.pH_Scroll.Minimum = 1
        Me.pH_Scroll.Name = "pH_Scroll"
        Me.pH_Scroll.Size = New System.Drawing.Size(164, 20)
        Me.pH_Scroll.TabIndex = 4
        Me.pH_Scroll.Value = 7
        '
        'StCheckPanel
        '
        Me.StCheckPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StCheckPanel.Controls.Add(Me.PTLabel)
        Me.StCheckPanel.Controls.Add(Me.PavementThickness)
        Me.StCheckPanel.Controls.Add(Me.CloseSTWindow)
        Me.StCheckPanel.Controls.Add(Me.Label12)
        Me.StCheckPanel.Controls.Add(Me.PictureBox1)
        Me.StCheckPanel.Controls.Add(Me.Label13)
        Me.StCheckPanel.Controls.Add(Me.Label10)
        Me.StCheckPanel.Controls.Add(Me.Select_Cover_Type)
        Me.StCheckPanel.Controls.Add(Me.CoverThickness)
        Me.StCheckPanel.Location = New System.Drawing.Point(114, 211)
        Me.StCheckPanel.Name = "StCheckPanel"
        Me.StCheckPanel.Size = New System.Drawing.Size(400, 280)
        Me.StCheckPanel.TabIndex = 56
        Me.StCheckPanel.Visible = False
        '
        'PTLabel
        '
        Me.PTLabel.AutoSize = True
        Me.PTLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PTLabel.Location = New System.Drawing.Point(13, 230)
        Me.PTLabel.Name = "PTLabel"
        Me.PTLabel.Size = New System.Drawing.Size(175, 13)
        Me.PTLabel.TabIndex = 25
        Me.PTLabel.Text = "Pavement Thickness (Inches)"
        '
        'PavementThickness
        '
        Me.PavementThickness.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PavementThickness.Location = New System.Drawing.Point(14, 206)
        Me.PavementThickness.Name = "PavementThickness"
        Me.PavementThickness.Size = New System.Drawing.Size(78, 20)
        Me.PavementThickness.TabIndex = 24
        Me.PavementThickness.Text = "12"
        Me.PavementThickness.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CloseSTWindow
        '
        Me.CloseSTWindow.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.CloseSTWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseSTWindow.Location = New System.Drawing.Point(288, 230)
        Me.CloseSTWindow.Name = "CloseSTWindow"
        Me.CloseSTWindow.Size = New System.Drawing.Size(97, 40)
        Me.CloseSTWindow.TabIndex = 23
        Me.CloseSTWindow.Text = "Close Window"
        Me.CloseSTWindow.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Select Cover"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(131, 46)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(254, 178)
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(13, 149)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 39)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Cover thickness (d)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "measured from flow" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "line of pipe (In" & _
    "ches)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 52)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Cover thickness" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "measured from the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bottom inside radius" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of " & _
    "pipe." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Select_Cover_Type
        '
        Me.Select_Cover_Type.Enabled = False
        Me.Select_Cover_Type.FormattingEnabled = True
        Me.Select_Cover_Type.Items.AddRange(New Object() {"Rigid Pavement", "Flexible Pavement", "Unpaved"})
        Me.Select_Cover_Type.Location = New System.Drawing.Point(17, 19)
        Me.Select_Cover_Type.Name = "Select_Cover_Type"
        Me.Select_Cover_Type.Size = New System.Drawing.Size(197, 21)
        Me.Select_Cover_Type.TabIndex = 14
        Me.Select_Cover_Type.Text = "Rigid Pavement"
        '
        'CoverThickness
        '
        Me.CoverThickness.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CoverThickness.Enabled = False
        Me.CoverThickness.Location = New System.Drawing.Point(16, 124)
        Me.CoverThickness.Name = "CoverThickness"
        Me.CoverThickness.Size = New System.Drawing.Size(78, 20)
        Me.CoverThickness.TabIndex = 20
        Me.CoverThickness.Text = "0"
        Me.CoverThickness.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.ShowSTWindow)
        Me.GroupBox2.Controls.Add(Me.StructuralCheck)
        Me.GroupBox2.Location = New System.Drawing.Point(477, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(239, 156)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Structural Check"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(148, 57)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 13)
        Me.Label23.TabIndex = 30
        Me.Label23.Text = "                "
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(9, 57)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(140, 13)
        Me.Label22.TabIndex = 29
        Me.Label22.Text = "Pavement Thickness = "
        Me.Label22.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(148, 72)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(71, 13)
        Me.Label21.TabIndex = 28
        Me.Label21.Text = "                "
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(124, 42)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(67, 13)
        Me.Label20.TabIndex = 27
        Me.Label20.Text = "               "
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 72)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(122, 13)
        Me.Label19.TabIndex = 26
        Me.Label19.Text = "Depth to invert (d) ="
        Me.Label19.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 42)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(109, 13)
        Me.Label18.TabIndex = 25
        Me.Label18.Text = "Selected Cover = "
        Me.Label18.Visible = False
        '
        'ShowSTWindow
        '
        Me.ShowSTWindow.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.ShowSTWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowSTWindow.Location = New System.Drawing.Point(57, 99)
        Me.ShowSTWindow.Name = "ShowSTWindow"
        Me.ShowSTWindow.Size = New System.Drawing.Size(97, 51)
        Me.ShowSTWindow.TabIndex = 24
        Me.ShowSTWindow.Text = "Show Structural Input Window"
        Me.ShowSTWindow.UseVisualStyleBackColor = False
        Me.ShowSTWindow.Visible = False
        '
        'StructuralCheck
        '
        Me.StructuralCheck.AutoSize = True
        Me.StructuralCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StructuralCheck.Location = New System.Drawing.Point(11, 19)
        Me.StructuralCheck.Name = "StructuralCheck"
        Me.StructuralCheck.Size = New System.Drawing.Size(121, 17)
        Me.StructuralCheck.TabIndex = 13
        Me.StructuralCheck.Text = "Structural Check"
        Me.StructuralCheck.UseVisualStyleBackColor = True
        '
        'txtCover_Min
        '
        Me.txtCover_Min.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCover_Min.Enabled = False
        Me.txtCover_Min.Location = New System.Drawing.Point(594, 442)
        Me.txtCover_Min.Name = "txtCover_Min"
        Me.txtCover_Min.Size = New System.Drawing.Size(56, 20)
        Me.txtCover_Min.TabIndex = 15
        Me.txtCover_Min.Text = "0"
        Me.txtCover_Min.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCover_Min.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(64, 470)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(571, 36)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = resources.GetString("Label9.Text")
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OK
        '
        Me.OK.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK.Location = New System.Drawing.Point(619, 181)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(97, 40)
        Me.OK.TabIndex = 17
        Me.OK.Text = "Calculate"
        Me.OK.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(619, 280)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(97, 40)
        Me.Button2.TabIndex = 18
        Me.Button2.Text = "Quit"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(619, 379)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(97, 40)
        Me.Button3.TabIndex = 19
        Me.Button3.Text = "Print"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.AnalysisToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(724, 24)
        Me.MenuStrip1.TabIndex = 10
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.EMailToolStripMenuItem, Me.ToolStripSeparator1, Me.ToolStripMenuItem2, Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.ToolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.ToolStripMenuItem1.Text = "File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl + O"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.OpenToolStripMenuItem.Text = "Open..."
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl + S"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.SaveToolStripMenuItem.Text = "Save..."
        '
        'EMailToolStripMenuItem
        '
        Me.EMailToolStripMenuItem.Enabled = False
        Me.EMailToolStripMenuItem.Name = "EMailToolStripMenuItem"
        Me.EMailToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl + E"
        Me.EMailToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.EMailToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.EMailToolStripMenuItem.Text = "E-Mail..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(160, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(163, 22)
        Me.ToolStripMenuItem2.Text = "Page Setup..."
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl + P"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.PrintToolStripMenuItem.Text = "Print..."
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Preview..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(160, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ExitToolStripMenuItem.Text = "Exit..."
        '
        'AnalysisToolStripMenuItem
        '
        Me.AnalysisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CulvertServiceLifeEstimatorToolStripMenuItem, Me.SteelCasingPipeToolStripMenuItem})
        Me.AnalysisToolStripMenuItem.Name = "AnalysisToolStripMenuItem"
        Me.AnalysisToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.AnalysisToolStripMenuItem.Text = "Analysis"
        '
        'CulvertServiceLifeEstimatorToolStripMenuItem
        '
        Me.CulvertServiceLifeEstimatorToolStripMenuItem.Checked = True
        Me.CulvertServiceLifeEstimatorToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CulvertServiceLifeEstimatorToolStripMenuItem.Name = "CulvertServiceLifeEstimatorToolStripMenuItem"
        Me.CulvertServiceLifeEstimatorToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.CulvertServiceLifeEstimatorToolStripMenuItem.Text = "Culvert Service Life Estimator"
        '
        'SteelCasingPipeToolStripMenuItem
        '
        Me.SteelCasingPipeToolStripMenuItem.Enabled = False
        Me.SteelCasingPipeToolStripMenuItem.Name = "SteelCasingPipeToolStripMenuItem"
        Me.SteelCasingPipeToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SteelCasingPipeToolStripMenuItem.Text = "Jack and  Bore Steel Casing Pipe"
        Me.SteelCasingPipeToolStripMenuItem.ToolTipText = "Press Calculate before using this tool"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CementToolStripMenuItem, Me.JobInformationToolStripMenuItem, Me.ToolStripSeparator3, Me.ResetToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'CementToolStripMenuItem
        '
        Me.CementToolStripMenuItem.Name = "CementToolStripMenuItem"
        Me.CementToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.CementToolStripMenuItem.Text = "Concrete..."
        '
        'JobInformationToolStripMenuItem
        '
        Me.JobInformationToolStripMenuItem.Name = "JobInformationToolStripMenuItem"
        Me.JobInformationToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.JobInformationToolStripMenuItem.Text = "Job Information..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(164, 6)
        '
        'ResetToolStripMenuItem
        '
        Me.ResetToolStripMenuItem.Name = "ResetToolStripMenuItem"
        Me.ResetToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ResetToolStripMenuItem.Text = "Reset Form..."
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutCulvertServiceLifeEstimatorToolStripMenuItem})
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'AboutCulvertServiceLifeEstimatorToolStripMenuItem
        '
        Me.AboutCulvertServiceLifeEstimatorToolStripMenuItem.Name = "AboutCulvertServiceLifeEstimatorToolStripMenuItem"
        Me.AboutCulvertServiceLifeEstimatorToolStripMenuItem.Size = New System.Drawing.Size(272, 22)
        Me.AboutCulvertServiceLifeEstimatorToolStripMenuItem.Text = "About Culvert Service Life Estimator..."
        '
        'TypeofCulvert
        '
        Me.TypeofCulvert.DisplayIndex = 1
        Me.TypeofCulvert.Text = "Type of Culvert"
        Me.TypeofCulvert.Width = 305
        '
        'Gage
        '
        Me.Gage.DisplayIndex = 0
        Me.Gage.Text = "Gage"
        Me.Gage.Width = 40
        '
        'ServiceLife
        '
        Me.ServiceLife.Text = "Service Life"
        Me.ServiceLife.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ServiceLife.Width = 70
        '
        'CoverCheck
        '
        Me.CoverCheck.Text = "Structural Check"
        Me.CoverCheck.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CoverCheck.Width = 90
        '
        'ListView1
        '
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.TypeofCulvert, Me.Gage, Me.ServiceLife, Me.CoverCheck})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        ListViewGroup13.Header = "Pass"
        ListViewGroup13.Name = "Pass"
        ListViewGroup14.Header = "Fail"
        ListViewGroup14.Name = "Fail"
        Me.ListView1.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup13, ListViewGroup14})
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.Location = New System.Drawing.Point(29, 182)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(584, 196)
        Me.ListView1.TabIndex = 50
        Me.ListView1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ListView1, "White = No comments" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Yellow = Comments based on Environmental" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Red = Comments based on Drainage Manual Appendix E or PELTELIN Standard" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "           specification 125.")
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 5000.0R
        Me.Timer1.SynchronizingObject = Me
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(164, 427)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(367, 35)
        Me.TextBox1.TabIndex = 52
        Me.TextBox1.TabStop = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'gb_CSLE
        '
        Me.gb_CSLE.Controls.Add(Me.p_SteelCasing)
        Me.gb_CSLE.Controls.Add(Me.StCheckPanel)
        Me.gb_CSLE.Controls.Add(Me.GroupBox1)
        Me.gb_CSLE.Controls.Add(Me.GroupBox2)
        Me.gb_CSLE.Controls.Add(Me.TextBox1)
        Me.gb_CSLE.Controls.Add(Me.Button3)
        Me.gb_CSLE.Controls.Add(Me.Label9)
        Me.gb_CSLE.Controls.Add(Me.txtCover_Min)
        Me.gb_CSLE.Controls.Add(Me.Button2)
        Me.gb_CSLE.Controls.Add(Me.OK)
        Me.gb_CSLE.Controls.Add(Me.ListView1)
        Me.gb_CSLE.Location = New System.Drawing.Point(0, 27)
        Me.gb_CSLE.Name = "gb_CSLE"
        Me.gb_CSLE.Size = New System.Drawing.Size(723, 514)
        Me.gb_CSLE.TabIndex = 55
        Me.gb_CSLE.TabStop = False
        '
        'p_SteelCasing
        '
        Me.p_SteelCasing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.p_SteelCasing.Controls.Add(Me.GroupBox3)
        Me.p_SteelCasing.Controls.Add(Me.gb_SteelCasing)
        Me.p_SteelCasing.Location = New System.Drawing.Point(97, 179)
        Me.p_SteelCasing.Name = "p_SteelCasing"
        Me.p_SteelCasing.Size = New System.Drawing.Size(506, 260)
        Me.p_SteelCasing.TabIndex = 54
        Me.p_SteelCasing.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnOK)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.CmtTextBox)
        Me.GroupBox3.Controls.Add(Me.SlTextBox)
        Me.GroupBox3.Location = New System.Drawing.Point(18, 199)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(474, 56)
        Me.GroupBox3.TabIndex = 56
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Calculate Metal Thickness Based on Service Life"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(406, 13)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(56, 30)
        Me.btnOK.TabIndex = 34
        Me.btnOK.Text = "Calc."
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 13)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "Service Life (Years)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(188, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 13)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "Metal Thickness (Inches)"
        '
        'CmtTextBox
        '
        Me.CmtTextBox.BackColor = System.Drawing.Color.White
        Me.CmtTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmtTextBox.Location = New System.Drawing.Point(344, 19)
        Me.CmtTextBox.Name = "CmtTextBox"
        Me.CmtTextBox.ReadOnly = True
        Me.CmtTextBox.Size = New System.Drawing.Size(53, 20)
        Me.CmtTextBox.TabIndex = 29
        Me.CmtTextBox.TabStop = False
        Me.CmtTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.CmtTextBox, "Estimated Steel Thickness Based on Service Life.")
        '
        'SlTextBox
        '
        Me.SlTextBox.BackColor = System.Drawing.Color.White
        Me.SlTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlTextBox.Location = New System.Drawing.Point(123, 19)
        Me.SlTextBox.Name = "SlTextBox"
        Me.SlTextBox.Size = New System.Drawing.Size(58, 20)
        Me.SlTextBox.TabIndex = 27
        Me.SlTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.SlTextBox, "Enter number of years to calculate the minimum estimated steel thickness.")
        '
        'gb_SteelCasing
        '
        Me.gb_SteelCasing.Controls.Add(Me.JbscCalc)
        Me.gb_SteelCasing.Controls.Add(Me.TextBox7)
        Me.gb_SteelCasing.Controls.Add(Me.Label16)
        Me.gb_SteelCasing.Controls.Add(Me.Label15)
        Me.gb_SteelCasing.Controls.Add(Me.Label14)
        Me.gb_SteelCasing.Controls.Add(Me.MtTextBox)
        Me.gb_SteelCasing.Controls.Add(Me.Button4)
        Me.gb_SteelCasing.Controls.Add(Me.EslTextBox)
        Me.gb_SteelCasing.Controls.Add(Me.PipeSizeCB)
        Me.gb_SteelCasing.Controls.Add(Me.Button1)
        Me.gb_SteelCasing.Location = New System.Drawing.Point(18, 5)
        Me.gb_SteelCasing.Name = "gb_SteelCasing"
        Me.gb_SteelCasing.Size = New System.Drawing.Size(474, 177)
        Me.gb_SteelCasing.TabIndex = 56
        Me.gb_SteelCasing.TabStop = False
        Me.gb_SteelCasing.Text = "Service Life of Jack and Bore Steel Casing"
        '
        'JbscCalc
        '
        Me.JbscCalc.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.JbscCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JbscCalc.Location = New System.Drawing.Point(292, 141)
        Me.JbscCalc.Name = "JbscCalc"
        Me.JbscCalc.Size = New System.Drawing.Size(89, 30)
        Me.JbscCalc.TabIndex = 35
        Me.JbscCalc.Text = "Calc."
        Me.JbscCalc.UseVisualStyleBackColor = False
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox7.Location = New System.Drawing.Point(272, 29)
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(134, 90)
        Me.TextBox7.TabIndex = 34
        Me.TextBox7.Text = "The analysis of the Jack & Bore steel casing is dependent on the environmental res" & _
    "ults."
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(22, 119)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(134, 13)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "Estimated Service Life"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 73)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Metal Thickness (Inches)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(55, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 13)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "Select Pipe Size"
        '
        'MtTextBox
        '
        Me.MtTextBox.Location = New System.Drawing.Point(162, 70)
        Me.MtTextBox.Name = "MtTextBox"
        Me.MtTextBox.Size = New System.Drawing.Size(89, 20)
        Me.MtTextBox.TabIndex = 29
        Me.MtTextBox.Text = "0.250"
        Me.MtTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.MtTextBox, "Alter the metal thickness to create a custom pipe, values can be in fractions or " & _
        "decimal.")
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Button4.FlatAppearance.BorderSize = 5000
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Red
        Me.Button4.Location = New System.Drawing.Point(163, 141)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(89, 30)
        Me.Button4.TabIndex = 28
        Me.Button4.Text = "Close"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'EslTextBox
        '
        Me.EslTextBox.BackColor = System.Drawing.Color.White
        Me.EslTextBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.EslTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EslTextBox.Location = New System.Drawing.Point(162, 116)
        Me.EslTextBox.Name = "EslTextBox"
        Me.EslTextBox.ReadOnly = True
        Me.EslTextBox.Size = New System.Drawing.Size(90, 20)
        Me.EslTextBox.TabIndex = 27
        Me.EslTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.EslTextBox, "Estimated Service Life of the Jack & Bore Steel Casing.")
        '
        'PipeSizeCB
        '
        Me.PipeSizeCB.FormattingEnabled = True
        Me.PipeSizeCB.Items.AddRange(New Object() {"18 Inches", "24 Inches", "30 Inches", "36 Inches", "42 Inches", "48 Inches", "54 Inches", "60 Inches", "66 Inches", "72 Inches", "78 Inches", "84 Inches", "90 Inches", "96 Inches", "102 Inches", "108 Inches", "114 Inches", "120 Inches"})
        Me.PipeSizeCB.Location = New System.Drawing.Point(161, 29)
        Me.PipeSizeCB.Name = "PipeSizeCB"
        Me.PipeSizeCB.Size = New System.Drawing.Size(90, 21)
        Me.PipeSizeCB.TabIndex = 26
        Me.PipeSizeCB.Text = "18 Inches"
        Me.ToolTip1.SetToolTip(Me.PipeSizeCB, "Select a pipe size from the list to calculate a normal pipe size.")
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(6, 141)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(89, 30)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "Print"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 5000
        Me.ToolTip1.IsBalloon = True
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(724, 544)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.gb_CSLE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Culvert Service Life Estimator 2019                                                                                     Version "
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.StCheckPanel.ResumeLayout(False)
        Me.StCheckPanel.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_CSLE.ResumeLayout(False)
        Me.gb_CSLE.PerformLayout()
        Me.p_SteelCasing.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gb_SteelCasing.ResumeLayout(False)
        Me.gb_SteelCasing.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
