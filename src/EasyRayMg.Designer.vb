Partial Class EasyRayMg
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EasyRayMg))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New EnterFromOutsideTabPage()
        Me.ComboGraphZg1Unit = New System.Windows.Forms.ComboBox()
        Me.LabelMsgGraphZg1 = New System.Windows.Forms.Label()
        Me.GrayBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GrayDataDataSet = New EasyRayWinApp.GrayDataDataSet()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ModelliBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TextBoxSettings = New System.Windows.Forms.TextBox()
        Me.SettingsBindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.zg1 = New ZedGraph.ZedGraphControl()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CheckBoxTriggerRange3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTriggerRange2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTriggerRange1 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LabelUSVTrigger = New System.Windows.Forms.Label()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ButtonReadRealtimeData = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LabelSeconds = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TextBoxEOFRecord = New System.Windows.Forms.TextBox()
        Me.ButtonReadDatalogger = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxNrecord = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CommTextBox = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxInsOnlineNote = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonExportData1 = New System.Windows.Forms.Button()
        Me.ButtonSaveData = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.LabelVariazCpmPerc = New System.Windows.Forms.Label()
        Me.TextBoxTotDbRecord = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.CpmDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateAckDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimeAckDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZoneDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.USvhDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MRhDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextDbasemRh = New System.Windows.Forms.TextBox()
        Me.TextDbaseuSvh = New System.Windows.Forms.TextBox()
        Me.TextDbaseZone = New System.Windows.Forms.TextBox()
        Me.LabelMsgGrid = New System.Windows.Forms.Label()
        Me.TextDbaseCpm = New System.Windows.Forms.TextBox()
        Me.TextDbaseTime = New System.Windows.Forms.TextBox()
        Me.TextDbaseDate = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New EnterFromOutsideTabPage()
        Me.LabelMsgGraphZg2 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.QryRaggrupZoneBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.zg2 = New ZedGraph.ZedGraphControl()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBoxYUnits = New System.Windows.Forms.ComboBox()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.CPM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.uSVh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mRh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Becquerel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Latitude = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Longitude = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Zone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArchivioGenBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ButtonAbortDeleteRecord = New System.Windows.Forms.Button()
        Me.ButtonConfDeleteRecord = New System.Windows.Forms.Button()
        Me.ButtonExportData2 = New System.Windows.Forms.Button()
        Me.ButtonDelDefRecord = New System.Windows.Forms.Button()
        Me.ButtonAllDefRecord = New System.Windows.Forms.Button()
        Me.TabPage3 = New EnterFromOutsideTabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboModeTab3 = New System.Windows.Forms.ComboBox()
        Me.zg3 = New ZedGraph.ZedGraphControl()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.DateAckDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HourDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaluSVhDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MediauSVhDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MinuSVhDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MaxuSVhDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumberElementsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LatitudeDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LongitudeDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZoneDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QryRaggrupHouruSVhBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SettingsBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.SettingsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintGraphicsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerViewLabelMsg = New System.Windows.Forms.Timer(Me.components)
        Me.TimerViewMsgStatusBar = New System.Windows.Forms.Timer(Me.components)
        Me.TimerSaveData = New System.Windows.Forms.Timer(Me.components)
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.DataloggerBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ArchivioGenTableAdapter = New EasyRayWinApp.GrayDataDataSetTableAdapters.ArchivioGenTableAdapter()
        Me.QryRaggrupHouruSVhTableAdapter = New EasyRayWinApp.GrayDataDataSetTableAdapters.QryRaggrupHouruSVhTableAdapter()
        Me.QryRaggrupZoneTableAdapter = New EasyRayWinApp.GrayDataDataSetTableAdapters.QryRaggrupZoneTableAdapter()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TimerShowMsgLabel = New System.Windows.Forms.Timer(Me.components)
        Me.ModelliTableAdapter = New EasyRayWinApp.GrayDataDataSetTableAdapters.modelliTableAdapter()
        Me.SettingsTableAdapter = New EasyRayWinApp.GrayDataDataSetTableAdapters.settingsTableAdapter()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.TimerResetToolStripProgBar = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAttuatoreTonoAllarmi = New System.Windows.Forms.Timer(Me.components)
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataloggerTableAdapter = New EasyRayWinApp.GrayDataDataSetTableAdapters.dataloggerTableAdapter()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GrayBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrayDataDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModelliBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SettingsBindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.QryRaggrupZoneBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArchivioGenBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QryRaggrupHouruSVhBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SettingsBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SettingsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DataloggerBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1, Me.ToolStripStatusLabel1})
        Me.StatusStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStrip1.Location = New System.Drawing.Point(20, 565)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1004, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(200, 16)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.ActiveLinkColor = System.Drawing.Color.PapayaWhip
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(112, 15)
        Me.ToolStripStatusLabel1.Text = "Minigeiger is offline"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Location = New System.Drawing.Point(5, 27)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(1015, 535)
        Me.TabControl2.TabIndex = 16
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ComboGraphZg1Unit)
        Me.TabPage1.Controls.Add(Me.LabelMsgGraphZg1)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Button6)
        Me.TabPage1.Controls.Add(Me.Button5)
        Me.TabPage1.Controls.Add(Me.ComboBox3)
        Me.TabPage1.Controls.Add(Me.TextBoxSettings)
        Me.TabPage1.Controls.Add(Me.zg1)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.LabelVariazCpmPerc)
        Me.TabPage1.Controls.Add(Me.TextBoxTotDbRecord)
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TextDbasemRh)
        Me.TabPage1.Controls.Add(Me.TextDbaseuSvh)
        Me.TabPage1.Controls.Add(Me.TextDbaseZone)
        Me.TabPage1.Controls.Add(Me.LabelMsgGrid)
        Me.TabPage1.Controls.Add(Me.TextDbaseCpm)
        Me.TabPage1.Controls.Add(Me.TextDbaseTime)
        Me.TabPage1.Controls.Add(Me.TextDbaseDate)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1007, 509)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Download Data"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ComboGraphZg1Unit
        '
        Me.ComboGraphZg1Unit.FormattingEnabled = True
        Me.ComboGraphZg1Unit.Items.AddRange(New Object() {"CPM", "uSVh", "mRh", "Becq"})
        Me.ComboGraphZg1Unit.Location = New System.Drawing.Point(909, 15)
        Me.ComboGraphZg1Unit.Name = "ComboGraphZg1Unit"
        Me.ComboGraphZg1Unit.Size = New System.Drawing.Size(90, 21)
        Me.ComboGraphZg1Unit.TabIndex = 55
        Me.ComboGraphZg1Unit.Text = "CPM"
        '
        'LabelMsgGraphZg1
        '
        Me.LabelMsgGraphZg1.AutoSize = True
        Me.LabelMsgGraphZg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsgGraphZg1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelMsgGraphZg1.Location = New System.Drawing.Point(678, 144)
        Me.LabelMsgGraphZg1.Name = "LabelMsgGraphZg1"
        Me.LabelMsgGraphZg1.Size = New System.Drawing.Size(239, 15)
        Me.LabelMsgGraphZg1.TabIndex = 54
        Me.LabelMsgGraphZg1.Text = "Double Click for Enlarge or Reduce Graph."
        Me.LabelMsgGraphZg1.Visible = False
        '
        'GrayBindingSource
        '
        Me.GrayBindingSource.DataMember = "datalogger"
        Me.GrayBindingSource.DataSource = Me.GrayDataDataSet
        '
        'GrayDataDataSet
        '
        Me.GrayDataDataSet.DataSetName = "GrayDataDataSet"
        Me.GrayDataDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(560, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(44, 13)
        Me.Label16.TabIndex = 53
        Me.Label16.Text = "Device:"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(868, 14)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(35, 23)
        Me.Button6.TabIndex = 52
        Me.Button6.Text = "prv savedb"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(772, 16)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(90, 19)
        Me.Button5.TabIndex = 51
        Me.Button5.Text = "Change Version"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'ComboBox3
        '
        Me.ComboBox3.DataSource = Me.ModelliBindingSource
        Me.ComboBox3.DisplayMember = "modello"
        Me.ComboBox3.ForeColor = System.Drawing.Color.Black
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(605, 16)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(149, 21)
        Me.ComboBox3.TabIndex = 50
        Me.ComboBox3.Visible = False
        '
        'ModelliBindingSource
        '
        Me.ModelliBindingSource.DataMember = "modelli"
        Me.ModelliBindingSource.DataSource = Me.GrayDataDataSet
        '
        'TextBoxSettings
        '
        Me.TextBoxSettings.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SettingsBindingSource2, "graymodel", True))
        Me.TextBoxSettings.ForeColor = System.Drawing.Color.Red
        Me.TextBoxSettings.Location = New System.Drawing.Point(605, 16)
        Me.TextBoxSettings.Name = "TextBoxSettings"
        Me.TextBoxSettings.ReadOnly = True
        Me.TextBoxSettings.Size = New System.Drawing.Size(158, 20)
        Me.TextBoxSettings.TabIndex = 49
        '
        'SettingsBindingSource2
        '
        Me.SettingsBindingSource2.DataMember = "settings"
        Me.SettingsBindingSource2.DataSource = Me.GrayDataDataSet
        '
        'zg1
        '
        Me.zg1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.zg1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg1.IsShowCursorValues = True
        Me.zg1.Location = New System.Drawing.Point(562, 42)
        Me.zg1.Name = "zg1"
        Me.zg1.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg1.ScrollGrace = 0R
        Me.zg1.ScrollMaxX = 0R
        Me.zg1.ScrollMaxY = 0R
        Me.zg1.ScrollMaxY2 = 0R
        Me.zg1.ScrollMinX = 0R
        Me.zg1.ScrollMinY = 0R
        Me.zg1.ScrollMinY2 = 0R
        Me.zg1.Size = New System.Drawing.Size(437, 228)
        Me.zg1.TabIndex = 48
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox8.Controls.Add(Me.CheckBox1)
        Me.GroupBox8.Controls.Add(Me.Label17)
        Me.GroupBox8.Controls.Add(Me.CheckBoxTriggerRange3)
        Me.GroupBox8.Controls.Add(Me.CheckBoxTriggerRange2)
        Me.GroupBox8.Controls.Add(Me.CheckBoxTriggerRange1)
        Me.GroupBox8.Controls.Add(Me.Label4)
        Me.GroupBox8.Controls.Add(Me.Label14)
        Me.GroupBox8.Controls.Add(Me.LabelUSVTrigger)
        Me.GroupBox8.Controls.Add(Me.TrackBar2)
        Me.GroupBox8.Controls.Add(Me.Label6)
        Me.GroupBox8.Controls.Add(Me.ButtonReadRealtimeData)
        Me.GroupBox8.Controls.Add(Me.Label7)
        Me.GroupBox8.Controls.Add(Me.LabelSeconds)
        Me.GroupBox8.Controls.Add(Me.TrackBar1)
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox8.Location = New System.Drawing.Point(119, 275)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(437, 141)
        Me.GroupBox8.TabIndex = 47
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Online Section"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(318, 91)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(88, 17)
        Me.CheckBox1.TabIndex = 40
        Me.CheckBox1.Text = "Alarm On/Off"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(25, 119)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(97, 13)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "Set Trigger Range:"
        '
        'CheckBoxTriggerRange3
        '
        Me.CheckBoxTriggerRange3.AutoSize = True
        Me.CheckBoxTriggerRange3.Location = New System.Drawing.Point(318, 118)
        Me.CheckBoxTriggerRange3.Name = "CheckBoxTriggerRange3"
        Me.CheckBoxTriggerRange3.Size = New System.Drawing.Size(87, 17)
        Me.CheckBoxTriggerRange3.TabIndex = 38
        Me.CheckBoxTriggerRange3.Text = "100-900 uSv"
        Me.CheckBoxTriggerRange3.UseVisualStyleBackColor = True
        '
        'CheckBoxTriggerRange2
        '
        Me.CheckBoxTriggerRange2.AutoSize = True
        Me.CheckBoxTriggerRange2.Location = New System.Drawing.Point(230, 118)
        Me.CheckBoxTriggerRange2.Name = "CheckBoxTriggerRange2"
        Me.CheckBoxTriggerRange2.Size = New System.Drawing.Size(81, 17)
        Me.CheckBoxTriggerRange2.TabIndex = 37
        Me.CheckBoxTriggerRange2.Text = "10-100 uSv"
        Me.CheckBoxTriggerRange2.UseVisualStyleBackColor = True
        '
        'CheckBoxTriggerRange1
        '
        Me.CheckBoxTriggerRange1.AutoSize = True
        Me.CheckBoxTriggerRange1.Checked = True
        Me.CheckBoxTriggerRange1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxTriggerRange1.Location = New System.Drawing.Point(134, 118)
        Me.CheckBoxTriggerRange1.Name = "CheckBoxTriggerRange1"
        Me.CheckBoxTriggerRange1.Size = New System.Drawing.Size(78, 17)
        Me.CheckBoxTriggerRange1.TabIndex = 36
        Me.CheckBoxTriggerRange1.Text = "0.2-10 uSv"
        Me.CheckBoxTriggerRange1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(227, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "uSv/h"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(99, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(105, 13)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "Alarm Trigger Setting"
        '
        'LabelUSVTrigger
        '
        Me.LabelUSVTrigger.AutoSize = True
        Me.LabelUSVTrigger.Location = New System.Drawing.Point(202, 72)
        Me.LabelUSVTrigger.Name = "LabelUSVTrigger"
        Me.LabelUSVTrigger.Size = New System.Drawing.Size(19, 13)
        Me.LabelUSVTrigger.TabIndex = 33
        Me.LabelUSVTrigger.Text = "30"
        '
        'TrackBar2
        '
        Me.TrackBar2.Cursor = System.Windows.Forms.Cursors.NoMoveHoriz
        Me.TrackBar2.LargeChange = 1
        Me.TrackBar2.Location = New System.Drawing.Point(14, 81)
        Me.TrackBar2.Maximum = 20
        Me.TrackBar2.Minimum = 2
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar2.Size = New System.Drawing.Size(295, 45)
        Me.TrackBar2.TabIndex = 32
        Me.TrackBar2.TickFrequency = 6
        Me.TrackBar2.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TrackBar2.Value = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(227, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Sec."
        '
        'ButtonReadRealtimeData
        '
        Me.ButtonReadRealtimeData.BackColor = System.Drawing.Color.LightGreen
        Me.ButtonReadRealtimeData.ForeColor = System.Drawing.Color.DarkBlue
        Me.ButtonReadRealtimeData.Location = New System.Drawing.Point(322, 15)
        Me.ButtonReadRealtimeData.Margin = New System.Windows.Forms.Padding(2)
        Me.ButtonReadRealtimeData.Name = "ButtonReadRealtimeData"
        Me.ButtonReadRealtimeData.Size = New System.Drawing.Size(98, 60)
        Me.ButtonReadRealtimeData.TabIndex = 18
        Me.ButtonReadRealtimeData.Text = "Start Read Online Data"
        Me.ButtonReadRealtimeData.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(99, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 13)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Time to Save data:"
        '
        'LabelSeconds
        '
        Me.LabelSeconds.AutoSize = True
        Me.LabelSeconds.Location = New System.Drawing.Point(202, 16)
        Me.LabelSeconds.Name = "LabelSeconds"
        Me.LabelSeconds.Size = New System.Drawing.Size(19, 13)
        Me.LabelSeconds.TabIndex = 26
        Me.LabelSeconds.Text = "30"
        '
        'TrackBar1
        '
        Me.TrackBar1.Cursor = System.Windows.Forms.Cursors.NoMoveHoriz
        Me.TrackBar1.LargeChange = 1
        Me.TrackBar1.Location = New System.Drawing.Point(14, 30)
        Me.TrackBar1.Maximum = 600
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar1.Size = New System.Drawing.Size(295, 45)
        Me.TrackBar1.TabIndex = 25
        Me.TrackBar1.TickFrequency = 6
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TrackBar1.Value = 30
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox7.Controls.Add(Me.TextBoxEOFRecord)
        Me.GroupBox7.Controls.Add(Me.ButtonReadDatalogger)
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.TextBoxNrecord)
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox7.Location = New System.Drawing.Point(119, 418)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(437, 85)
        Me.GroupBox7.TabIndex = 46
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "DataLogger Section"
        '
        'TextBoxEOFRecord
        '
        Me.TextBoxEOFRecord.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxEOFRecord.Location = New System.Drawing.Point(28, 53)
        Me.TextBoxEOFRecord.Name = "TextBoxEOFRecord"
        Me.TextBoxEOFRecord.Size = New System.Drawing.Size(129, 22)
        Me.TextBoxEOFRecord.TabIndex = 23
        Me.TextBoxEOFRecord.Text = "0"
        '
        'ButtonReadDatalogger
        '
        Me.ButtonReadDatalogger.BackColor = System.Drawing.Color.PowderBlue
        Me.ButtonReadDatalogger.ForeColor = System.Drawing.Color.DarkBlue
        Me.ButtonReadDatalogger.Location = New System.Drawing.Point(322, 18)
        Me.ButtonReadDatalogger.Margin = New System.Windows.Forms.Padding(2)
        Me.ButtonReadDatalogger.Name = "ButtonReadDatalogger"
        Me.ButtonReadDatalogger.Size = New System.Drawing.Size(98, 59)
        Me.ButtonReadDatalogger.TabIndex = 42
        Me.ButtonReadDatalogger.Text = "START Read DataLogger"
        Me.ButtonReadDatalogger.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Total to read"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(173, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Progress"
        '
        'TextBoxNrecord
        '
        Me.TextBoxNrecord.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxNrecord.Location = New System.Drawing.Point(176, 53)
        Me.TextBoxNrecord.Name = "TextBoxNrecord"
        Me.TextBoxNrecord.Size = New System.Drawing.Size(133, 22)
        Me.TextBoxNrecord.TabIndex = 26
        Me.TextBoxNrecord.Text = "0"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox4.Controls.Add(Me.CommTextBox)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.TextBox2)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.TextBoxInsOnlineNote)
        Me.GroupBox4.Controls.Add(Me.TextBox1)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox4.Location = New System.Drawing.Point(562, 275)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(437, 228)
        Me.GroupBox4.TabIndex = 40
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = " Line Monitor (CPM Online realtime)"
        '
        'CommTextBox
        '
        Me.CommTextBox.Location = New System.Drawing.Point(22, 25)
        Me.CommTextBox.Name = "CommTextBox"
        Me.CommTextBox.Size = New System.Drawing.Size(90, 20)
        Me.CommTextBox.TabIndex = 43
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label18.Location = New System.Drawing.Point(214, 35)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(89, 13)
        Me.Label18.TabIndex = 45
        Me.Label18.Text = "Last Value (CPM)"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(309, 23)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(107, 22)
        Me.TextBox2.TabIndex = 44
        Me.TextBox2.Text = "0"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label5.Location = New System.Drawing.Point(19, 182)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(182, 13)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Insert your Notes or Zone of measure"
        '
        'TextBoxInsOnlineNote
        '
        Me.TextBoxInsOnlineNote.Location = New System.Drawing.Point(22, 198)
        Me.TextBoxInsOnlineNote.Name = "TextBoxInsOnlineNote"
        Me.TextBoxInsOnlineNote.Size = New System.Drawing.Size(394, 20)
        Me.TextBoxInsOnlineNote.TabIndex = 42
        Me.TextBoxInsOnlineNote.Text = "example: Italy-Sardinia-Cagliari"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(22, 50)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(394, 123)
        Me.TextBox1.TabIndex = 41
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.GroupBox1.Controls.Add(Me.ButtonExportData1)
        Me.GroupBox1.Controls.Add(Me.ButtonSaveData)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(11, 275)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(104, 228)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Edit Local Data"
        '
        'ButtonExportData1
        '
        Me.ButtonExportData1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExportData1.ForeColor = System.Drawing.Color.Green
        Me.ButtonExportData1.Location = New System.Drawing.Point(10, 124)
        Me.ButtonExportData1.Name = "ButtonExportData1"
        Me.ButtonExportData1.Size = New System.Drawing.Size(85, 36)
        Me.ButtonExportData1.TabIndex = 33
        Me.ButtonExportData1.Text = "XLS Export"
        Me.ButtonExportData1.UseVisualStyleBackColor = True
        '
        'ButtonSaveData
        '
        Me.ButtonSaveData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSaveData.ForeColor = System.Drawing.Color.ForestGreen
        Me.ButtonSaveData.Location = New System.Drawing.Point(9, 174)
        Me.ButtonSaveData.Name = "ButtonSaveData"
        Me.ButtonSaveData.Size = New System.Drawing.Size(86, 42)
        Me.ButtonSaveData.TabIndex = 41
        Me.ButtonSaveData.Text = "SAVE ALL"
        Me.ButtonSaveData.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.ForeColor = System.Drawing.Color.Red
        Me.Button3.Location = New System.Drawing.Point(10, 24)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(85, 36)
        Me.Button3.TabIndex = 25
        Me.Button3.Text = "Delete Single Record"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.ForeColor = System.Drawing.Color.Red
        Me.Button4.Location = New System.Drawing.Point(10, 72)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(85, 36)
        Me.Button4.TabIndex = 31
        Me.Button4.Text = "Delete All Record"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'LabelVariazCpmPerc
        '
        Me.LabelVariazCpmPerc.AutoSize = True
        Me.LabelVariazCpmPerc.Location = New System.Drawing.Point(541, 14)
        Me.LabelVariazCpmPerc.Name = "LabelVariazCpmPerc"
        Me.LabelVariazCpmPerc.Size = New System.Drawing.Size(13, 13)
        Me.LabelVariazCpmPerc.TabIndex = 34
        Me.LabelVariazCpmPerc.Text = "0"
        Me.LabelVariazCpmPerc.Visible = False
        '
        'TextBoxTotDbRecord
        '
        Me.TextBoxTotDbRecord.Enabled = False
        Me.TextBoxTotDbRecord.Location = New System.Drawing.Point(14, 42)
        Me.TextBoxTotDbRecord.Name = "TextBoxTotDbRecord"
        Me.TextBoxTotDbRecord.Size = New System.Drawing.Size(41, 20)
        Me.TextBoxTotDbRecord.TabIndex = 35
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CpmDataGridViewTextBoxColumn, Me.DateAckDataGridViewTextBoxColumn, Me.TimeAckDataGridViewTextBoxColumn, Me.ZoneDataGridViewTextBoxColumn, Me.USvhDataGridViewTextBoxColumn, Me.MRhDataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.GrayBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(14, 41)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.DefaultCellStyle.NullValue = Nothing
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.Size = New System.Drawing.Size(542, 228)
        Me.DataGridView1.TabIndex = 32
        '
        'CpmDataGridViewTextBoxColumn
        '
        Me.CpmDataGridViewTextBoxColumn.DataPropertyName = "cpm"
        Me.CpmDataGridViewTextBoxColumn.Frozen = True
        Me.CpmDataGridViewTextBoxColumn.HeaderText = "cpm"
        Me.CpmDataGridViewTextBoxColumn.Name = "CpmDataGridViewTextBoxColumn"
        Me.CpmDataGridViewTextBoxColumn.Width = 70
        '
        'DateAckDataGridViewTextBoxColumn
        '
        Me.DateAckDataGridViewTextBoxColumn.DataPropertyName = "DateAck"
        DataGridViewCellStyle1.Format = "d"
        Me.DateAckDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.DateAckDataGridViewTextBoxColumn.HeaderText = "DateAck"
        Me.DateAckDataGridViewTextBoxColumn.Name = "DateAckDataGridViewTextBoxColumn"
        Me.DateAckDataGridViewTextBoxColumn.Width = 80
        '
        'TimeAckDataGridViewTextBoxColumn
        '
        Me.TimeAckDataGridViewTextBoxColumn.DataPropertyName = "TimeAck"
        DataGridViewCellStyle2.Format = "t"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.TimeAckDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.TimeAckDataGridViewTextBoxColumn.HeaderText = "TimeAck"
        Me.TimeAckDataGridViewTextBoxColumn.Name = "TimeAckDataGridViewTextBoxColumn"
        Me.TimeAckDataGridViewTextBoxColumn.Width = 80
        '
        'ZoneDataGridViewTextBoxColumn
        '
        Me.ZoneDataGridViewTextBoxColumn.DataPropertyName = "zone"
        Me.ZoneDataGridViewTextBoxColumn.HeaderText = "zone"
        Me.ZoneDataGridViewTextBoxColumn.Name = "ZoneDataGridViewTextBoxColumn"
        Me.ZoneDataGridViewTextBoxColumn.Width = 120
        '
        'USvhDataGridViewTextBoxColumn
        '
        Me.USvhDataGridViewTextBoxColumn.DataPropertyName = "uSvh"
        Me.USvhDataGridViewTextBoxColumn.HeaderText = "uSvh"
        Me.USvhDataGridViewTextBoxColumn.Name = "USvhDataGridViewTextBoxColumn"
        Me.USvhDataGridViewTextBoxColumn.Width = 70
        '
        'MRhDataGridViewTextBoxColumn
        '
        Me.MRhDataGridViewTextBoxColumn.DataPropertyName = "mRh"
        Me.MRhDataGridViewTextBoxColumn.HeaderText = "mRh"
        Me.MRhDataGridViewTextBoxColumn.Name = "MRhDataGridViewTextBoxColumn"
        Me.MRhDataGridViewTextBoxColumn.Width = 70
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Rows"
        '
        'TextDbasemRh
        '
        Me.TextDbasemRh.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.GrayBindingSource, "mRh", True))
        Me.TextDbasemRh.Location = New System.Drawing.Point(437, 15)
        Me.TextDbasemRh.Name = "TextDbasemRh"
        Me.TextDbasemRh.Size = New System.Drawing.Size(76, 20)
        Me.TextDbasemRh.TabIndex = 30
        '
        'TextDbaseuSvh
        '
        Me.TextDbaseuSvh.AcceptsTab = True
        Me.TextDbaseuSvh.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.GrayBindingSource, "uSvh", True))
        Me.TextDbaseuSvh.Location = New System.Drawing.Point(346, 15)
        Me.TextDbaseuSvh.Name = "TextDbaseuSvh"
        Me.TextDbaseuSvh.Size = New System.Drawing.Size(82, 20)
        Me.TextDbaseuSvh.TabIndex = 29
        '
        'TextDbaseZone
        '
        Me.TextDbaseZone.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.GrayBindingSource, "zone", True))
        Me.TextDbaseZone.Location = New System.Drawing.Point(266, 15)
        Me.TextDbaseZone.Name = "TextDbaseZone"
        Me.TextDbaseZone.Size = New System.Drawing.Size(74, 20)
        Me.TextDbaseZone.TabIndex = 28
        '
        'LabelMsgGrid
        '
        Me.LabelMsgGrid.AutoSize = True
        Me.LabelMsgGrid.BackColor = System.Drawing.Color.White
        Me.LabelMsgGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelMsgGrid.Location = New System.Drawing.Point(511, 13)
        Me.LabelMsgGrid.Name = "LabelMsgGrid"
        Me.LabelMsgGrid.Size = New System.Drawing.Size(24, 15)
        Me.LabelMsgGrid.TabIndex = 27
        Me.LabelMsgGrid.Text = "     "
        Me.LabelMsgGrid.Visible = False
        '
        'TextDbaseCpm
        '
        Me.TextDbaseCpm.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.GrayBindingSource, "cpm", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N0"))
        Me.TextDbaseCpm.Location = New System.Drawing.Point(58, 15)
        Me.TextDbaseCpm.Name = "TextDbaseCpm"
        Me.TextDbaseCpm.Size = New System.Drawing.Size(69, 20)
        Me.TextDbaseCpm.TabIndex = 22
        '
        'TextDbaseTime
        '
        Me.TextDbaseTime.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.GrayBindingSource, "TimeAck", True))
        Me.TextDbaseTime.Location = New System.Drawing.Point(203, 15)
        Me.TextDbaseTime.Name = "TextDbaseTime"
        Me.TextDbaseTime.Size = New System.Drawing.Size(57, 20)
        Me.TextDbaseTime.TabIndex = 21
        '
        'TextDbaseDate
        '
        Me.TextDbaseDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.GrayBindingSource, "DateAck", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "d"))
        Me.TextDbaseDate.Location = New System.Drawing.Point(133, 15)
        Me.TextDbaseDate.Name = "TextDbaseDate"
        Me.TextDbaseDate.ShortcutsEnabled = False
        Me.TextDbaseDate.Size = New System.Drawing.Size(64, 20)
        Me.TextDbaseDate.TabIndex = 20
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.LabelMsgGraphZg2)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.ComboBox2)
        Me.TabPage2.Controls.Add(Me.zg2)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.DataGridView2)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1007, 509)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "DataStore"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'LabelMsgGraphZg2
        '
        Me.LabelMsgGraphZg2.AutoSize = True
        Me.LabelMsgGraphZg2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsgGraphZg2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelMsgGraphZg2.Location = New System.Drawing.Point(330, 337)
        Me.LabelMsgGraphZg2.Name = "LabelMsgGraphZg2"
        Me.LabelMsgGraphZg2.Size = New System.Drawing.Size(239, 15)
        Me.LabelMsgGraphZg2.TabIndex = 60
        Me.LabelMsgGraphZg2.Text = "Double Click for Enlarge or Reduce Graph."
        Me.LabelMsgGraphZg2.Visible = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(721, 17)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(40, 20)
        Me.Button2.TabIndex = 59
        Me.Button2.TabStop = False
        Me.Button2.Text = "Reset"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(14, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(184, 13)
        Me.Label12.TabIndex = 57
        Me.Label12.Text = "MAIN ARCHIVE OF STORED DATA "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(662, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 13)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "Sel. Zone"
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.SystemColors.Menu
        Me.ComboBox2.DataSource = Me.QryRaggrupZoneBindingSource
        Me.ComboBox2.DisplayMember = "Zone"
        Me.ComboBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(663, 41)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(98, 21)
        Me.ComboBox2.TabIndex = 55
        Me.ComboBox2.ValueMember = "Zone"
        '
        'QryRaggrupZoneBindingSource
        '
        Me.QryRaggrupZoneBindingSource.DataMember = "QryRaggrupZone"
        Me.QryRaggrupZoneBindingSource.DataSource = Me.GrayDataDataSet
        '
        'zg2
        '
        Me.zg2.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg2.Location = New System.Drawing.Point(11, 246)
        Me.zg2.Name = "zg2"
        Me.zg2.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg2.ScrollGrace = 0R
        Me.zg2.ScrollMaxX = 0R
        Me.zg2.ScrollMaxY = 0R
        Me.zg2.ScrollMaxY2 = 0R
        Me.zg2.ScrollMinX = 0R
        Me.zg2.ScrollMinY = 0R
        Me.zg2.ScrollMinY2 = 0R
        Me.zg2.Size = New System.Drawing.Size(874, 228)
        Me.zg2.TabIndex = 54
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.ComboBoxYUnits)
        Me.GroupBox5.Location = New System.Drawing.Point(900, 265)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(101, 175)
        Me.GroupBox5.TabIndex = 53
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Graphics Option"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "Y axis Units"
        '
        'ComboBoxYUnits
        '
        Me.ComboBoxYUnits.FormattingEnabled = True
        Me.ComboBoxYUnits.Items.AddRange(New Object() {"CPM", "uSVh", "mRh", "Becq"})
        Me.ComboBoxYUnits.Location = New System.Drawing.Point(5, 43)
        Me.ComboBoxYUnits.Name = "ComboBoxYUnits"
        Me.ComboBoxYUnits.Size = New System.Drawing.Size(90, 21)
        Me.ComboBoxYUnits.TabIndex = 33
        Me.ComboBoxYUnits.Text = "uSVh"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToOrderColumns = True
        Me.DataGridView2.AutoGenerateColumns = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CPM, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.uSVh, Me.mRh, Me.Becquerel, Me.Latitude, Me.Longitude, Me.Zone})
        Me.DataGridView2.DataSource = Me.ArchivioGenBindingSource
        Me.DataGridView2.Location = New System.Drawing.Point(11, 40)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowTemplate.DefaultCellStyle.NullValue = Nothing
        Me.DataGridView2.Size = New System.Drawing.Size(874, 207)
        Me.DataGridView2.TabIndex = 50
        '
        'CPM
        '
        Me.CPM.DataPropertyName = "CPM"
        Me.CPM.HeaderText = "CPM"
        Me.CPM.Name = "CPM"
        Me.CPM.Width = 70
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "DateAck"
        DataGridViewCellStyle3.Format = "d"
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn2.HeaderText = "DateAck"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "TimeAck"
        DataGridViewCellStyle4.Format = "t"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn3.HeaderText = "TimeAck"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'uSVh
        '
        Me.uSVh.DataPropertyName = "uSVh"
        Me.uSVh.HeaderText = "uSVh"
        Me.uSVh.Name = "uSVh"
        Me.uSVh.Width = 70
        '
        'mRh
        '
        Me.mRh.DataPropertyName = "mRh"
        Me.mRh.HeaderText = "mRh"
        Me.mRh.Name = "mRh"
        Me.mRh.Width = 70
        '
        'Becquerel
        '
        Me.Becquerel.DataPropertyName = "Becquerel"
        Me.Becquerel.HeaderText = "Becquerel"
        Me.Becquerel.Name = "Becquerel"
        Me.Becquerel.Width = 70
        '
        'Latitude
        '
        Me.Latitude.DataPropertyName = "Latitude"
        Me.Latitude.HeaderText = "Latitude"
        Me.Latitude.Name = "Latitude"
        '
        'Longitude
        '
        Me.Longitude.DataPropertyName = "Longitude"
        Me.Longitude.HeaderText = "Longitude"
        Me.Longitude.Name = "Longitude"
        '
        'Zone
        '
        Me.Zone.DataPropertyName = "Zone"
        Me.Zone.HeaderText = "Zone"
        Me.Zone.Name = "Zone"
        '
        'ArchivioGenBindingSource
        '
        Me.ArchivioGenBindingSource.DataMember = "ArchivioGen"
        Me.ArchivioGenBindingSource.DataSource = Me.GrayDataDataSet
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ButtonAbortDeleteRecord)
        Me.GroupBox2.Controls.Add(Me.ButtonConfDeleteRecord)
        Me.GroupBox2.Controls.Add(Me.ButtonExportData2)
        Me.GroupBox2.Controls.Add(Me.ButtonDelDefRecord)
        Me.GroupBox2.Controls.Add(Me.ButtonAllDefRecord)
        Me.GroupBox2.Location = New System.Drawing.Point(899, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(102, 231)
        Me.GroupBox2.TabIndex = 39
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Edit Data"
        '
        'ButtonAbortDeleteRecord
        '
        Me.ButtonAbortDeleteRecord.ForeColor = System.Drawing.Color.Red
        Me.ButtonAbortDeleteRecord.Location = New System.Drawing.Point(6, 183)
        Me.ButtonAbortDeleteRecord.Name = "ButtonAbortDeleteRecord"
        Me.ButtonAbortDeleteRecord.Size = New System.Drawing.Size(90, 29)
        Me.ButtonAbortDeleteRecord.TabIndex = 35
        Me.ButtonAbortDeleteRecord.Text = "ABORT"
        Me.ButtonAbortDeleteRecord.UseVisualStyleBackColor = True
        Me.ButtonAbortDeleteRecord.Visible = False
        '
        'ButtonConfDeleteRecord
        '
        Me.ButtonConfDeleteRecord.ForeColor = System.Drawing.Color.Red
        Me.ButtonConfDeleteRecord.Location = New System.Drawing.Point(6, 148)
        Me.ButtonConfDeleteRecord.Name = "ButtonConfDeleteRecord"
        Me.ButtonConfDeleteRecord.Size = New System.Drawing.Size(90, 29)
        Me.ButtonConfDeleteRecord.TabIndex = 34
        Me.ButtonConfDeleteRecord.Text = "CONFIRM"
        Me.ButtonConfDeleteRecord.UseVisualStyleBackColor = True
        Me.ButtonConfDeleteRecord.Visible = False
        '
        'ButtonExportData2
        '
        Me.ButtonExportData2.Enabled = False
        Me.ButtonExportData2.ForeColor = System.Drawing.Color.Red
        Me.ButtonExportData2.Location = New System.Drawing.Point(6, 25)
        Me.ButtonExportData2.Name = "ButtonExportData2"
        Me.ButtonExportData2.Size = New System.Drawing.Size(90, 29)
        Me.ButtonExportData2.TabIndex = 32
        Me.ButtonExportData2.Text = "Export Data"
        Me.ButtonExportData2.UseVisualStyleBackColor = True
        '
        'ButtonDelDefRecord
        '
        Me.ButtonDelDefRecord.ForeColor = System.Drawing.Color.Red
        Me.ButtonDelDefRecord.Location = New System.Drawing.Point(6, 60)
        Me.ButtonDelDefRecord.Name = "ButtonDelDefRecord"
        Me.ButtonDelDefRecord.Size = New System.Drawing.Size(90, 29)
        Me.ButtonDelDefRecord.TabIndex = 25
        Me.ButtonDelDefRecord.Text = "DEL SINGLE"
        Me.ButtonDelDefRecord.UseVisualStyleBackColor = True
        '
        'ButtonAllDefRecord
        '
        Me.ButtonAllDefRecord.ForeColor = System.Drawing.Color.Red
        Me.ButtonAllDefRecord.Location = New System.Drawing.Point(6, 95)
        Me.ButtonAllDefRecord.Name = "ButtonAllDefRecord"
        Me.ButtonAllDefRecord.Size = New System.Drawing.Size(90, 29)
        Me.ButtonAllDefRecord.TabIndex = 31
        Me.ButtonAllDefRecord.Text = "DEL ALL"
        Me.ButtonAllDefRecord.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.Button1)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.ComboBox1)
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.zg3)
        Me.TabPage3.Controls.Add(Me.DataGridView3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1007, 509)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Interpolate uSV by Hour"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(6, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(219, 13)
        Me.Label13.TabIndex = 65
        Me.Label13.Text = "QUERY BY HOUR DATA INTERPOLATION"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(786, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(41, 18)
        Me.Button1.TabIndex = 64
        Me.Button1.Text = "Reset"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(732, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 63
        Me.Label10.Text = "Sel. Zone"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ComboBox1.DataSource = Me.QryRaggrupZoneBindingSource
        Me.ComboBox1.DisplayMember = "Zone"
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.ItemHeight = 13
        Me.ComboBox1.Location = New System.Drawing.Point(728, 28)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(99, 21)
        Me.ComboBox1.TabIndex = 62
        Me.ComboBox1.ValueMember = "Zone"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.ComboModeTab3)
        Me.GroupBox6.Location = New System.Drawing.Point(903, 12)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(98, 76)
        Me.GroupBox6.TabIndex = 61
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Graphics Option"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 13)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Y axis Units"
        '
        'ComboModeTab3
        '
        Me.ComboModeTab3.FormattingEnabled = True
        Me.ComboModeTab3.Items.AddRange(New Object() {"Total", "Media", "Min", "Max"})
        Me.ComboModeTab3.Location = New System.Drawing.Point(9, 44)
        Me.ComboModeTab3.Name = "ComboModeTab3"
        Me.ComboModeTab3.Size = New System.Drawing.Size(83, 21)
        Me.ComboModeTab3.TabIndex = 33
        Me.ComboModeTab3.Text = "Total"
        '
        'zg3
        '
        Me.zg3.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg3.Location = New System.Drawing.Point(3, 210)
        Me.zg3.Name = "zg3"
        Me.zg3.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg3.ScrollGrace = 0R
        Me.zg3.ScrollMaxX = 0R
        Me.zg3.ScrollMaxY = 0R
        Me.zg3.ScrollMaxY2 = 0R
        Me.zg3.ScrollMinX = 0R
        Me.zg3.ScrollMinY = 0R
        Me.zg3.ScrollMinY2 = 0R
        Me.zg3.Size = New System.Drawing.Size(874, 228)
        Me.zg3.TabIndex = 60
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AutoGenerateColumns = False
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateAckDataGridViewTextBoxColumn1, Me.HourDataGridViewTextBoxColumn, Me.TotaluSVhDataGridViewTextBoxColumn, Me.MediauSVhDataGridViewTextBoxColumn, Me.MinuSVhDataGridViewTextBoxColumn, Me.MaxuSVhDataGridViewTextBoxColumn, Me.NumberElementsDataGridViewTextBoxColumn, Me.LatitudeDataGridViewTextBoxColumn1, Me.LongitudeDataGridViewTextBoxColumn1, Me.ZoneDataGridViewTextBoxColumn1})
        Me.DataGridView3.DataSource = Me.QryRaggrupHouruSVhBindingSource
        Me.DataGridView3.Location = New System.Drawing.Point(6, 28)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Size = New System.Drawing.Size(871, 176)
        Me.DataGridView3.TabIndex = 0
        '
        'DateAckDataGridViewTextBoxColumn1
        '
        Me.DateAckDataGridViewTextBoxColumn1.DataPropertyName = "DateAck"
        Me.DateAckDataGridViewTextBoxColumn1.HeaderText = "DateAck"
        Me.DateAckDataGridViewTextBoxColumn1.Name = "DateAckDataGridViewTextBoxColumn1"
        Me.DateAckDataGridViewTextBoxColumn1.Width = 70
        '
        'HourDataGridViewTextBoxColumn
        '
        Me.HourDataGridViewTextBoxColumn.DataPropertyName = "hour"
        Me.HourDataGridViewTextBoxColumn.HeaderText = "hour"
        Me.HourDataGridViewTextBoxColumn.Name = "HourDataGridViewTextBoxColumn"
        Me.HourDataGridViewTextBoxColumn.Width = 60
        '
        'TotaluSVhDataGridViewTextBoxColumn
        '
        Me.TotaluSVhDataGridViewTextBoxColumn.DataPropertyName = "TotaluSVh"
        Me.TotaluSVhDataGridViewTextBoxColumn.HeaderText = "TotaluSVh"
        Me.TotaluSVhDataGridViewTextBoxColumn.Name = "TotaluSVhDataGridViewTextBoxColumn"
        Me.TotaluSVhDataGridViewTextBoxColumn.Width = 70
        '
        'MediauSVhDataGridViewTextBoxColumn
        '
        Me.MediauSVhDataGridViewTextBoxColumn.DataPropertyName = "MediauSVh"
        Me.MediauSVhDataGridViewTextBoxColumn.HeaderText = "MediauSVh"
        Me.MediauSVhDataGridViewTextBoxColumn.Name = "MediauSVhDataGridViewTextBoxColumn"
        Me.MediauSVhDataGridViewTextBoxColumn.ReadOnly = True
        Me.MediauSVhDataGridViewTextBoxColumn.Width = 70
        '
        'MinuSVhDataGridViewTextBoxColumn
        '
        Me.MinuSVhDataGridViewTextBoxColumn.DataPropertyName = "MinuSVh"
        Me.MinuSVhDataGridViewTextBoxColumn.HeaderText = "MinuSVh"
        Me.MinuSVhDataGridViewTextBoxColumn.Name = "MinuSVhDataGridViewTextBoxColumn"
        Me.MinuSVhDataGridViewTextBoxColumn.Width = 70
        '
        'MaxuSVhDataGridViewTextBoxColumn
        '
        Me.MaxuSVhDataGridViewTextBoxColumn.DataPropertyName = "MaxuSVh"
        Me.MaxuSVhDataGridViewTextBoxColumn.HeaderText = "MaxuSVh"
        Me.MaxuSVhDataGridViewTextBoxColumn.Name = "MaxuSVhDataGridViewTextBoxColumn"
        Me.MaxuSVhDataGridViewTextBoxColumn.Width = 70
        '
        'NumberElementsDataGridViewTextBoxColumn
        '
        Me.NumberElementsDataGridViewTextBoxColumn.DataPropertyName = "NumberElements"
        Me.NumberElementsDataGridViewTextBoxColumn.HeaderText = "NumberElements"
        Me.NumberElementsDataGridViewTextBoxColumn.Name = "NumberElementsDataGridViewTextBoxColumn"
        Me.NumberElementsDataGridViewTextBoxColumn.Width = 70
        '
        'LatitudeDataGridViewTextBoxColumn1
        '
        Me.LatitudeDataGridViewTextBoxColumn1.DataPropertyName = "Latitude"
        Me.LatitudeDataGridViewTextBoxColumn1.HeaderText = "Latitude"
        Me.LatitudeDataGridViewTextBoxColumn1.Name = "LatitudeDataGridViewTextBoxColumn1"
        '
        'LongitudeDataGridViewTextBoxColumn1
        '
        Me.LongitudeDataGridViewTextBoxColumn1.DataPropertyName = "Longitude"
        Me.LongitudeDataGridViewTextBoxColumn1.HeaderText = "Longitude"
        Me.LongitudeDataGridViewTextBoxColumn1.Name = "LongitudeDataGridViewTextBoxColumn1"
        '
        'ZoneDataGridViewTextBoxColumn1
        '
        Me.ZoneDataGridViewTextBoxColumn1.DataPropertyName = "Zone"
        Me.ZoneDataGridViewTextBoxColumn1.HeaderText = "Zone"
        Me.ZoneDataGridViewTextBoxColumn1.Name = "ZoneDataGridViewTextBoxColumn1"
        '
        'QryRaggrupHouruSVhBindingSource
        '
        Me.QryRaggrupHouruSVhBindingSource.DataMember = "QryRaggrupHouruSVh"
        Me.QryRaggrupHouruSVhBindingSource.DataSource = Me.GrayDataDataSet
        '
        'SettingsBindingSource1
        '
        Me.SettingsBindingSource1.DataMember = "settings"
        Me.SettingsBindingSource1.DataSource = Me.GrayDataDataSet
        '
        'SettingsBindingSource
        '
        Me.SettingsBindingSource.DataMember = "settings"
        Me.SettingsBindingSource.DataSource = Me.GrayDataDataSet
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.MenuStrip1.Location = New System.Drawing.Point(20, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip1.Size = New System.Drawing.Size(1004, 24)
        Me.MenuStrip1.TabIndex = 28
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintGraphicsToolStripMenuItem, Me.MenuToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(50, 20)
        Me.ToolStripMenuItem1.Text = "Menu"
        '
        'PrintGraphicsToolStripMenuItem
        '
        Me.PrintGraphicsToolStripMenuItem.Name = "PrintGraphicsToolStripMenuItem"
        Me.PrintGraphicsToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.PrintGraphicsToolStripMenuItem.Text = "Print Graphics"
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.MenuToolStripMenuItem.Text = "Exit"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem2.Text = "?"
        '
        'TimerViewLabelMsg
        '
        Me.TimerViewLabelMsg.Interval = 3000
        '
        'TimerViewMsgStatusBar
        '
        Me.TimerViewMsgStatusBar.Interval = 3000
        '
        'TimerSaveData
        '
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'DataloggerBindingSource
        '
        Me.DataloggerBindingSource.DataMember = "datalogger"
        Me.DataloggerBindingSource.DataSource = Me.GrayDataDataSet
        '
        'ArchivioGenTableAdapter
        '
        Me.ArchivioGenTableAdapter.ClearBeforeFill = True
        '
        'QryRaggrupHouruSVhTableAdapter
        '
        Me.QryRaggrupHouruSVhTableAdapter.ClearBeforeFill = True
        '
        'QryRaggrupZoneTableAdapter
        '
        Me.QryRaggrupZoneTableAdapter.ClearBeforeFill = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PageSetupDialog1
        '
        '
        'PrintDocument1
        '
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
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TimerShowMsgLabel
        '
        Me.TimerShowMsgLabel.Interval = 2000
        '
        'ModelliTableAdapter
        '
        Me.ModelliTableAdapter.ClearBeforeFill = True
        '
        'SettingsTableAdapter
        '
        Me.SettingsTableAdapter.ClearBeforeFill = True
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 115200
        Me.SerialPort1.PortName = "COM6"
        '
        'TimerResetToolStripProgBar
        '
        Me.TimerResetToolStripProgBar.Interval = 1000
        '
        'TimerAttuatoreTonoAllarmi
        '
        Me.TimerAttuatoreTonoAllarmi.Interval = 3000
        '
        'DataloggerTableAdapter
        '
        Me.DataloggerTableAdapter.ClearBeforeFill = True
        '
        'EasyRayMg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 587)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.Name = "EasyRayMg"
        Me.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.Text = "Easy Ray"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.GrayBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrayDataDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModelliBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SettingsBindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.QryRaggrupZoneBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArchivioGenBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QryRaggrupHouruSVhBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SettingsBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SettingsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataloggerBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
