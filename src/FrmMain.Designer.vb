Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.VirtualAirlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectVAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddVirtualAirlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManageVAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectToFSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NaviGationTabs = New System.Windows.Forms.TabControl()
        Me.TabBids = New System.Windows.Forms.TabPage()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.DataGridBids = New System.Windows.Forms.DataGridView()
        Me.TabBriefing = New System.Windows.Forms.TabPage()
        Me.TabFlightBriefing = New System.Windows.Forms.TabControl()
        Me.TabFlightInformation = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.combflighttype = New System.Windows.Forms.ComboBox()
        Me.BtnStartFlight = New System.Windows.Forms.Button()
        Me.TxtFlightBriefingSchedAltitide = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtFlightBriefingSchedFlightTime = New System.Windows.Forms.TextBox()
        Me.CombAircraft = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CombSubFleet = New System.Windows.Forms.ComboBox()
        Me.TxtFlightBriefingtRoute = New System.Windows.Forms.RichTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtFlightBriefingDepTime = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtFlightBriefingArrTime = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtFlightBriefingAlternate = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtFlightBriefingArrival = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtFlightBriefingDeparture = New System.Windows.Forms.Label()
        Me.TxtFlightBriefingFlightNumber = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtFlightBriefingAirline = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabWeather = New System.Windows.Forms.TabPage()
        Me.RichArrMetar = New System.Windows.Forms.RichTextBox()
        Me.RichDepMetar = New System.Windows.Forms.RichTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabLiveFlight = New System.Windows.Forms.TabPage()
        Me.lblcrash = New System.Windows.Forms.Label()
        Me.TxtMainFligtTime = New System.Windows.Forms.Label()
        Me.TxtMainSchFlightTime = New System.Windows.Forms.Label()
        Me.TxtMainFuelStart = New System.Windows.Forms.Label()
        Me.TxtMainFuelUsed = New System.Windows.Forms.Label()
        Me.LblFuelUsed = New System.Windows.Forms.Label()
        Me.LblFuelStart = New System.Windows.Forms.Label()
        Me.LblSchActTime = New System.Windows.Forms.Label()
        Me.LblFlightTime = New System.Windows.Forms.Label()
        Me.TxtMainArrivalIcao = New System.Windows.Forms.Label()
        Me.TxtMainDepartureIcao = New System.Windows.Forms.Label()
        Me.TxtMainSchDepTime = New System.Windows.Forms.Label()
        Me.TxtMainActDepTime = New System.Windows.Forms.Label()
        Me.TxtMainSchArrivalTime = New System.Windows.Forms.Label()
        Me.TxtMainActArrivalTime = New System.Windows.Forms.Label()
        Me.TxtMainFlightNo = New System.Windows.Forms.Label()
        Me.LblDeparture = New System.Windows.Forms.Label()
        Me.LblSchDepTime = New System.Windows.Forms.Label()
        Me.LblActDepTime = New System.Windows.Forms.Label()
        Me.LblArrival = New System.Windows.Forms.Label()
        Me.LblSchTime = New System.Windows.Forms.Label()
        Me.LblArrActTime = New System.Windows.Forms.Label()
        Me.LblFlightNo = New System.Windows.Forms.Label()
        Me.TxtMainFlightLog = New System.Windows.Forms.RichTextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusNameLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FSuipcConnected = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BtnStopFlightRecording = New System.Windows.Forms.Button()
        Me.TmrGetDataFromFs = New System.Windows.Forms.Timer(Me.components)
        Me.PnlFunctions = New System.Windows.Forms.Panel()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.ChkFlightDataIasBelow250Kt = New System.Windows.Forms.CheckBox()
        Me.radionavlightsoffandairb = New System.Windows.Forms.CheckBox()
        Me.radiobeaconoff = New System.Windows.Forms.CheckBox()
        Me.radiolandinglaightoffbe = New System.Windows.Forms.CheckBox()
        Me.ChkFlightDataMidairRefuel = New System.Windows.Forms.CheckBox()
        Me.radiolandinglightonabove = New System.Windows.Forms.CheckBox()
        Me.ChkFlightDataLDGGearDown = New System.Windows.Forms.CheckBox()
        Me.ChkFlightDataParkingBrake = New System.Windows.Forms.CheckBox()
        Me.chkonground = New System.Windows.Forms.CheckBox()
        Me.ChkFlightDataHardLanding = New System.Windows.Forms.CheckBox()
        Me.ChkFlightDataSpoilersAction = New System.Windows.Forms.CheckBox()
        Me.ChkFlightDataAirborne = New System.Windows.Forms.CheckBox()
        Me.ChkFlightDataOverSpeed = New System.Windows.Forms.CheckBox()
        Me.ChkFlightDataStall = New System.Windows.Forms.CheckBox()
        Me.txtsimrate = New System.Windows.Forms.TextBox()
        Me.chkbrakes = New System.Windows.Forms.CheckBox()
        Me.ChkFlightDataCrash = New System.Windows.Forms.CheckBox()
        Me.chkgear = New System.Windows.Forms.CheckBox()
        Me.ChkFlightDataSlew = New System.Windows.Forms.CheckBox()
        Me.chklandinglightoffbellowfl100 = New System.Windows.Forms.CheckBox()
        Me.chklandinglightonafl100 = New System.Windows.Forms.CheckBox()
        Me.chklandinglights = New System.Windows.Forms.CheckBox()
        Me.txtflightstatus = New System.Windows.Forms.TextBox()
        Me.ChkFlightDataFsPaused = New System.Windows.Forms.CheckBox()
        Me.chknavigation = New System.Windows.Forms.CheckBox()
        Me.chktaxilights = New System.Windows.Forms.CheckBox()
        Me.chkstrobes = New System.Windows.Forms.CheckBox()
        Me.TxtMainFlightPhase = New System.Windows.Forms.TextBox()
        Me.Engine4 = New System.Windows.Forms.CheckBox()
        Me.Engine3 = New System.Windows.Forms.CheckBox()
        Me.Engine1 = New System.Windows.Forms.CheckBox()
        Me.FlapsBar = New System.Windows.Forms.TrackBar()
        Me.ChkSpoilers = New System.Windows.Forms.CheckBox()
        Me.TxtAlt = New System.Windows.Forms.TextBox()
        Me.ChkBeacon = New System.Windows.Forms.CheckBox()
        Me.Engine2 = New System.Windows.Forms.CheckBox()
        Me.TmrCheckPause = New System.Windows.Forms.Timer(Me.components)
        Me.TmrAcars = New System.Windows.Forms.Timer(Me.components)
        Me.BtnClearInformation = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.MainMenu.SuspendLayout()
        Me.NaviGationTabs.SuspendLayout()
        Me.TabBids.SuspendLayout()
        CType(Me.DataGridBids, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabBriefing.SuspendLayout()
        Me.TabFlightBriefing.SuspendLayout()
        Me.TabFlightInformation.SuspendLayout()
        Me.TabWeather.SuspendLayout()
        Me.TabLiveFlight.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.PnlFunctions.SuspendLayout()
        CType(Me.FlapsBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VirtualAirlineToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.AboutToolStripMenuItem, Me.ConnectToFSToolStripMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(577, 24)
        Me.MainMenu.TabIndex = 0
        Me.MainMenu.Text = "MenuStrip1"
        '
        'VirtualAirlineToolStripMenuItem
        '
        Me.VirtualAirlineToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectVAToolStripMenuItem, Me.AddVirtualAirlineToolStripMenuItem, Me.ManageVAsToolStripMenuItem})
        Me.VirtualAirlineToolStripMenuItem.Name = "VirtualAirlineToolStripMenuItem"
        Me.VirtualAirlineToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.VirtualAirlineToolStripMenuItem.Text = "Virtual Airline"
        '
        'SelectVAToolStripMenuItem
        '
        Me.SelectVAToolStripMenuItem.Name = "SelectVAToolStripMenuItem"
        Me.SelectVAToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.SelectVAToolStripMenuItem.Text = "Select VA"
        '
        'AddVirtualAirlineToolStripMenuItem
        '
        Me.AddVirtualAirlineToolStripMenuItem.Name = "AddVirtualAirlineToolStripMenuItem"
        Me.AddVirtualAirlineToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.AddVirtualAirlineToolStripMenuItem.Text = "Add Virtual Airline"
        '
        'ManageVAsToolStripMenuItem
        '
        Me.ManageVAsToolStripMenuItem.Name = "ManageVAsToolStripMenuItem"
        Me.ManageVAsToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ManageVAsToolStripMenuItem.Text = "Manage VA's"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        Me.SettingsToolStripMenuItem.Visible = False
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ConnectToFSToolStripMenuItem
        '
        Me.ConnectToFSToolStripMenuItem.Name = "ConnectToFSToolStripMenuItem"
        Me.ConnectToFSToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.ConnectToFSToolStripMenuItem.Text = "Connect to FS"
        '
        'NaviGationTabs
        '
        Me.NaviGationTabs.Controls.Add(Me.TabBids)
        Me.NaviGationTabs.Controls.Add(Me.TabBriefing)
        Me.NaviGationTabs.Controls.Add(Me.TabLiveFlight)
        Me.NaviGationTabs.Location = New System.Drawing.Point(0, 27)
        Me.NaviGationTabs.Name = "NaviGationTabs"
        Me.NaviGationTabs.SelectedIndex = 0
        Me.NaviGationTabs.Size = New System.Drawing.Size(572, 346)
        Me.NaviGationTabs.TabIndex = 1
        '
        'TabBids
        '
        Me.TabBids.Controls.Add(Me.Label8)
        Me.TabBids.Controls.Add(Me.RichTextBox1)
        Me.TabBids.Controls.Add(Me.DataGridBids)
        Me.TabBids.Location = New System.Drawing.Point(4, 22)
        Me.TabBids.Name = "TabBids"
        Me.TabBids.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBids.Size = New System.Drawing.Size(564, 320)
        Me.TabBids.TabIndex = 0
        Me.TabBids.Text = "Pilot Bids"
        Me.TabBids.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(27, 70)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(512, 196)
        Me.RichTextBox1.TabIndex = 7
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'DataGridBids
        '
        Me.DataGridBids.AllowUserToAddRows = False
        Me.DataGridBids.AllowUserToDeleteRows = False
        Me.DataGridBids.AllowUserToResizeColumns = False
        Me.DataGridBids.AllowUserToResizeRows = False
        Me.DataGridBids.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridBids.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.DataGridBids.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.DataGridBids.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBids.CausesValidation = False
        Me.DataGridBids.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridBids.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridBids.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridBids.EnableHeadersVisualStyles = False
        Me.DataGridBids.GridColor = System.Drawing.Color.Olive
        Me.DataGridBids.Location = New System.Drawing.Point(3, 3)
        Me.DataGridBids.MultiSelect = False
        Me.DataGridBids.Name = "DataGridBids"
        Me.DataGridBids.ReadOnly = True
        Me.DataGridBids.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.DataGridBids.RowHeadersVisible = False
        Me.DataGridBids.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.DataGridBids.ShowEditingIcon = False
        Me.DataGridBids.Size = New System.Drawing.Size(558, 314)
        Me.DataGridBids.TabIndex = 8
        Me.DataGridBids.TabStop = False
        '
        'TabBriefing
        '
        Me.TabBriefing.Controls.Add(Me.TabFlightBriefing)
        Me.TabBriefing.Location = New System.Drawing.Point(4, 22)
        Me.TabBriefing.Name = "TabBriefing"
        Me.TabBriefing.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBriefing.Size = New System.Drawing.Size(564, 320)
        Me.TabBriefing.TabIndex = 1
        Me.TabBriefing.Text = "Flight Briefing"
        Me.TabBriefing.UseVisualStyleBackColor = True
        '
        'TabFlightBriefing
        '
        Me.TabFlightBriefing.Controls.Add(Me.TabFlightInformation)
        Me.TabFlightBriefing.Controls.Add(Me.TabWeather)
        Me.TabFlightBriefing.Location = New System.Drawing.Point(3, 6)
        Me.TabFlightBriefing.Name = "TabFlightBriefing"
        Me.TabFlightBriefing.SelectedIndex = 0
        Me.TabFlightBriefing.Size = New System.Drawing.Size(558, 311)
        Me.TabFlightBriefing.TabIndex = 0
        '
        'TabFlightInformation
        '
        Me.TabFlightInformation.Controls.Add(Me.Label11)
        Me.TabFlightInformation.Controls.Add(Me.combflighttype)
        Me.TabFlightInformation.Controls.Add(Me.BtnStartFlight)
        Me.TabFlightInformation.Controls.Add(Me.TxtFlightBriefingSchedAltitide)
        Me.TabFlightInformation.Controls.Add(Me.Label5)
        Me.TabFlightInformation.Controls.Add(Me.TxtFlightBriefingSchedFlightTime)
        Me.TabFlightInformation.Controls.Add(Me.CombAircraft)
        Me.TabFlightInformation.Controls.Add(Me.Label4)
        Me.TabFlightInformation.Controls.Add(Me.Label2)
        Me.TabFlightInformation.Controls.Add(Me.CombSubFleet)
        Me.TabFlightInformation.Controls.Add(Me.TxtFlightBriefingtRoute)
        Me.TabFlightInformation.Controls.Add(Me.Label19)
        Me.TabFlightInformation.Controls.Add(Me.Label18)
        Me.TabFlightInformation.Controls.Add(Me.TxtFlightBriefingDepTime)
        Me.TabFlightInformation.Controls.Add(Me.Label14)
        Me.TabFlightInformation.Controls.Add(Me.TxtFlightBriefingArrTime)
        Me.TabFlightInformation.Controls.Add(Me.Label16)
        Me.TabFlightInformation.Controls.Add(Me.TxtFlightBriefingAlternate)
        Me.TabFlightInformation.Controls.Add(Me.Label12)
        Me.TabFlightInformation.Controls.Add(Me.TxtFlightBriefingArrival)
        Me.TabFlightInformation.Controls.Add(Me.Label7)
        Me.TabFlightInformation.Controls.Add(Me.Label6)
        Me.TabFlightInformation.Controls.Add(Me.TxtFlightBriefingDeparture)
        Me.TabFlightInformation.Controls.Add(Me.TxtFlightBriefingFlightNumber)
        Me.TabFlightInformation.Controls.Add(Me.Label3)
        Me.TabFlightInformation.Controls.Add(Me.TxtFlightBriefingAirline)
        Me.TabFlightInformation.Controls.Add(Me.Label1)
        Me.TabFlightInformation.Location = New System.Drawing.Point(4, 22)
        Me.TabFlightInformation.Name = "TabFlightInformation"
        Me.TabFlightInformation.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFlightInformation.Size = New System.Drawing.Size(550, 285)
        Me.TabFlightInformation.TabIndex = 0
        Me.TabFlightInformation.Text = "Flight Information"
        Me.TabFlightInformation.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(446, 85)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 13)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "Flight Type"
        '
        'combflighttype
        '
        Me.combflighttype.FormattingEnabled = True
        Me.combflighttype.Location = New System.Drawing.Point(429, 104)
        Me.combflighttype.Name = "combflighttype"
        Me.combflighttype.Size = New System.Drawing.Size(101, 21)
        Me.combflighttype.TabIndex = 34
        '
        'BtnStartFlight
        '
        Me.BtnStartFlight.Location = New System.Drawing.Point(217, 182)
        Me.BtnStartFlight.Name = "BtnStartFlight"
        Me.BtnStartFlight.Size = New System.Drawing.Size(75, 23)
        Me.BtnStartFlight.TabIndex = 33
        Me.BtnStartFlight.Text = "Start Flight"
        Me.BtnStartFlight.UseVisualStyleBackColor = True
        '
        'TxtFlightBriefingSchedAltitide
        '
        Me.TxtFlightBriefingSchedAltitide.Location = New System.Drawing.Point(313, 104)
        Me.TxtFlightBriefingSchedAltitide.Name = "TxtFlightBriefingSchedAltitide"
        Me.TxtFlightBriefingSchedAltitide.Size = New System.Drawing.Size(100, 20)
        Me.TxtFlightBriefingSchedAltitide.TabIndex = 32
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(340, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "Altitude"
        '
        'TxtFlightBriefingSchedFlightTime
        '
        Me.TxtFlightBriefingSchedFlightTime.Location = New System.Drawing.Point(188, 104)
        Me.TxtFlightBriefingSchedFlightTime.Name = "TxtFlightBriefingSchedFlightTime"
        Me.TxtFlightBriefingSchedFlightTime.Size = New System.Drawing.Size(100, 20)
        Me.TxtFlightBriefingSchedFlightTime.TabIndex = 30
        '
        'CombAircraft
        '
        Me.CombAircraft.FormattingEnabled = True
        Me.CombAircraft.Location = New System.Drawing.Point(310, 148)
        Me.CombAircraft.Name = "CombAircraft"
        Me.CombAircraft.Size = New System.Drawing.Size(220, 21)
        Me.CombAircraft.TabIndex = 29
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(383, 132)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Aircraft"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(99, 132)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Sub Fleet"
        '
        'CombSubFleet
        '
        Me.CombSubFleet.FormattingEnabled = True
        Me.CombSubFleet.Location = New System.Drawing.Point(15, 148)
        Me.CombSubFleet.Name = "CombSubFleet"
        Me.CombSubFleet.Size = New System.Drawing.Size(220, 21)
        Me.CombSubFleet.TabIndex = 26
        '
        'TxtFlightBriefingtRoute
        '
        Me.TxtFlightBriefingtRoute.BackColor = System.Drawing.Color.White
        Me.TxtFlightBriefingtRoute.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFlightBriefingtRoute.Location = New System.Drawing.Point(6, 208)
        Me.TxtFlightBriefingtRoute.Name = "TxtFlightBriefingtRoute"
        Me.TxtFlightBriefingtRoute.Size = New System.Drawing.Size(541, 70)
        Me.TxtFlightBriefingtRoute.TabIndex = 25
        Me.TxtFlightBriefingtRoute.Text = ""
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(19, 192)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(36, 13)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "Route"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(185, 85)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 13)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "Scheduled Flight Time"
        '
        'TxtFlightBriefingDepTime
        '
        Me.TxtFlightBriefingDepTime.AutoSize = True
        Me.TxtFlightBriefingDepTime.Location = New System.Drawing.Point(35, 109)
        Me.TxtFlightBriefingDepTime.Name = "TxtFlightBriefingDepTime"
        Me.TxtFlightBriefingDepTime.Size = New System.Drawing.Size(0, 13)
        Me.TxtFlightBriefingDepTime.TabIndex = 21
        Me.TxtFlightBriefingDepTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(20, 85)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 13)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Departure Time"
        '
        'TxtFlightBriefingArrTime
        '
        Me.TxtFlightBriefingArrTime.AutoSize = True
        Me.TxtFlightBriefingArrTime.Location = New System.Drawing.Point(112, 109)
        Me.TxtFlightBriefingArrTime.Name = "TxtFlightBriefingArrTime"
        Me.TxtFlightBriefingArrTime.Size = New System.Drawing.Size(0, 13)
        Me.TxtFlightBriefingArrTime.TabIndex = 19
        Me.TxtFlightBriefingArrTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(106, 85)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 13)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Arrival Time"
        '
        'TxtFlightBriefingAlternate
        '
        Me.TxtFlightBriefingAlternate.AutoSize = True
        Me.TxtFlightBriefingAlternate.Location = New System.Drawing.Point(383, 36)
        Me.TxtFlightBriefingAlternate.Name = "TxtFlightBriefingAlternate"
        Me.TxtFlightBriefingAlternate.Size = New System.Drawing.Size(0, 13)
        Me.TxtFlightBriefingAlternate.TabIndex = 17
        Me.TxtFlightBriefingAlternate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(382, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Alternate"
        '
        'TxtFlightBriefingArrival
        '
        Me.TxtFlightBriefingArrival.AutoSize = True
        Me.TxtFlightBriefingArrival.Location = New System.Drawing.Point(491, 36)
        Me.TxtFlightBriefingArrival.Name = "TxtFlightBriefingArrival"
        Me.TxtFlightBriefingArrival.Size = New System.Drawing.Size(0, 13)
        Me.TxtFlightBriefingArrival.TabIndex = 15
        Me.TxtFlightBriefingArrival.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(494, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Arrival"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(151, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Flight Number"
        '
        'TxtFlightBriefingDeparture
        '
        Me.TxtFlightBriefingDeparture.AutoSize = True
        Me.TxtFlightBriefingDeparture.Location = New System.Drawing.Point(278, 36)
        Me.TxtFlightBriefingDeparture.Name = "TxtFlightBriefingDeparture"
        Me.TxtFlightBriefingDeparture.Size = New System.Drawing.Size(0, 13)
        Me.TxtFlightBriefingDeparture.TabIndex = 12
        Me.TxtFlightBriefingDeparture.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtFlightBriefingFlightNumber
        '
        Me.TxtFlightBriefingFlightNumber.AutoSize = True
        Me.TxtFlightBriefingFlightNumber.Location = New System.Drawing.Point(161, 36)
        Me.TxtFlightBriefingFlightNumber.Name = "TxtFlightBriefingFlightNumber"
        Me.TxtFlightBriefingFlightNumber.Size = New System.Drawing.Size(0, 13)
        Me.TxtFlightBriefingFlightNumber.TabIndex = 11
        Me.TxtFlightBriefingFlightNumber.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(269, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Departure"
        '
        'TxtFlightBriefingAirline
        '
        Me.TxtFlightBriefingAirline.AutoSize = True
        Me.TxtFlightBriefingAirline.Location = New System.Drawing.Point(20, 36)
        Me.TxtFlightBriefingAirline.Name = "TxtFlightBriefingAirline"
        Me.TxtFlightBriefingAirline.Size = New System.Drawing.Size(0, 13)
        Me.TxtFlightBriefingAirline.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Airline"
        '
        'TabWeather
        '
        Me.TabWeather.Controls.Add(Me.RichArrMetar)
        Me.TabWeather.Controls.Add(Me.RichDepMetar)
        Me.TabWeather.Controls.Add(Me.Label10)
        Me.TabWeather.Controls.Add(Me.Label9)
        Me.TabWeather.Location = New System.Drawing.Point(4, 22)
        Me.TabWeather.Name = "TabWeather"
        Me.TabWeather.Padding = New System.Windows.Forms.Padding(3)
        Me.TabWeather.Size = New System.Drawing.Size(550, 285)
        Me.TabWeather.TabIndex = 1
        Me.TabWeather.Text = "Weaher"
        Me.TabWeather.UseVisualStyleBackColor = True
        '
        'RichArrMetar
        '
        Me.RichArrMetar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichArrMetar.Location = New System.Drawing.Point(3, 135)
        Me.RichArrMetar.Name = "RichArrMetar"
        Me.RichArrMetar.ReadOnly = True
        Me.RichArrMetar.Size = New System.Drawing.Size(546, 96)
        Me.RichArrMetar.TabIndex = 4
        Me.RichArrMetar.Text = ""
        '
        'RichDepMetar
        '
        Me.RichDepMetar.BackColor = System.Drawing.Color.White
        Me.RichDepMetar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichDepMetar.Location = New System.Drawing.Point(6, 18)
        Me.RichDepMetar.Name = "RichDepMetar"
        Me.RichDepMetar.ReadOnly = True
        Me.RichDepMetar.Size = New System.Drawing.Size(541, 98)
        Me.RichDepMetar.TabIndex = 3
        Me.RichDepMetar.Text = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 119)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Arrival Metar"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Departure Metar"
        '
        'TabLiveFlight
        '
        Me.TabLiveFlight.Controls.Add(Me.lblcrash)
        Me.TabLiveFlight.Controls.Add(Me.TxtMainFligtTime)
        Me.TabLiveFlight.Controls.Add(Me.TxtMainSchFlightTime)
        Me.TabLiveFlight.Controls.Add(Me.TxtMainFuelStart)
        Me.TabLiveFlight.Controls.Add(Me.TxtMainFuelUsed)
        Me.TabLiveFlight.Controls.Add(Me.LblFuelUsed)
        Me.TabLiveFlight.Controls.Add(Me.LblFuelStart)
        Me.TabLiveFlight.Controls.Add(Me.LblSchActTime)
        Me.TabLiveFlight.Controls.Add(Me.LblFlightTime)
        Me.TabLiveFlight.Controls.Add(Me.TxtMainArrivalIcao)
        Me.TabLiveFlight.Controls.Add(Me.TxtMainDepartureIcao)
        Me.TabLiveFlight.Controls.Add(Me.TxtMainSchDepTime)
        Me.TabLiveFlight.Controls.Add(Me.TxtMainActDepTime)
        Me.TabLiveFlight.Controls.Add(Me.TxtMainSchArrivalTime)
        Me.TabLiveFlight.Controls.Add(Me.TxtMainActArrivalTime)
        Me.TabLiveFlight.Controls.Add(Me.TxtMainFlightNo)
        Me.TabLiveFlight.Controls.Add(Me.LblDeparture)
        Me.TabLiveFlight.Controls.Add(Me.LblSchDepTime)
        Me.TabLiveFlight.Controls.Add(Me.LblActDepTime)
        Me.TabLiveFlight.Controls.Add(Me.LblArrival)
        Me.TabLiveFlight.Controls.Add(Me.LblSchTime)
        Me.TabLiveFlight.Controls.Add(Me.LblArrActTime)
        Me.TabLiveFlight.Controls.Add(Me.LblFlightNo)
        Me.TabLiveFlight.Controls.Add(Me.TxtMainFlightLog)
        Me.TabLiveFlight.Location = New System.Drawing.Point(4, 22)
        Me.TabLiveFlight.Name = "TabLiveFlight"
        Me.TabLiveFlight.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLiveFlight.Size = New System.Drawing.Size(564, 320)
        Me.TabLiveFlight.TabIndex = 2
        Me.TabLiveFlight.Text = "Live Flight"
        Me.TabLiveFlight.UseVisualStyleBackColor = True
        '
        'lblcrash
        '
        Me.lblcrash.AutoSize = True
        Me.lblcrash.Location = New System.Drawing.Point(365, 304)
        Me.lblcrash.Name = "lblcrash"
        Me.lblcrash.Size = New System.Drawing.Size(46, 13)
        Me.lblcrash.TabIndex = 491
        Me.lblcrash.Text = "Crashed"
        Me.lblcrash.Visible = False
        '
        'TxtMainFligtTime
        '
        Me.TxtMainFligtTime.AutoSize = True
        Me.TxtMainFligtTime.BackColor = System.Drawing.Color.Transparent
        Me.TxtMainFligtTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtMainFligtTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.TxtMainFligtTime.Location = New System.Drawing.Point(110, 203)
        Me.TxtMainFligtTime.Name = "TxtMainFligtTime"
        Me.TxtMainFligtTime.Size = New System.Drawing.Size(0, 17)
        Me.TxtMainFligtTime.TabIndex = 489
        '
        'TxtMainSchFlightTime
        '
        Me.TxtMainSchFlightTime.AutoSize = True
        Me.TxtMainSchFlightTime.BackColor = System.Drawing.Color.Transparent
        Me.TxtMainSchFlightTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtMainSchFlightTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.TxtMainSchFlightTime.Location = New System.Drawing.Point(110, 229)
        Me.TxtMainSchFlightTime.Name = "TxtMainSchFlightTime"
        Me.TxtMainSchFlightTime.Size = New System.Drawing.Size(0, 17)
        Me.TxtMainSchFlightTime.TabIndex = 488
        '
        'TxtMainFuelStart
        '
        Me.TxtMainFuelStart.AutoSize = True
        Me.TxtMainFuelStart.BackColor = System.Drawing.Color.Transparent
        Me.TxtMainFuelStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtMainFuelStart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.TxtMainFuelStart.Location = New System.Drawing.Point(110, 251)
        Me.TxtMainFuelStart.Name = "TxtMainFuelStart"
        Me.TxtMainFuelStart.Size = New System.Drawing.Size(0, 17)
        Me.TxtMainFuelStart.TabIndex = 487
        '
        'TxtMainFuelUsed
        '
        Me.TxtMainFuelUsed.AutoSize = True
        Me.TxtMainFuelUsed.BackColor = System.Drawing.Color.Transparent
        Me.TxtMainFuelUsed.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtMainFuelUsed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.TxtMainFuelUsed.Location = New System.Drawing.Point(110, 274)
        Me.TxtMainFuelUsed.Name = "TxtMainFuelUsed"
        Me.TxtMainFuelUsed.Size = New System.Drawing.Size(0, 17)
        Me.TxtMainFuelUsed.TabIndex = 486
        '
        'LblFuelUsed
        '
        Me.LblFuelUsed.AutoSize = True
        Me.LblFuelUsed.BackColor = System.Drawing.Color.Transparent
        Me.LblFuelUsed.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblFuelUsed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LblFuelUsed.Location = New System.Drawing.Point(7, 274)
        Me.LblFuelUsed.Name = "LblFuelUsed"
        Me.LblFuelUsed.Size = New System.Drawing.Size(81, 17)
        Me.LblFuelUsed.TabIndex = 485
        Me.LblFuelUsed.Text = "Fuel Used"
        '
        'LblFuelStart
        '
        Me.LblFuelStart.AutoSize = True
        Me.LblFuelStart.BackColor = System.Drawing.Color.Transparent
        Me.LblFuelStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblFuelStart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LblFuelStart.Location = New System.Drawing.Point(7, 251)
        Me.LblFuelStart.Name = "LblFuelStart"
        Me.LblFuelStart.Size = New System.Drawing.Size(79, 17)
        Me.LblFuelStart.TabIndex = 484
        Me.LblFuelStart.Text = "Fuel Start"
        '
        'LblSchActTime
        '
        Me.LblSchActTime.AutoSize = True
        Me.LblSchActTime.BackColor = System.Drawing.Color.Transparent
        Me.LblSchActTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblSchActTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LblSchActTime.Location = New System.Drawing.Point(8, 229)
        Me.LblSchActTime.Name = "LblSchActTime"
        Me.LblSchActTime.Size = New System.Drawing.Size(75, 17)
        Me.LblSchActTime.TabIndex = 483
        Me.LblSchActTime.Text = "Sch.Time"
        '
        'LblFlightTime
        '
        Me.LblFlightTime.AutoSize = True
        Me.LblFlightTime.BackColor = System.Drawing.Color.Transparent
        Me.LblFlightTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblFlightTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LblFlightTime.Location = New System.Drawing.Point(8, 203)
        Me.LblFlightTime.Name = "LblFlightTime"
        Me.LblFlightTime.Size = New System.Drawing.Size(88, 17)
        Me.LblFlightTime.TabIndex = 482
        Me.LblFlightTime.Text = "Flight Time"
        '
        'TxtMainArrivalIcao
        '
        Me.TxtMainArrivalIcao.AutoSize = True
        Me.TxtMainArrivalIcao.BackColor = System.Drawing.Color.Transparent
        Me.TxtMainArrivalIcao.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtMainArrivalIcao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.TxtMainArrivalIcao.Location = New System.Drawing.Point(110, 117)
        Me.TxtMainArrivalIcao.Name = "TxtMainArrivalIcao"
        Me.TxtMainArrivalIcao.Size = New System.Drawing.Size(0, 17)
        Me.TxtMainArrivalIcao.TabIndex = 480
        '
        'TxtMainDepartureIcao
        '
        Me.TxtMainDepartureIcao.AutoSize = True
        Me.TxtMainDepartureIcao.BackColor = System.Drawing.Color.Transparent
        Me.TxtMainDepartureIcao.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtMainDepartureIcao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.TxtMainDepartureIcao.Location = New System.Drawing.Point(110, 30)
        Me.TxtMainDepartureIcao.Name = "TxtMainDepartureIcao"
        Me.TxtMainDepartureIcao.Size = New System.Drawing.Size(0, 17)
        Me.TxtMainDepartureIcao.TabIndex = 479
        '
        'TxtMainSchDepTime
        '
        Me.TxtMainSchDepTime.AutoSize = True
        Me.TxtMainSchDepTime.BackColor = System.Drawing.Color.Transparent
        Me.TxtMainSchDepTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtMainSchDepTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.TxtMainSchDepTime.Location = New System.Drawing.Point(110, 55)
        Me.TxtMainSchDepTime.Name = "TxtMainSchDepTime"
        Me.TxtMainSchDepTime.Size = New System.Drawing.Size(0, 17)
        Me.TxtMainSchDepTime.TabIndex = 477
        '
        'TxtMainActDepTime
        '
        Me.TxtMainActDepTime.AutoSize = True
        Me.TxtMainActDepTime.BackColor = System.Drawing.Color.Transparent
        Me.TxtMainActDepTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtMainActDepTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.TxtMainActDepTime.Location = New System.Drawing.Point(110, 86)
        Me.TxtMainActDepTime.Name = "TxtMainActDepTime"
        Me.TxtMainActDepTime.Size = New System.Drawing.Size(0, 17)
        Me.TxtMainActDepTime.TabIndex = 476
        '
        'TxtMainSchArrivalTime
        '
        Me.TxtMainSchArrivalTime.AutoSize = True
        Me.TxtMainSchArrivalTime.BackColor = System.Drawing.Color.Transparent
        Me.TxtMainSchArrivalTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtMainSchArrivalTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.TxtMainSchArrivalTime.Location = New System.Drawing.Point(110, 147)
        Me.TxtMainSchArrivalTime.Name = "TxtMainSchArrivalTime"
        Me.TxtMainSchArrivalTime.Size = New System.Drawing.Size(0, 17)
        Me.TxtMainSchArrivalTime.TabIndex = 475
        '
        'TxtMainActArrivalTime
        '
        Me.TxtMainActArrivalTime.AutoSize = True
        Me.TxtMainActArrivalTime.BackColor = System.Drawing.Color.Transparent
        Me.TxtMainActArrivalTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtMainActArrivalTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.TxtMainActArrivalTime.Location = New System.Drawing.Point(110, 177)
        Me.TxtMainActArrivalTime.Name = "TxtMainActArrivalTime"
        Me.TxtMainActArrivalTime.Size = New System.Drawing.Size(0, 17)
        Me.TxtMainActArrivalTime.TabIndex = 474
        '
        'TxtMainFlightNo
        '
        Me.TxtMainFlightNo.AutoSize = True
        Me.TxtMainFlightNo.BackColor = System.Drawing.Color.Transparent
        Me.TxtMainFlightNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtMainFlightNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.TxtMainFlightNo.Location = New System.Drawing.Point(110, 3)
        Me.TxtMainFlightNo.Name = "TxtMainFlightNo"
        Me.TxtMainFlightNo.Size = New System.Drawing.Size(0, 17)
        Me.TxtMainFlightNo.TabIndex = 473
        '
        'LblDeparture
        '
        Me.LblDeparture.AutoSize = True
        Me.LblDeparture.BackColor = System.Drawing.Color.Transparent
        Me.LblDeparture.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblDeparture.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LblDeparture.Location = New System.Drawing.Point(7, 29)
        Me.LblDeparture.Name = "LblDeparture"
        Me.LblDeparture.Size = New System.Drawing.Size(81, 17)
        Me.LblDeparture.TabIndex = 471
        Me.LblDeparture.Text = "Departure"
        '
        'LblSchDepTime
        '
        Me.LblSchDepTime.AutoSize = True
        Me.LblSchDepTime.BackColor = System.Drawing.Color.Transparent
        Me.LblSchDepTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblSchDepTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LblSchDepTime.Location = New System.Drawing.Point(6, 57)
        Me.LblSchDepTime.Name = "LblSchDepTime"
        Me.LblSchDepTime.Size = New System.Drawing.Size(75, 17)
        Me.LblSchDepTime.TabIndex = 470
        Me.LblSchDepTime.Text = "Sch.Time"
        '
        'LblActDepTime
        '
        Me.LblActDepTime.AutoSize = True
        Me.LblActDepTime.BackColor = System.Drawing.Color.Transparent
        Me.LblActDepTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblActDepTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LblActDepTime.Location = New System.Drawing.Point(6, 87)
        Me.LblActDepTime.Name = "LblActDepTime"
        Me.LblActDepTime.Size = New System.Drawing.Size(71, 17)
        Me.LblActDepTime.TabIndex = 469
        Me.LblActDepTime.Text = "Act.Time"
        '
        'LblArrival
        '
        Me.LblArrival.AutoSize = True
        Me.LblArrival.BackColor = System.Drawing.Color.Transparent
        Me.LblArrival.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblArrival.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LblArrival.Location = New System.Drawing.Point(6, 117)
        Me.LblArrival.Name = "LblArrival"
        Me.LblArrival.Size = New System.Drawing.Size(55, 17)
        Me.LblArrival.TabIndex = 468
        Me.LblArrival.Text = "Arrival"
        '
        'LblSchTime
        '
        Me.LblSchTime.AutoSize = True
        Me.LblSchTime.BackColor = System.Drawing.Color.Transparent
        Me.LblSchTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblSchTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LblSchTime.Location = New System.Drawing.Point(6, 147)
        Me.LblSchTime.Name = "LblSchTime"
        Me.LblSchTime.Size = New System.Drawing.Size(75, 17)
        Me.LblSchTime.TabIndex = 467
        Me.LblSchTime.Text = "Sch.Time"
        '
        'LblArrActTime
        '
        Me.LblArrActTime.AutoSize = True
        Me.LblArrActTime.BackColor = System.Drawing.Color.Transparent
        Me.LblArrActTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblArrActTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LblArrActTime.Location = New System.Drawing.Point(6, 177)
        Me.LblArrActTime.Name = "LblArrActTime"
        Me.LblArrActTime.Size = New System.Drawing.Size(71, 17)
        Me.LblArrActTime.TabIndex = 466
        Me.LblArrActTime.Text = "Act.Time"
        '
        'LblFlightNo
        '
        Me.LblFlightNo.AutoSize = True
        Me.LblFlightNo.BackColor = System.Drawing.Color.Transparent
        Me.LblFlightNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblFlightNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LblFlightNo.Location = New System.Drawing.Point(6, 4)
        Me.LblFlightNo.Name = "LblFlightNo"
        Me.LblFlightNo.Size = New System.Drawing.Size(78, 17)
        Me.LblFlightNo.TabIndex = 465
        Me.LblFlightNo.Text = "Flight No."
        '
        'TxtMainFlightLog
        '
        Me.TxtMainFlightLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.TxtMainFlightLog.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtMainFlightLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMainFlightLog.ForeColor = System.Drawing.Color.Black
        Me.TxtMainFlightLog.Location = New System.Drawing.Point(252, 0)
        Me.TxtMainFlightLog.Name = "TxtMainFlightLog"
        Me.TxtMainFlightLog.Size = New System.Drawing.Size(312, 321)
        Me.TxtMainFlightLog.TabIndex = 460
        Me.TxtMainFlightLog.Text = ""
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusNameLabel, Me.FSuipcConnected})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 415)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(577, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusNameLabel
        '
        Me.ToolStripStatusNameLabel.Name = "ToolStripStatusNameLabel"
        Me.ToolStripStatusNameLabel.Size = New System.Drawing.Size(0, 17)
        '
        'FSuipcConnected
        '
        Me.FSuipcConnected.Name = "FSuipcConnected"
        Me.FSuipcConnected.Size = New System.Drawing.Size(80, 17)
        Me.FSuipcConnected.Text = "FS Connected"
        Me.FSuipcConnected.Visible = False
        '
        'BtnStopFlightRecording
        '
        Me.BtnStopFlightRecording.Location = New System.Drawing.Point(153, 379)
        Me.BtnStopFlightRecording.Name = "BtnStopFlightRecording"
        Me.BtnStopFlightRecording.Size = New System.Drawing.Size(190, 24)
        Me.BtnStopFlightRecording.TabIndex = 4
        Me.BtnStopFlightRecording.Text = "Stop Recording && File PIREP"
        Me.BtnStopFlightRecording.UseVisualStyleBackColor = True
        Me.BtnStopFlightRecording.Visible = False
        '
        'TmrGetDataFromFs
        '
        Me.TmrGetDataFromFs.Interval = 1000
        '
        'PnlFunctions
        '
        Me.PnlFunctions.BackColor = System.Drawing.Color.LightGray
        Me.PnlFunctions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlFunctions.Controls.Add(Me.RichTextBox2)
        Me.PnlFunctions.Controls.Add(Me.ChkFlightDataIasBelow250Kt)
        Me.PnlFunctions.Controls.Add(Me.radionavlightsoffandairb)
        Me.PnlFunctions.Controls.Add(Me.radiobeaconoff)
        Me.PnlFunctions.Controls.Add(Me.radiolandinglaightoffbe)
        Me.PnlFunctions.Controls.Add(Me.ChkFlightDataMidairRefuel)
        Me.PnlFunctions.Controls.Add(Me.radiolandinglightonabove)
        Me.PnlFunctions.Controls.Add(Me.ChkFlightDataLDGGearDown)
        Me.PnlFunctions.Controls.Add(Me.ChkFlightDataParkingBrake)
        Me.PnlFunctions.Controls.Add(Me.chkonground)
        Me.PnlFunctions.Controls.Add(Me.ChkFlightDataHardLanding)
        Me.PnlFunctions.Controls.Add(Me.ChkFlightDataSpoilersAction)
        Me.PnlFunctions.Controls.Add(Me.ChkFlightDataAirborne)
        Me.PnlFunctions.Controls.Add(Me.ChkFlightDataOverSpeed)
        Me.PnlFunctions.Controls.Add(Me.ChkFlightDataStall)
        Me.PnlFunctions.Controls.Add(Me.txtsimrate)
        Me.PnlFunctions.Controls.Add(Me.chkbrakes)
        Me.PnlFunctions.Controls.Add(Me.ChkFlightDataCrash)
        Me.PnlFunctions.Controls.Add(Me.chkgear)
        Me.PnlFunctions.Controls.Add(Me.ChkFlightDataSlew)
        Me.PnlFunctions.Controls.Add(Me.chklandinglightoffbellowfl100)
        Me.PnlFunctions.Controls.Add(Me.chklandinglightonafl100)
        Me.PnlFunctions.Controls.Add(Me.chklandinglights)
        Me.PnlFunctions.Controls.Add(Me.txtflightstatus)
        Me.PnlFunctions.Controls.Add(Me.ChkFlightDataFsPaused)
        Me.PnlFunctions.Controls.Add(Me.chknavigation)
        Me.PnlFunctions.Controls.Add(Me.chktaxilights)
        Me.PnlFunctions.Controls.Add(Me.chkstrobes)
        Me.PnlFunctions.Controls.Add(Me.TxtMainFlightPhase)
        Me.PnlFunctions.Controls.Add(Me.Engine4)
        Me.PnlFunctions.Controls.Add(Me.Engine3)
        Me.PnlFunctions.Controls.Add(Me.Engine1)
        Me.PnlFunctions.Controls.Add(Me.FlapsBar)
        Me.PnlFunctions.Controls.Add(Me.ChkSpoilers)
        Me.PnlFunctions.Controls.Add(Me.TxtAlt)
        Me.PnlFunctions.Controls.Add(Me.ChkBeacon)
        Me.PnlFunctions.Controls.Add(Me.Engine2)
        Me.PnlFunctions.Location = New System.Drawing.Point(596, 27)
        Me.PnlFunctions.Name = "PnlFunctions"
        Me.PnlFunctions.Size = New System.Drawing.Size(704, 490)
        Me.PnlFunctions.TabIndex = 400
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Location = New System.Drawing.Point(8, 234)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(564, 193)
        Me.RichTextBox2.TabIndex = 485
        Me.RichTextBox2.Text = ""
        '
        'ChkFlightDataIasBelow250Kt
        '
        Me.ChkFlightDataIasBelow250Kt.AutoSize = True
        Me.ChkFlightDataIasBelow250Kt.Location = New System.Drawing.Point(491, 138)
        Me.ChkFlightDataIasBelow250Kt.Name = "ChkFlightDataIasBelow250Kt"
        Me.ChkFlightDataIasBelow250Kt.Size = New System.Drawing.Size(164, 17)
        Me.ChkFlightDataIasBelow250Kt.TabIndex = 484
        Me.ChkFlightDataIasBelow250Kt.Text = "ChkFlightDataIasBelow250Kt"
        Me.ChkFlightDataIasBelow250Kt.UseVisualStyleBackColor = True
        '
        'radionavlightsoffandairb
        '
        Me.radionavlightsoffandairb.AutoSize = True
        Me.radionavlightsoffandairb.Location = New System.Drawing.Point(341, 113)
        Me.radionavlightsoffandairb.Name = "radionavlightsoffandairb"
        Me.radionavlightsoffandairb.Size = New System.Drawing.Size(138, 17)
        Me.radionavlightsoffandairb.TabIndex = 483
        Me.radionavlightsoffandairb.Text = "radionavlightsoffandairb"
        Me.radionavlightsoffandairb.UseVisualStyleBackColor = True
        '
        'radiobeaconoff
        '
        Me.radiobeaconoff.AutoSize = True
        Me.radiobeaconoff.Location = New System.Drawing.Point(428, 113)
        Me.radiobeaconoff.Name = "radiobeaconoff"
        Me.radiobeaconoff.Size = New System.Drawing.Size(97, 17)
        Me.radiobeaconoff.TabIndex = 482
        Me.radiobeaconoff.Text = "radiobeaconoff"
        Me.radiobeaconoff.UseVisualStyleBackColor = True
        '
        'radiolandinglaightoffbe
        '
        Me.radiolandinglaightoffbe.AutoSize = True
        Me.radiolandinglaightoffbe.Location = New System.Drawing.Point(428, 91)
        Me.radiolandinglaightoffbe.Name = "radiolandinglaightoffbe"
        Me.radiolandinglaightoffbe.Size = New System.Drawing.Size(132, 17)
        Me.radiolandinglaightoffbe.TabIndex = 481
        Me.radiolandinglaightoffbe.Text = "radiolandinglaightoffbe"
        Me.radiolandinglaightoffbe.UseVisualStyleBackColor = True
        '
        'ChkFlightDataMidairRefuel
        '
        Me.ChkFlightDataMidairRefuel.AutoSize = True
        Me.ChkFlightDataMidairRefuel.Location = New System.Drawing.Point(428, 71)
        Me.ChkFlightDataMidairRefuel.Name = "ChkFlightDataMidairRefuel"
        Me.ChkFlightDataMidairRefuel.Size = New System.Drawing.Size(152, 17)
        Me.ChkFlightDataMidairRefuel.TabIndex = 480
        Me.ChkFlightDataMidairRefuel.Text = "ChkFlightDataMidairRefuel"
        Me.ChkFlightDataMidairRefuel.UseVisualStyleBackColor = True
        '
        'radiolandinglightonabove
        '
        Me.radiolandinglightonabove.AutoSize = True
        Me.radiolandinglightonabove.Location = New System.Drawing.Point(428, 45)
        Me.radiolandinglightonabove.Name = "radiolandinglightonabove"
        Me.radiolandinglightonabove.Size = New System.Drawing.Size(144, 17)
        Me.radiolandinglightonabove.TabIndex = 479
        Me.radiolandinglightonabove.Text = "radiolandinglightonabove"
        Me.radiolandinglightonabove.UseVisualStyleBackColor = True
        '
        'ChkFlightDataLDGGearDown
        '
        Me.ChkFlightDataLDGGearDown.AutoSize = True
        Me.ChkFlightDataLDGGearDown.Location = New System.Drawing.Point(428, 22)
        Me.ChkFlightDataLDGGearDown.Name = "ChkFlightDataLDGGearDown"
        Me.ChkFlightDataLDGGearDown.Size = New System.Drawing.Size(166, 17)
        Me.ChkFlightDataLDGGearDown.TabIndex = 478
        Me.ChkFlightDataLDGGearDown.Text = "ChkFlightDataLDGGearDown"
        Me.ChkFlightDataLDGGearDown.UseVisualStyleBackColor = True
        '
        'ChkFlightDataParkingBrake
        '
        Me.ChkFlightDataParkingBrake.AutoSize = True
        Me.ChkFlightDataParkingBrake.Location = New System.Drawing.Point(141, 175)
        Me.ChkFlightDataParkingBrake.Name = "ChkFlightDataParkingBrake"
        Me.ChkFlightDataParkingBrake.Size = New System.Drawing.Size(68, 17)
        Me.ChkFlightDataParkingBrake.TabIndex = 477
        Me.ChkFlightDataParkingBrake.Text = "Engine 1"
        Me.ChkFlightDataParkingBrake.UseVisualStyleBackColor = True
        '
        'chkonground
        '
        Me.chkonground.AutoSize = True
        Me.chkonground.Location = New System.Drawing.Point(144, 133)
        Me.chkonground.Name = "chkonground"
        Me.chkonground.Size = New System.Drawing.Size(101, 17)
        Me.chkonground.TabIndex = 476
        Me.chkonground.Text = "CHK On ground"
        Me.chkonground.UseVisualStyleBackColor = True
        '
        'ChkFlightDataHardLanding
        '
        Me.ChkFlightDataHardLanding.AutoSize = True
        Me.ChkFlightDataHardLanding.Location = New System.Drawing.Point(268, 22)
        Me.ChkFlightDataHardLanding.Name = "ChkFlightDataHardLanding"
        Me.ChkFlightDataHardLanding.Size = New System.Drawing.Size(154, 17)
        Me.ChkFlightDataHardLanding.TabIndex = 474
        Me.ChkFlightDataHardLanding.Text = "ChkFlightDataHardLanding"
        Me.ChkFlightDataHardLanding.UseVisualStyleBackColor = True
        '
        'ChkFlightDataSpoilersAction
        '
        Me.ChkFlightDataSpoilersAction.AutoSize = True
        Me.ChkFlightDataSpoilersAction.Location = New System.Drawing.Point(268, 45)
        Me.ChkFlightDataSpoilersAction.Name = "ChkFlightDataSpoilersAction"
        Me.ChkFlightDataSpoilersAction.Size = New System.Drawing.Size(160, 17)
        Me.ChkFlightDataSpoilersAction.TabIndex = 471
        Me.ChkFlightDataSpoilersAction.Text = "ChkFlightDataSpoilersAction"
        Me.ChkFlightDataSpoilersAction.UseVisualStyleBackColor = True
        '
        'ChkFlightDataAirborne
        '
        Me.ChkFlightDataAirborne.AutoSize = True
        Me.ChkFlightDataAirborne.Location = New System.Drawing.Point(198, 118)
        Me.ChkFlightDataAirborne.Name = "ChkFlightDataAirborne"
        Me.ChkFlightDataAirborne.Size = New System.Drawing.Size(132, 17)
        Me.ChkFlightDataAirborne.TabIndex = 467
        Me.ChkFlightDataAirborne.Text = "ChkFlightDataAirborne"
        Me.ChkFlightDataAirborne.UseVisualStyleBackColor = True
        '
        'ChkFlightDataOverSpeed
        '
        Me.ChkFlightDataOverSpeed.AutoSize = True
        Me.ChkFlightDataOverSpeed.Location = New System.Drawing.Point(142, 154)
        Me.ChkFlightDataOverSpeed.Name = "ChkFlightDataOverSpeed"
        Me.ChkFlightDataOverSpeed.Size = New System.Drawing.Size(80, 17)
        Me.ChkFlightDataOverSpeed.TabIndex = 449
        Me.ChkFlightDataOverSpeed.Text = "OverSpeed"
        Me.ChkFlightDataOverSpeed.UseVisualStyleBackColor = True
        '
        'ChkFlightDataStall
        '
        Me.ChkFlightDataStall.AutoSize = True
        Me.ChkFlightDataStall.Location = New System.Drawing.Point(198, 100)
        Me.ChkFlightDataStall.Name = "ChkFlightDataStall"
        Me.ChkFlightDataStall.Size = New System.Drawing.Size(46, 17)
        Me.ChkFlightDataStall.TabIndex = 448
        Me.ChkFlightDataStall.Text = "Stall"
        Me.ChkFlightDataStall.UseVisualStyleBackColor = True
        '
        'txtsimrate
        '
        Me.txtsimrate.Location = New System.Drawing.Point(374, 136)
        Me.txtsimrate.Name = "txtsimrate"
        Me.txtsimrate.Size = New System.Drawing.Size(100, 20)
        Me.txtsimrate.TabIndex = 447
        '
        'chkbrakes
        '
        Me.chkbrakes.AutoSize = True
        Me.chkbrakes.Location = New System.Drawing.Point(196, 22)
        Me.chkbrakes.Name = "chkbrakes"
        Me.chkbrakes.Size = New System.Drawing.Size(59, 17)
        Me.chkbrakes.TabIndex = 446
        Me.chkbrakes.Text = "Brakes"
        Me.chkbrakes.UseVisualStyleBackColor = True
        '
        'ChkFlightDataCrash
        '
        Me.ChkFlightDataCrash.AutoSize = True
        Me.ChkFlightDataCrash.Location = New System.Drawing.Point(144, 114)
        Me.ChkFlightDataCrash.Name = "ChkFlightDataCrash"
        Me.ChkFlightDataCrash.Size = New System.Drawing.Size(53, 17)
        Me.ChkFlightDataCrash.TabIndex = 445
        Me.ChkFlightDataCrash.Text = "Crash"
        Me.ChkFlightDataCrash.UseVisualStyleBackColor = True
        '
        'chkgear
        '
        Me.chkgear.AutoSize = True
        Me.chkgear.Location = New System.Drawing.Point(144, 93)
        Me.chkgear.Name = "chkgear"
        Me.chkgear.Size = New System.Drawing.Size(49, 17)
        Me.chkgear.TabIndex = 444
        Me.chkgear.Text = "Gear"
        Me.chkgear.UseVisualStyleBackColor = True
        '
        'ChkFlightDataSlew
        '
        Me.ChkFlightDataSlew.AutoSize = True
        Me.ChkFlightDataSlew.Location = New System.Drawing.Point(144, 71)
        Me.ChkFlightDataSlew.Name = "ChkFlightDataSlew"
        Me.ChkFlightDataSlew.Size = New System.Drawing.Size(49, 17)
        Me.ChkFlightDataSlew.TabIndex = 443
        Me.ChkFlightDataSlew.Text = "Slew"
        Me.ChkFlightDataSlew.UseVisualStyleBackColor = True
        '
        'chklandinglightoffbellowfl100
        '
        Me.chklandinglightoffbellowfl100.AutoSize = True
        Me.chklandinglightoffbellowfl100.Location = New System.Drawing.Point(198, 83)
        Me.chklandinglightoffbellowfl100.Name = "chklandinglightoffbellowfl100"
        Me.chklandinglightoffbellowfl100.Size = New System.Drawing.Size(175, 17)
        Me.chklandinglightoffbellowfl100.TabIndex = 428
        Me.chklandinglightoffbellowfl100.Text = "Landing Lights off Below FL100"
        Me.chklandinglightoffbellowfl100.UseVisualStyleBackColor = True
        '
        'chklandinglightonafl100
        '
        Me.chklandinglightonafl100.AutoSize = True
        Me.chklandinglightonafl100.Location = New System.Drawing.Point(196, 64)
        Me.chklandinglightonafl100.Name = "chklandinglightonafl100"
        Me.chklandinglightonafl100.Size = New System.Drawing.Size(177, 17)
        Me.chklandinglightonafl100.TabIndex = 427
        Me.chklandinglightonafl100.Text = "Landing Lights on Above FL100"
        Me.chklandinglightonafl100.UseVisualStyleBackColor = True
        '
        'chklandinglights
        '
        Me.chklandinglights.AutoSize = True
        Me.chklandinglights.Location = New System.Drawing.Point(41, 91)
        Me.chklandinglights.Name = "chklandinglights"
        Me.chklandinglights.Size = New System.Drawing.Size(95, 17)
        Me.chklandinglights.TabIndex = 426
        Me.chklandinglights.Text = "Landing Lights"
        Me.chklandinglights.UseVisualStyleBackColor = True
        '
        'txtflightstatus
        '
        Me.txtflightstatus.Location = New System.Drawing.Point(268, 136)
        Me.txtflightstatus.Name = "txtflightstatus"
        Me.txtflightstatus.Size = New System.Drawing.Size(100, 20)
        Me.txtflightstatus.TabIndex = 429
        '
        'ChkFlightDataFsPaused
        '
        Me.ChkFlightDataFsPaused.AutoSize = True
        Me.ChkFlightDataFsPaused.Location = New System.Drawing.Point(196, 44)
        Me.ChkFlightDataFsPaused.Name = "ChkFlightDataFsPaused"
        Me.ChkFlightDataFsPaused.Size = New System.Drawing.Size(76, 17)
        Me.ChkFlightDataFsPaused.TabIndex = 430
        Me.ChkFlightDataFsPaused.Text = "Pause flag"
        Me.ChkFlightDataFsPaused.UseVisualStyleBackColor = True
        '
        'chknavigation
        '
        Me.chknavigation.AutoSize = True
        Me.chknavigation.Location = New System.Drawing.Point(41, 135)
        Me.chknavigation.Name = "chknavigation"
        Me.chknavigation.Size = New System.Drawing.Size(108, 17)
        Me.chknavigation.TabIndex = 432
        Me.chknavigation.Text = "Navigation Lights"
        Me.chknavigation.UseVisualStyleBackColor = True
        '
        'chktaxilights
        '
        Me.chktaxilights.AutoSize = True
        Me.chktaxilights.Location = New System.Drawing.Point(41, 156)
        Me.chktaxilights.Name = "chktaxilights"
        Me.chktaxilights.Size = New System.Drawing.Size(70, 17)
        Me.chktaxilights.TabIndex = 431
        Me.chktaxilights.Text = "Taxilights"
        Me.chktaxilights.UseVisualStyleBackColor = True
        '
        'chkstrobes
        '
        Me.chkstrobes.AutoSize = True
        Me.chkstrobes.Location = New System.Drawing.Point(41, 114)
        Me.chkstrobes.Name = "chkstrobes"
        Me.chkstrobes.Size = New System.Drawing.Size(93, 17)
        Me.chkstrobes.TabIndex = 433
        Me.chkstrobes.Text = "Strobes Lights"
        Me.chkstrobes.UseVisualStyleBackColor = True
        '
        'TxtMainFlightPhase
        '
        Me.TxtMainFlightPhase.Location = New System.Drawing.Point(374, 158)
        Me.TxtMainFlightPhase.Name = "TxtMainFlightPhase"
        Me.TxtMainFlightPhase.Size = New System.Drawing.Size(100, 20)
        Me.TxtMainFlightPhase.TabIndex = 435
        '
        'Engine4
        '
        Me.Engine4.AutoSize = True
        Me.Engine4.Location = New System.Drawing.Point(112, 44)
        Me.Engine4.Name = "Engine4"
        Me.Engine4.Size = New System.Drawing.Size(68, 17)
        Me.Engine4.TabIndex = 439
        Me.Engine4.Text = "Engine 4"
        Me.Engine4.UseVisualStyleBackColor = True
        '
        'Engine3
        '
        Me.Engine3.AutoSize = True
        Me.Engine3.Location = New System.Drawing.Point(41, 45)
        Me.Engine3.Name = "Engine3"
        Me.Engine3.Size = New System.Drawing.Size(68, 17)
        Me.Engine3.TabIndex = 438
        Me.Engine3.Text = "Engine 3"
        Me.Engine3.UseVisualStyleBackColor = True
        '
        'Engine1
        '
        Me.Engine1.AutoSize = True
        Me.Engine1.Location = New System.Drawing.Point(41, 25)
        Me.Engine1.Name = "Engine1"
        Me.Engine1.Size = New System.Drawing.Size(68, 17)
        Me.Engine1.TabIndex = 436
        Me.Engine1.Text = "Engine 1"
        Me.Engine1.UseVisualStyleBackColor = True
        '
        'FlapsBar
        '
        Me.FlapsBar.Location = New System.Drawing.Point(374, 208)
        Me.FlapsBar.Name = "FlapsBar"
        Me.FlapsBar.Size = New System.Drawing.Size(104, 45)
        Me.FlapsBar.TabIndex = 440
        '
        'ChkSpoilers
        '
        Me.ChkSpoilers.AutoSize = True
        Me.ChkSpoilers.Location = New System.Drawing.Point(41, 68)
        Me.ChkSpoilers.Name = "ChkSpoilers"
        Me.ChkSpoilers.Size = New System.Drawing.Size(63, 17)
        Me.ChkSpoilers.TabIndex = 441
        Me.ChkSpoilers.Text = "Spoilers"
        Me.ChkSpoilers.UseVisualStyleBackColor = True
        '
        'TxtAlt
        '
        Me.TxtAlt.Location = New System.Drawing.Point(374, 182)
        Me.TxtAlt.Name = "TxtAlt"
        Me.TxtAlt.Size = New System.Drawing.Size(100, 20)
        Me.TxtAlt.TabIndex = 434
        '
        'ChkBeacon
        '
        Me.ChkBeacon.AutoSize = True
        Me.ChkBeacon.Location = New System.Drawing.Point(41, 179)
        Me.ChkBeacon.Name = "ChkBeacon"
        Me.ChkBeacon.Size = New System.Drawing.Size(94, 17)
        Me.ChkBeacon.TabIndex = 442
        Me.ChkBeacon.Text = "Beacon Lights"
        Me.ChkBeacon.UseVisualStyleBackColor = True
        '
        'Engine2
        '
        Me.Engine2.AutoSize = True
        Me.Engine2.Location = New System.Drawing.Point(112, 26)
        Me.Engine2.Name = "Engine2"
        Me.Engine2.Size = New System.Drawing.Size(68, 17)
        Me.Engine2.TabIndex = 437
        Me.Engine2.Text = "Engine 2"
        Me.Engine2.UseVisualStyleBackColor = True
        '
        'TmrCheckPause
        '
        Me.TmrCheckPause.Interval = 20000
        '
        'TmrAcars
        '
        Me.TmrAcars.Interval = 30000
        '
        'BtnClearInformation
        '
        Me.BtnClearInformation.Location = New System.Drawing.Point(214, 379)
        Me.BtnClearInformation.Name = "BtnClearInformation"
        Me.BtnClearInformation.Size = New System.Drawing.Size(106, 24)
        Me.BtnClearInformation.TabIndex = 401
        Me.BtnClearInformation.Text = "Clear Information"
        Me.BtnClearInformation.UseVisualStyleBackColor = True
        Me.BtnClearInformation.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 304)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 13)
        Me.Label8.TabIndex = 402
        Me.Label8.Text = "*Double click to select bid"
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(577, 437)
        Me.Controls.Add(Me.BtnStopFlightRecording)
        Me.Controls.Add(Me.BtnClearInformation)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.NaviGationTabs)
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.PnlFunctions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu
        Me.MaximizeBox = False
        Me.Name = "FrmMain"
        Me.Text = "ZenroRio"
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.NaviGationTabs.ResumeLayout(False)
        Me.TabBids.ResumeLayout(False)
        Me.TabBids.PerformLayout()
        CType(Me.DataGridBids, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabBriefing.ResumeLayout(False)
        Me.TabFlightBriefing.ResumeLayout(False)
        Me.TabFlightInformation.ResumeLayout(False)
        Me.TabFlightInformation.PerformLayout()
        Me.TabWeather.ResumeLayout(False)
        Me.TabWeather.PerformLayout()
        Me.TabLiveFlight.ResumeLayout(False)
        Me.TabLiveFlight.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.PnlFunctions.ResumeLayout(False)
        Me.PnlFunctions.PerformLayout()
        CType(Me.FlapsBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
