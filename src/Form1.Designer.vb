Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title3 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStripContainer2 = New System.Windows.Forms.ToolStripContainer()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.cbxSpekObserver = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmdSpekDeleteObserver = New System.Windows.Forms.Button()
        Me.cmdSpekEditObserver = New System.Windows.Forms.Button()
        Me.cmdSpekAddObserver = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtSpekLatSekunde = New System.Windows.Forms.TextBox()
        Me.txtSpekLatMinute = New System.Windows.Forms.TextBox()
        Me.txtSpekLatGrad = New System.Windows.Forms.TextBox()
        Me.txtSpekLongSekunde = New System.Windows.Forms.TextBox()
        Me.txtSpekLongMinute = New System.Windows.Forms.TextBox()
        Me.txtSpekLongGrad = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cbxSpekObject = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmdSpekEditObject = New System.Windows.Forms.Button()
        Me.cmdSpekAddObject = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmdSpekDeleteObject = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSpekDekSekunde = New System.Windows.Forms.TextBox()
        Me.txtSpekDekMinute = New System.Windows.Forms.TextBox()
        Me.txtSpekDekGrad = New System.Windows.Forms.TextBox()
        Me.txtSpekRekSekunde = New System.Windows.Forms.TextBox()
        Me.txtSpekRekMinute = New System.Windows.Forms.TextBox()
        Me.txtSpekRekStunde = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.EingabeSpekZeit = New System.Windows.Forms.DateTimePicker()
        Me.EingabeSpekDatum = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdOpenDatabase = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.cbxTempObserver = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmdTempDeleteObserver = New System.Windows.Forms.Button()
        Me.cmdTempEditObserver = New System.Windows.Forms.Button()
        Me.cmdTempAddObserver = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtTempLatSekunde = New System.Windows.Forms.TextBox()
        Me.txtTempLatMinute = New System.Windows.Forms.TextBox()
        Me.txtTempLatGrad = New System.Windows.Forms.TextBox()
        Me.txtTempLongSekunde = New System.Windows.Forms.TextBox()
        Me.txtTempLongMinute = New System.Windows.Forms.TextBox()
        Me.txtTempLongGrad = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtEingabeTempRV = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.EingabeTempZeit = New System.Windows.Forms.DateTimePicker()
        Me.EingabeTempDatum = New System.Windows.Forms.DateTimePicker()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.cbxTempObject = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cmdTempEditObject = New System.Windows.Forms.Button()
        Me.cmdTempAddObject = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cmdTempDeleteObject = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtTempDekSekunde = New System.Windows.Forms.TextBox()
        Me.txtTempDekMinute = New System.Windows.Forms.TextBox()
        Me.txtTempDekGrad = New System.Windows.Forms.TextBox()
        Me.txtTempRekSekunde = New System.Windows.Forms.TextBox()
        Me.txtTempRekMinute = New System.Windows.Forms.TextBox()
        Me.txtTempRekStunde = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.txtLowLevel = New System.Windows.Forms.TextBox()
        Me.txtHighLevel = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtPoints = New System.Windows.Forms.TextBox()
        Me.cmdActivate = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtVelocityRange = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.rbResolution0001 = New System.Windows.Forms.RadioButton()
        Me.rbResolution001 = New System.Windows.Forms.RadioButton()
        Me.rbResolution01 = New System.Windows.Forms.RadioButton()
        Me.rbResolution1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtToSpectralRegion = New System.Windows.Forms.TextBox()
        Me.txtFromSpectralRegion = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.ChkAdvanced = New System.Windows.Forms.CheckBox()
        Me.ChkObject = New System.Windows.Forms.CheckBox()
        Me.ChkFileName = New System.Windows.Forms.CheckBox()
        Me.ChkRange = New System.Windows.Forms.CheckBox()
        Me.ChkHRV = New System.Windows.Forms.CheckBox()
        Me.ChkHJD = New System.Windows.Forms.CheckBox()
        Me.ChkTime = New System.Windows.Forms.CheckBox()
        Me.ChkDate = New System.Windows.Forms.CheckBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ChartSpektrum = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.cmdSaveSpectrum = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtResults = New System.Windows.Forms.RichTextBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.ChartCC = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.cmdSaveFunction = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtRVTemplate = New System.Windows.Forms.TextBox()
        Me.txtCorrTemplate = New System.Windows.Forms.TextBox()
        Me.txtCorrSpec = New System.Windows.Forms.TextBox()
        Me.txtAusgabeCC = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtAusgabeHJD = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtAusgabeRV = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdStop = New System.Windows.Forms.Button()
        Me.cmdOpenResults = New System.Windows.Forms.Button()
        Me.cmdSaveResults = New System.Windows.Forms.Button()
        Me.cmdSaveProject = New System.Windows.Forms.Button()
        Me.cmdOpenProject = New System.Windows.Forms.Button()
        Me.cmdSettings = New System.Windows.Forms.Button()
        Me.cmdOpenSpectrum = New System.Windows.Forms.Button()
        Me.cmdOpenTemplate = New System.Windows.Forms.Button()
        Me.cmdStartCC = New System.Windows.Forms.Button()
        Me.cmdParameters = New System.Windows.Forms.Button()
        Me.cmdInfo = New System.Windows.Forms.Button()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStripContainer2.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer2.ContentPanel.SuspendLayout()
        Me.ToolStripContainer2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.ChartSpektrum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.ChartCC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BottomToolStripPanel
        '
        Me.BottomToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'TopToolStripPanel
        '
        Me.TopToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopToolStripPanel.Name = "TopToolStripPanel"
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TopToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'RightToolStripPanel
        '
        Me.RightToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.RightToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'LeftToolStripPanel
        '
        Me.LeftToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LeftToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'ContentPanel
        '
        Me.ContentPanel.AutoScroll = True
        Me.ContentPanel.BackColor = System.Drawing.SystemColors.Control
        Me.ContentPanel.Size = New System.Drawing.Size(882, 608)
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog"
        '
        'ToolStripContainer2
        '
        '
        'ToolStripContainer2.BottomToolStripPanel
        '
        Me.ToolStripContainer2.BottomToolStripPanel.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ToolStripContainer2.BottomToolStripPanel.Controls.Add(Me.StatusStrip1)
        Me.ToolStripContainer2.BottomToolStripPanel.MinimumSize = New System.Drawing.Size(0, 25)
        '
        'ToolStripContainer2.ContentPanel
        '
        Me.ToolStripContainer2.ContentPanel.AutoScroll = True
        Me.ToolStripContainer2.ContentPanel.Controls.Add(Me.ToolStripContainer1)
        Me.ToolStripContainer2.ContentPanel.Size = New System.Drawing.Size(922, 650)
        Me.ToolStripContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer2.LeftToolStripPanelVisible = False
        Me.ToolStripContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer2.Name = "ToolStripContainer2"
        Me.ToolStripContainer2.RightToolStripPanelVisible = False
        Me.ToolStripContainer2.Size = New System.Drawing.Size(922, 675)
        Me.ToolStripContainer2.TabIndex = 13
        Me.ToolStripContainer2.Text = "ToolStripContainer2"
        Me.ToolStripContainer2.TopToolStripPanelVisible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 0)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.Size = New System.Drawing.Size(922, 22)
        Me.StatusStrip1.TabIndex = 0
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(61, 17)
        Me.ToolStripStatusLabel1.Text = "Spectrum:"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(78, 17)
        Me.ToolStripStatusLabel3.Text = "      Template:"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(103, 17)
        Me.ToolStripStatusLabel5.Text = "      Spectral range:"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(84, 17)
        Me.ToolStripStatusLabel7.Text = "      Resolution:"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.BottomToolStripPanelVisible = False
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.AutoScroll = True
        Me.ToolStripContainer1.ContentPanel.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.SplitContainer1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Panel2)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Panel1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(922, 650)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.LeftToolStripPanelVisible = False
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.RightToolStripPanelVisible = False
        Me.ToolStripContainer1.Size = New System.Drawing.Size(922, 650)
        Me.ToolStripContainer1.TabIndex = 12
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        Me.ToolStripContainer1.TopToolStripPanelVisible = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 34)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl2)
        Me.SplitContainer1.Size = New System.Drawing.Size(922, 556)
        Me.SplitContainer1.SplitterDistance = 260
        Me.SplitContainer1.TabIndex = 18
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(260, 556)
        Me.TabControl1.TabIndex = 17
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.cmdOpenDatabase)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(252, 530)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Spectrum"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Silver
        Me.GroupBox3.Controls.Add(Me.Label60)
        Me.GroupBox3.Controls.Add(Me.cbxSpekObserver)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.cmdSpekDeleteObserver)
        Me.GroupBox3.Controls.Add(Me.cmdSpekEditObserver)
        Me.GroupBox3.Controls.Add(Me.cmdSpekAddObserver)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txtSpekLatSekunde)
        Me.GroupBox3.Controls.Add(Me.txtSpekLatMinute)
        Me.GroupBox3.Controls.Add(Me.txtSpekLatGrad)
        Me.GroupBox3.Controls.Add(Me.txtSpekLongSekunde)
        Me.GroupBox3.Controls.Add(Me.txtSpekLongMinute)
        Me.GroupBox3.Controls.Add(Me.txtSpekLongGrad)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 303)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(226, 203)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Observer coordinates:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(9, 179)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(184, 13)
        Me.Label60.TabIndex = 36
        Me.Label60.Text = "(positive longitude east of Greenwich)"
        '
        'cbxSpekObserver
        '
        Me.cbxSpekObserver.BackColor = System.Drawing.SystemColors.Window
        Me.cbxSpekObserver.FormattingEnabled = True
        Me.cbxSpekObserver.Location = New System.Drawing.Point(97, 18)
        Me.cbxSpekObserver.Name = "cbxSpekObserver"
        Me.cbxSpekObserver.Size = New System.Drawing.Size(121, 21)
        Me.cbxSpekObserver.TabIndex = 34
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(9, 26)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 13)
        Me.Label25.TabIndex = 33
        Me.Label25.Text = "Observer:"
        '
        'cmdSpekDeleteObserver
        '
        Me.cmdSpekDeleteObserver.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmdSpekDeleteObserver.Location = New System.Drawing.Point(171, 135)
        Me.cmdSpekDeleteObserver.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdSpekDeleteObserver.Name = "cmdSpekDeleteObserver"
        Me.cmdSpekDeleteObserver.Size = New System.Drawing.Size(46, 23)
        Me.cmdSpekDeleteObserver.TabIndex = 30
        Me.cmdSpekDeleteObserver.Text = "delete"
        Me.cmdSpekDeleteObserver.UseVisualStyleBackColor = False
        '
        'cmdSpekEditObserver
        '
        Me.cmdSpekEditObserver.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmdSpekEditObserver.Location = New System.Drawing.Point(132, 135)
        Me.cmdSpekEditObserver.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdSpekEditObserver.Name = "cmdSpekEditObserver"
        Me.cmdSpekEditObserver.Size = New System.Drawing.Size(39, 23)
        Me.cmdSpekEditObserver.TabIndex = 29
        Me.cmdSpekEditObserver.Text = "edit"
        Me.cmdSpekEditObserver.UseVisualStyleBackColor = False
        '
        'cmdSpekAddObserver
        '
        Me.cmdSpekAddObserver.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmdSpekAddObserver.Location = New System.Drawing.Point(96, 135)
        Me.cmdSpekAddObserver.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdSpekAddObserver.Name = "cmdSpekAddObserver"
        Me.cmdSpekAddObserver.Size = New System.Drawing.Size(36, 23)
        Me.cmdSpekAddObserver.TabIndex = 28
        Me.cmdSpekAddObserver.Text = "add"
        Me.cmdSpekAddObserver.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(179, 45)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 13)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "sec"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(139, 45)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 13)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "min"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(95, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(25, 13)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "deg"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(179, 85)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 13)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "sec"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(138, 85)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 13)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "min"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(95, 85)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(25, 13)
        Me.Label17.TabIndex = 22
        Me.Label17.Text = "deg"
        '
        'txtSpekLatSekunde
        '
        Me.txtSpekLatSekunde.Location = New System.Drawing.Point(181, 100)
        Me.txtSpekLatSekunde.Name = "txtSpekLatSekunde"
        Me.txtSpekLatSekunde.Size = New System.Drawing.Size(36, 20)
        Me.txtSpekLatSekunde.TabIndex = 21
        Me.txtSpekLatSekunde.Text = "0"
        '
        'txtSpekLatMinute
        '
        Me.txtSpekLatMinute.Location = New System.Drawing.Point(141, 100)
        Me.txtSpekLatMinute.Name = "txtSpekLatMinute"
        Me.txtSpekLatMinute.Size = New System.Drawing.Size(34, 20)
        Me.txtSpekLatMinute.TabIndex = 20
        Me.txtSpekLatMinute.Text = "0"
        '
        'txtSpekLatGrad
        '
        Me.txtSpekLatGrad.Location = New System.Drawing.Point(97, 100)
        Me.txtSpekLatGrad.Name = "txtSpekLatGrad"
        Me.txtSpekLatGrad.Size = New System.Drawing.Size(39, 20)
        Me.txtSpekLatGrad.TabIndex = 19
        Me.txtSpekLatGrad.Text = "0"
        '
        'txtSpekLongSekunde
        '
        Me.txtSpekLongSekunde.Location = New System.Drawing.Point(182, 61)
        Me.txtSpekLongSekunde.Name = "txtSpekLongSekunde"
        Me.txtSpekLongSekunde.Size = New System.Drawing.Size(35, 20)
        Me.txtSpekLongSekunde.TabIndex = 18
        Me.txtSpekLongSekunde.Text = "0"
        '
        'txtSpekLongMinute
        '
        Me.txtSpekLongMinute.Location = New System.Drawing.Point(142, 61)
        Me.txtSpekLongMinute.Name = "txtSpekLongMinute"
        Me.txtSpekLongMinute.Size = New System.Drawing.Size(34, 20)
        Me.txtSpekLongMinute.TabIndex = 17
        Me.txtSpekLongMinute.Text = "0"
        '
        'txtSpekLongGrad
        '
        Me.txtSpekLongGrad.Location = New System.Drawing.Point(97, 61)
        Me.txtSpekLongGrad.Name = "txtSpekLongGrad"
        Me.txtSpekLongGrad.Size = New System.Drawing.Size(39, 20)
        Me.txtSpekLongGrad.TabIndex = 16
        Me.txtSpekLongGrad.Text = "0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 103)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 13)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "Latitude:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 61)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 13)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "Longitude:"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Silver
        Me.GroupBox2.Controls.Add(Me.cbxSpekObject)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.cmdSpekEditObject)
        Me.GroupBox2.Controls.Add(Me.cmdSpekAddObject)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.cmdSpekDeleteObject)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtSpekDekSekunde)
        Me.GroupBox2.Controls.Add(Me.txtSpekDekMinute)
        Me.GroupBox2.Controls.Add(Me.txtSpekDekGrad)
        Me.GroupBox2.Controls.Add(Me.txtSpekRekSekunde)
        Me.GroupBox2.Controls.Add(Me.txtSpekRekMinute)
        Me.GroupBox2.Controls.Add(Me.txtSpekRekStunde)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 136)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(226, 161)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Object coordinates (J2000):"
        '
        'cbxSpekObject
        '
        Me.cbxSpekObject.BackColor = System.Drawing.SystemColors.Window
        Me.cbxSpekObject.FormattingEnabled = True
        Me.cbxSpekObject.Location = New System.Drawing.Point(96, 20)
        Me.cbxSpekObject.Name = "cbxSpekObject"
        Me.cbxSpekObject.Size = New System.Drawing.Size(121, 21)
        Me.cbxSpekObject.TabIndex = 20
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 24)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(41, 13)
        Me.Label24.TabIndex = 19
        Me.Label24.Text = "Object:"
        '
        'cmdSpekEditObject
        '
        Me.cmdSpekEditObject.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmdSpekEditObject.Location = New System.Drawing.Point(132, 132)
        Me.cmdSpekEditObject.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdSpekEditObject.Name = "cmdSpekEditObject"
        Me.cmdSpekEditObject.Size = New System.Drawing.Size(39, 23)
        Me.cmdSpekEditObject.TabIndex = 15
        Me.cmdSpekEditObject.Text = "edit"
        Me.cmdSpekEditObject.UseVisualStyleBackColor = False
        '
        'cmdSpekAddObject
        '
        Me.cmdSpekAddObject.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmdSpekAddObject.Location = New System.Drawing.Point(96, 132)
        Me.cmdSpekAddObject.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdSpekAddObject.Name = "cmdSpekAddObject"
        Me.cmdSpekAddObject.Size = New System.Drawing.Size(36, 23)
        Me.cmdSpekAddObject.TabIndex = 14
        Me.cmdSpekAddObject.Text = "add"
        Me.cmdSpekAddObject.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(181, 87)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "sec"
        '
        'cmdSpekDeleteObject
        '
        Me.cmdSpekDeleteObject.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmdSpekDeleteObject.Location = New System.Drawing.Point(171, 132)
        Me.cmdSpekDeleteObject.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdSpekDeleteObject.Name = "cmdSpekDeleteObject"
        Me.cmdSpekDeleteObject.Size = New System.Drawing.Size(46, 23)
        Me.cmdSpekDeleteObject.TabIndex = 16
        Me.cmdSpekDeleteObject.Text = "delete"
        Me.cmdSpekDeleteObject.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(138, 87)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(23, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "min"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(93, 87)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "deg"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(178, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "sec"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(138, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "min"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(94, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "hour"
        '
        'txtSpekDekSekunde
        '
        Me.txtSpekDekSekunde.Location = New System.Drawing.Point(181, 100)
        Me.txtSpekDekSekunde.Name = "txtSpekDekSekunde"
        Me.txtSpekDekSekunde.Size = New System.Drawing.Size(36, 20)
        Me.txtSpekDekSekunde.TabIndex = 7
        Me.txtSpekDekSekunde.Text = "0"
        '
        'txtSpekDekMinute
        '
        Me.txtSpekDekMinute.Location = New System.Drawing.Point(141, 100)
        Me.txtSpekDekMinute.Name = "txtSpekDekMinute"
        Me.txtSpekDekMinute.Size = New System.Drawing.Size(34, 20)
        Me.txtSpekDekMinute.TabIndex = 6
        Me.txtSpekDekMinute.Text = "0"
        '
        'txtSpekDekGrad
        '
        Me.txtSpekDekGrad.Location = New System.Drawing.Point(96, 100)
        Me.txtSpekDekGrad.Name = "txtSpekDekGrad"
        Me.txtSpekDekGrad.Size = New System.Drawing.Size(39, 20)
        Me.txtSpekDekGrad.TabIndex = 5
        Me.txtSpekDekGrad.Text = "0"
        '
        'txtSpekRekSekunde
        '
        Me.txtSpekRekSekunde.Location = New System.Drawing.Point(181, 60)
        Me.txtSpekRekSekunde.Name = "txtSpekRekSekunde"
        Me.txtSpekRekSekunde.Size = New System.Drawing.Size(36, 20)
        Me.txtSpekRekSekunde.TabIndex = 4
        Me.txtSpekRekSekunde.Text = "0"
        '
        'txtSpekRekMinute
        '
        Me.txtSpekRekMinute.Location = New System.Drawing.Point(141, 60)
        Me.txtSpekRekMinute.Name = "txtSpekRekMinute"
        Me.txtSpekRekMinute.Size = New System.Drawing.Size(34, 20)
        Me.txtSpekRekMinute.TabIndex = 3
        Me.txtSpekRekMinute.Text = "0"
        '
        'txtSpekRekStunde
        '
        Me.txtSpekRekStunde.Location = New System.Drawing.Point(96, 60)
        Me.txtSpekRekStunde.Name = "txtSpekRekStunde"
        Me.txtSpekRekStunde.Size = New System.Drawing.Size(39, 20)
        Me.txtSpekRekStunde.TabIndex = 2
        Me.txtSpekRekStunde.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Declination:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Right ascension:"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Silver
        Me.GroupBox1.Controls.Add(Me.EingabeSpekZeit)
        Me.GroupBox1.Controls.Add(Me.EingabeSpekDatum)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 35)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(225, 95)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Observation date and time:"
        '
        'EingabeSpekZeit
        '
        Me.EingabeSpekZeit.Checked = False
        Me.EingabeSpekZeit.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.EingabeSpekZeit.Location = New System.Drawing.Point(79, 54)
        Me.EingabeSpekZeit.Name = "EingabeSpekZeit"
        Me.EingabeSpekZeit.ShowUpDown = True
        Me.EingabeSpekZeit.Size = New System.Drawing.Size(91, 20)
        Me.EingabeSpekZeit.TabIndex = 1
        '
        'EingabeSpekDatum
        '
        Me.EingabeSpekDatum.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EingabeSpekDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.EingabeSpekDatum.Location = New System.Drawing.Point(79, 28)
        Me.EingabeSpekDatum.Name = "EingabeSpekDatum"
        Me.EingabeSpekDatum.Size = New System.Drawing.Size(91, 20)
        Me.EingabeSpekDatum.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Time (UT):"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Date:"
        '
        'cmdOpenDatabase
        '
        Me.cmdOpenDatabase.BackColor = System.Drawing.Color.Khaki
        Me.cmdOpenDatabase.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdOpenDatabase.Location = New System.Drawing.Point(8, 6)
        Me.cmdOpenDatabase.Name = "cmdOpenDatabase"
        Me.cmdOpenDatabase.Size = New System.Drawing.Size(97, 23)
        Me.cmdOpenDatabase.TabIndex = 13
        Me.cmdOpenDatabase.Text = "Open database"
        Me.cmdOpenDatabase.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.RadioButton2)
        Me.TabPage2.Controls.Add(Me.RadioButton1)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(252, 530)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Template"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton2.Location = New System.Drawing.Point(8, 72)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(168, 17)
        Me.RadioButton2.TabIndex = 19
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Use coodinates of observation"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton1.Location = New System.Drawing.Point(8, 51)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(183, 17)
        Me.RadioButton1.TabIndex = 18
        Me.RadioButton1.Text = "Template is heliocentric corrected"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Silver
        Me.GroupBox5.Controls.Add(Me.Label59)
        Me.GroupBox5.Controls.Add(Me.cbxTempObserver)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.cmdTempDeleteObserver)
        Me.GroupBox5.Controls.Add(Me.cmdTempEditObserver)
        Me.GroupBox5.Controls.Add(Me.cmdTempAddObserver)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.txtTempLatSekunde)
        Me.GroupBox5.Controls.Add(Me.txtTempLatMinute)
        Me.GroupBox5.Controls.Add(Me.txtTempLatGrad)
        Me.GroupBox5.Controls.Add(Me.txtTempLongSekunde)
        Me.GroupBox5.Controls.Add(Me.txtTempLongMinute)
        Me.GroupBox5.Controls.Add(Me.txtTempLongGrad)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 330)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(226, 182)
        Me.GroupBox5.TabIndex = 16
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Observer coordinates:"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(8, 158)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(184, 13)
        Me.Label59.TabIndex = 35
        Me.Label59.Text = "(positive longitude east of Greenwich)"
        '
        'cbxTempObserver
        '
        Me.cbxTempObserver.BackColor = System.Drawing.SystemColors.Window
        Me.cbxTempObserver.FormattingEnabled = True
        Me.cbxTempObserver.Location = New System.Drawing.Point(96, 16)
        Me.cbxTempObserver.Name = "cbxTempObserver"
        Me.cbxTempObserver.Size = New System.Drawing.Size(121, 21)
        Me.cbxTempObserver.TabIndex = 34
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 13)
        Me.Label21.TabIndex = 33
        Me.Label21.Text = "Observer:"
        '
        'cmdTempDeleteObserver
        '
        Me.cmdTempDeleteObserver.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmdTempDeleteObserver.Location = New System.Drawing.Point(170, 121)
        Me.cmdTempDeleteObserver.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdTempDeleteObserver.Name = "cmdTempDeleteObserver"
        Me.cmdTempDeleteObserver.Size = New System.Drawing.Size(46, 23)
        Me.cmdTempDeleteObserver.TabIndex = 30
        Me.cmdTempDeleteObserver.Text = "delete"
        Me.cmdTempDeleteObserver.UseVisualStyleBackColor = False
        '
        'cmdTempEditObserver
        '
        Me.cmdTempEditObserver.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmdTempEditObserver.Location = New System.Drawing.Point(131, 121)
        Me.cmdTempEditObserver.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdTempEditObserver.Name = "cmdTempEditObserver"
        Me.cmdTempEditObserver.Size = New System.Drawing.Size(39, 23)
        Me.cmdTempEditObserver.TabIndex = 29
        Me.cmdTempEditObserver.Text = "edit"
        Me.cmdTempEditObserver.UseVisualStyleBackColor = False
        '
        'cmdTempAddObserver
        '
        Me.cmdTempAddObserver.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmdTempAddObserver.Location = New System.Drawing.Point(95, 121)
        Me.cmdTempAddObserver.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdTempAddObserver.Name = "cmdTempAddObserver"
        Me.cmdTempAddObserver.Size = New System.Drawing.Size(36, 23)
        Me.cmdTempAddObserver.TabIndex = 28
        Me.cmdTempAddObserver.Text = "new"
        Me.cmdTempAddObserver.UseVisualStyleBackColor = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(178, 43)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(24, 13)
        Me.Label26.TabIndex = 27
        Me.Label26.Text = "sec"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(138, 43)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(23, 13)
        Me.Label27.TabIndex = 26
        Me.Label27.Text = "min"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(94, 43)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(25, 13)
        Me.Label28.TabIndex = 25
        Me.Label28.Text = "deg"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(178, 83)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(24, 13)
        Me.Label29.TabIndex = 24
        Me.Label29.Text = "sec"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(137, 83)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(23, 13)
        Me.Label30.TabIndex = 23
        Me.Label30.Text = "min"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(94, 83)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(25, 13)
        Me.Label31.TabIndex = 22
        Me.Label31.Text = "deg"
        '
        'txtTempLatSekunde
        '
        Me.txtTempLatSekunde.Location = New System.Drawing.Point(180, 98)
        Me.txtTempLatSekunde.Name = "txtTempLatSekunde"
        Me.txtTempLatSekunde.Size = New System.Drawing.Size(36, 20)
        Me.txtTempLatSekunde.TabIndex = 21
        Me.txtTempLatSekunde.Text = "0"
        '
        'txtTempLatMinute
        '
        Me.txtTempLatMinute.Location = New System.Drawing.Point(140, 98)
        Me.txtTempLatMinute.Name = "txtTempLatMinute"
        Me.txtTempLatMinute.Size = New System.Drawing.Size(34, 20)
        Me.txtTempLatMinute.TabIndex = 20
        Me.txtTempLatMinute.Text = "0"
        '
        'txtTempLatGrad
        '
        Me.txtTempLatGrad.Location = New System.Drawing.Point(96, 98)
        Me.txtTempLatGrad.Name = "txtTempLatGrad"
        Me.txtTempLatGrad.Size = New System.Drawing.Size(39, 20)
        Me.txtTempLatGrad.TabIndex = 19
        Me.txtTempLatGrad.Text = "0"
        '
        'txtTempLongSekunde
        '
        Me.txtTempLongSekunde.Location = New System.Drawing.Point(181, 59)
        Me.txtTempLongSekunde.Name = "txtTempLongSekunde"
        Me.txtTempLongSekunde.Size = New System.Drawing.Size(35, 20)
        Me.txtTempLongSekunde.TabIndex = 18
        Me.txtTempLongSekunde.Text = "0"
        '
        'txtTempLongMinute
        '
        Me.txtTempLongMinute.Location = New System.Drawing.Point(141, 59)
        Me.txtTempLongMinute.Name = "txtTempLongMinute"
        Me.txtTempLongMinute.Size = New System.Drawing.Size(34, 20)
        Me.txtTempLongMinute.TabIndex = 17
        Me.txtTempLongMinute.Text = "0"
        '
        'txtTempLongGrad
        '
        Me.txtTempLongGrad.Location = New System.Drawing.Point(96, 59)
        Me.txtTempLongGrad.Name = "txtTempLongGrad"
        Me.txtTempLongGrad.Size = New System.Drawing.Size(39, 20)
        Me.txtTempLongGrad.TabIndex = 16
        Me.txtTempLongGrad.Text = "0"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(7, 101)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(48, 13)
        Me.Label32.TabIndex = 15
        Me.Label32.Text = "Latitude:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(7, 59)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(57, 13)
        Me.Label33.TabIndex = 14
        Me.Label33.Text = "Longitude:"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Silver
        Me.GroupBox8.Controls.Add(Me.txtEingabeTempRV)
        Me.GroupBox8.Controls.Add(Me.Label45)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(228, 43)
        Me.GroupBox8.TabIndex = 17
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Heliocentric radial velocity:"
        '
        'txtEingabeTempRV
        '
        Me.txtEingabeTempRV.Location = New System.Drawing.Point(76, 19)
        Me.txtEingabeTempRV.Name = "txtEingabeTempRV"
        Me.txtEingabeTempRV.Size = New System.Drawing.Size(95, 20)
        Me.txtEingabeTempRV.TabIndex = 11
        Me.txtEingabeTempRV.Text = "0"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(177, 22)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(31, 13)
        Me.Label45.TabIndex = 10
        Me.Label45.Text = "km/s"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Silver
        Me.GroupBox7.Controls.Add(Me.EingabeTempZeit)
        Me.GroupBox7.Controls.Add(Me.EingabeTempDatum)
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.Label44)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 95)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(228, 74)
        Me.GroupBox7.TabIndex = 14
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Observation date and time:"
        '
        'EingabeTempZeit
        '
        Me.EingabeTempZeit.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.EingabeTempZeit.Location = New System.Drawing.Point(76, 47)
        Me.EingabeTempZeit.Name = "EingabeTempZeit"
        Me.EingabeTempZeit.ShowUpDown = True
        Me.EingabeTempZeit.Size = New System.Drawing.Size(91, 20)
        Me.EingabeTempZeit.TabIndex = 7
        Me.EingabeTempZeit.Value = New Date(2011, 9, 13, 0, 0, 0, 0)
        '
        'EingabeTempDatum
        '
        Me.EingabeTempDatum.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EingabeTempDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.EingabeTempDatum.Location = New System.Drawing.Point(76, 21)
        Me.EingabeTempDatum.Name = "EingabeTempDatum"
        Me.EingabeTempDatum.Size = New System.Drawing.Size(91, 20)
        Me.EingabeTempDatum.TabIndex = 0
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(10, 51)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(57, 13)
        Me.Label43.TabIndex = 5
        Me.Label43.Text = "Time (UT):"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(10, 25)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(33, 13)
        Me.Label44.TabIndex = 4
        Me.Label44.Text = "Date:"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Silver
        Me.GroupBox6.Controls.Add(Me.cbxTempObject)
        Me.GroupBox6.Controls.Add(Me.Label34)
        Me.GroupBox6.Controls.Add(Me.cmdTempEditObject)
        Me.GroupBox6.Controls.Add(Me.cmdTempAddObject)
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Controls.Add(Me.cmdTempDeleteObject)
        Me.GroupBox6.Controls.Add(Me.Label36)
        Me.GroupBox6.Controls.Add(Me.Label37)
        Me.GroupBox6.Controls.Add(Me.Label38)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.Label40)
        Me.GroupBox6.Controls.Add(Me.txtTempDekSekunde)
        Me.GroupBox6.Controls.Add(Me.txtTempDekMinute)
        Me.GroupBox6.Controls.Add(Me.txtTempDekGrad)
        Me.GroupBox6.Controls.Add(Me.txtTempRekSekunde)
        Me.GroupBox6.Controls.Add(Me.txtTempRekMinute)
        Me.GroupBox6.Controls.Add(Me.txtTempRekStunde)
        Me.GroupBox6.Controls.Add(Me.Label41)
        Me.GroupBox6.Controls.Add(Me.Label42)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 175)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(228, 149)
        Me.GroupBox6.TabIndex = 15
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Object coordinates (J2000):"
        '
        'cbxTempObject
        '
        Me.cbxTempObject.BackColor = System.Drawing.SystemColors.Window
        Me.cbxTempObject.FormattingEnabled = True
        Me.cbxTempObject.Location = New System.Drawing.Point(96, 19)
        Me.cbxTempObject.Name = "cbxTempObject"
        Me.cbxTempObject.Size = New System.Drawing.Size(121, 21)
        Me.cbxTempObject.TabIndex = 20
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(9, 22)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(41, 13)
        Me.Label34.TabIndex = 19
        Me.Label34.Text = "Object:"
        '
        'cmdTempEditObject
        '
        Me.cmdTempEditObject.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmdTempEditObject.Location = New System.Drawing.Point(132, 122)
        Me.cmdTempEditObject.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdTempEditObject.Name = "cmdTempEditObject"
        Me.cmdTempEditObject.Size = New System.Drawing.Size(39, 23)
        Me.cmdTempEditObject.TabIndex = 15
        Me.cmdTempEditObject.Text = "edit"
        Me.cmdTempEditObject.UseVisualStyleBackColor = False
        '
        'cmdTempAddObject
        '
        Me.cmdTempAddObject.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmdTempAddObject.Location = New System.Drawing.Point(96, 122)
        Me.cmdTempAddObject.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdTempAddObject.Name = "cmdTempAddObject"
        Me.cmdTempAddObject.Size = New System.Drawing.Size(36, 23)
        Me.cmdTempAddObject.TabIndex = 14
        Me.cmdTempAddObject.Text = "add"
        Me.cmdTempAddObject.UseVisualStyleBackColor = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(181, 86)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(24, 13)
        Me.Label35.TabIndex = 13
        Me.Label35.Text = "sec"
        '
        'cmdTempDeleteObject
        '
        Me.cmdTempDeleteObject.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmdTempDeleteObject.Location = New System.Drawing.Point(174, 122)
        Me.cmdTempDeleteObject.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdTempDeleteObject.Name = "cmdTempDeleteObject"
        Me.cmdTempDeleteObject.Size = New System.Drawing.Size(46, 23)
        Me.cmdTempDeleteObject.TabIndex = 16
        Me.cmdTempDeleteObject.Text = "delete"
        Me.cmdTempDeleteObject.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(138, 86)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(23, 13)
        Me.Label36.TabIndex = 12
        Me.Label36.Text = "min"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(93, 86)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(25, 13)
        Me.Label37.TabIndex = 11
        Me.Label37.Text = "deg"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(178, 43)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(24, 13)
        Me.Label38.TabIndex = 10
        Me.Label38.Text = "sec"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(138, 43)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(23, 13)
        Me.Label39.TabIndex = 9
        Me.Label39.Text = "min"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(94, 43)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(28, 13)
        Me.Label40.TabIndex = 8
        Me.Label40.Text = "hour"
        '
        'txtTempDekSekunde
        '
        Me.txtTempDekSekunde.Location = New System.Drawing.Point(181, 99)
        Me.txtTempDekSekunde.Name = "txtTempDekSekunde"
        Me.txtTempDekSekunde.Size = New System.Drawing.Size(36, 20)
        Me.txtTempDekSekunde.TabIndex = 7
        Me.txtTempDekSekunde.Text = "0"
        '
        'txtTempDekMinute
        '
        Me.txtTempDekMinute.Location = New System.Drawing.Point(141, 99)
        Me.txtTempDekMinute.Name = "txtTempDekMinute"
        Me.txtTempDekMinute.Size = New System.Drawing.Size(34, 20)
        Me.txtTempDekMinute.TabIndex = 6
        Me.txtTempDekMinute.Text = "0"
        '
        'txtTempDekGrad
        '
        Me.txtTempDekGrad.Location = New System.Drawing.Point(96, 99)
        Me.txtTempDekGrad.Name = "txtTempDekGrad"
        Me.txtTempDekGrad.Size = New System.Drawing.Size(39, 20)
        Me.txtTempDekGrad.TabIndex = 5
        Me.txtTempDekGrad.Text = "0"
        '
        'txtTempRekSekunde
        '
        Me.txtTempRekSekunde.Location = New System.Drawing.Point(181, 59)
        Me.txtTempRekSekunde.Name = "txtTempRekSekunde"
        Me.txtTempRekSekunde.Size = New System.Drawing.Size(36, 20)
        Me.txtTempRekSekunde.TabIndex = 4
        Me.txtTempRekSekunde.Text = "0"
        '
        'txtTempRekMinute
        '
        Me.txtTempRekMinute.Location = New System.Drawing.Point(141, 59)
        Me.txtTempRekMinute.Name = "txtTempRekMinute"
        Me.txtTempRekMinute.Size = New System.Drawing.Size(34, 20)
        Me.txtTempRekMinute.TabIndex = 3
        Me.txtTempRekMinute.Text = "0"
        '
        'txtTempRekStunde
        '
        Me.txtTempRekStunde.Location = New System.Drawing.Point(96, 59)
        Me.txtTempRekStunde.Name = "txtTempRekStunde"
        Me.txtTempRekStunde.Size = New System.Drawing.Size(39, 20)
        Me.txtTempRekStunde.TabIndex = 2
        Me.txtTempRekStunde.Text = "0"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(8, 102)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(63, 13)
        Me.Label41.TabIndex = 1
        Me.Label41.Text = "Declination:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(8, 59)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(86, 13)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "Right ascension:"
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.BackColor = System.Drawing.Color.White
        Me.TabPage5.Controls.Add(Me.GroupBox12)
        Me.TabPage5.Controls.Add(Me.GroupBox11)
        Me.TabPage5.Controls.Add(Me.cmdActivate)
        Me.TabPage5.Controls.Add(Me.GroupBox10)
        Me.TabPage5.Controls.Add(Me.GroupBox9)
        Me.TabPage5.Controls.Add(Me.GroupBox4)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(252, 530)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Parameters of CC"
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.Color.Silver
        Me.GroupBox12.Controls.Add(Me.txtLowLevel)
        Me.GroupBox12.Controls.Add(Me.txtHighLevel)
        Me.GroupBox12.Controls.Add(Me.Label58)
        Me.GroupBox12.Controls.Add(Me.Label57)
        Me.GroupBox12.Controls.Add(Me.CheckBox1)
        Me.GroupBox12.Location = New System.Drawing.Point(8, 102)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(228, 104)
        Me.GroupBox12.TabIndex = 4
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Advanced parameters of spectral region"
        '
        'txtLowLevel
        '
        Me.txtLowLevel.Enabled = False
        Me.txtLowLevel.Location = New System.Drawing.Point(73, 72)
        Me.txtLowLevel.Name = "txtLowLevel"
        Me.txtLowLevel.Size = New System.Drawing.Size(83, 20)
        Me.txtLowLevel.TabIndex = 4
        Me.txtLowLevel.Text = "0"
        '
        'txtHighLevel
        '
        Me.txtHighLevel.Enabled = False
        Me.txtHighLevel.Location = New System.Drawing.Point(73, 45)
        Me.txtHighLevel.Name = "txtHighLevel"
        Me.txtHighLevel.Size = New System.Drawing.Size(83, 20)
        Me.txtHighLevel.TabIndex = 3
        Me.txtHighLevel.Text = "1"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(10, 75)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(55, 13)
        Me.Label58.TabIndex = 2
        Me.Label58.Text = "Low level:"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(10, 48)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(57, 13)
        Me.Label57.TabIndex = 1
        Me.Label57.Text = "High level:"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(13, 19)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(170, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "activate advanced parameters"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.Silver
        Me.GroupBox11.Controls.Add(Me.Label56)
        Me.GroupBox11.Controls.Add(Me.txtPoints)
        Me.GroupBox11.Location = New System.Drawing.Point(8, 329)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(228, 71)
        Me.GroupBox11.TabIndex = 3
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Number of supporting points per pixel:"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(163, 36)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(61, 13)
        Me.Label56.TabIndex = 2
        Me.Label56.Text = "points/pixel"
        '
        'txtPoints
        '
        Me.txtPoints.Location = New System.Drawing.Point(56, 33)
        Me.txtPoints.Name = "txtPoints"
        Me.txtPoints.Size = New System.Drawing.Size(100, 20)
        Me.txtPoints.TabIndex = 0
        Me.txtPoints.Text = "8"
        '
        'cmdActivate
        '
        Me.cmdActivate.BackColor = System.Drawing.Color.GreenYellow
        Me.cmdActivate.Location = New System.Drawing.Point(59, 212)
        Me.cmdActivate.Name = "cmdActivate"
        Me.cmdActivate.Size = New System.Drawing.Size(116, 23)
        Me.cmdActivate.TabIndex = 4
        Me.cmdActivate.Text = "show spectral region"
        Me.cmdActivate.UseVisualStyleBackColor = False
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.Silver
        Me.GroupBox10.Controls.Add(Me.Label55)
        Me.GroupBox10.Controls.Add(Me.Label54)
        Me.GroupBox10.Controls.Add(Me.txtVelocityRange)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 252)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(228, 71)
        Me.GroupBox10.TabIndex = 2
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Velocity range of the correlation:"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(163, 36)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(28, 13)
        Me.Label55.TabIndex = 2
        Me.Label55.Text = "pixel"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(23, 36)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(32, 16)
        Me.Label54.TabIndex = 1
        Me.Label54.Text = "+ / -"
        '
        'txtVelocityRange
        '
        Me.txtVelocityRange.Location = New System.Drawing.Point(56, 33)
        Me.txtVelocityRange.Name = "txtVelocityRange"
        Me.txtVelocityRange.Size = New System.Drawing.Size(100, 20)
        Me.txtVelocityRange.TabIndex = 0
        Me.txtVelocityRange.Text = "8"
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.Silver
        Me.GroupBox9.Controls.Add(Me.rbResolution0001)
        Me.GroupBox9.Controls.Add(Me.rbResolution001)
        Me.GroupBox9.Controls.Add(Me.rbResolution01)
        Me.GroupBox9.Controls.Add(Me.rbResolution1)
        Me.GroupBox9.Location = New System.Drawing.Point(8, 406)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(228, 115)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Resolution of the correlation:"
        '
        'rbResolution0001
        '
        Me.rbResolution0001.AutoSize = True
        Me.rbResolution0001.Location = New System.Drawing.Point(56, 88)
        Me.rbResolution0001.Name = "rbResolution0001"
        Me.rbResolution0001.Size = New System.Drawing.Size(79, 17)
        Me.rbResolution0001.TabIndex = 3
        Me.rbResolution0001.Text = "0.001 km/s"
        Me.rbResolution0001.UseVisualStyleBackColor = True
        '
        'rbResolution001
        '
        Me.rbResolution001.AutoSize = True
        Me.rbResolution001.Checked = True
        Me.rbResolution001.Location = New System.Drawing.Point(56, 65)
        Me.rbResolution001.Name = "rbResolution001"
        Me.rbResolution001.Size = New System.Drawing.Size(73, 17)
        Me.rbResolution001.TabIndex = 2
        Me.rbResolution001.TabStop = True
        Me.rbResolution001.Text = "0.01 km/s"
        Me.rbResolution001.UseVisualStyleBackColor = True
        '
        'rbResolution01
        '
        Me.rbResolution01.AutoSize = True
        Me.rbResolution01.Location = New System.Drawing.Point(56, 42)
        Me.rbResolution01.Name = "rbResolution01"
        Me.rbResolution01.Size = New System.Drawing.Size(67, 17)
        Me.rbResolution01.TabIndex = 1
        Me.rbResolution01.Text = "0.1 km/s"
        Me.rbResolution01.UseVisualStyleBackColor = True
        '
        'rbResolution1
        '
        Me.rbResolution1.AutoSize = True
        Me.rbResolution1.Location = New System.Drawing.Point(56, 19)
        Me.rbResolution1.Name = "rbResolution1"
        Me.rbResolution1.Size = New System.Drawing.Size(58, 17)
        Me.rbResolution1.TabIndex = 0
        Me.rbResolution1.Text = "1 km/s"
        Me.rbResolution1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Silver
        Me.GroupBox4.Controls.Add(Me.Label53)
        Me.GroupBox4.Controls.Add(Me.Label52)
        Me.GroupBox4.Controls.Add(Me.txtToSpectralRegion)
        Me.GroupBox4.Controls.Add(Me.txtFromSpectralRegion)
        Me.GroupBox4.Controls.Add(Me.Label51)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(228, 90)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Correlated spectral region:"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(163, 59)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(51, 13)
        Me.Label53.TabIndex = 6
        Me.Label53.Text = "Angström"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(163, 30)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(51, 13)
        Me.Label52.TabIndex = 5
        Me.Label52.Text = "Angström"
        '
        'txtToSpectralRegion
        '
        Me.txtToSpectralRegion.Location = New System.Drawing.Point(56, 56)
        Me.txtToSpectralRegion.Name = "txtToSpectralRegion"
        Me.txtToSpectralRegion.Size = New System.Drawing.Size(100, 20)
        Me.txtToSpectralRegion.TabIndex = 3
        Me.txtToSpectralRegion.Text = "6600"
        '
        'txtFromSpectralRegion
        '
        Me.txtFromSpectralRegion.Location = New System.Drawing.Point(56, 27)
        Me.txtFromSpectralRegion.Name = "txtFromSpectralRegion"
        Me.txtFromSpectralRegion.Size = New System.Drawing.Size(100, 20)
        Me.txtFromSpectralRegion.TabIndex = 2
        Me.txtFromSpectralRegion.Text = "6500"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(10, 59)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(19, 13)
        Me.Label51.TabIndex = 1
        Me.Label51.Text = "to:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 30)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(30, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "from:"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox14)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(252, 530)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "Settings"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.BackColor = System.Drawing.Color.Silver
        Me.GroupBox14.Controls.Add(Me.ChkAdvanced)
        Me.GroupBox14.Controls.Add(Me.ChkObject)
        Me.GroupBox14.Controls.Add(Me.ChkFileName)
        Me.GroupBox14.Controls.Add(Me.ChkRange)
        Me.GroupBox14.Controls.Add(Me.ChkHRV)
        Me.GroupBox14.Controls.Add(Me.ChkHJD)
        Me.GroupBox14.Controls.Add(Me.ChkTime)
        Me.GroupBox14.Controls.Add(Me.ChkDate)
        Me.GroupBox14.Location = New System.Drawing.Point(13, 25)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(221, 314)
        Me.GroupBox14.TabIndex = 5
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Settings for the results"
        '
        'ChkAdvanced
        '
        Me.ChkAdvanced.AutoSize = True
        Me.ChkAdvanced.Checked = True
        Me.ChkAdvanced.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkAdvanced.Location = New System.Drawing.Point(52, 198)
        Me.ChkAdvanced.Name = "ChkAdvanced"
        Me.ChkAdvanced.Size = New System.Drawing.Size(130, 17)
        Me.ChkAdvanced.TabIndex = 7
        Me.ChkAdvanced.Text = "Advanced parameters"
        Me.ChkAdvanced.UseVisualStyleBackColor = True
        '
        'ChkObject
        '
        Me.ChkObject.AutoSize = True
        Me.ChkObject.Location = New System.Drawing.Point(52, 33)
        Me.ChkObject.Name = "ChkObject"
        Me.ChkObject.Size = New System.Drawing.Size(57, 17)
        Me.ChkObject.TabIndex = 6
        Me.ChkObject.Text = "Object"
        Me.ChkObject.UseVisualStyleBackColor = True
        '
        'ChkFileName
        '
        Me.ChkFileName.AutoSize = True
        Me.ChkFileName.Location = New System.Drawing.Point(52, 270)
        Me.ChkFileName.Name = "ChkFileName"
        Me.ChkFileName.Size = New System.Drawing.Size(126, 17)
        Me.ChkFileName.TabIndex = 5
        Me.ChkFileName.Text = "Filename of spectrum"
        Me.ChkFileName.UseVisualStyleBackColor = True
        '
        'ChkRange
        '
        Me.ChkRange.AutoSize = True
        Me.ChkRange.Location = New System.Drawing.Point(52, 234)
        Me.ChkRange.Name = "ChkRange"
        Me.ChkRange.Size = New System.Drawing.Size(95, 17)
        Me.ChkRange.TabIndex = 4
        Me.ChkRange.Text = "Spectral range"
        Me.ChkRange.UseVisualStyleBackColor = True
        '
        'ChkHRV
        '
        Me.ChkHRV.AutoSize = True
        Me.ChkHRV.Checked = True
        Me.ChkHRV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkHRV.Location = New System.Drawing.Point(52, 165)
        Me.ChkHRV.Name = "ChkHRV"
        Me.ChkHRV.Size = New System.Drawing.Size(49, 17)
        Me.ChkHRV.TabIndex = 3
        Me.ChkHRV.Text = "HRV"
        Me.ChkHRV.UseVisualStyleBackColor = True
        '
        'ChkHJD
        '
        Me.ChkHJD.AutoSize = True
        Me.ChkHJD.Checked = True
        Me.ChkHJD.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkHJD.Location = New System.Drawing.Point(52, 131)
        Me.ChkHJD.Name = "ChkHJD"
        Me.ChkHJD.Size = New System.Drawing.Size(47, 17)
        Me.ChkHJD.TabIndex = 2
        Me.ChkHJD.Text = "HJD"
        Me.ChkHJD.UseVisualStyleBackColor = True
        '
        'ChkTime
        '
        Me.ChkTime.AutoSize = True
        Me.ChkTime.Location = New System.Drawing.Point(52, 99)
        Me.ChkTime.Name = "ChkTime"
        Me.ChkTime.Size = New System.Drawing.Size(109, 17)
        Me.ChkTime.TabIndex = 1
        Me.ChkTime.Text = "Observation Time"
        Me.ChkTime.UseVisualStyleBackColor = True
        '
        'ChkDate
        '
        Me.ChkDate.AutoSize = True
        Me.ChkDate.Location = New System.Drawing.Point(52, 66)
        Me.ChkDate.Name = "ChkDate"
        Me.ChkDate.Size = New System.Drawing.Size(109, 17)
        Me.ChkDate.TabIndex = 0
        Me.ChkDate.Text = "Observation Date"
        Me.ChkDate.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(658, 556)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Controls.Add(Me.cmdSaveSpectrum)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(3, 3, 3, 300)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(650, 530)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Spectrum and template"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.AutoScroll = True
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.ChartSpektrum)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(647, 494)
        Me.Panel3.TabIndex = 3
        '
        'ChartSpektrum
        '
        Me.ChartSpektrum.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartSpektrum.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChartSpektrum.BorderSkin.BackColor = System.Drawing.Color.Maroon
        Me.ChartSpektrum.BorderSkin.BorderColor = System.Drawing.Color.Maroon
        Me.ChartSpektrum.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Sunken
        ChartArea1.AlignWithChartArea = "ChartTemplateArea1"
        ChartArea1.AxisX.LabelAutoFitMaxFontSize = 9
        ChartArea1.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
        ChartArea1.AxisY.LabelAutoFitMaxFontSize = 9
        ChartArea1.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
        ChartArea1.AxisY.Title = "intensity [-]"
        ChartArea1.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea1.Name = "ChartSpektrumArea1"
        ChartArea2.AlignWithChartArea = "ChartTemplateArea1"
        ChartArea2.AxisX.LabelAutoFitMaxFontSize = 9
        ChartArea2.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
        ChartArea2.AxisX.Title = "wavelength [Angström]"
        ChartArea2.AxisX.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        ChartArea2.AxisY.LabelAutoFitMaxFontSize = 9
        ChartArea2.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
        ChartArea2.AxisY.Title = "intensity [-]"
        ChartArea2.AxisY.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        ChartArea2.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea2.Name = "ChartTemplateArea1"
        Me.ChartSpektrum.ChartAreas.Add(ChartArea1)
        Me.ChartSpektrum.ChartAreas.Add(ChartArea2)
        Me.ChartSpektrum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartSpektrum.Location = New System.Drawing.Point(0, 0)
        Me.ChartSpektrum.Name = "ChartSpektrum"
        Me.ChartSpektrum.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Bright
        Series1.ChartArea = "ChartSpektrumArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series1.Name = "ChartSpektrumSeries1"
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series1.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series2.ChartArea = "ChartSpektrumArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series2.Color = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Series2.MarkerSize = 10
        Series2.Name = "ChartSpektrumSeries2"
        Series2.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series2.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series3.ChartArea = "ChartTemplateArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series3.Color = System.Drawing.Color.Green
        Series3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series3.Legend = "Legend1"
        Series3.Name = "ChartTemplateSeries1"
        Series3.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series3.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series4.ChartArea = "ChartTemplateArea1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series4.Color = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Series4.Name = "ChartTemplateSeries2"
        Series4.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series4.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Me.ChartSpektrum.Series.Add(Series1)
        Me.ChartSpektrum.Series.Add(Series2)
        Me.ChartSpektrum.Series.Add(Series3)
        Me.ChartSpektrum.Series.Add(Series4)
        Me.ChartSpektrum.Size = New System.Drawing.Size(647, 494)
        Me.ChartSpektrum.TabIndex = 0
        Title1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title1.Name = "Title1"
        Title1.Position.Auto = False
        Title1.Position.Height = 2.913839!
        Title1.Position.Width = 91.32484!
        Title1.Position.X = 4.33758!
        Title1.Position.Y = 1.970634!
        Title1.Text = "spectrum"
        Title1.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Title2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title2.Name = "Title2"
        Title2.Position.Auto = False
        Title2.Position.Height = 2.913839!
        Title2.Position.Width = 91.32484!
        Title2.Position.X = 4.33758!
        Title2.Position.Y = 49.0!
        Title2.Text = "template"
        Me.ChartSpektrum.Titles.Add(Title1)
        Me.ChartSpektrum.Titles.Add(Title2)
        '
        'cmdSaveSpectrum
        '
        Me.cmdSaveSpectrum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveSpectrum.BackColor = System.Drawing.Color.Khaki
        Me.cmdSaveSpectrum.Location = New System.Drawing.Point(10, 500)
        Me.cmdSaveSpectrum.Name = "cmdSaveSpectrum"
        Me.cmdSaveSpectrum.Size = New System.Drawing.Size(67, 24)
        Me.cmdSaveSpectrum.TabIndex = 1
        Me.cmdSaveSpectrum.Text = "save chart"
        Me.cmdSaveSpectrum.UseVisualStyleBackColor = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage4.Controls.Add(Me.txtResults)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(650, 530)
        Me.TabPage4.TabIndex = 4
        Me.TabPage4.Text = "Results"
        '
        'txtResults
        '
        Me.txtResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResults.BackColor = System.Drawing.SystemColors.Info
        Me.txtResults.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResults.Location = New System.Drawing.Point(36, 25)
        Me.txtResults.Name = "txtResults"
        Me.txtResults.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.txtResults.Size = New System.Drawing.Size(581, 457)
        Me.txtResults.TabIndex = 0
        Me.txtResults.Text = ""
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.ChartCC)
        Me.TabPage7.Controls.Add(Me.cmdSaveFunction)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(650, 530)
        Me.TabPage7.TabIndex = 3
        Me.TabPage7.Text = "Function of CC"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'ChartCC
        '
        Me.ChartCC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChartCC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartCC.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChartCC.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Sunken
        ChartArea6.AxisX.Crossing = 0.0R
        ChartArea6.AxisX.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea6.AxisX.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea6.AxisX.IsMarginVisible = False
        ChartArea6.AxisX.IsMarksNextToAxis = False
        ChartArea6.AxisX.IsStartedFromZero = False
        ChartArea6.AxisX.LabelStyle.Interval = 0.0R
        ChartArea6.AxisX.LabelStyle.IntervalOffset = 0.0R
        ChartArea6.AxisX.LabelStyle.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea6.AxisX.LabelStyle.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea6.AxisX.LabelStyle.IsEndLabelVisible = False
        ChartArea6.AxisX.MajorGrid.Enabled = False
        ChartArea6.AxisX.MajorTickMark.Interval = 0.0R
        ChartArea6.AxisX.MajorTickMark.IntervalOffset = 0.0R
        ChartArea6.AxisX.MajorTickMark.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea6.AxisX.MajorTickMark.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea6.AxisY.Interval = 0.2R
        ChartArea6.AxisY.MajorGrid.Interval = 0.2R
        ChartArea6.AxisY.MajorGrid.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea6.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea6.Name = "ChartArea1"
        Me.ChartCC.ChartAreas.Add(ChartArea6)
        Me.ChartCC.Location = New System.Drawing.Point(0, 3)
        Me.ChartCC.Name = "ChartCC"
        Series5.ChartArea = "ChartArea1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series5.Name = "Series1"
        Series5.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series5.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series6.ChartArea = "ChartArea1"
        Series6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series6.Name = "Series2"
        Me.ChartCC.Series.Add(Series5)
        Me.ChartCC.Series.Add(Series6)
        Me.ChartCC.Size = New System.Drawing.Size(647, 489)
        Me.ChartCC.TabIndex = 0
        Title3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title3.Name = "Title1"
        Title3.Text = "function of CC"
        Me.ChartCC.Titles.Add(Title3)
        '
        'cmdSaveFunction
        '
        Me.cmdSaveFunction.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveFunction.BackColor = System.Drawing.Color.Khaki
        Me.cmdSaveFunction.Location = New System.Drawing.Point(10, 498)
        Me.cmdSaveFunction.Name = "cmdSaveFunction"
        Me.cmdSaveFunction.Size = New System.Drawing.Size(67, 23)
        Me.cmdSaveFunction.TabIndex = 2
        Me.cmdSaveFunction.Text = "save chart"
        Me.cmdSaveFunction.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label50)
        Me.Panel2.Controls.Add(Me.Label49)
        Me.Panel2.Controls.Add(Me.Label48)
        Me.Panel2.Controls.Add(Me.Label47)
        Me.Panel2.Controls.Add(Me.txtRVTemplate)
        Me.Panel2.Controls.Add(Me.txtCorrTemplate)
        Me.Panel2.Controls.Add(Me.txtCorrSpec)
        Me.Panel2.Controls.Add(Me.txtAusgabeCC)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.txtAusgabeHJD)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.txtAusgabeRV)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 590)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(922, 60)
        Me.Panel2.TabIndex = 15
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(680, 30)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(13, 13)
        Me.Label50.TabIndex = 26
        Me.Label50.Text = "="
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(542, 30)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(13, 13)
        Me.Label49.TabIndex = 25
        Me.Label49.Text = "+"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(409, 30)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(10, 13)
        Me.Label48.TabIndex = 24
        Me.Label48.Text = "-"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(274, 30)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(13, 13)
        Me.Label47.TabIndex = 23
        Me.Label47.Text = "+"
        '
        'txtRVTemplate
        '
        Me.txtRVTemplate.Location = New System.Drawing.Point(574, 27)
        Me.txtRVTemplate.Name = "txtRVTemplate"
        Me.txtRVTemplate.ReadOnly = True
        Me.txtRVTemplate.Size = New System.Drawing.Size(100, 20)
        Me.txtRVTemplate.TabIndex = 22
        '
        'txtCorrTemplate
        '
        Me.txtCorrTemplate.Location = New System.Drawing.Point(436, 27)
        Me.txtCorrTemplate.Name = "txtCorrTemplate"
        Me.txtCorrTemplate.ReadOnly = True
        Me.txtCorrTemplate.Size = New System.Drawing.Size(100, 20)
        Me.txtCorrTemplate.TabIndex = 21
        '
        'txtCorrSpec
        '
        Me.txtCorrSpec.Location = New System.Drawing.Point(303, 27)
        Me.txtCorrSpec.Name = "txtCorrSpec"
        Me.txtCorrSpec.ReadOnly = True
        Me.txtCorrSpec.Size = New System.Drawing.Size(100, 20)
        Me.txtCorrSpec.TabIndex = 20
        '
        'txtAusgabeCC
        '
        Me.txtAusgabeCC.Location = New System.Drawing.Point(184, 27)
        Me.txtAusgabeCC.Name = "txtAusgabeCC"
        Me.txtAusgabeCC.ReadOnly = True
        Me.txtAusgabeCC.Size = New System.Drawing.Size(84, 20)
        Me.txtAusgabeCC.TabIndex = 19
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "heliocentric Julian Date"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(181, 6)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(682, 13)
        Me.Label46.TabIndex = 17
        Me.Label46.Text = "correlated velocity   +   helioc. corr. of spectrum   -   helioc. corr. of templat" & _
            "e   +   radial velocity of template   =   heliocentric radial velocity [km/s]"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(716, 30)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(33, 13)
        Me.Label22.TabIndex = 16
        Me.Label22.Text = "HRV:"
        '
        'txtAusgabeHJD
        '
        Me.txtAusgabeHJD.Location = New System.Drawing.Point(53, 27)
        Me.txtAusgabeHJD.Name = "txtAusgabeHJD"
        Me.txtAusgabeHJD.ReadOnly = True
        Me.txtAusgabeHJD.Size = New System.Drawing.Size(92, 20)
        Me.txtAusgabeHJD.TabIndex = 15
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(13, 30)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(31, 13)
        Me.Label23.TabIndex = 14
        Me.Label23.Text = "HJD:"
        '
        'txtAusgabeRV
        '
        Me.txtAusgabeRV.Location = New System.Drawing.Point(755, 27)
        Me.txtAusgabeRV.Name = "txtAusgabeRV"
        Me.txtAusgabeRV.ReadOnly = True
        Me.txtAusgabeRV.Size = New System.Drawing.Size(92, 20)
        Me.txtAusgabeRV.TabIndex = 7
        Me.txtAusgabeRV.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cmdStop)
        Me.Panel1.Controls.Add(Me.cmdOpenResults)
        Me.Panel1.Controls.Add(Me.cmdSaveResults)
        Me.Panel1.Controls.Add(Me.cmdSaveProject)
        Me.Panel1.Controls.Add(Me.cmdOpenProject)
        Me.Panel1.Controls.Add(Me.cmdSettings)
        Me.Panel1.Controls.Add(Me.cmdOpenSpectrum)
        Me.Panel1.Controls.Add(Me.cmdOpenTemplate)
        Me.Panel1.Controls.Add(Me.cmdStartCC)
        Me.Panel1.Controls.Add(Me.cmdParameters)
        Me.Panel1.Controls.Add(Me.cmdInfo)
        Me.Panel1.Controls.Add(Me.ShapeContainer1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(922, 34)
        Me.Panel1.TabIndex = 14
        '
        'cmdStop
        '
        Me.cmdStop.BackColor = System.Drawing.Color.Khaki
        Me.cmdStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdStop.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdStop.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdStop.Location = New System.Drawing.Point(376, 4)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.Size = New System.Drawing.Size(56, 23)
        Me.cmdStop.TabIndex = 25
        Me.cmdStop.Text = "Stop CC"
        Me.cmdStop.UseVisualStyleBackColor = False
        '
        'cmdOpenResults
        '
        Me.cmdOpenResults.BackColor = System.Drawing.Color.Khaki
        Me.cmdOpenResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOpenResults.Location = New System.Drawing.Point(703, 4)
        Me.cmdOpenResults.Name = "cmdOpenResults"
        Me.cmdOpenResults.Size = New System.Drawing.Size(77, 23)
        Me.cmdOpenResults.TabIndex = 24
        Me.cmdOpenResults.Text = "Open results"
        Me.cmdOpenResults.UseVisualStyleBackColor = False
        '
        'cmdSaveResults
        '
        Me.cmdSaveResults.BackColor = System.Drawing.Color.Khaki
        Me.cmdSaveResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSaveResults.Location = New System.Drawing.Point(786, 4)
        Me.cmdSaveResults.Name = "cmdSaveResults"
        Me.cmdSaveResults.Size = New System.Drawing.Size(75, 23)
        Me.cmdSaveResults.TabIndex = 23
        Me.cmdSaveResults.Text = "Save results"
        Me.cmdSaveResults.UseVisualStyleBackColor = False
        '
        'cmdSaveProject
        '
        Me.cmdSaveProject.BackColor = System.Drawing.Color.Khaki
        Me.cmdSaveProject.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSaveProject.Location = New System.Drawing.Point(607, 4)
        Me.cmdSaveProject.Name = "cmdSaveProject"
        Me.cmdSaveProject.Size = New System.Drawing.Size(79, 23)
        Me.cmdSaveProject.TabIndex = 22
        Me.cmdSaveProject.Text = "Save project"
        Me.cmdSaveProject.UseVisualStyleBackColor = False
        '
        'cmdOpenProject
        '
        Me.cmdOpenProject.BackColor = System.Drawing.Color.Khaki
        Me.cmdOpenProject.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOpenProject.Location = New System.Drawing.Point(522, 4)
        Me.cmdOpenProject.Name = "cmdOpenProject"
        Me.cmdOpenProject.Size = New System.Drawing.Size(79, 23)
        Me.cmdOpenProject.TabIndex = 21
        Me.cmdOpenProject.Text = "Open project"
        Me.cmdOpenProject.UseVisualStyleBackColor = False
        '
        'cmdSettings
        '
        Me.cmdSettings.BackColor = System.Drawing.Color.Khaki
        Me.cmdSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSettings.Location = New System.Drawing.Point(448, 4)
        Me.cmdSettings.Name = "cmdSettings"
        Me.cmdSettings.Size = New System.Drawing.Size(58, 23)
        Me.cmdSettings.TabIndex = 20
        Me.cmdSettings.Text = "Settings"
        Me.cmdSettings.UseVisualStyleBackColor = False
        '
        'cmdOpenSpectrum
        '
        Me.cmdOpenSpectrum.BackColor = System.Drawing.Color.Khaki
        Me.cmdOpenSpectrum.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOpenSpectrum.Location = New System.Drawing.Point(7, 4)
        Me.cmdOpenSpectrum.Name = "cmdOpenSpectrum"
        Me.cmdOpenSpectrum.Size = New System.Drawing.Size(90, 23)
        Me.cmdOpenSpectrum.TabIndex = 13
        Me.cmdOpenSpectrum.Text = "Open spectrum"
        Me.cmdOpenSpectrum.UseVisualStyleBackColor = False
        '
        'cmdOpenTemplate
        '
        Me.cmdOpenTemplate.BackColor = System.Drawing.Color.Khaki
        Me.cmdOpenTemplate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOpenTemplate.Location = New System.Drawing.Point(103, 4)
        Me.cmdOpenTemplate.Name = "cmdOpenTemplate"
        Me.cmdOpenTemplate.Size = New System.Drawing.Size(96, 23)
        Me.cmdOpenTemplate.TabIndex = 18
        Me.cmdOpenTemplate.Text = "Open template"
        Me.cmdOpenTemplate.UseVisualStyleBackColor = False
        '
        'cmdStartCC
        '
        Me.cmdStartCC.BackColor = System.Drawing.Color.GreenYellow
        Me.cmdStartCC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdStartCC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdStartCC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdStartCC.ForeColor = System.Drawing.SystemColors.InfoText
        Me.cmdStartCC.Location = New System.Drawing.Point(314, 4)
        Me.cmdStartCC.Name = "cmdStartCC"
        Me.cmdStartCC.Size = New System.Drawing.Size(56, 23)
        Me.cmdStartCC.TabIndex = 18
        Me.cmdStartCC.Text = "Start CC"
        Me.cmdStartCC.UseVisualStyleBackColor = False
        '
        'cmdParameters
        '
        Me.cmdParameters.BackColor = System.Drawing.Color.Khaki
        Me.cmdParameters.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdParameters.Location = New System.Drawing.Point(205, 4)
        Me.cmdParameters.Name = "cmdParameters"
        Me.cmdParameters.Size = New System.Drawing.Size(103, 23)
        Me.cmdParameters.TabIndex = 17
        Me.cmdParameters.Text = "Parameters of CC"
        Me.cmdParameters.UseVisualStyleBackColor = False
        '
        'cmdInfo
        '
        Me.cmdInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdInfo.BackColor = System.Drawing.Color.GreenYellow
        Me.cmdInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdInfo.Location = New System.Drawing.Point(878, 4)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.Size = New System.Drawing.Size(36, 23)
        Me.cmdInfo.TabIndex = 12
        Me.cmdInfo.Text = "Info"
        Me.cmdInfo.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(920, 32)
        Me.ShapeContainer1.TabIndex = 19
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 693
        Me.LineShape3.X2 = 693
        Me.LineShape3.Y1 = 2
        Me.LineShape3.Y2 = 29
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 513
        Me.LineShape2.X2 = 513
        Me.LineShape2.Y1 = 1
        Me.LineShape2.Y2 = 28
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 439
        Me.LineShape1.X2 = 439
        Me.LineShape1.Y1 = 2
        Me.LineShape1.Y2 = 29
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(922, 675)
        Me.Controls.Add(Me.ToolStripContainer2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(930, 710)
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HRV-CC 3.2, measurement of heliocentric radial velocities by the cross-correlati" & _
            "on"
        Me.ToolStripContainer2.BottomToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer2.BottomToolStripPanel.PerformLayout()
        Me.ToolStripContainer2.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer2.ResumeLayout(False)
        Me.ToolStripContainer2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.ChartSpektrum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        CType(Me.ChartCC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
