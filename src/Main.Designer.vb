Partial Class Main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        StartBtn = New Button()
        MenuStrip1 = New MenuStrip()
        ConfigurationMenuItem = New ToolStripMenuItem()
        HelpToolStripMenuItem = New ToolStripMenuItem()
        HelpToolStripMenuItem1 = New ToolStripMenuItem()
        AboutToolStripMenuItem = New ToolStripMenuItem()
        RegistrationToolStripMenuItem = New ToolStripMenuItem()
        ExitToolStripMenuItem = New ToolStripMenuItem()
        StopBtn = New Button()
        PauseBtn = New Button()
        ResumeBtn = New Button()
        ProfileStatusTxBx = New TextBox()
        StatusLbl = New Label()
        Zone2Lbl = New Label()
        PV2TxBx = New TextBox()
        Zone1Lbl = New Label()
        PV1TxBx = New TextBox()
        StepNumTxBx = New TextBox()
        StepNumLbl = New Label()
        StepTypeLbl = New Label()
        StepTypeTxBx = New TextBox()
        ActiveLbl = New Label()
        ActiveProfileTxBx = New TextBox()
        TimeLbl = New Label()
        SP1Lbl = New Label()
        SP1TxBx = New TextBox()
        SP2Lbl = New Label()
        SP2TxBx = New TextBox()
        Alarm2Lbl = New Label()
        Alm2TxBx = New TextBox()
        Alarm1Lbl = New Label()
        Alm1TxBx = New TextBox()
        ComLbl = New Label()
        ProfileListLbl = New Label()
        NetworkLbl = New Label()
        ActiveCntrlLbl = New Label()
        ActiveCntrlTxBx = New TextBox()
        ComStatusLbl = New Label()
        ReadTimer = New System.Windows.Forms.Timer(components)
        ControlCmBx = New ComboBox()
        StepTimeTxBx = New TextBox()
        TotalTimeTxBx = New TextBox()
        TotalTimeLbl = New Label()
        RefreshBtn = New Button()
        ProfileCmBx = New ComboBox()
        TestBtn = New Button()
        PVStatusLbl = New Label()
        HelpProvider1 = New HelpProvider()
        LimitStateLbl = New Label()
        LimStateTxBx = New TextBox()
        LimitLbl = New Label()
        LimitValueTxBx = New TextBox()
        ProfileGpBx = New GroupBox()
        EventLbl1 = New Label()
        EventTxBx1 = New TextBox()
        EventLbl2 = New Label()
        EventTxBx2 = New TextBox()
        EventLbl3 = New Label()
        EventTxBx3 = New TextBox()
        EventLbl4 = New Label()
        EventTxBx4 = New TextBox()
        EventLbl8 = New Label()
        EventTxBx8 = New TextBox()
        EventLbl7 = New Label()
        EventTxBx7 = New TextBox()
        EventLbl6 = New Label()
        EventTxBx6 = New TextBox()
        EventLbl5 = New Label()
        EventTxBx5 = New TextBox()
        EventGpBx = New GroupBox()
        ClientIDLbl = New Label()
        VersionLbl = New Label()
        DataGrpBx = New GroupBox()
        HeatTxBx4 = New TextBox()
        CoolTxBx4 = New TextBox()
        HeatLbl4 = New Label()
        CoolLbl4 = New Label()
        HeatTxBx3 = New TextBox()
        CoolTxBx3 = New TextBox()
        HeatLbl3 = New Label()
        CoolLbl3 = New Label()
        HeatTxBx2 = New TextBox()
        CoolTxBx2 = New TextBox()
        HeatLbl2 = New Label()
        CoolLbl2 = New Label()
        HeatTxBx1 = New TextBox()
        CoolTxBx1 = New TextBox()
        HeatLbl1 = New Label()
        CoolLbl1 = New Label()
        PV3TxBx = New TextBox()
        PV4TxBx = New TextBox()
        Zone4Lbl = New Label()
        Zone3Lbl = New Label()
        SP3TxBx = New TextBox()
        SP3Lbl = New Label()
        SP4TxBx = New TextBox()
        SP4Lbl = New Label()
        BatchGpBx = New GroupBox()
        BatchLbl = New Label()
        ProductLbl2 = New Label()
        ProductLbl1 = New Label()
        UnloadLbl = New Label()
        OperatorLbl = New Label()
        AnalogInGpBx = New GroupBox()
        AinUTxBx64 = New TextBox()
        AinUTxBx63 = New TextBox()
        AinUTxBx62 = New TextBox()
        AinUTxBx61 = New TextBox()
        AinUTxBx54 = New TextBox()
        AinUTxBx53 = New TextBox()
        AinUTxBx52 = New TextBox()
        AinUTxBx51 = New TextBox()
        AinUTxBx44 = New TextBox()
        AinUTxBx43 = New TextBox()
        AinUTxBx42 = New TextBox()
        AinUTxBx41 = New TextBox()
        AinUTxBx34 = New TextBox()
        AinUTxBx33 = New TextBox()
        AinUTxBx32 = New TextBox()
        AinUTxBx31 = New TextBox()
        AinUTxBx24 = New TextBox()
        AinUTxBx23 = New TextBox()
        AinUTxBx22 = New TextBox()
        AinUTxBx21 = New TextBox()
        AinUTxBx14 = New TextBox()
        AinUTxBx13 = New TextBox()
        AinUTxBx12 = New TextBox()
        AinUTxBx11 = New TextBox()
        AinTxBx64 = New TextBox()
        AinLbl64 = New Label()
        AinTxBx63 = New TextBox()
        AinLbl63 = New Label()
        AinTxBx62 = New TextBox()
        AinLbl62 = New Label()
        AinTxBx61 = New TextBox()
        AinLbl61 = New Label()
        AinTxBx54 = New TextBox()
        AinLbl54 = New Label()
        AinTxBx53 = New TextBox()
        AinLbl53 = New Label()
        AinTxBx52 = New TextBox()
        AinLbl52 = New Label()
        AinTxBx51 = New TextBox()
        AinLbl51 = New Label()
        AinTxBx44 = New TextBox()
        AinLbl44 = New Label()
        AinTxBx43 = New TextBox()
        AinLbl43 = New Label()
        AinTxBx42 = New TextBox()
        AinLbl42 = New Label()
        AinTxBx41 = New TextBox()
        AinLbl41 = New Label()
        AinTxBx34 = New TextBox()
        AinLbl34 = New Label()
        AinTxBx33 = New TextBox()
        AinLbl33 = New Label()
        AinTxBx32 = New TextBox()
        AinLbl32 = New Label()
        AinTxBx31 = New TextBox()
        AinLbl31 = New Label()
        AinTxBx24 = New TextBox()
        AinLbl24 = New Label()
        AinTxBx23 = New TextBox()
        AinLbl23 = New Label()
        AinTxBx22 = New TextBox()
        AinLbl22 = New Label()
        AinTxBx21 = New TextBox()
        AinLbl21 = New Label()
        AinTxBx14 = New TextBox()
        AinLbl14 = New Label()
        AinTxBx13 = New TextBox()
        AinLbl13 = New Label()
        AinTxBx12 = New TextBox()
        AinLbl12 = New Label()
        AinTxBx11 = New TextBox()
        AinLbl11 = New Label()
        GroupBox1 = New GroupBox()
        CurCmodeLbl4 = New Label()
        CurCmodeLbl2 = New Label()
        CurCmodeLbl3 = New Label()
        CurCmodeLbl1 = New Label()
        CModeCmBx4 = New ComboBox()
        CModeCmBx3 = New ComboBox()
        CModeCmBx2 = New ComboBox()
        CModeCmBx1 = New ComboBox()
        CModeLbl4 = New Label()
        CModeLbl2 = New Label()
        CModeLbl3 = New Label()
        CModeLbl1 = New Label()
        MenuStrip1.SuspendLayout()
        ProfileGpBx.SuspendLayout()
        EventGpBx.SuspendLayout()
        DataGrpBx.SuspendLayout()
        BatchGpBx.SuspendLayout()
        AnalogInGpBx.SuspendLayout()
        GroupBox1.SuspendLayout()
        SuspendLayout()
        ' 
        ' StartBtn
        ' 
        StartBtn.Enabled = False
        StartBtn.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        StartBtn.Location = New Point(5, 23)
        StartBtn.Margin = New Padding(3, 2, 3, 2)
        StartBtn.Name = "StartBtn"
        StartBtn.Size = New Size(82, 34)
        StartBtn.TabIndex = 0
        StartBtn.Text = "Start"
        StartBtn.UseVisualStyleBackColor = True
        ' 
        ' MenuStrip1
        ' 
        MenuStrip1.BackColor = SystemColors.ControlLight
        MenuStrip1.ImageScalingSize = New Size(20, 20)
        MenuStrip1.Items.AddRange(New ToolStripItem() {ConfigurationMenuItem, HelpToolStripMenuItem, ExitToolStripMenuItem})
        MenuStrip1.Location = New Point(0, 0)
        MenuStrip1.Name = "MenuStrip1"
        MenuStrip1.Padding = New Padding(5, 2, 0, 2)
        MenuStrip1.Size = New Size(1212, 24)
        MenuStrip1.TabIndex = 1
        MenuStrip1.Text = "MenuStrip1"
        ' 
        ' ConfigurationMenuItem
        ' 
        ConfigurationMenuItem.Name = "ConfigurationMenuItem"
        ConfigurationMenuItem.Size = New Size(93, 20)
        ConfigurationMenuItem.Text = "Configuration"
        ' 
        ' HelpToolStripMenuItem
        ' 
        HelpToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {HelpToolStripMenuItem1, AboutToolStripMenuItem, RegistrationToolStripMenuItem})
        HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        HelpToolStripMenuItem.Size = New Size(44, 20)
        HelpToolStripMenuItem.Text = "Help"
        ' 
        ' HelpToolStripMenuItem1
        ' 
        HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        HelpToolStripMenuItem1.Size = New Size(137, 22)
        HelpToolStripMenuItem1.Text = "Help"
        ' 
        ' AboutToolStripMenuItem
        ' 
        AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        AboutToolStripMenuItem.Size = New Size(137, 22)
        AboutToolStripMenuItem.Text = "About"
        ' 
        ' RegistrationToolStripMenuItem
        ' 
        RegistrationToolStripMenuItem.Name = "RegistrationToolStripMenuItem"
        RegistrationToolStripMenuItem.Size = New Size(137, 22)
        RegistrationToolStripMenuItem.Text = "Registration"
        ' 
        ' ExitToolStripMenuItem
        ' 
        ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        ExitToolStripMenuItem.Size = New Size(38, 20)
        ExitToolStripMenuItem.Text = "Exit"
        ' 
        ' StopBtn
        ' 
        StopBtn.Enabled = False
        StopBtn.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        StopBtn.Location = New Point(5, 72)
        StopBtn.Margin = New Padding(3, 2, 3, 2)
        StopBtn.Name = "StopBtn"
        StopBtn.Size = New Size(82, 34)
        StopBtn.TabIndex = 2
        StopBtn.Text = "Stop"
        StopBtn.UseVisualStyleBackColor = True
        ' 
        ' PauseBtn
        ' 
        PauseBtn.Enabled = False
        PauseBtn.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        PauseBtn.Location = New Point(5, 119)
        PauseBtn.Margin = New Padding(3, 2, 3, 2)
        PauseBtn.Name = "PauseBtn"
        PauseBtn.Size = New Size(82, 34)
        PauseBtn.TabIndex = 3
        PauseBtn.Text = "Pause"
        PauseBtn.UseVisualStyleBackColor = True
        ' 
        ' ResumeBtn
        ' 
        ResumeBtn.Enabled = False
        ResumeBtn.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        ResumeBtn.Location = New Point(5, 170)
        ResumeBtn.Margin = New Padding(3, 2, 3, 2)
        ResumeBtn.Name = "ResumeBtn"
        ResumeBtn.Size = New Size(82, 34)
        ResumeBtn.TabIndex = 4
        ResumeBtn.Text = "Resume"
        ResumeBtn.UseVisualStyleBackColor = True
        ' 
        ' ProfileStatusTxBx
        ' 
        ProfileStatusTxBx.Enabled = False
        ProfileStatusTxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        ProfileStatusTxBx.Location = New Point(232, 21)
        ProfileStatusTxBx.Margin = New Padding(3, 2, 3, 2)
        ProfileStatusTxBx.Name = "ProfileStatusTxBx"
        ProfileStatusTxBx.ReadOnly = True
        ProfileStatusTxBx.Size = New Size(110, 23)
        ProfileStatusTxBx.TabIndex = 5
        ProfileStatusTxBx.Text = "Status"
        ProfileStatusTxBx.TextAlign = HorizontalAlignment.Center
        ' 
        ' StatusLbl
        ' 
        StatusLbl.AutoSize = True
        StatusLbl.Location = New Point(143, 23)
        StatusLbl.Name = "StatusLbl"
        StatusLbl.Size = New Size(79, 15)
        StatusLbl.TabIndex = 6
        StatusLbl.Text = "Profile Status:"
        ' 
        ' Zone2Lbl
        ' 
        Zone2Lbl.ImageAlign = ContentAlignment.MiddleRight
        Zone2Lbl.Location = New Point(7, 90)
        Zone2Lbl.Name = "Zone2Lbl"
        Zone2Lbl.Size = New Size(101, 15)
        Zone2Lbl.TabIndex = 8
        Zone2Lbl.Text = "Product Temp 2:"
        Zone2Lbl.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' PV2TxBx
        ' 
        PV2TxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        PV2TxBx.Location = New Point(113, 87)
        PV2TxBx.Margin = New Padding(3, 2, 3, 2)
        PV2TxBx.Name = "PV2TxBx"
        PV2TxBx.ReadOnly = True
        PV2TxBx.Size = New Size(70, 23)
        PV2TxBx.TabIndex = 7
        ' 
        ' Zone1Lbl
        ' 
        Zone1Lbl.ImageAlign = ContentAlignment.MiddleRight
        Zone1Lbl.Location = New Point(7, 24)
        Zone1Lbl.Name = "Zone1Lbl"
        Zone1Lbl.Size = New Size(101, 15)
        Zone1Lbl.TabIndex = 10
        Zone1Lbl.Text = "Product Temp 1:"
        Zone1Lbl.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' PV1TxBx
        ' 
        PV1TxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        PV1TxBx.Location = New Point(113, 21)
        PV1TxBx.Margin = New Padding(3, 2, 3, 2)
        PV1TxBx.Name = "PV1TxBx"
        PV1TxBx.ReadOnly = True
        PV1TxBx.Size = New Size(70, 23)
        PV1TxBx.TabIndex = 9
        PV1TxBx.Text = "Not Used"
        ' 
        ' StepNumTxBx
        ' 
        StepNumTxBx.Enabled = False
        StepNumTxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        StepNumTxBx.Location = New Point(232, 58)
        StepNumTxBx.Margin = New Padding(3, 2, 3, 2)
        StepNumTxBx.Name = "StepNumTxBx"
        StepNumTxBx.ReadOnly = True
        StepNumTxBx.Size = New Size(49, 23)
        StepNumTxBx.TabIndex = 11
        StepNumTxBx.Text = "00"
        StepNumTxBx.TextAlign = HorizontalAlignment.Center
        ' 
        ' StepNumLbl
        ' 
        StepNumLbl.AutoSize = True
        StepNumLbl.Location = New Point(177, 61)
        StepNumLbl.Name = "StepNumLbl"
        StepNumLbl.Size = New Size(43, 15)
        StepNumLbl.TabIndex = 12
        StepNumLbl.Text = "Step #:"
        ' 
        ' StepTypeLbl
        ' 
        StepTypeLbl.AutoSize = True
        StepTypeLbl.Location = New Point(160, 95)
        StepTypeLbl.Name = "StepTypeLbl"
        StepTypeLbl.Size = New Size(60, 15)
        StepTypeLbl.TabIndex = 14
        StepTypeLbl.Text = "Step Type:" & vbCrLf
        ' 
        ' StepTypeTxBx
        ' 
        StepTypeTxBx.Enabled = False
        StepTypeTxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        StepTypeTxBx.Location = New Point(231, 92)
        StepTypeTxBx.Margin = New Padding(3, 2, 3, 2)
        StepTypeTxBx.Name = "StepTypeTxBx"
        StepTypeTxBx.ReadOnly = True
        StepTypeTxBx.Size = New Size(92, 23)
        StepTypeTxBx.TabIndex = 13
        StepTypeTxBx.Text = "Ramp Time"
        StepTypeTxBx.TextAlign = HorizontalAlignment.Center
        ' 
        ' ActiveLbl
        ' 
        ActiveLbl.AutoSize = True
        ActiveLbl.Location = New Point(16, 252)
        ActiveLbl.Name = "ActiveLbl"
        ActiveLbl.Size = New Size(80, 15)
        ActiveLbl.TabIndex = 17
        ActiveLbl.Text = "Active Profile:"
        ' 
        ' ActiveProfileTxBx
        ' 
        ActiveProfileTxBx.Enabled = False
        ActiveProfileTxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        ActiveProfileTxBx.Location = New Point(15, 269)
        ActiveProfileTxBx.Margin = New Padding(3, 2, 3, 2)
        ActiveProfileTxBx.Name = "ActiveProfileTxBx"
        ActiveProfileTxBx.ReadOnly = True
        ActiveProfileTxBx.Size = New Size(290, 23)
        ActiveProfileTxBx.TabIndex = 16
        ' 
        ' TimeLbl
        ' 
        TimeLbl.AutoSize = True
        TimeLbl.Location = New Point(158, 129)
        TimeLbl.Name = "TimeLbl"
        TimeLbl.Size = New Size(62, 15)
        TimeLbl.TabIndex = 19
        TimeLbl.Text = "Step Time:"
        ' 
        ' SP1Lbl
        ' 
        SP1Lbl.ImageAlign = ContentAlignment.MiddleRight
        SP1Lbl.Location = New Point(7, 49)
        SP1Lbl.Name = "SP1Lbl"
        SP1Lbl.Size = New Size(101, 15)
        SP1Lbl.TabIndex = 23
        SP1Lbl.Text = "Setpoint Temp 1:"
        SP1Lbl.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' SP1TxBx
        ' 
        SP1TxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        SP1TxBx.Location = New Point(113, 46)
        SP1TxBx.Margin = New Padding(3, 2, 3, 2)
        SP1TxBx.Name = "SP1TxBx"
        SP1TxBx.ReadOnly = True
        SP1TxBx.Size = New Size(70, 23)
        SP1TxBx.TabIndex = 22
        ' 
        ' SP2Lbl
        ' 
        SP2Lbl.ImageAlign = ContentAlignment.MiddleRight
        SP2Lbl.Location = New Point(7, 115)
        SP2Lbl.Name = "SP2Lbl"
        SP2Lbl.Size = New Size(101, 15)
        SP2Lbl.TabIndex = 25
        SP2Lbl.Text = "Setpoint Temp 2:"
        SP2Lbl.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' SP2TxBx
        ' 
        SP2TxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        SP2TxBx.Location = New Point(113, 112)
        SP2TxBx.Margin = New Padding(3, 2, 3, 2)
        SP2TxBx.Name = "SP2TxBx"
        SP2TxBx.ReadOnly = True
        SP2TxBx.Size = New Size(70, 23)
        SP2TxBx.TabIndex = 24
        ' 
        ' Alarm2Lbl
        ' 
        Alarm2Lbl.ImageAlign = ContentAlignment.MiddleRight
        Alarm2Lbl.Location = New Point(342, 135)
        Alarm2Lbl.Name = "Alarm2Lbl"
        Alarm2Lbl.Size = New Size(101, 30)
        Alarm2Lbl.TabIndex = 27
        Alarm2Lbl.Text = "Alarm 2" & vbCrLf & "Status:"
        Alarm2Lbl.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Alm2TxBx
        ' 
        Alm2TxBx.Enabled = False
        Alm2TxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        Alm2TxBx.Location = New Point(452, 140)
        Alm2TxBx.Margin = New Padding(3, 2, 3, 2)
        Alm2TxBx.Name = "Alm2TxBx"
        Alm2TxBx.ReadOnly = True
        Alm2TxBx.Size = New Size(92, 23)
        Alm2TxBx.TabIndex = 26
        Alm2TxBx.TextAlign = HorizontalAlignment.Center
        ' 
        ' Alarm1Lbl
        ' 
        Alarm1Lbl.ImageAlign = ContentAlignment.MiddleRight
        Alarm1Lbl.Location = New Point(342, 102)
        Alarm1Lbl.Name = "Alarm1Lbl"
        Alarm1Lbl.Size = New Size(101, 30)
        Alarm1Lbl.TabIndex = 29
        Alarm1Lbl.Text = "Alarm 1 " & vbCrLf & "Status:"
        Alarm1Lbl.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Alm1TxBx
        ' 
        Alm1TxBx.Enabled = False
        Alm1TxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        Alm1TxBx.Location = New Point(451, 107)
        Alm1TxBx.Margin = New Padding(3, 2, 3, 2)
        Alm1TxBx.Name = "Alm1TxBx"
        Alm1TxBx.ReadOnly = True
        Alm1TxBx.Size = New Size(92, 23)
        Alm1TxBx.TabIndex = 28
        Alm1TxBx.TextAlign = HorizontalAlignment.Center
        ' 
        ' ComLbl
        ' 
        ComLbl.AutoSize = True
        ComLbl.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        ComLbl.Location = New Point(726, 659)
        ComLbl.Name = "ComLbl"
        ComLbl.Size = New Size(148, 15)
        ComLbl.TabIndex = 30
        ComLbl.Text = "Not Connected To Server"
        ComLbl.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' ProfileListLbl
        ' 
        ProfileListLbl.AutoSize = True
        ProfileListLbl.Location = New Point(19, 176)
        ProfileListLbl.Name = "ProfileListLbl"
        ProfileListLbl.Size = New Size(168, 30)
        ProfileListLbl.TabIndex = 31
        ProfileListLbl.Text = "Profile List Stored In Controller" & vbCrLf & "Select to Change:" & vbCrLf
        ' 
        ' NetworkLbl
        ' 
        NetworkLbl.AutoSize = True
        NetworkLbl.Location = New Point(19, 39)
        NetworkLbl.Name = "NetworkLbl"
        NetworkLbl.Size = New Size(113, 30)
        NetworkLbl.TabIndex = 33
        NetworkLbl.Text = "Network Controllers" & vbCrLf & "Select To Change:"
        ' 
        ' ActiveCntrlLbl
        ' 
        ActiveCntrlLbl.AutoSize = True
        ActiveCntrlLbl.Location = New Point(16, 109)
        ActiveCntrlLbl.Name = "ActiveCntrlLbl"
        ActiveCntrlLbl.Size = New Size(99, 15)
        ActiveCntrlLbl.TabIndex = 35
        ActiveCntrlLbl.Text = "Active Controller:"
        ' 
        ' ActiveCntrlTxBx
        ' 
        ActiveCntrlTxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        ActiveCntrlTxBx.Location = New Point(16, 126)
        ActiveCntrlTxBx.Margin = New Padding(3, 2, 3, 2)
        ActiveCntrlTxBx.Name = "ActiveCntrlTxBx"
        ActiveCntrlTxBx.ReadOnly = True
        ActiveCntrlTxBx.Size = New Size(280, 23)
        ActiveCntrlTxBx.TabIndex = 34
        ' 
        ' ComStatusLbl
        ' 
        ComStatusLbl.AutoSize = True
        ComStatusLbl.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        ComStatusLbl.Location = New Point(726, 637)
        ComStatusLbl.Name = "ComStatusLbl"
        ComStatusLbl.Size = New Size(135, 15)
        ComStatusLbl.TabIndex = 36
        ComStatusLbl.Text = "Communication Status:"
        ComStatusLbl.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' ReadTimer
        ' 
        ReadTimer.Interval = 500
        ' 
        ' ControlCmBx
        ' 
        ControlCmBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        ControlCmBx.FormattingEnabled = True
        ControlCmBx.Items.AddRange(New Object() {"1:Controller Empty", "2:Controller Empty", "3:Controller Empty", "4:Controller Empty", "5:Controller Empty", "6:Controller Empty", "7:Controller Empty", "8:Controller Empty", "9:Controller Empty", "10:Controller Empty"})
        ControlCmBx.Location = New Point(16, 71)
        ControlCmBx.Margin = New Padding(3, 2, 3, 2)
        ControlCmBx.Name = "ControlCmBx"
        ControlCmBx.Size = New Size(171, 23)
        ControlCmBx.TabIndex = 37
        ' 
        ' StepTimeTxBx
        ' 
        StepTimeTxBx.Enabled = False
        StepTimeTxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        StepTimeTxBx.Location = New Point(231, 126)
        StepTimeTxBx.Margin = New Padding(3, 2, 3, 2)
        StepTimeTxBx.Name = "StepTimeTxBx"
        StepTimeTxBx.ReadOnly = True
        StepTimeTxBx.Size = New Size(67, 23)
        StepTimeTxBx.TabIndex = 38
        StepTimeTxBx.Text = "00:00:00"
        StepTimeTxBx.TextAlign = HorizontalAlignment.Center
        ' 
        ' TotalTimeTxBx
        ' 
        TotalTimeTxBx.Enabled = False
        TotalTimeTxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        TotalTimeTxBx.Location = New Point(231, 157)
        TotalTimeTxBx.Margin = New Padding(3, 2, 3, 2)
        TotalTimeTxBx.Name = "TotalTimeTxBx"
        TotalTimeTxBx.ReadOnly = True
        TotalTimeTxBx.Size = New Size(67, 23)
        TotalTimeTxBx.TabIndex = 40
        TotalTimeTxBx.Text = "00:00:00"
        TotalTimeTxBx.TextAlign = HorizontalAlignment.Center
        ' 
        ' TotalTimeLbl
        ' 
        TotalTimeLbl.AutoSize = True
        TotalTimeLbl.Location = New Point(156, 160)
        TotalTimeLbl.Name = "TotalTimeLbl"
        TotalTimeLbl.Size = New Size(64, 15)
        TotalTimeLbl.TabIndex = 39
        TotalTimeLbl.Text = "Total Time:"
        ' 
        ' RefreshBtn
        ' 
        RefreshBtn.Enabled = False
        RefreshBtn.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        RefreshBtn.Location = New Point(505, 659)
        RefreshBtn.Margin = New Padding(3, 2, 3, 2)
        RefreshBtn.Name = "RefreshBtn"
        RefreshBtn.Size = New Size(89, 54)
        RefreshBtn.TabIndex = 41
        RefreshBtn.Text = "Refresh" & vbCrLf & "Data"
        RefreshBtn.UseVisualStyleBackColor = True
        ' 
        ' ProfileCmBx
        ' 
        ProfileCmBx.Enabled = False
        ProfileCmBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        ProfileCmBx.FormattingEnabled = True
        ProfileCmBx.Items.AddRange(New Object() {"1: Profile Empty", "2: Profile Empty", "3: Profile Empty", "4: Profile Empty", "5 Profile Empty", "6: Profile Empty", "7: Profile Empty", "8: Profile Empty", "9: Profile Empty", "10: Profile Empty", "11: Profile Empty", "12: Profile Empty", "13: Profile Empty", "14: Profile Empty", "15 Profile Empty", "16: Profile Empty", "17: Profile Empty", "18: Profile Empty", "19: Profile Empty", "20: Profile Empty", "21: Profile Empty", "22: Profile Empty", "23: Profile Empty", "24: Profile Empty", "25: Profile Empty", "26: Profile Empty", "27: Profile Empty", "28: Profile Empty", "29: Profile Empty", "30: Profile Empty", "31: Profile Empty", "32: Profile Empty", "33: Profile Empty", "34: Profile Empty", "35: Profile Empty", "36: Profile Empty", "37: Profile Empty", "38: Profile Empty", "39: Profile Empty", "40: Profile Empty"})
        ProfileCmBx.Location = New Point(18, 213)
        ProfileCmBx.Name = "ProfileCmBx"
        ProfileCmBx.Size = New Size(169, 23)
        ProfileCmBx.TabIndex = 42
        ' 
        ' TestBtn
        ' 
        TestBtn.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        TestBtn.Location = New Point(619, 659)
        TestBtn.Margin = New Padding(3, 2, 3, 2)
        TestBtn.Name = "TestBtn"
        TestBtn.Size = New Size(89, 54)
        TestBtn.TabIndex = 45
        TestBtn.Text = "Connect" & vbCrLf & "to Server"
        TestBtn.UseVisualStyleBackColor = True
        ' 
        ' PVStatusLbl
        ' 
        PVStatusLbl.AutoSize = True
        PVStatusLbl.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        PVStatusLbl.Location = New Point(726, 698)
        PVStatusLbl.Name = "PVStatusLbl"
        PVStatusLbl.Size = New Size(159, 15)
        PVStatusLbl.TabIndex = 46
        PVStatusLbl.Text = "ProcessView Client Off-line"
        ' 
        ' HelpProvider1
        ' 
        HelpProvider1.HelpNamespace = "D:\VB Source\Versions\ProcessViewClient1.01\RemotePC.chm"
        ' 
        ' LimitStateLbl
        ' 
        LimitStateLbl.ImageAlign = ContentAlignment.MiddleRight
        LimitStateLbl.Location = New Point(342, 57)
        LimitStateLbl.Name = "LimitStateLbl"
        LimitStateLbl.Size = New Size(101, 30)
        LimitStateLbl.TabIndex = 50
        LimitStateLbl.Text = "Over Temp Limit " & vbCrLf & "Status:"
        LimitStateLbl.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' LimStateTxBx
        ' 
        LimStateTxBx.Enabled = False
        LimStateTxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        LimStateTxBx.Location = New Point(451, 62)
        LimStateTxBx.Margin = New Padding(3, 2, 3, 2)
        LimStateTxBx.Name = "LimStateTxBx"
        LimStateTxBx.ReadOnly = True
        LimStateTxBx.Size = New Size(92, 23)
        LimStateTxBx.TabIndex = 49
        LimStateTxBx.TextAlign = HorizontalAlignment.Center
        ' 
        ' LimitLbl
        ' 
        LimitLbl.ImageAlign = ContentAlignment.MiddleRight
        LimitLbl.Location = New Point(342, 24)
        LimitLbl.Name = "LimitLbl"
        LimitLbl.Size = New Size(101, 15)
        LimitLbl.TabIndex = 48
        LimitLbl.Text = "Over Temp 1 PV:"
        LimitLbl.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' LimitValueTxBx
        ' 
        LimitValueTxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        LimitValueTxBx.Location = New Point(451, 21)
        LimitValueTxBx.Margin = New Padding(3, 2, 3, 2)
        LimitValueTxBx.Name = "LimitValueTxBx"
        LimitValueTxBx.ReadOnly = True
        LimitValueTxBx.Size = New Size(70, 23)
        LimitValueTxBx.TabIndex = 47
        ' 
        ' ProfileGpBx
        ' 
        ProfileGpBx.Controls.Add(ProfileStatusTxBx)
        ProfileGpBx.Controls.Add(StartBtn)
        ProfileGpBx.Controls.Add(StopBtn)
        ProfileGpBx.Controls.Add(PauseBtn)
        ProfileGpBx.Controls.Add(ResumeBtn)
        ProfileGpBx.Controls.Add(StatusLbl)
        ProfileGpBx.Controls.Add(StepNumTxBx)
        ProfileGpBx.Controls.Add(StepNumLbl)
        ProfileGpBx.Controls.Add(StepTypeTxBx)
        ProfileGpBx.Controls.Add(TotalTimeTxBx)
        ProfileGpBx.Controls.Add(StepTypeLbl)
        ProfileGpBx.Controls.Add(TotalTimeLbl)
        ProfileGpBx.Controls.Add(TimeLbl)
        ProfileGpBx.Controls.Add(StepTimeTxBx)
        ProfileGpBx.Location = New Point(15, 331)
        ProfileGpBx.Name = "ProfileGpBx"
        ProfileGpBx.Size = New Size(348, 216)
        ProfileGpBx.TabIndex = 51
        ProfileGpBx.TabStop = False
        ProfileGpBx.Text = "Profile information"
        ' 
        ' EventLbl1
        ' 
        EventLbl1.AutoSize = True
        EventLbl1.Location = New Point(13, 29)
        EventLbl1.Name = "EventLbl1"
        EventLbl1.Size = New Size(89, 15)
        EventLbl1.TabIndex = 53
        EventLbl1.Text = "Event Output 1:"
        ' 
        ' EventTxBx1
        ' 
        EventTxBx1.BackColor = SystemColors.Window
        EventTxBx1.Enabled = False
        EventTxBx1.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        EventTxBx1.Location = New Point(112, 26)
        EventTxBx1.Margin = New Padding(3, 2, 3, 2)
        EventTxBx1.Name = "EventTxBx1"
        EventTxBx1.Size = New Size(36, 23)
        EventTxBx1.TabIndex = 52
        EventTxBx1.Text = "N/A"
        EventTxBx1.TextAlign = HorizontalAlignment.Center
        ' 
        ' EventLbl2
        ' 
        EventLbl2.AutoSize = True
        EventLbl2.Location = New Point(14, 65)
        EventLbl2.Name = "EventLbl2"
        EventLbl2.Size = New Size(89, 15)
        EventLbl2.TabIndex = 55
        EventLbl2.Text = "Event Output 2:"
        ' 
        ' EventTxBx2
        ' 
        EventTxBx2.Enabled = False
        EventTxBx2.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        EventTxBx2.Location = New Point(113, 62)
        EventTxBx2.Margin = New Padding(3, 2, 3, 2)
        EventTxBx2.Name = "EventTxBx2"
        EventTxBx2.Size = New Size(36, 23)
        EventTxBx2.TabIndex = 54
        EventTxBx2.Text = "N/A"
        EventTxBx2.TextAlign = HorizontalAlignment.Center
        ' 
        ' EventLbl3
        ' 
        EventLbl3.AutoSize = True
        EventLbl3.Location = New Point(14, 101)
        EventLbl3.Name = "EventLbl3"
        EventLbl3.Size = New Size(89, 15)
        EventLbl3.TabIndex = 57
        EventLbl3.Text = "Event Output 3:"
        ' 
        ' EventTxBx3
        ' 
        EventTxBx3.Enabled = False
        EventTxBx3.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        EventTxBx3.Location = New Point(113, 98)
        EventTxBx3.Margin = New Padding(3, 2, 3, 2)
        EventTxBx3.Name = "EventTxBx3"
        EventTxBx3.Size = New Size(36, 23)
        EventTxBx3.TabIndex = 56
        EventTxBx3.Text = "N/A"
        EventTxBx3.TextAlign = HorizontalAlignment.Center
        ' 
        ' EventLbl4
        ' 
        EventLbl4.AutoSize = True
        EventLbl4.Location = New Point(13, 134)
        EventLbl4.Name = "EventLbl4"
        EventLbl4.Size = New Size(89, 15)
        EventLbl4.TabIndex = 59
        EventLbl4.Text = "Event Output 4:"
        ' 
        ' EventTxBx4
        ' 
        EventTxBx4.Enabled = False
        EventTxBx4.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        EventTxBx4.Location = New Point(112, 131)
        EventTxBx4.Margin = New Padding(3, 2, 3, 2)
        EventTxBx4.Name = "EventTxBx4"
        EventTxBx4.Size = New Size(36, 23)
        EventTxBx4.TabIndex = 58
        EventTxBx4.Text = "N/A"
        EventTxBx4.TextAlign = HorizontalAlignment.Center
        ' 
        ' EventLbl8
        ' 
        EventLbl8.AutoSize = True
        EventLbl8.Location = New Point(192, 134)
        EventLbl8.Name = "EventLbl8"
        EventLbl8.Size = New Size(89, 15)
        EventLbl8.TabIndex = 67
        EventLbl8.Text = "Event Output 8:"
        ' 
        ' EventTxBx8
        ' 
        EventTxBx8.Enabled = False
        EventTxBx8.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        EventTxBx8.Location = New Point(291, 131)
        EventTxBx8.Margin = New Padding(3, 2, 3, 2)
        EventTxBx8.Name = "EventTxBx8"
        EventTxBx8.Size = New Size(36, 23)
        EventTxBx8.TabIndex = 66
        EventTxBx8.Text = "N/A"
        EventTxBx8.TextAlign = HorizontalAlignment.Center
        ' 
        ' EventLbl7
        ' 
        EventLbl7.AutoSize = True
        EventLbl7.Location = New Point(193, 101)
        EventLbl7.Name = "EventLbl7"
        EventLbl7.Size = New Size(89, 15)
        EventLbl7.TabIndex = 65
        EventLbl7.Text = "Event Output 7:"
        ' 
        ' EventTxBx7
        ' 
        EventTxBx7.Enabled = False
        EventTxBx7.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        EventTxBx7.Location = New Point(292, 98)
        EventTxBx7.Margin = New Padding(3, 2, 3, 2)
        EventTxBx7.Name = "EventTxBx7"
        EventTxBx7.Size = New Size(36, 23)
        EventTxBx7.TabIndex = 64
        EventTxBx7.Text = "N/A"
        EventTxBx7.TextAlign = HorizontalAlignment.Center
        ' 
        ' EventLbl6
        ' 
        EventLbl6.AutoSize = True
        EventLbl6.Location = New Point(193, 65)
        EventLbl6.Name = "EventLbl6"
        EventLbl6.Size = New Size(89, 15)
        EventLbl6.TabIndex = 63
        EventLbl6.Text = "Event Output 6:"
        ' 
        ' EventTxBx6
        ' 
        EventTxBx6.Enabled = False
        EventTxBx6.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        EventTxBx6.Location = New Point(292, 62)
        EventTxBx6.Margin = New Padding(3, 2, 3, 2)
        EventTxBx6.Name = "EventTxBx6"
        EventTxBx6.Size = New Size(36, 23)
        EventTxBx6.TabIndex = 62
        EventTxBx6.Text = "N/A"
        EventTxBx6.TextAlign = HorizontalAlignment.Center
        ' 
        ' EventLbl5
        ' 
        EventLbl5.AutoSize = True
        EventLbl5.Location = New Point(192, 29)
        EventLbl5.Name = "EventLbl5"
        EventLbl5.Size = New Size(89, 15)
        EventLbl5.TabIndex = 61
        EventLbl5.Text = "Event Output 5:"
        ' 
        ' EventTxBx5
        ' 
        EventTxBx5.Enabled = False
        EventTxBx5.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        EventTxBx5.Location = New Point(291, 26)
        EventTxBx5.Margin = New Padding(3, 2, 3, 2)
        EventTxBx5.Name = "EventTxBx5"
        EventTxBx5.Size = New Size(36, 23)
        EventTxBx5.TabIndex = 60
        EventTxBx5.Text = "N/A"
        EventTxBx5.TextAlign = HorizontalAlignment.Center
        ' 
        ' EventGpBx
        ' 
        EventGpBx.Controls.Add(EventLbl5)
        EventGpBx.Controls.Add(EventLbl8)
        EventGpBx.Controls.Add(EventTxBx1)
        EventGpBx.Controls.Add(EventTxBx8)
        EventGpBx.Controls.Add(EventLbl1)
        EventGpBx.Controls.Add(EventLbl7)
        EventGpBx.Controls.Add(EventTxBx2)
        EventGpBx.Controls.Add(EventTxBx7)
        EventGpBx.Controls.Add(EventLbl2)
        EventGpBx.Controls.Add(EventLbl6)
        EventGpBx.Controls.Add(EventTxBx3)
        EventGpBx.Controls.Add(EventTxBx6)
        EventGpBx.Controls.Add(EventLbl3)
        EventGpBx.Controls.Add(EventTxBx4)
        EventGpBx.Controls.Add(EventTxBx5)
        EventGpBx.Controls.Add(EventLbl4)
        EventGpBx.Location = New Point(381, 331)
        EventGpBx.Name = "EventGpBx"
        EventGpBx.Size = New Size(344, 165)
        EventGpBx.TabIndex = 68
        EventGpBx.TabStop = False
        EventGpBx.Text = "Event Outputs"
        ' 
        ' ClientIDLbl
        ' 
        ClientIDLbl.AutoSize = True
        ClientIDLbl.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        ClientIDLbl.Location = New Point(726, 673)
        ClientIDLbl.Name = "ClientIDLbl"
        ClientIDLbl.Size = New Size(65, 15)
        ClientIDLbl.TabIndex = 69
        ClientIDLbl.Text = "Client ID#:"
        ' 
        ' VersionLbl
        ' 
        VersionLbl.AutoSize = True
        VersionLbl.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        VersionLbl.Location = New Point(726, 714)
        VersionLbl.Name = "VersionLbl"
        VersionLbl.Size = New Size(48, 15)
        VersionLbl.TabIndex = 70
        VersionLbl.Text = "Version"
        ' 
        ' DataGrpBx
        ' 
        DataGrpBx.Controls.Add(HeatTxBx4)
        DataGrpBx.Controls.Add(CoolTxBx4)
        DataGrpBx.Controls.Add(HeatLbl4)
        DataGrpBx.Controls.Add(CoolLbl4)
        DataGrpBx.Controls.Add(HeatTxBx3)
        DataGrpBx.Controls.Add(CoolTxBx3)
        DataGrpBx.Controls.Add(HeatLbl3)
        DataGrpBx.Controls.Add(CoolLbl3)
        DataGrpBx.Controls.Add(HeatTxBx2)
        DataGrpBx.Controls.Add(CoolTxBx2)
        DataGrpBx.Controls.Add(HeatLbl2)
        DataGrpBx.Controls.Add(CoolLbl2)
        DataGrpBx.Controls.Add(HeatTxBx1)
        DataGrpBx.Controls.Add(CoolTxBx1)
        DataGrpBx.Controls.Add(HeatLbl1)
        DataGrpBx.Controls.Add(CoolLbl1)
        DataGrpBx.Controls.Add(PV3TxBx)
        DataGrpBx.Controls.Add(PV4TxBx)
        DataGrpBx.Controls.Add(Zone4Lbl)
        DataGrpBx.Controls.Add(Zone3Lbl)
        DataGrpBx.Controls.Add(SP3TxBx)
        DataGrpBx.Controls.Add(SP3Lbl)
        DataGrpBx.Controls.Add(SP4TxBx)
        DataGrpBx.Controls.Add(SP4Lbl)
        DataGrpBx.Controls.Add(PV1TxBx)
        DataGrpBx.Controls.Add(PV2TxBx)
        DataGrpBx.Controls.Add(Zone2Lbl)
        DataGrpBx.Controls.Add(Zone1Lbl)
        DataGrpBx.Controls.Add(SP1TxBx)
        DataGrpBx.Controls.Add(LimitStateLbl)
        DataGrpBx.Controls.Add(SP1Lbl)
        DataGrpBx.Controls.Add(LimStateTxBx)
        DataGrpBx.Controls.Add(SP2TxBx)
        DataGrpBx.Controls.Add(LimitLbl)
        DataGrpBx.Controls.Add(SP2Lbl)
        DataGrpBx.Controls.Add(LimitValueTxBx)
        DataGrpBx.Controls.Add(Alm2TxBx)
        DataGrpBx.Controls.Add(Alarm2Lbl)
        DataGrpBx.Controls.Add(Alm1TxBx)
        DataGrpBx.Controls.Add(Alarm1Lbl)
        DataGrpBx.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point)
        DataGrpBx.Location = New Point(381, 27)
        DataGrpBx.Name = "DataGrpBx"
        DataGrpBx.Size = New Size(550, 298)
        DataGrpBx.TabIndex = 71
        DataGrpBx.TabStop = False
        DataGrpBx.Text = "Process Data"
        ' 
        ' HeatTxBx4
        ' 
        HeatTxBx4.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        HeatTxBx4.Location = New Point(266, 222)
        HeatTxBx4.Margin = New Padding(3, 2, 3, 2)
        HeatTxBx4.Name = "HeatTxBx4"
        HeatTxBx4.ReadOnly = True
        HeatTxBx4.Size = New Size(70, 23)
        HeatTxBx4.TabIndex = 73
        ' 
        ' CoolTxBx4
        ' 
        CoolTxBx4.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        CoolTxBx4.Location = New Point(266, 247)
        CoolTxBx4.Margin = New Padding(3, 2, 3, 2)
        CoolTxBx4.Name = "CoolTxBx4"
        CoolTxBx4.ReadOnly = True
        CoolTxBx4.Size = New Size(70, 23)
        CoolTxBx4.TabIndex = 74
        ' 
        ' HeatLbl4
        ' 
        HeatLbl4.ImageAlign = ContentAlignment.MiddleRight
        HeatLbl4.Location = New Point(194, 225)
        HeatLbl4.Name = "HeatLbl4"
        HeatLbl4.Size = New Size(69, 15)
        HeatLbl4.TabIndex = 71
        HeatLbl4.Text = "Heat PWR %:"
        HeatLbl4.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' CoolLbl4
        ' 
        CoolLbl4.ImageAlign = ContentAlignment.MiddleRight
        CoolLbl4.Location = New Point(194, 250)
        CoolLbl4.Name = "CoolLbl4"
        CoolLbl4.Size = New Size(69, 15)
        CoolLbl4.TabIndex = 72
        CoolLbl4.Text = "Cool PWR %:"
        CoolLbl4.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' HeatTxBx3
        ' 
        HeatTxBx3.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        HeatTxBx3.Location = New Point(266, 156)
        HeatTxBx3.Margin = New Padding(3, 2, 3, 2)
        HeatTxBx3.Name = "HeatTxBx3"
        HeatTxBx3.ReadOnly = True
        HeatTxBx3.Size = New Size(70, 23)
        HeatTxBx3.TabIndex = 69
        ' 
        ' CoolTxBx3
        ' 
        CoolTxBx3.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        CoolTxBx3.Location = New Point(266, 181)
        CoolTxBx3.Margin = New Padding(3, 2, 3, 2)
        CoolTxBx3.Name = "CoolTxBx3"
        CoolTxBx3.ReadOnly = True
        CoolTxBx3.Size = New Size(70, 23)
        CoolTxBx3.TabIndex = 70
        ' 
        ' HeatLbl3
        ' 
        HeatLbl3.ImageAlign = ContentAlignment.MiddleRight
        HeatLbl3.Location = New Point(194, 159)
        HeatLbl3.Name = "HeatLbl3"
        HeatLbl3.Size = New Size(69, 15)
        HeatLbl3.TabIndex = 67
        HeatLbl3.Text = "Heat PWR %:"
        HeatLbl3.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' CoolLbl3
        ' 
        CoolLbl3.ImageAlign = ContentAlignment.MiddleRight
        CoolLbl3.Location = New Point(194, 184)
        CoolLbl3.Name = "CoolLbl3"
        CoolLbl3.Size = New Size(69, 15)
        CoolLbl3.TabIndex = 68
        CoolLbl3.Text = "Cool PWR %:"
        CoolLbl3.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' HeatTxBx2
        ' 
        HeatTxBx2.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        HeatTxBx2.Location = New Point(266, 87)
        HeatTxBx2.Margin = New Padding(3, 2, 3, 2)
        HeatTxBx2.Name = "HeatTxBx2"
        HeatTxBx2.ReadOnly = True
        HeatTxBx2.Size = New Size(70, 23)
        HeatTxBx2.TabIndex = 65
        ' 
        ' CoolTxBx2
        ' 
        CoolTxBx2.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        CoolTxBx2.Location = New Point(266, 112)
        CoolTxBx2.Margin = New Padding(3, 2, 3, 2)
        CoolTxBx2.Name = "CoolTxBx2"
        CoolTxBx2.ReadOnly = True
        CoolTxBx2.Size = New Size(70, 23)
        CoolTxBx2.TabIndex = 66
        ' 
        ' HeatLbl2
        ' 
        HeatLbl2.ImageAlign = ContentAlignment.MiddleRight
        HeatLbl2.Location = New Point(194, 90)
        HeatLbl2.Name = "HeatLbl2"
        HeatLbl2.Size = New Size(69, 15)
        HeatLbl2.TabIndex = 63
        HeatLbl2.Text = "Heat PWR %:"
        HeatLbl2.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' CoolLbl2
        ' 
        CoolLbl2.ImageAlign = ContentAlignment.MiddleRight
        CoolLbl2.Location = New Point(194, 115)
        CoolLbl2.Name = "CoolLbl2"
        CoolLbl2.Size = New Size(69, 15)
        CoolLbl2.TabIndex = 64
        CoolLbl2.Text = "Cool PWR %:"
        CoolLbl2.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' HeatTxBx1
        ' 
        HeatTxBx1.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        HeatTxBx1.Location = New Point(266, 24)
        HeatTxBx1.Margin = New Padding(3, 2, 3, 2)
        HeatTxBx1.Name = "HeatTxBx1"
        HeatTxBx1.ReadOnly = True
        HeatTxBx1.Size = New Size(70, 23)
        HeatTxBx1.TabIndex = 61
        ' 
        ' CoolTxBx1
        ' 
        CoolTxBx1.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        CoolTxBx1.Location = New Point(266, 49)
        CoolTxBx1.Margin = New Padding(3, 2, 3, 2)
        CoolTxBx1.Name = "CoolTxBx1"
        CoolTxBx1.ReadOnly = True
        CoolTxBx1.Size = New Size(70, 23)
        CoolTxBx1.TabIndex = 62
        ' 
        ' HeatLbl1
        ' 
        HeatLbl1.ImageAlign = ContentAlignment.MiddleRight
        HeatLbl1.Location = New Point(194, 27)
        HeatLbl1.Name = "HeatLbl1"
        HeatLbl1.Size = New Size(69, 15)
        HeatLbl1.TabIndex = 59
        HeatLbl1.Text = "Heat PWR %:"
        HeatLbl1.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' CoolLbl1
        ' 
        CoolLbl1.ImageAlign = ContentAlignment.MiddleRight
        CoolLbl1.Location = New Point(194, 52)
        CoolLbl1.Name = "CoolLbl1"
        CoolLbl1.Size = New Size(69, 15)
        CoolLbl1.TabIndex = 60
        CoolLbl1.Text = "Cool PWR %:"
        CoolLbl1.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' PV3TxBx
        ' 
        PV3TxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        PV3TxBx.Location = New Point(113, 156)
        PV3TxBx.Margin = New Padding(3, 2, 3, 2)
        PV3TxBx.Name = "PV3TxBx"
        PV3TxBx.ReadOnly = True
        PV3TxBx.Size = New Size(70, 23)
        PV3TxBx.TabIndex = 53
        PV3TxBx.Text = "Not Used"
        ' 
        ' PV4TxBx
        ' 
        PV4TxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        PV4TxBx.Location = New Point(113, 222)
        PV4TxBx.Margin = New Padding(3, 2, 3, 2)
        PV4TxBx.Name = "PV4TxBx"
        PV4TxBx.ReadOnly = True
        PV4TxBx.Size = New Size(70, 23)
        PV4TxBx.TabIndex = 51
        ' 
        ' Zone4Lbl
        ' 
        Zone4Lbl.ImageAlign = ContentAlignment.MiddleRight
        Zone4Lbl.Location = New Point(7, 225)
        Zone4Lbl.Name = "Zone4Lbl"
        Zone4Lbl.Size = New Size(101, 15)
        Zone4Lbl.TabIndex = 52
        Zone4Lbl.Text = "Product Temp 4:"
        Zone4Lbl.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Zone3Lbl
        ' 
        Zone3Lbl.ImageAlign = ContentAlignment.MiddleRight
        Zone3Lbl.Location = New Point(7, 159)
        Zone3Lbl.Name = "Zone3Lbl"
        Zone3Lbl.Size = New Size(101, 15)
        Zone3Lbl.TabIndex = 54
        Zone3Lbl.Text = "Product Temp 3:"
        Zone3Lbl.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' SP3TxBx
        ' 
        SP3TxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        SP3TxBx.Location = New Point(113, 181)
        SP3TxBx.Margin = New Padding(3, 2, 3, 2)
        SP3TxBx.Name = "SP3TxBx"
        SP3TxBx.ReadOnly = True
        SP3TxBx.Size = New Size(70, 23)
        SP3TxBx.TabIndex = 55
        ' 
        ' SP3Lbl
        ' 
        SP3Lbl.ImageAlign = ContentAlignment.MiddleRight
        SP3Lbl.Location = New Point(7, 184)
        SP3Lbl.Name = "SP3Lbl"
        SP3Lbl.Size = New Size(101, 15)
        SP3Lbl.TabIndex = 56
        SP3Lbl.Text = "Setpoint Temp 3:"
        SP3Lbl.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' SP4TxBx
        ' 
        SP4TxBx.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        SP4TxBx.Location = New Point(113, 247)
        SP4TxBx.Margin = New Padding(3, 2, 3, 2)
        SP4TxBx.Name = "SP4TxBx"
        SP4TxBx.ReadOnly = True
        SP4TxBx.Size = New Size(70, 23)
        SP4TxBx.TabIndex = 57
        ' 
        ' SP4Lbl
        ' 
        SP4Lbl.ImageAlign = ContentAlignment.MiddleRight
        SP4Lbl.Location = New Point(7, 250)
        SP4Lbl.Name = "SP4Lbl"
        SP4Lbl.Size = New Size(101, 15)
        SP4Lbl.TabIndex = 58
        SP4Lbl.Text = "Setpoint Temp 4:"
        SP4Lbl.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' BatchGpBx
        ' 
        BatchGpBx.Controls.Add(BatchLbl)
        BatchGpBx.Controls.Add(ProductLbl2)
        BatchGpBx.Controls.Add(ProductLbl1)
        BatchGpBx.Controls.Add(UnloadLbl)
        BatchGpBx.Controls.Add(OperatorLbl)
        BatchGpBx.Location = New Point(731, 331)
        BatchGpBx.Name = "BatchGpBx"
        BatchGpBx.Size = New Size(200, 169)
        BatchGpBx.TabIndex = 72
        BatchGpBx.TabStop = False
        BatchGpBx.Text = "Batch Information"
        ' 
        ' BatchLbl
        ' 
        BatchLbl.AutoSize = True
        BatchLbl.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        BatchLbl.Location = New Point(13, 133)
        BatchLbl.Name = "BatchLbl"
        BatchLbl.Size = New Size(58, 15)
        BatchLbl.TabIndex = 66
        BatchLbl.Text = "Batch ID:"
        ' 
        ' ProductLbl2
        ' 
        ProductLbl2.AutoSize = True
        ProductLbl2.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        ProductLbl2.Location = New Point(13, 107)
        ProductLbl2.Name = "ProductLbl2"
        ProductLbl2.Size = New Size(80, 15)
        ProductLbl2.TabIndex = 65
        ProductLbl2.Text = "Product ID 2:"
        ' 
        ' ProductLbl1
        ' 
        ProductLbl1.AutoSize = True
        ProductLbl1.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        ProductLbl1.Location = New Point(13, 81)
        ProductLbl1.Name = "ProductLbl1"
        ProductLbl1.Size = New Size(80, 15)
        ProductLbl1.TabIndex = 64
        ProductLbl1.Text = "Product ID 1:"
        ' 
        ' UnloadLbl
        ' 
        UnloadLbl.AutoSize = True
        UnloadLbl.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        UnloadLbl.Location = New Point(13, 55)
        UnloadLbl.Name = "UnloadLbl"
        UnloadLbl.Size = New Size(122, 15)
        UnloadLbl.TabIndex = 63
        UnloadLbl.Text = "UnLoad Operator ID:"
        ' 
        ' OperatorLbl
        ' 
        OperatorLbl.AutoSize = True
        OperatorLbl.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        OperatorLbl.Location = New Point(13, 29)
        OperatorLbl.Name = "OperatorLbl"
        OperatorLbl.Size = New Size(77, 15)
        OperatorLbl.TabIndex = 62
        OperatorLbl.Text = "Operator ID:"
        ' 
        ' AnalogInGpBx
        ' 
        AnalogInGpBx.Controls.Add(AinUTxBx64)
        AnalogInGpBx.Controls.Add(AinUTxBx63)
        AnalogInGpBx.Controls.Add(AinUTxBx62)
        AnalogInGpBx.Controls.Add(AinUTxBx61)
        AnalogInGpBx.Controls.Add(AinUTxBx54)
        AnalogInGpBx.Controls.Add(AinUTxBx53)
        AnalogInGpBx.Controls.Add(AinUTxBx52)
        AnalogInGpBx.Controls.Add(AinUTxBx51)
        AnalogInGpBx.Controls.Add(AinUTxBx44)
        AnalogInGpBx.Controls.Add(AinUTxBx43)
        AnalogInGpBx.Controls.Add(AinUTxBx42)
        AnalogInGpBx.Controls.Add(AinUTxBx41)
        AnalogInGpBx.Controls.Add(AinUTxBx34)
        AnalogInGpBx.Controls.Add(AinUTxBx33)
        AnalogInGpBx.Controls.Add(AinUTxBx32)
        AnalogInGpBx.Controls.Add(AinUTxBx31)
        AnalogInGpBx.Controls.Add(AinUTxBx24)
        AnalogInGpBx.Controls.Add(AinUTxBx23)
        AnalogInGpBx.Controls.Add(AinUTxBx22)
        AnalogInGpBx.Controls.Add(AinUTxBx21)
        AnalogInGpBx.Controls.Add(AinUTxBx14)
        AnalogInGpBx.Controls.Add(AinUTxBx13)
        AnalogInGpBx.Controls.Add(AinUTxBx12)
        AnalogInGpBx.Controls.Add(AinUTxBx11)
        AnalogInGpBx.Controls.Add(AinTxBx64)
        AnalogInGpBx.Controls.Add(AinLbl64)
        AnalogInGpBx.Controls.Add(AinTxBx63)
        AnalogInGpBx.Controls.Add(AinLbl63)
        AnalogInGpBx.Controls.Add(AinTxBx62)
        AnalogInGpBx.Controls.Add(AinLbl62)
        AnalogInGpBx.Controls.Add(AinTxBx61)
        AnalogInGpBx.Controls.Add(AinLbl61)
        AnalogInGpBx.Controls.Add(AinTxBx54)
        AnalogInGpBx.Controls.Add(AinLbl54)
        AnalogInGpBx.Controls.Add(AinTxBx53)
        AnalogInGpBx.Controls.Add(AinLbl53)
        AnalogInGpBx.Controls.Add(AinTxBx52)
        AnalogInGpBx.Controls.Add(AinLbl52)
        AnalogInGpBx.Controls.Add(AinTxBx51)
        AnalogInGpBx.Controls.Add(AinLbl51)
        AnalogInGpBx.Controls.Add(AinTxBx44)
        AnalogInGpBx.Controls.Add(AinLbl44)
        AnalogInGpBx.Controls.Add(AinTxBx43)
        AnalogInGpBx.Controls.Add(AinLbl43)
        AnalogInGpBx.Controls.Add(AinTxBx42)
        AnalogInGpBx.Controls.Add(AinLbl42)
        AnalogInGpBx.Controls.Add(AinTxBx41)
        AnalogInGpBx.Controls.Add(AinLbl41)
        AnalogInGpBx.Controls.Add(AinTxBx34)
        AnalogInGpBx.Controls.Add(AinLbl34)
        AnalogInGpBx.Controls.Add(AinTxBx33)
        AnalogInGpBx.Controls.Add(AinLbl33)
        AnalogInGpBx.Controls.Add(AinTxBx32)
        AnalogInGpBx.Controls.Add(AinLbl32)
        AnalogInGpBx.Controls.Add(AinTxBx31)
        AnalogInGpBx.Controls.Add(AinLbl31)
        AnalogInGpBx.Controls.Add(AinTxBx24)
        AnalogInGpBx.Controls.Add(AinLbl24)
        AnalogInGpBx.Controls.Add(AinTxBx23)
        AnalogInGpBx.Controls.Add(AinLbl23)
        AnalogInGpBx.Controls.Add(AinTxBx22)
        AnalogInGpBx.Controls.Add(AinLbl22)
        AnalogInGpBx.Controls.Add(AinTxBx21)
        AnalogInGpBx.Controls.Add(AinLbl21)
        AnalogInGpBx.Controls.Add(AinTxBx14)
        AnalogInGpBx.Controls.Add(AinLbl14)
        AnalogInGpBx.Controls.Add(AinTxBx13)
        AnalogInGpBx.Controls.Add(AinLbl13)
        AnalogInGpBx.Controls.Add(AinTxBx12)
        AnalogInGpBx.Controls.Add(AinLbl12)
        AnalogInGpBx.Controls.Add(AinTxBx11)
        AnalogInGpBx.Controls.Add(AinLbl11)
        AnalogInGpBx.Location = New Point(937, 27)
        AnalogInGpBx.Name = "AnalogInGpBx"
        AnalogInGpBx.Size = New Size(251, 671)
        AnalogInGpBx.TabIndex = 73
        AnalogInGpBx.TabStop = False
        AnalogInGpBx.Text = "Analog Inputs"
        ' 
        ' AinUTxBx64
        ' 
        AinUTxBx64.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx64.Location = New Point(191, 637)
        AinUTxBx64.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx64.Name = "AinUTxBx64"
        AinUTxBx64.ReadOnly = True
        AinUTxBx64.Size = New Size(44, 23)
        AinUTxBx64.TabIndex = 82
        AinUTxBx64.Text = "KKPA"
        ' 
        ' AinUTxBx63
        ' 
        AinUTxBx63.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx63.Location = New Point(191, 610)
        AinUTxBx63.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx63.Name = "AinUTxBx63"
        AinUTxBx63.ReadOnly = True
        AinUTxBx63.Size = New Size(44, 23)
        AinUTxBx63.TabIndex = 81
        AinUTxBx63.Text = "KKPA"
        ' 
        ' AinUTxBx62
        ' 
        AinUTxBx62.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx62.Location = New Point(191, 583)
        AinUTxBx62.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx62.Name = "AinUTxBx62"
        AinUTxBx62.ReadOnly = True
        AinUTxBx62.Size = New Size(44, 23)
        AinUTxBx62.TabIndex = 80
        AinUTxBx62.Text = "KKPA"
        ' 
        ' AinUTxBx61
        ' 
        AinUTxBx61.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx61.Location = New Point(191, 556)
        AinUTxBx61.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx61.Name = "AinUTxBx61"
        AinUTxBx61.ReadOnly = True
        AinUTxBx61.Size = New Size(44, 23)
        AinUTxBx61.TabIndex = 79
        AinUTxBx61.Text = "KKPA"
        ' 
        ' AinUTxBx54
        ' 
        AinUTxBx54.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx54.Location = New Point(191, 529)
        AinUTxBx54.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx54.Name = "AinUTxBx54"
        AinUTxBx54.ReadOnly = True
        AinUTxBx54.Size = New Size(44, 23)
        AinUTxBx54.TabIndex = 78
        AinUTxBx54.Text = "KKPA"
        ' 
        ' AinUTxBx53
        ' 
        AinUTxBx53.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx53.Location = New Point(191, 502)
        AinUTxBx53.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx53.Name = "AinUTxBx53"
        AinUTxBx53.ReadOnly = True
        AinUTxBx53.Size = New Size(44, 23)
        AinUTxBx53.TabIndex = 77
        AinUTxBx53.Text = "KKPA"
        ' 
        ' AinUTxBx52
        ' 
        AinUTxBx52.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx52.Location = New Point(191, 475)
        AinUTxBx52.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx52.Name = "AinUTxBx52"
        AinUTxBx52.ReadOnly = True
        AinUTxBx52.Size = New Size(44, 23)
        AinUTxBx52.TabIndex = 76
        AinUTxBx52.Text = "KKPA"
        ' 
        ' AinUTxBx51
        ' 
        AinUTxBx51.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx51.Location = New Point(191, 448)
        AinUTxBx51.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx51.Name = "AinUTxBx51"
        AinUTxBx51.ReadOnly = True
        AinUTxBx51.Size = New Size(44, 23)
        AinUTxBx51.TabIndex = 75
        AinUTxBx51.Text = "KKPA"
        ' 
        ' AinUTxBx44
        ' 
        AinUTxBx44.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx44.Location = New Point(191, 420)
        AinUTxBx44.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx44.Name = "AinUTxBx44"
        AinUTxBx44.ReadOnly = True
        AinUTxBx44.Size = New Size(44, 23)
        AinUTxBx44.TabIndex = 74
        AinUTxBx44.Text = "KKPA"
        ' 
        ' AinUTxBx43
        ' 
        AinUTxBx43.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx43.Location = New Point(191, 393)
        AinUTxBx43.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx43.Name = "AinUTxBx43"
        AinUTxBx43.ReadOnly = True
        AinUTxBx43.Size = New Size(44, 23)
        AinUTxBx43.TabIndex = 73
        AinUTxBx43.Text = "KKPA"
        ' 
        ' AinUTxBx42
        ' 
        AinUTxBx42.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx42.Location = New Point(191, 366)
        AinUTxBx42.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx42.Name = "AinUTxBx42"
        AinUTxBx42.ReadOnly = True
        AinUTxBx42.Size = New Size(44, 23)
        AinUTxBx42.TabIndex = 72
        AinUTxBx42.Text = "KKPA"
        ' 
        ' AinUTxBx41
        ' 
        AinUTxBx41.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx41.Location = New Point(191, 339)
        AinUTxBx41.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx41.Name = "AinUTxBx41"
        AinUTxBx41.ReadOnly = True
        AinUTxBx41.Size = New Size(44, 23)
        AinUTxBx41.TabIndex = 71
        AinUTxBx41.Text = "KKPA"
        ' 
        ' AinUTxBx34
        ' 
        AinUTxBx34.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx34.Location = New Point(191, 312)
        AinUTxBx34.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx34.Name = "AinUTxBx34"
        AinUTxBx34.ReadOnly = True
        AinUTxBx34.Size = New Size(44, 23)
        AinUTxBx34.TabIndex = 70
        AinUTxBx34.Text = "KKPA"
        ' 
        ' AinUTxBx33
        ' 
        AinUTxBx33.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx33.Location = New Point(191, 285)
        AinUTxBx33.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx33.Name = "AinUTxBx33"
        AinUTxBx33.ReadOnly = True
        AinUTxBx33.Size = New Size(44, 23)
        AinUTxBx33.TabIndex = 69
        AinUTxBx33.Text = "KKPA"
        ' 
        ' AinUTxBx32
        ' 
        AinUTxBx32.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx32.Location = New Point(191, 258)
        AinUTxBx32.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx32.Name = "AinUTxBx32"
        AinUTxBx32.ReadOnly = True
        AinUTxBx32.Size = New Size(44, 23)
        AinUTxBx32.TabIndex = 68
        AinUTxBx32.Text = "KKPA"
        ' 
        ' AinUTxBx31
        ' 
        AinUTxBx31.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx31.Location = New Point(191, 231)
        AinUTxBx31.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx31.Name = "AinUTxBx31"
        AinUTxBx31.ReadOnly = True
        AinUTxBx31.Size = New Size(44, 23)
        AinUTxBx31.TabIndex = 67
        AinUTxBx31.Text = "KKPA"
        ' 
        ' AinUTxBx24
        ' 
        AinUTxBx24.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx24.Location = New Point(191, 205)
        AinUTxBx24.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx24.Name = "AinUTxBx24"
        AinUTxBx24.ReadOnly = True
        AinUTxBx24.Size = New Size(44, 23)
        AinUTxBx24.TabIndex = 66
        AinUTxBx24.Text = "KKPA"
        ' 
        ' AinUTxBx23
        ' 
        AinUTxBx23.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx23.Location = New Point(191, 178)
        AinUTxBx23.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx23.Name = "AinUTxBx23"
        AinUTxBx23.ReadOnly = True
        AinUTxBx23.Size = New Size(44, 23)
        AinUTxBx23.TabIndex = 65
        AinUTxBx23.Text = "KKPA"
        ' 
        ' AinUTxBx22
        ' 
        AinUTxBx22.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx22.Location = New Point(191, 151)
        AinUTxBx22.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx22.Name = "AinUTxBx22"
        AinUTxBx22.ReadOnly = True
        AinUTxBx22.Size = New Size(44, 23)
        AinUTxBx22.TabIndex = 64
        AinUTxBx22.Text = "KKPA"
        ' 
        ' AinUTxBx21
        ' 
        AinUTxBx21.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx21.Location = New Point(191, 124)
        AinUTxBx21.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx21.Name = "AinUTxBx21"
        AinUTxBx21.ReadOnly = True
        AinUTxBx21.Size = New Size(44, 23)
        AinUTxBx21.TabIndex = 63
        AinUTxBx21.Text = "KKPA"
        ' 
        ' AinUTxBx14
        ' 
        AinUTxBx14.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx14.Location = New Point(191, 97)
        AinUTxBx14.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx14.Name = "AinUTxBx14"
        AinUTxBx14.ReadOnly = True
        AinUTxBx14.Size = New Size(44, 23)
        AinUTxBx14.TabIndex = 62
        AinUTxBx14.Text = "KKPA"
        ' 
        ' AinUTxBx13
        ' 
        AinUTxBx13.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx13.Location = New Point(191, 70)
        AinUTxBx13.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx13.Name = "AinUTxBx13"
        AinUTxBx13.ReadOnly = True
        AinUTxBx13.Size = New Size(44, 23)
        AinUTxBx13.TabIndex = 61
        AinUTxBx13.Text = "KKPA"
        ' 
        ' AinUTxBx12
        ' 
        AinUTxBx12.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx12.Location = New Point(191, 43)
        AinUTxBx12.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx12.Name = "AinUTxBx12"
        AinUTxBx12.ReadOnly = True
        AinUTxBx12.Size = New Size(44, 23)
        AinUTxBx12.TabIndex = 60
        AinUTxBx12.Text = "KKPA"
        ' 
        ' AinUTxBx11
        ' 
        AinUTxBx11.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinUTxBx11.Location = New Point(191, 16)
        AinUTxBx11.Margin = New Padding(3, 2, 3, 2)
        AinUTxBx11.Name = "AinUTxBx11"
        AinUTxBx11.ReadOnly = True
        AinUTxBx11.Size = New Size(44, 23)
        AinUTxBx11.TabIndex = 59
        AinUTxBx11.Text = "KKPA"
        ' 
        ' AinTxBx64
        ' 
        AinTxBx64.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx64.Location = New Point(115, 637)
        AinTxBx64.Margin = New Padding(3, 2, 3, 2)
        AinTxBx64.Name = "AinTxBx64"
        AinTxBx64.ReadOnly = True
        AinTxBx64.Size = New Size(70, 23)
        AinTxBx64.TabIndex = 57
        AinTxBx64.Text = "Not Used"
        ' 
        ' AinLbl64
        ' 
        AinLbl64.ImageAlign = ContentAlignment.MiddleRight
        AinLbl64.Location = New Point(8, 640)
        AinLbl64.Name = "AinLbl64"
        AinLbl64.Size = New Size(101, 15)
        AinLbl64.TabIndex = 58
        AinLbl64.Text = "Analog Input 64:"
        AinLbl64.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx63
        ' 
        AinTxBx63.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx63.Location = New Point(115, 610)
        AinTxBx63.Margin = New Padding(3, 2, 3, 2)
        AinTxBx63.Name = "AinTxBx63"
        AinTxBx63.ReadOnly = True
        AinTxBx63.Size = New Size(70, 23)
        AinTxBx63.TabIndex = 55
        AinTxBx63.Text = "Not Used"
        ' 
        ' AinLbl63
        ' 
        AinLbl63.ImageAlign = ContentAlignment.MiddleRight
        AinLbl63.Location = New Point(8, 613)
        AinLbl63.Name = "AinLbl63"
        AinLbl63.Size = New Size(101, 15)
        AinLbl63.TabIndex = 56
        AinLbl63.Text = "Analog Input 63:"
        AinLbl63.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx62
        ' 
        AinTxBx62.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx62.Location = New Point(115, 583)
        AinTxBx62.Margin = New Padding(3, 2, 3, 2)
        AinTxBx62.Name = "AinTxBx62"
        AinTxBx62.ReadOnly = True
        AinTxBx62.Size = New Size(70, 23)
        AinTxBx62.TabIndex = 53
        AinTxBx62.Text = "Not Used"
        ' 
        ' AinLbl62
        ' 
        AinLbl62.ImageAlign = ContentAlignment.MiddleRight
        AinLbl62.Location = New Point(8, 586)
        AinLbl62.Name = "AinLbl62"
        AinLbl62.Size = New Size(101, 15)
        AinLbl62.TabIndex = 54
        AinLbl62.Text = "Analog Input 62:"
        AinLbl62.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx61
        ' 
        AinTxBx61.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx61.Location = New Point(115, 556)
        AinTxBx61.Margin = New Padding(3, 2, 3, 2)
        AinTxBx61.Name = "AinTxBx61"
        AinTxBx61.ReadOnly = True
        AinTxBx61.Size = New Size(70, 23)
        AinTxBx61.TabIndex = 51
        AinTxBx61.Text = "Not Used"
        ' 
        ' AinLbl61
        ' 
        AinLbl61.ImageAlign = ContentAlignment.MiddleRight
        AinLbl61.Location = New Point(8, 559)
        AinLbl61.Name = "AinLbl61"
        AinLbl61.Size = New Size(101, 15)
        AinLbl61.TabIndex = 52
        AinLbl61.Text = "Analog Input 61:"
        AinLbl61.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx54
        ' 
        AinTxBx54.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx54.Location = New Point(115, 529)
        AinTxBx54.Margin = New Padding(3, 2, 3, 2)
        AinTxBx54.Name = "AinTxBx54"
        AinTxBx54.ReadOnly = True
        AinTxBx54.Size = New Size(70, 23)
        AinTxBx54.TabIndex = 49
        AinTxBx54.Text = "Not Used"
        ' 
        ' AinLbl54
        ' 
        AinLbl54.ImageAlign = ContentAlignment.MiddleRight
        AinLbl54.Location = New Point(6, 532)
        AinLbl54.Name = "AinLbl54"
        AinLbl54.Size = New Size(101, 15)
        AinLbl54.TabIndex = 50
        AinLbl54.Text = "Analog Input 54:"
        AinLbl54.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx53
        ' 
        AinTxBx53.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx53.Location = New Point(115, 502)
        AinTxBx53.Margin = New Padding(3, 2, 3, 2)
        AinTxBx53.Name = "AinTxBx53"
        AinTxBx53.ReadOnly = True
        AinTxBx53.Size = New Size(70, 23)
        AinTxBx53.TabIndex = 47
        AinTxBx53.Text = "Not Used"
        ' 
        ' AinLbl53
        ' 
        AinLbl53.ImageAlign = ContentAlignment.MiddleRight
        AinLbl53.Location = New Point(8, 505)
        AinLbl53.Name = "AinLbl53"
        AinLbl53.Size = New Size(101, 15)
        AinLbl53.TabIndex = 48
        AinLbl53.Text = "Analog Input 53:"
        AinLbl53.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx52
        ' 
        AinTxBx52.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx52.Location = New Point(115, 475)
        AinTxBx52.Margin = New Padding(3, 2, 3, 2)
        AinTxBx52.Name = "AinTxBx52"
        AinTxBx52.ReadOnly = True
        AinTxBx52.Size = New Size(70, 23)
        AinTxBx52.TabIndex = 45
        AinTxBx52.Text = "Not Used"
        ' 
        ' AinLbl52
        ' 
        AinLbl52.ImageAlign = ContentAlignment.MiddleRight
        AinLbl52.Location = New Point(6, 478)
        AinLbl52.Name = "AinLbl52"
        AinLbl52.Size = New Size(101, 15)
        AinLbl52.TabIndex = 46
        AinLbl52.Text = "Analog Input 52:"
        AinLbl52.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx51
        ' 
        AinTxBx51.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx51.Location = New Point(115, 448)
        AinTxBx51.Margin = New Padding(3, 2, 3, 2)
        AinTxBx51.Name = "AinTxBx51"
        AinTxBx51.ReadOnly = True
        AinTxBx51.Size = New Size(70, 23)
        AinTxBx51.TabIndex = 43
        AinTxBx51.Text = "Not Used"
        ' 
        ' AinLbl51
        ' 
        AinLbl51.ImageAlign = ContentAlignment.MiddleRight
        AinLbl51.Location = New Point(6, 451)
        AinLbl51.Name = "AinLbl51"
        AinLbl51.Size = New Size(101, 15)
        AinLbl51.TabIndex = 44
        AinLbl51.Text = "Analog Input 51:"
        AinLbl51.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx44
        ' 
        AinTxBx44.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx44.Location = New Point(115, 421)
        AinTxBx44.Margin = New Padding(3, 2, 3, 2)
        AinTxBx44.Name = "AinTxBx44"
        AinTxBx44.ReadOnly = True
        AinTxBx44.Size = New Size(70, 23)
        AinTxBx44.TabIndex = 41
        AinTxBx44.Text = "Not Used"
        ' 
        ' AinLbl44
        ' 
        AinLbl44.ImageAlign = ContentAlignment.MiddleRight
        AinLbl44.Location = New Point(6, 424)
        AinLbl44.Name = "AinLbl44"
        AinLbl44.Size = New Size(101, 15)
        AinLbl44.TabIndex = 42
        AinLbl44.Text = "Analog Input 44:"
        AinLbl44.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx43
        ' 
        AinTxBx43.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx43.Location = New Point(115, 394)
        AinTxBx43.Margin = New Padding(3, 2, 3, 2)
        AinTxBx43.Name = "AinTxBx43"
        AinTxBx43.ReadOnly = True
        AinTxBx43.Size = New Size(70, 23)
        AinTxBx43.TabIndex = 39
        AinTxBx43.Text = "Not Used"
        ' 
        ' AinLbl43
        ' 
        AinLbl43.ImageAlign = ContentAlignment.MiddleRight
        AinLbl43.Location = New Point(6, 397)
        AinLbl43.Name = "AinLbl43"
        AinLbl43.Size = New Size(101, 15)
        AinLbl43.TabIndex = 40
        AinLbl43.Text = "Analog Input 43:"
        AinLbl43.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx42
        ' 
        AinTxBx42.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx42.Location = New Point(115, 367)
        AinTxBx42.Margin = New Padding(3, 2, 3, 2)
        AinTxBx42.Name = "AinTxBx42"
        AinTxBx42.ReadOnly = True
        AinTxBx42.Size = New Size(70, 23)
        AinTxBx42.TabIndex = 37
        AinTxBx42.Text = "Not Used"
        ' 
        ' AinLbl42
        ' 
        AinLbl42.ImageAlign = ContentAlignment.MiddleRight
        AinLbl42.Location = New Point(6, 370)
        AinLbl42.Name = "AinLbl42"
        AinLbl42.Size = New Size(101, 15)
        AinLbl42.TabIndex = 38
        AinLbl42.Text = "Analog Input 42:"
        AinLbl42.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx41
        ' 
        AinTxBx41.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx41.Location = New Point(115, 340)
        AinTxBx41.Margin = New Padding(3, 2, 3, 2)
        AinTxBx41.Name = "AinTxBx41"
        AinTxBx41.ReadOnly = True
        AinTxBx41.Size = New Size(70, 23)
        AinTxBx41.TabIndex = 35
        AinTxBx41.Text = "Not Used"
        ' 
        ' AinLbl41
        ' 
        AinLbl41.ImageAlign = ContentAlignment.MiddleRight
        AinLbl41.Location = New Point(6, 343)
        AinLbl41.Name = "AinLbl41"
        AinLbl41.Size = New Size(101, 15)
        AinLbl41.TabIndex = 36
        AinLbl41.Text = "Analog Input 41:"
        AinLbl41.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx34
        ' 
        AinTxBx34.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx34.Location = New Point(115, 313)
        AinTxBx34.Margin = New Padding(3, 2, 3, 2)
        AinTxBx34.Name = "AinTxBx34"
        AinTxBx34.ReadOnly = True
        AinTxBx34.Size = New Size(70, 23)
        AinTxBx34.TabIndex = 33
        AinTxBx34.Text = "Not Used"
        ' 
        ' AinLbl34
        ' 
        AinLbl34.ImageAlign = ContentAlignment.MiddleRight
        AinLbl34.Location = New Point(6, 316)
        AinLbl34.Name = "AinLbl34"
        AinLbl34.Size = New Size(101, 15)
        AinLbl34.TabIndex = 34
        AinLbl34.Text = "Analog Input 34:"
        AinLbl34.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx33
        ' 
        AinTxBx33.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx33.Location = New Point(115, 286)
        AinTxBx33.Margin = New Padding(3, 2, 3, 2)
        AinTxBx33.Name = "AinTxBx33"
        AinTxBx33.ReadOnly = True
        AinTxBx33.Size = New Size(70, 23)
        AinTxBx33.TabIndex = 31
        AinTxBx33.Text = "Not Used"
        ' 
        ' AinLbl33
        ' 
        AinLbl33.ImageAlign = ContentAlignment.MiddleRight
        AinLbl33.Location = New Point(6, 289)
        AinLbl33.Name = "AinLbl33"
        AinLbl33.Size = New Size(101, 15)
        AinLbl33.TabIndex = 32
        AinLbl33.Text = "Analog Input 33:"
        AinLbl33.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx32
        ' 
        AinTxBx32.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx32.Location = New Point(115, 259)
        AinTxBx32.Margin = New Padding(3, 2, 3, 2)
        AinTxBx32.Name = "AinTxBx32"
        AinTxBx32.ReadOnly = True
        AinTxBx32.Size = New Size(70, 23)
        AinTxBx32.TabIndex = 29
        AinTxBx32.Text = "Not Used"
        ' 
        ' AinLbl32
        ' 
        AinLbl32.ImageAlign = ContentAlignment.MiddleRight
        AinLbl32.Location = New Point(6, 262)
        AinLbl32.Name = "AinLbl32"
        AinLbl32.Size = New Size(101, 15)
        AinLbl32.TabIndex = 30
        AinLbl32.Text = "Analog Input 32:"
        AinLbl32.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx31
        ' 
        AinTxBx31.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx31.Location = New Point(115, 232)
        AinTxBx31.Margin = New Padding(3, 2, 3, 2)
        AinTxBx31.Name = "AinTxBx31"
        AinTxBx31.ReadOnly = True
        AinTxBx31.Size = New Size(70, 23)
        AinTxBx31.TabIndex = 27
        AinTxBx31.Text = "Not Used"
        ' 
        ' AinLbl31
        ' 
        AinLbl31.ImageAlign = ContentAlignment.MiddleRight
        AinLbl31.Location = New Point(6, 235)
        AinLbl31.Name = "AinLbl31"
        AinLbl31.Size = New Size(101, 15)
        AinLbl31.TabIndex = 28
        AinLbl31.Text = "Analog Input 31:"
        AinLbl31.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx24
        ' 
        AinTxBx24.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx24.Location = New Point(115, 205)
        AinTxBx24.Margin = New Padding(3, 2, 3, 2)
        AinTxBx24.Name = "AinTxBx24"
        AinTxBx24.ReadOnly = True
        AinTxBx24.Size = New Size(70, 23)
        AinTxBx24.TabIndex = 25
        AinTxBx24.Text = "Not Used"
        ' 
        ' AinLbl24
        ' 
        AinLbl24.ImageAlign = ContentAlignment.MiddleRight
        AinLbl24.Location = New Point(6, 208)
        AinLbl24.Name = "AinLbl24"
        AinLbl24.Size = New Size(101, 15)
        AinLbl24.TabIndex = 26
        AinLbl24.Text = "Analog Input 24:"
        AinLbl24.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx23
        ' 
        AinTxBx23.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx23.Location = New Point(113, 178)
        AinTxBx23.Margin = New Padding(3, 2, 3, 2)
        AinTxBx23.Name = "AinTxBx23"
        AinTxBx23.ReadOnly = True
        AinTxBx23.Size = New Size(70, 23)
        AinTxBx23.TabIndex = 23
        AinTxBx23.Text = "Not Used"
        ' 
        ' AinLbl23
        ' 
        AinLbl23.ImageAlign = ContentAlignment.MiddleRight
        AinLbl23.Location = New Point(6, 181)
        AinLbl23.Name = "AinLbl23"
        AinLbl23.Size = New Size(101, 15)
        AinLbl23.TabIndex = 24
        AinLbl23.Text = "Analog Input 23:"
        AinLbl23.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx22
        ' 
        AinTxBx22.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx22.Location = New Point(115, 151)
        AinTxBx22.Margin = New Padding(3, 2, 3, 2)
        AinTxBx22.Name = "AinTxBx22"
        AinTxBx22.ReadOnly = True
        AinTxBx22.Size = New Size(70, 23)
        AinTxBx22.TabIndex = 21
        AinTxBx22.Text = "Not Used"
        ' 
        ' AinLbl22
        ' 
        AinLbl22.ImageAlign = ContentAlignment.MiddleRight
        AinLbl22.Location = New Point(6, 154)
        AinLbl22.Name = "AinLbl22"
        AinLbl22.Size = New Size(101, 15)
        AinLbl22.TabIndex = 22
        AinLbl22.Text = "Analog Input 22:"
        AinLbl22.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx21
        ' 
        AinTxBx21.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx21.Location = New Point(115, 124)
        AinTxBx21.Margin = New Padding(3, 2, 3, 2)
        AinTxBx21.Name = "AinTxBx21"
        AinTxBx21.ReadOnly = True
        AinTxBx21.Size = New Size(70, 23)
        AinTxBx21.TabIndex = 19
        AinTxBx21.Text = "Not Used"
        ' 
        ' AinLbl21
        ' 
        AinLbl21.ImageAlign = ContentAlignment.MiddleRight
        AinLbl21.Location = New Point(6, 127)
        AinLbl21.Name = "AinLbl21"
        AinLbl21.Size = New Size(101, 15)
        AinLbl21.TabIndex = 20
        AinLbl21.Text = "Analog Input 21:"
        AinLbl21.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx14
        ' 
        AinTxBx14.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx14.Location = New Point(115, 97)
        AinTxBx14.Margin = New Padding(3, 2, 3, 2)
        AinTxBx14.Name = "AinTxBx14"
        AinTxBx14.ReadOnly = True
        AinTxBx14.Size = New Size(70, 23)
        AinTxBx14.TabIndex = 17
        AinTxBx14.Text = "Not Used"
        ' 
        ' AinLbl14
        ' 
        AinLbl14.ImageAlign = ContentAlignment.MiddleRight
        AinLbl14.Location = New Point(6, 100)
        AinLbl14.Name = "AinLbl14"
        AinLbl14.Size = New Size(101, 15)
        AinLbl14.TabIndex = 18
        AinLbl14.Text = "Analog Input 14:"
        AinLbl14.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx13
        ' 
        AinTxBx13.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx13.Location = New Point(115, 70)
        AinTxBx13.Margin = New Padding(3, 2, 3, 2)
        AinTxBx13.Name = "AinTxBx13"
        AinTxBx13.ReadOnly = True
        AinTxBx13.Size = New Size(70, 23)
        AinTxBx13.TabIndex = 15
        AinTxBx13.Text = "Not Used"
        ' 
        ' AinLbl13
        ' 
        AinLbl13.ImageAlign = ContentAlignment.MiddleRight
        AinLbl13.Location = New Point(6, 73)
        AinLbl13.Name = "AinLbl13"
        AinLbl13.Size = New Size(101, 15)
        AinLbl13.TabIndex = 16
        AinLbl13.Text = "Analog Input 13:"
        AinLbl13.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx12
        ' 
        AinTxBx12.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx12.Location = New Point(115, 43)
        AinTxBx12.Margin = New Padding(3, 2, 3, 2)
        AinTxBx12.Name = "AinTxBx12"
        AinTxBx12.ReadOnly = True
        AinTxBx12.Size = New Size(70, 23)
        AinTxBx12.TabIndex = 13
        AinTxBx12.Text = "Not Used"
        ' 
        ' AinLbl12
        ' 
        AinLbl12.ImageAlign = ContentAlignment.MiddleRight
        AinLbl12.Location = New Point(6, 46)
        AinLbl12.Name = "AinLbl12"
        AinLbl12.Size = New Size(101, 15)
        AinLbl12.TabIndex = 14
        AinLbl12.Text = "Analog Input 12:"
        AinLbl12.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' AinTxBx11
        ' 
        AinTxBx11.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        AinTxBx11.Location = New Point(115, 16)
        AinTxBx11.Margin = New Padding(3, 2, 3, 2)
        AinTxBx11.Name = "AinTxBx11"
        AinTxBx11.ReadOnly = True
        AinTxBx11.Size = New Size(70, 23)
        AinTxBx11.TabIndex = 11
        AinTxBx11.Text = "Not Used"
        ' 
        ' AinLbl11
        ' 
        AinLbl11.ImageAlign = ContentAlignment.MiddleRight
        AinLbl11.Location = New Point(6, 19)
        AinLbl11.Name = "AinLbl11"
        AinLbl11.Size = New Size(101, 15)
        AinLbl11.TabIndex = 12
        AinLbl11.Text = "Analog Input 11:"
        AinLbl11.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' GroupBox1
        ' 
        GroupBox1.Controls.Add(CurCmodeLbl4)
        GroupBox1.Controls.Add(CurCmodeLbl2)
        GroupBox1.Controls.Add(CurCmodeLbl3)
        GroupBox1.Controls.Add(CurCmodeLbl1)
        GroupBox1.Controls.Add(CModeCmBx4)
        GroupBox1.Controls.Add(CModeCmBx3)
        GroupBox1.Controls.Add(CModeCmBx2)
        GroupBox1.Controls.Add(CModeCmBx1)
        GroupBox1.Controls.Add(CModeLbl4)
        GroupBox1.Controls.Add(CModeLbl2)
        GroupBox1.Controls.Add(CModeLbl3)
        GroupBox1.Controls.Add(CModeLbl1)
        GroupBox1.Location = New Point(16, 556)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New Size(382, 193)
        GroupBox1.TabIndex = 74
        GroupBox1.TabStop = False
        GroupBox1.Text = "PID Control Modes"
        ' 
        ' CurCmodeLbl4
        ' 
        CurCmodeLbl4.AutoSize = True
        CurCmodeLbl4.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        CurCmodeLbl4.Location = New Point(315, 138)
        CurCmodeLbl4.Name = "CurCmodeLbl4"
        CurCmodeLbl4.Size = New Size(47, 15)
        CurCmodeLbl4.TabIndex = 50
        CurCmodeLbl4.Text = "Manual"
        ' 
        ' CurCmodeLbl2
        ' 
        CurCmodeLbl2.AutoSize = True
        CurCmodeLbl2.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        CurCmodeLbl2.Location = New Point(109, 138)
        CurCmodeLbl2.Name = "CurCmodeLbl2"
        CurCmodeLbl2.Size = New Size(47, 15)
        CurCmodeLbl2.TabIndex = 49
        CurCmodeLbl2.Text = "Manual"
        ' 
        ' CurCmodeLbl3
        ' 
        CurCmodeLbl3.AutoSize = True
        CurCmodeLbl3.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        CurCmodeLbl3.Location = New Point(315, 47)
        CurCmodeLbl3.Name = "CurCmodeLbl3"
        CurCmodeLbl3.Size = New Size(47, 15)
        CurCmodeLbl3.TabIndex = 48
        CurCmodeLbl3.Text = "Manual"
        ' 
        ' CurCmodeLbl1
        ' 
        CurCmodeLbl1.AutoSize = True
        CurCmodeLbl1.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        CurCmodeLbl1.Location = New Point(109, 47)
        CurCmodeLbl1.Name = "CurCmodeLbl1"
        CurCmodeLbl1.Size = New Size(47, 15)
        CurCmodeLbl1.TabIndex = 47
        CurCmodeLbl1.Text = "Manual"
        ' 
        ' CModeCmBx4
        ' 
        CModeCmBx4.Enabled = False
        CModeCmBx4.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        CModeCmBx4.FormattingEnabled = True
        CModeCmBx4.Items.AddRange(New Object() {"Auto", "Manual", "Off"})
        CModeCmBx4.Location = New Point(216, 158)
        CModeCmBx4.Name = "CModeCmBx4"
        CModeCmBx4.Size = New Size(97, 23)
        CModeCmBx4.TabIndex = 46
        ' 
        ' CModeCmBx3
        ' 
        CModeCmBx3.Enabled = False
        CModeCmBx3.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        CModeCmBx3.FormattingEnabled = True
        CModeCmBx3.Items.AddRange(New Object() {"Auto", "Manual", "Off"})
        CModeCmBx3.Location = New Point(216, 77)
        CModeCmBx3.Name = "CModeCmBx3"
        CModeCmBx3.Size = New Size(97, 23)
        CModeCmBx3.TabIndex = 45
        ' 
        ' CModeCmBx2
        ' 
        CModeCmBx2.Enabled = False
        CModeCmBx2.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        CModeCmBx2.FormattingEnabled = True
        CModeCmBx2.Items.AddRange(New Object() {"Auto", "Manual", "Off"})
        CModeCmBx2.Location = New Point(19, 161)
        CModeCmBx2.Name = "CModeCmBx2"
        CModeCmBx2.Size = New Size(97, 23)
        CModeCmBx2.TabIndex = 44
        ' 
        ' CModeCmBx1
        ' 
        CModeCmBx1.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        CModeCmBx1.FormattingEnabled = True
        CModeCmBx1.Items.AddRange(New Object() {"Auto", "Manual", "Off"})
        CModeCmBx1.Location = New Point(25, 77)
        CModeCmBx1.Name = "CModeCmBx1"
        CModeCmBx1.Size = New Size(97, 23)
        CModeCmBx1.TabIndex = 43
        ' 
        ' CModeLbl4
        ' 
        CModeLbl4.AutoSize = True
        CModeLbl4.Location = New Point(216, 123)
        CModeLbl4.Name = "CModeLbl4"
        CModeLbl4.Size = New Size(93, 30)
        CModeLbl4.TabIndex = 18
        CModeLbl4.Text = "Current Control " & vbCrLf & "Mode PID 4:"
        ' 
        ' CModeLbl2
        ' 
        CModeLbl2.AutoSize = True
        CModeLbl2.Location = New Point(9, 123)
        CModeLbl2.Name = "CModeLbl2"
        CModeLbl2.Size = New Size(90, 30)
        CModeLbl2.TabIndex = 16
        CModeLbl2.Text = "Current Control" & vbCrLf & "Mode PID 2:"
        ' 
        ' CModeLbl3
        ' 
        CModeLbl3.AutoSize = True
        CModeLbl3.Location = New Point(216, 38)
        CModeLbl3.Name = "CModeLbl3"
        CModeLbl3.Size = New Size(93, 30)
        CModeLbl3.TabIndex = 14
        CModeLbl3.Text = "Current Control " & vbCrLf & "Mode PID 3:"
        ' 
        ' CModeLbl1
        ' 
        CModeLbl1.AutoSize = True
        CModeLbl1.Location = New Point(13, 38)
        CModeLbl1.Name = "CModeLbl1"
        CModeLbl1.Size = New Size(93, 30)
        CModeLbl1.TabIndex = 12
        CModeLbl1.Text = "Current Control " & vbCrLf & "Mode PID 1:"
        ' 
        ' Main
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ' The 7 x 15 above is Segoe UI 9, the default font where this form was drawn; net48's
        ' smaller default would scale the labels below the height of their text.
        Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point)
        ClientSize = New Size(1212, 797)
        ControlBox = False
        Controls.Add(GroupBox1)
        Controls.Add(AnalogInGpBx)
        Controls.Add(BatchGpBx)
        Controls.Add(DataGrpBx)
        Controls.Add(VersionLbl)
        Controls.Add(ClientIDLbl)
        Controls.Add(EventGpBx)
        Controls.Add(ProfileGpBx)
        Controls.Add(PVStatusLbl)
        Controls.Add(TestBtn)
        Controls.Add(ProfileCmBx)
        Controls.Add(RefreshBtn)
        Controls.Add(ControlCmBx)
        Controls.Add(ComStatusLbl)
        Controls.Add(ActiveCntrlLbl)
        Controls.Add(ActiveCntrlTxBx)
        Controls.Add(NetworkLbl)
        Controls.Add(ProfileListLbl)
        Controls.Add(ComLbl)
        Controls.Add(ActiveLbl)
        Controls.Add(ActiveProfileTxBx)
        Controls.Add(MenuStrip1)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MainMenuStrip = MenuStrip1
        Margin = New Padding(3, 2, 3, 2)
        Name = "Main"
        Text = "ProcessView Client"
        MenuStrip1.ResumeLayout(False)
        MenuStrip1.PerformLayout()
        ProfileGpBx.ResumeLayout(False)
        ProfileGpBx.PerformLayout()
        EventGpBx.ResumeLayout(False)
        EventGpBx.PerformLayout()
        DataGrpBx.ResumeLayout(False)
        DataGrpBx.PerformLayout()
        BatchGpBx.ResumeLayout(False)
        BatchGpBx.PerformLayout()
        AnalogInGpBx.ResumeLayout(False)
        AnalogInGpBx.PerformLayout()
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents StartBtn As Button
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ConfigurationMenuItem As ToolStripMenuItem
    Friend WithEvents StopBtn As Button
    Friend WithEvents PauseBtn As Button
    Friend WithEvents ResumeBtn As Button
    Friend WithEvents ProfileStatusTxBx As TextBox
    Friend WithEvents StatusLbl As Label
    Friend WithEvents Zone2Lbl As Label
    Friend WithEvents PV2TxBx As TextBox
    Friend WithEvents Zone1Lbl As Label
    Friend WithEvents PV1TxBx As TextBox
    Friend WithEvents StepNumTxBx As TextBox
    Friend WithEvents StepNumLbl As Label
    Friend WithEvents StepTypeLbl As Label
    Friend WithEvents StepTypeTxBx As TextBox
    Friend WithEvents ActiveLbl As Label
    Friend WithEvents ActiveProfileTxBx As TextBox
    Friend WithEvents TimeLbl As Label
    Friend WithEvents SP1Lbl As Label
    Friend WithEvents SP1TxBx As TextBox
    Friend WithEvents SP2Lbl As Label
    Friend WithEvents SP2TxBx As TextBox
    Friend WithEvents Alarm2Lbl As Label
    Friend WithEvents Alm2TxBx As TextBox
    Friend WithEvents Alarm1Lbl As Label
    Friend WithEvents Alm1TxBx As TextBox
    Friend WithEvents ComLbl As Label
    Friend WithEvents ProfileListLbl As Label
    Friend WithEvents NetworkLbl As Label
    Friend WithEvents ActiveCntrlLbl As Label
    Friend WithEvents ActiveCntrlTxBx As TextBox
    Friend WithEvents ComStatusLbl As Label
    Friend WithEvents ReadTimer As Timer
    Friend WithEvents ControlCmBx As ComboBox
    Friend WithEvents StepTimeTxBx As TextBox
    Friend WithEvents TotalTimeTxBx As TextBox
    Friend WithEvents TotalTimeLbl As Label
    Friend WithEvents RefreshBtn As Button
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RegistrationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProfileCmBx As ComboBox
    Friend WithEvents TestBtn As Button
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PVStatusLbl As Label
    Friend WithEvents HelpToolStripMenuItem1 As ToolStripMenuItem

    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents LimitStateLbl As Label
    Friend WithEvents LimStateTxBx As TextBox
    Friend WithEvents LimitLbl As Label
    Friend WithEvents LimitValueTxBx As TextBox
    Friend WithEvents ProfileGpBx As GroupBox
    Friend WithEvents EventLbl1 As Label
    Friend WithEvents EventTxBx1 As TextBox
    Friend WithEvents EventLbl2 As Label
    Friend WithEvents EventTxBx2 As TextBox
    Friend WithEvents EventLbl3 As Label
    Friend WithEvents EventTxBx3 As TextBox
    Friend WithEvents EventLbl4 As Label
    Friend WithEvents EventTxBx4 As TextBox

    Friend WithEvents EventLbl8 As System.Windows.Forms.Label
    Friend WithEvents EventTxBx8 As System.Windows.Forms.TextBox
    Friend WithEvents EventLbl7 As System.Windows.Forms.Label
    Friend WithEvents EventTxBx7 As System.Windows.Forms.TextBox
    Friend WithEvents EventLbl6 As System.Windows.Forms.Label
    Friend WithEvents EventTxBx6 As System.Windows.Forms.TextBox
    Friend WithEvents EventLbl5 As System.Windows.Forms.Label
    Friend WithEvents EventTxBx5 As System.Windows.Forms.TextBox
    Friend WithEvents EventGpBx As System.Windows.Forms.GroupBox
    Friend WithEvents ClientIDLbl As System.Windows.Forms.Label
    Friend WithEvents VersionLbl As System.Windows.Forms.Label
    Friend WithEvents DataGrpBx As System.Windows.Forms.GroupBox
    Friend WithEvents BatchGpBx As System.Windows.Forms.GroupBox
    Friend WithEvents OperatorLbl As System.Windows.Forms.Label
    Friend WithEvents ProductLbl1 As System.Windows.Forms.Label
    Friend WithEvents UnloadLbl As System.Windows.Forms.Label
    Friend WithEvents BatchLbl As System.Windows.Forms.Label
    Friend WithEvents ProductLbl2 As System.Windows.Forms.Label
    Friend WithEvents PV3TxBx As System.Windows.Forms.TextBox
    Friend WithEvents PV4TxBx As System.Windows.Forms.TextBox
    Friend WithEvents Zone4Lbl As System.Windows.Forms.Label
    Friend WithEvents Zone3Lbl As System.Windows.Forms.Label
    Friend WithEvents SP3TxBx As System.Windows.Forms.TextBox
    Friend WithEvents SP3Lbl As System.Windows.Forms.Label
    Friend WithEvents SP4TxBx As System.Windows.Forms.TextBox
    Friend WithEvents SP4Lbl As System.Windows.Forms.Label
    Friend WithEvents AnalogInGpBx As System.Windows.Forms.GroupBox
    Friend WithEvents AinTxBx11 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl11 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx44 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl44 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx43 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl43 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx42 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl42 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx41 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl41 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx34 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl34 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx33 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl33 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx32 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl32 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx31 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl31 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx24 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl24 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx23 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl23 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx22 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl22 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx21 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl21 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx14 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl14 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx13 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl13 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx12 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl12 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx64 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl64 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx63 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl63 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx62 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl62 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx61 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl61 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx54 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl54 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx53 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl53 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx52 As System.Windows.Forms.TextBox
    Friend WithEvents AinLbl52 As System.Windows.Forms.Label
    Friend WithEvents AinTxBx51 As System.Windows.Forms.TextBox

    Friend WithEvents AinLbl51 As Label
    Friend WithEvents AinUTxBx11 As TextBox
    Friend WithEvents AinUTxBx64 As TextBox
    Friend WithEvents AinUTxBx63 As TextBox
    Friend WithEvents AinUTxBx62 As TextBox
    Friend WithEvents AinUTxBx61 As TextBox
    Friend WithEvents AinUTxBx54 As TextBox
    Friend WithEvents AinUTxBx53 As TextBox
    Friend WithEvents AinUTxBx52 As TextBox
    Friend WithEvents AinUTxBx51 As TextBox
    Friend WithEvents AinUTxBx44 As TextBox
    Friend WithEvents AinUTxBx43 As TextBox
    Friend WithEvents AinUTxBx42 As TextBox
    Friend WithEvents AinUTxBx41 As TextBox
    Friend WithEvents AinUTxBx34 As TextBox
    Friend WithEvents AinUTxBx33 As TextBox
    Friend WithEvents AinUTxBx32 As TextBox
    Friend WithEvents AinUTxBx31 As TextBox
    Friend WithEvents AinUTxBx24 As TextBox
    Friend WithEvents AinUTxBx23 As TextBox
    Friend WithEvents AinUTxBx22 As TextBox
    Friend WithEvents AinUTxBx21 As TextBox
    Friend WithEvents AinUTxBx14 As TextBox
    Friend WithEvents AinUTxBx13 As TextBox
    Friend WithEvents AinUTxBx12 As TextBox
    Friend WithEvents HeatTxBx4 As TextBox
    Friend WithEvents CoolTxBx4 As TextBox
    Friend WithEvents HeatLbl4 As Label
    Friend WithEvents CoolLbl4 As Label
    Friend WithEvents HeatTxBx3 As TextBox
    Friend WithEvents CoolTxBx3 As TextBox
    Friend WithEvents HeatLbl3 As Label
    Friend WithEvents CoolLbl3 As Label
    Friend WithEvents HeatTxBx2 As TextBox
    Friend WithEvents CoolTxBx2 As TextBox
    Friend WithEvents HeatLbl2 As Label
    Friend WithEvents CoolLbl2 As Label
    Friend WithEvents HeatTxBx1 As TextBox
    Friend WithEvents CoolTxBx1 As TextBox
    Friend WithEvents HeatLbl1 As Label
    Friend WithEvents CoolLbl1 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents CModeLbl4 As Label
    Friend WithEvents CModeLbl2 As Label
    Friend WithEvents CModeLbl3 As Label
    Friend WithEvents CModeLbl1 As Label
    Friend WithEvents CModeCmBx4 As ComboBox
    Friend WithEvents CModeCmBx3 As ComboBox
    Friend WithEvents CModeCmBx2 As ComboBox
    Friend WithEvents CModeCmBx1 As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents CurCmodeLbl1 As Label
    Friend WithEvents CurCmodeLbl4 As Label
    Friend WithEvents CurCmodeLbl2 As Label
    Friend WithEvents CurCmodeLbl3 As Label
End Class
