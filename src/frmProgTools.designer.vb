Partial Class frmProgTools
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProgTools))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonStop = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cboPort = New System.Windows.Forms.ToolStripComboBox()
        Me.cboZentrale = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblSprache = New System.Windows.Forms.ToolStripLabel()
        Me.cboSprache = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Option11 = New System.Windows.Forms.RadioButton()
        Me.Option10 = New System.Windows.Forms.RadioButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblSD4 = New System.Windows.Forms.Label()
        Me.UpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.Check5 = New System.Windows.Forms.CheckBox()
        Me.gbSD8V2parameter = New System.Windows.Forms.GroupBox()
        Me.UpDown7 = New System.Windows.Forms.NumericUpDown()
        Me.Check7 = New System.Windows.Forms.CheckBox()
        Me.UpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.Check3 = New System.Windows.Forms.CheckBox()
        Me.cmdTest3 = New System.Windows.Forms.Button()
        Me.cmdTest1 = New System.Windows.Forms.Button()
        Me.UpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.Check6 = New System.Windows.Forms.CheckBox()
        Me.UpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Check2 = New System.Windows.Forms.CheckBox()
        Me.cmdTest2 = New System.Windows.Forms.Button()
        Me.cmdTest0 = New System.Windows.Forms.Button()
        Me.lblSD3 = New System.Windows.Forms.Label()
        Me.UpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.Check4 = New System.Windows.Forms.CheckBox()
        Me.cboServ = New System.Windows.Forms.ComboBox()
        Me.gbSD8V2decode = New System.Windows.Forms.GroupBox()
        Me.lblSD2 = New System.Windows.Forms.Label()
        Me.lblSD1 = New System.Windows.Forms.Label()
        Me.UpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.UpDown0 = New System.Windows.Forms.NumericUpDown()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.check0 = New System.Windows.Forms.CheckBox()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.azmUpDown8 = New System.Windows.Forms.NumericUpDown()
        Me.azmUpDown7 = New System.Windows.Forms.NumericUpDown()
        Me.azmUpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.azmUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.azmCheck16 = New System.Windows.Forms.CheckBox()
        Me.azmCheck06 = New System.Windows.Forms.CheckBox()
        Me.azmCheck11 = New System.Windows.Forms.CheckBox()
        Me.azmCheck05 = New System.Windows.Forms.CheckBox()
        Me.azmGrp3 = New System.Windows.Forms.GroupBox()
        Me.azmUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.azmCheck02 = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.azmGrp3D = New System.Windows.Forms.GroupBox()
        Me.sw20 = New System.Windows.Forms.Button()
        Me.azmCheck14 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.sw17 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.sw18 = New System.Windows.Forms.Button()
        Me.sw19 = New System.Windows.Forms.Button()
        Me.sw21 = New System.Windows.Forms.Button()
        Me.sw22 = New System.Windows.Forms.Button()
        Me.sw23 = New System.Windows.Forms.Button()
        Me.sw24 = New System.Windows.Forms.Button()
        Me.azmGrp3B = New System.Windows.Forms.GroupBox()
        Me.sw52 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.azmCheck09 = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.sw49 = New System.Windows.Forms.Button()
        Me.sw56 = New System.Windows.Forms.Button()
        Me.sw50 = New System.Windows.Forms.Button()
        Me.sw55 = New System.Windows.Forms.Button()
        Me.sw51 = New System.Windows.Forms.Button()
        Me.sw54 = New System.Windows.Forms.Button()
        Me.sw53 = New System.Windows.Forms.Button()
        Me.azmGrp4 = New System.Windows.Forms.GroupBox()
        Me.azmUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.azmCheck03 = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.azmGrp4D = New System.Windows.Forms.GroupBox()
        Me.sw26 = New System.Windows.Forms.Button()
        Me.azmCheck15 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.sw25 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.sw27 = New System.Windows.Forms.Button()
        Me.sw28 = New System.Windows.Forms.Button()
        Me.sw29 = New System.Windows.Forms.Button()
        Me.sw30 = New System.Windows.Forms.Button()
        Me.sw31 = New System.Windows.Forms.Button()
        Me.sw32 = New System.Windows.Forms.Button()
        Me.azmGrp4B = New System.Windows.Forms.GroupBox()
        Me.sw60 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.azmCheck10 = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.sw57 = New System.Windows.Forms.Button()
        Me.sw64 = New System.Windows.Forms.Button()
        Me.sw58 = New System.Windows.Forms.Button()
        Me.sw63 = New System.Windows.Forms.Button()
        Me.sw59 = New System.Windows.Forms.Button()
        Me.sw62 = New System.Windows.Forms.Button()
        Me.sw61 = New System.Windows.Forms.Button()
        Me.azmGrp2 = New System.Windows.Forms.GroupBox()
        Me.azmUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.azmCheck01 = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.azmGrp2D = New System.Windows.Forms.GroupBox()
        Me.sw11 = New System.Windows.Forms.Button()
        Me.azmCheck13 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.sw09 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.sw10 = New System.Windows.Forms.Button()
        Me.sw12 = New System.Windows.Forms.Button()
        Me.sw13 = New System.Windows.Forms.Button()
        Me.sw14 = New System.Windows.Forms.Button()
        Me.sw15 = New System.Windows.Forms.Button()
        Me.sw16 = New System.Windows.Forms.Button()
        Me.azmGrp2B = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.sw44 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.azmCheck08 = New System.Windows.Forms.CheckBox()
        Me.sw48 = New System.Windows.Forms.Button()
        Me.sw41 = New System.Windows.Forms.Button()
        Me.sw47 = New System.Windows.Forms.Button()
        Me.sw42 = New System.Windows.Forms.Button()
        Me.sw46 = New System.Windows.Forms.Button()
        Me.sw43 = New System.Windows.Forms.Button()
        Me.sw45 = New System.Windows.Forms.Button()
        Me.azmGrp1 = New System.Windows.Forms.GroupBox()
        Me.azmUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.azmCheck00 = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.azmGrp1D = New System.Windows.Forms.GroupBox()
        Me.sw04 = New System.Windows.Forms.Button()
        Me.azmCheck12 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.sw01 = New System.Windows.Forms.Button()
        Me.sw08 = New System.Windows.Forms.Button()
        Me.sw07 = New System.Windows.Forms.Button()
        Me.sw02 = New System.Windows.Forms.Button()
        Me.sw06 = New System.Windows.Forms.Button()
        Me.sw05 = New System.Windows.Forms.Button()
        Me.sw03 = New System.Windows.Forms.Button()
        Me.azmGrp1B = New System.Windows.Forms.GroupBox()
        Me.sw40 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.sw35 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.azmCheck07 = New System.Windows.Forms.CheckBox()
        Me.sw33 = New System.Windows.Forms.Button()
        Me.sw39 = New System.Windows.Forms.Button()
        Me.sw34 = New System.Windows.Forms.Button()
        Me.sw38 = New System.Windows.Forms.Button()
        Me.sw36 = New System.Windows.Forms.Button()
        Me.sw37 = New System.Windows.Forms.Button()
        Me.azmGrpMode = New System.Windows.Forms.GroupBox()
        Me.modiChk4 = New System.Windows.Forms.CheckBox()
        Me.modiChk3 = New System.Windows.Forms.CheckBox()
        Me.modiChk2 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.modiChk1 = New System.Windows.Forms.CheckBox()
        Me.modiChk6 = New System.Windows.Forms.CheckBox()
        Me.modiChk5 = New System.Windows.Forms.CheckBox()
        Me.azmOpt12 = New System.Windows.Forms.RadioButton()
        Me.azmOpt11 = New System.Windows.Forms.RadioButton()
        Me.azmOpt10 = New System.Windows.Forms.RadioButton()
        Me.azmCheck04 = New System.Windows.Forms.CheckBox()
        Me.cmdResetAll = New System.Windows.Forms.Button()
        Me.cmdSetAll = New System.Windows.Forms.Button()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.cmdProg = New System.Windows.Forms.Button()
        Me.cmdRead = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.UpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSD8V2parameter.SuspendLayout()
        CType(Me.UpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSD8V2decode.SuspendLayout()
        CType(Me.UpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDown0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.azmUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.azmUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.azmUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.azmUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.azmGrp3.SuspendLayout()
        CType(Me.azmUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.azmGrp3D.SuspendLayout()
        Me.azmGrp3B.SuspendLayout()
        Me.azmGrp4.SuspendLayout()
        CType(Me.azmUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.azmGrp4D.SuspendLayout()
        Me.azmGrp4B.SuspendLayout()
        Me.azmGrp2.SuspendLayout()
        CType(Me.azmUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.azmGrp2D.SuspendLayout()
        Me.azmGrp2B.SuspendLayout()
        Me.azmGrp1.SuspendLayout()
        CType(Me.azmUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.azmGrp1D.SuspendLayout()
        Me.azmGrp1B.SuspendLayout()
        Me.azmGrpMode.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonNew, Me.ToolStripButtonStop, Me.ToolStripSeparator1, Me.cboPort, Me.cboZentrale, Me.ToolStripSeparator3, Me.ToolStripSeparator2, Me.ToolStripSeparator4, Me.lblSprache, Me.cboSprache, Me.ToolStripSeparator5})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripButtonNew
        '
        Me.ToolStripButtonNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonNew.Image = My.Resources.Resources.Verb
        resources.ApplyResources(Me.ToolStripButtonNew, "ToolStripButtonNew")
        Me.ToolStripButtonNew.Name = "ToolStripButtonNew"
        '
        'ToolStripButtonStop
        '
        Me.ToolStripButtonStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonStop.Image = My.Resources.Resources.SpgAus
        resources.ApplyResources(Me.ToolStripButtonStop, "ToolStripButtonStop")
        Me.ToolStripButtonStop.Name = "ToolStripButtonStop"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'cboPort
        '
        resources.ApplyResources(Me.cboPort, "cboPort")
        Me.cboPort.Name = "cboPort"
        '
        'cboZentrale
        '
        resources.ApplyResources(Me.cboZentrale, "cboZentrale")
        Me.cboZentrale.Items.AddRange(New Object() {resources.GetString("cboZentrale.Items"), resources.GetString("cboZentrale.Items1"), resources.GetString("cboZentrale.Items2"), resources.GetString("cboZentrale.Items3"), resources.GetString("cboZentrale.Items4")})
        Me.cboZentrale.Name = "cboZentrale"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Margin = New System.Windows.Forms.Padding(80, 0, 0, 0)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Margin = New System.Windows.Forms.Padding(80, 0, 0, 0)
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'lblSprache
        '
        resources.ApplyResources(Me.lblSprache, "lblSprache")
        Me.lblSprache.Name = "lblSprache"
        '
        'cboSprache
        '
        Me.cboSprache.AutoCompleteCustomSource.AddRange(New String() {resources.GetString("cboSprache.AutoCompleteCustomSource"), resources.GetString("cboSprache.AutoCompleteCustomSource1"), resources.GetString("cboSprache.AutoCompleteCustomSource2")})
        resources.ApplyResources(Me.cboSprache, "cboSprache")
        Me.cboSprache.Items.AddRange(New Object() {resources.GetString("cboSprache.Items"), resources.GetString("cboSprache.Items1"), resources.GetString("cboSprache.Items2")})
        Me.cboSprache.Name = "cboSprache"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'Option11
        '
        resources.ApplyResources(Me.Option11, "Option11")
        Me.Option11.Name = "Option11"
        Me.Option11.UseVisualStyleBackColor = True
        '
        'Option10
        '
        resources.ApplyResources(Me.Option10, "Option10")
        Me.Option10.BackColor = System.Drawing.SystemColors.Control
        Me.Option10.Checked = True
        Me.Option10.Name = "Option10"
        Me.Option10.TabStop = True
        Me.Option10.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.lblSD4)
        Me.TabPage1.Controls.Add(Me.UpDown5)
        Me.TabPage1.Controls.Add(Me.Check5)
        Me.TabPage1.Controls.Add(Me.gbSD8V2parameter)
        Me.TabPage1.Controls.Add(Me.gbSD8V2decode)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        '
        'lblSD4
        '
        resources.ApplyResources(Me.lblSD4, "lblSD4")
        Me.lblSD4.Name = "lblSD4"
        '
        'UpDown5
        '
        resources.ApplyResources(Me.UpDown5, "UpDown5")
        Me.UpDown5.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.UpDown5.Name = "UpDown5"
        '
        'Check5
        '
        resources.ApplyResources(Me.Check5, "Check5")
        Me.Check5.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Check5.Name = "Check5"
        Me.Check5.Tag = "5"
        Me.Check5.UseVisualStyleBackColor = False
        '
        'gbSD8V2parameter
        '
        Me.gbSD8V2parameter.Controls.Add(Me.UpDown7)
        Me.gbSD8V2parameter.Controls.Add(Me.Check7)
        Me.gbSD8V2parameter.Controls.Add(Me.UpDown3)
        Me.gbSD8V2parameter.Controls.Add(Me.Check3)
        Me.gbSD8V2parameter.Controls.Add(Me.cmdTest3)
        Me.gbSD8V2parameter.Controls.Add(Me.cmdTest1)
        Me.gbSD8V2parameter.Controls.Add(Me.UpDown6)
        Me.gbSD8V2parameter.Controls.Add(Me.Check6)
        Me.gbSD8V2parameter.Controls.Add(Me.UpDown2)
        Me.gbSD8V2parameter.Controls.Add(Me.Check2)
        Me.gbSD8V2parameter.Controls.Add(Me.cmdTest2)
        Me.gbSD8V2parameter.Controls.Add(Me.cmdTest0)
        Me.gbSD8V2parameter.Controls.Add(Me.lblSD3)
        Me.gbSD8V2parameter.Controls.Add(Me.UpDown4)
        Me.gbSD8V2parameter.Controls.Add(Me.Check4)
        Me.gbSD8V2parameter.Controls.Add(Me.cboServ)
        resources.ApplyResources(Me.gbSD8V2parameter, "gbSD8V2parameter")
        Me.gbSD8V2parameter.Name = "gbSD8V2parameter"
        Me.gbSD8V2parameter.TabStop = False
        '
        'UpDown7
        '
        resources.ApplyResources(Me.UpDown7, "UpDown7")
        Me.UpDown7.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.UpDown7.Name = "UpDown7"
        '
        'Check7
        '
        resources.ApplyResources(Me.Check7, "Check7")
        Me.Check7.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Check7.Name = "Check7"
        Me.Check7.Tag = "7"
        Me.Check7.UseVisualStyleBackColor = False
        '
        'UpDown3
        '
        resources.ApplyResources(Me.UpDown3, "UpDown3")
        Me.UpDown3.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.UpDown3.Name = "UpDown3"
        '
        'Check3
        '
        resources.ApplyResources(Me.Check3, "Check3")
        Me.Check3.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Check3.Name = "Check3"
        Me.Check3.Tag = "3"
        Me.Check3.UseVisualStyleBackColor = False
        '
        'cmdTest3
        '
        resources.ApplyResources(Me.cmdTest3, "cmdTest3")
        Me.cmdTest3.Name = "cmdTest3"
        Me.cmdTest3.UseVisualStyleBackColor = True
        '
        'cmdTest1
        '
        resources.ApplyResources(Me.cmdTest1, "cmdTest1")
        Me.cmdTest1.Name = "cmdTest1"
        Me.cmdTest1.UseVisualStyleBackColor = True
        '
        'UpDown6
        '
        resources.ApplyResources(Me.UpDown6, "UpDown6")
        Me.UpDown6.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.UpDown6.Name = "UpDown6"
        '
        'Check6
        '
        resources.ApplyResources(Me.Check6, "Check6")
        Me.Check6.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Check6.Name = "Check6"
        Me.Check6.Tag = "6"
        Me.Check6.UseVisualStyleBackColor = False
        '
        'UpDown2
        '
        resources.ApplyResources(Me.UpDown2, "UpDown2")
        Me.UpDown2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.UpDown2.Name = "UpDown2"
        '
        'Check2
        '
        resources.ApplyResources(Me.Check2, "Check2")
        Me.Check2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Check2.Name = "Check2"
        Me.Check2.Tag = "2"
        Me.Check2.UseVisualStyleBackColor = False
        '
        'cmdTest2
        '
        resources.ApplyResources(Me.cmdTest2, "cmdTest2")
        Me.cmdTest2.Name = "cmdTest2"
        Me.cmdTest2.UseVisualStyleBackColor = True
        '
        'cmdTest0
        '
        resources.ApplyResources(Me.cmdTest0, "cmdTest0")
        Me.cmdTest0.Name = "cmdTest0"
        Me.cmdTest0.UseVisualStyleBackColor = True
        '
        'lblSD3
        '
        resources.ApplyResources(Me.lblSD3, "lblSD3")
        Me.lblSD3.Name = "lblSD3"
        '
        'UpDown4
        '
        resources.ApplyResources(Me.UpDown4, "UpDown4")
        Me.UpDown4.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.UpDown4.Name = "UpDown4"
        '
        'Check4
        '
        resources.ApplyResources(Me.Check4, "Check4")
        Me.Check4.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Check4.Name = "Check4"
        Me.Check4.Tag = "4"
        Me.Check4.UseVisualStyleBackColor = False
        '
        'cboServ
        '
        Me.cboServ.FormattingEnabled = True
        Me.cboServ.Items.AddRange(New Object() {resources.GetString("cboServ.Items"), resources.GetString("cboServ.Items1"), resources.GetString("cboServ.Items2"), resources.GetString("cboServ.Items3"), resources.GetString("cboServ.Items4"), resources.GetString("cboServ.Items5"), resources.GetString("cboServ.Items6"), resources.GetString("cboServ.Items7")})
        resources.ApplyResources(Me.cboServ, "cboServ")
        Me.cboServ.Name = "cboServ"
        '
        'gbSD8V2decode
        '
        Me.gbSD8V2decode.Controls.Add(Me.lblSD2)
        Me.gbSD8V2decode.Controls.Add(Me.lblSD1)
        Me.gbSD8V2decode.Controls.Add(Me.UpDown1)
        Me.gbSD8V2decode.Controls.Add(Me.UpDown0)
        Me.gbSD8V2decode.Controls.Add(Me.Check1)
        Me.gbSD8V2decode.Controls.Add(Me.check0)
        Me.gbSD8V2decode.Controls.Add(Me.cboType)
        resources.ApplyResources(Me.gbSD8V2decode, "gbSD8V2decode")
        Me.gbSD8V2decode.Name = "gbSD8V2decode"
        Me.gbSD8V2decode.TabStop = False
        '
        'lblSD2
        '
        resources.ApplyResources(Me.lblSD2, "lblSD2")
        Me.lblSD2.Name = "lblSD2"
        '
        'lblSD1
        '
        resources.ApplyResources(Me.lblSD1, "lblSD1")
        Me.lblSD1.Name = "lblSD1"
        '
        'UpDown1
        '
        resources.ApplyResources(Me.UpDown1, "UpDown1")
        Me.UpDown1.Maximum = New Decimal(New Integer() {132, 0, 0, 0})
        Me.UpDown1.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.UpDown1.Name = "UpDown1"
        Me.UpDown1.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'UpDown0
        '
        resources.ApplyResources(Me.UpDown0, "UpDown0")
        Me.UpDown0.Maximum = New Decimal(New Integer() {103, 0, 0, 0})
        Me.UpDown0.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.UpDown0.Name = "UpDown0"
        Me.UpDown0.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Check1
        '
        resources.ApplyResources(Me.Check1, "Check1")
        Me.Check1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Check1.Name = "Check1"
        Me.Check1.Tag = "1"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'check0
        '
        resources.ApplyResources(Me.check0, "check0")
        Me.check0.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.check0.Name = "check0"
        Me.check0.Tag = "0"
        Me.check0.UseVisualStyleBackColor = False
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Items.AddRange(New Object() {resources.GetString("cboType.Items"), resources.GetString("cboType.Items1"), resources.GetString("cboType.Items2"), resources.GetString("cboType.Items3"), resources.GetString("cboType.Items4")})
        resources.ApplyResources(Me.cboType, "cboType")
        Me.cboType.Name = "cboType"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.azmUpDown8)
        Me.TabPage2.Controls.Add(Me.azmUpDown7)
        Me.TabPage2.Controls.Add(Me.azmUpDown6)
        Me.TabPage2.Controls.Add(Me.azmUpDown5)
        Me.TabPage2.Controls.Add(Me.azmCheck16)
        Me.TabPage2.Controls.Add(Me.azmCheck06)
        Me.TabPage2.Controls.Add(Me.azmCheck11)
        Me.TabPage2.Controls.Add(Me.azmCheck05)
        Me.TabPage2.Controls.Add(Me.azmGrp3)
        Me.TabPage2.Controls.Add(Me.azmGrp4)
        Me.TabPage2.Controls.Add(Me.azmGrp2)
        Me.TabPage2.Controls.Add(Me.azmGrp1)
        Me.TabPage2.Controls.Add(Me.azmGrpMode)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'azmUpDown8
        '
        resources.ApplyResources(Me.azmUpDown8, "azmUpDown8")
        Me.azmUpDown8.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.azmUpDown8.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.azmUpDown8.Name = "azmUpDown8"
        Me.azmUpDown8.Tag = "16"
        Me.azmUpDown8.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'azmUpDown7
        '
        resources.ApplyResources(Me.azmUpDown7, "azmUpDown7")
        Me.azmUpDown7.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.azmUpDown7.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.azmUpDown7.Name = "azmUpDown7"
        Me.azmUpDown7.Tag = "11"
        Me.azmUpDown7.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'azmUpDown6
        '
        resources.ApplyResources(Me.azmUpDown6, "azmUpDown6")
        Me.azmUpDown6.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.azmUpDown6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.azmUpDown6.Name = "azmUpDown6"
        Me.azmUpDown6.Tag = "6"
        Me.azmUpDown6.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'azmUpDown5
        '
        resources.ApplyResources(Me.azmUpDown5, "azmUpDown5")
        Me.azmUpDown5.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.azmUpDown5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.azmUpDown5.Name = "azmUpDown5"
        Me.azmUpDown5.Tag = "5"
        Me.azmUpDown5.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'azmCheck16
        '
        resources.ApplyResources(Me.azmCheck16, "azmCheck16")
        Me.azmCheck16.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.azmCheck16.Name = "azmCheck16"
        Me.azmCheck16.Tag = "16"
        Me.azmCheck16.UseVisualStyleBackColor = False
        '
        'azmCheck06
        '
        resources.ApplyResources(Me.azmCheck06, "azmCheck06")
        Me.azmCheck06.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.azmCheck06.Name = "azmCheck06"
        Me.azmCheck06.Tag = "6"
        Me.azmCheck06.UseVisualStyleBackColor = False
        '
        'azmCheck11
        '
        resources.ApplyResources(Me.azmCheck11, "azmCheck11")
        Me.azmCheck11.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.azmCheck11.Name = "azmCheck11"
        Me.azmCheck11.Tag = "11"
        Me.azmCheck11.UseVisualStyleBackColor = False
        '
        'azmCheck05
        '
        resources.ApplyResources(Me.azmCheck05, "azmCheck05")
        Me.azmCheck05.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.azmCheck05.Name = "azmCheck05"
        Me.azmCheck05.Tag = "5"
        Me.azmCheck05.UseVisualStyleBackColor = False
        '
        'azmGrp3
        '
        Me.azmGrp3.Controls.Add(Me.azmUpDown3)
        Me.azmGrp3.Controls.Add(Me.azmCheck02)
        Me.azmGrp3.Controls.Add(Me.Label23)
        Me.azmGrp3.Controls.Add(Me.azmGrp3D)
        Me.azmGrp3.Controls.Add(Me.azmGrp3B)
        resources.ApplyResources(Me.azmGrp3, "azmGrp3")
        Me.azmGrp3.Name = "azmGrp3"
        Me.azmGrp3.TabStop = False
        '
        'azmUpDown3
        '
        resources.ApplyResources(Me.azmUpDown3, "azmUpDown3")
        Me.azmUpDown3.Maximum = New Decimal(New Integer() {103, 0, 0, 0})
        Me.azmUpDown3.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.azmUpDown3.Name = "azmUpDown3"
        Me.azmUpDown3.Tag = "2"
        Me.azmUpDown3.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'azmCheck02
        '
        resources.ApplyResources(Me.azmCheck02, "azmCheck02")
        Me.azmCheck02.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.azmCheck02.Name = "azmCheck02"
        Me.azmCheck02.Tag = "2"
        Me.azmCheck02.UseVisualStyleBackColor = False
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'azmGrp3D
        '
        Me.azmGrp3D.Controls.Add(Me.sw20)
        Me.azmGrp3D.Controls.Add(Me.azmCheck14)
        Me.azmGrp3D.Controls.Add(Me.Label9)
        Me.azmGrp3D.Controls.Add(Me.sw17)
        Me.azmGrp3D.Controls.Add(Me.Label10)
        Me.azmGrp3D.Controls.Add(Me.sw18)
        Me.azmGrp3D.Controls.Add(Me.sw19)
        Me.azmGrp3D.Controls.Add(Me.sw21)
        Me.azmGrp3D.Controls.Add(Me.sw22)
        Me.azmGrp3D.Controls.Add(Me.sw23)
        Me.azmGrp3D.Controls.Add(Me.sw24)
        resources.ApplyResources(Me.azmGrp3D, "azmGrp3D")
        Me.azmGrp3D.Name = "azmGrp3D"
        Me.azmGrp3D.TabStop = False
        '
        'sw20
        '
        resources.ApplyResources(Me.sw20, "sw20")
        Me.sw20.Name = "sw20"
        Me.sw20.Tag = "4"
        Me.sw20.UseVisualStyleBackColor = True
        '
        'azmCheck14
        '
        resources.ApplyResources(Me.azmCheck14, "azmCheck14")
        Me.azmCheck14.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.azmCheck14.Name = "azmCheck14"
        Me.azmCheck14.Tag = "14"
        Me.azmCheck14.UseVisualStyleBackColor = False
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'sw17
        '
        resources.ApplyResources(Me.sw17, "sw17")
        Me.sw17.Name = "sw17"
        Me.sw17.Tag = "1"
        Me.sw17.UseVisualStyleBackColor = True
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'sw18
        '
        resources.ApplyResources(Me.sw18, "sw18")
        Me.sw18.Name = "sw18"
        Me.sw18.Tag = "2"
        Me.sw18.UseVisualStyleBackColor = True
        '
        'sw19
        '
        resources.ApplyResources(Me.sw19, "sw19")
        Me.sw19.Name = "sw19"
        Me.sw19.Tag = "3"
        Me.sw19.UseVisualStyleBackColor = True
        '
        'sw21
        '
        resources.ApplyResources(Me.sw21, "sw21")
        Me.sw21.Name = "sw21"
        Me.sw21.Tag = "5"
        Me.sw21.UseVisualStyleBackColor = True
        '
        'sw22
        '
        resources.ApplyResources(Me.sw22, "sw22")
        Me.sw22.Name = "sw22"
        Me.sw22.Tag = "6"
        Me.sw22.UseVisualStyleBackColor = True
        '
        'sw23
        '
        resources.ApplyResources(Me.sw23, "sw23")
        Me.sw23.Name = "sw23"
        Me.sw23.Tag = "7"
        Me.sw23.UseVisualStyleBackColor = True
        '
        'sw24
        '
        resources.ApplyResources(Me.sw24, "sw24")
        Me.sw24.Name = "sw24"
        Me.sw24.Tag = "8"
        Me.sw24.UseVisualStyleBackColor = True
        '
        'azmGrp3B
        '
        Me.azmGrp3B.Controls.Add(Me.sw52)
        Me.azmGrp3B.Controls.Add(Me.Label17)
        Me.azmGrp3B.Controls.Add(Me.azmCheck09)
        Me.azmGrp3B.Controls.Add(Me.Label18)
        Me.azmGrp3B.Controls.Add(Me.sw49)
        Me.azmGrp3B.Controls.Add(Me.sw56)
        Me.azmGrp3B.Controls.Add(Me.sw50)
        Me.azmGrp3B.Controls.Add(Me.sw55)
        Me.azmGrp3B.Controls.Add(Me.sw51)
        Me.azmGrp3B.Controls.Add(Me.sw54)
        Me.azmGrp3B.Controls.Add(Me.sw53)
        resources.ApplyResources(Me.azmGrp3B, "azmGrp3B")
        Me.azmGrp3B.Name = "azmGrp3B"
        Me.azmGrp3B.TabStop = False
        '
        'sw52
        '
        resources.ApplyResources(Me.sw52, "sw52")
        Me.sw52.Name = "sw52"
        Me.sw52.Tag = "4"
        Me.sw52.UseVisualStyleBackColor = True
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'azmCheck09
        '
        resources.ApplyResources(Me.azmCheck09, "azmCheck09")
        Me.azmCheck09.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.azmCheck09.Name = "azmCheck09"
        Me.azmCheck09.Tag = "9"
        Me.azmCheck09.UseVisualStyleBackColor = False
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'sw49
        '
        resources.ApplyResources(Me.sw49, "sw49")
        Me.sw49.Name = "sw49"
        Me.sw49.Tag = "1"
        Me.sw49.UseVisualStyleBackColor = True
        '
        'sw56
        '
        resources.ApplyResources(Me.sw56, "sw56")
        Me.sw56.Name = "sw56"
        Me.sw56.Tag = "8"
        Me.sw56.UseVisualStyleBackColor = True
        '
        'sw50
        '
        resources.ApplyResources(Me.sw50, "sw50")
        Me.sw50.Name = "sw50"
        Me.sw50.Tag = "2"
        Me.sw50.UseVisualStyleBackColor = True
        '
        'sw55
        '
        resources.ApplyResources(Me.sw55, "sw55")
        Me.sw55.Name = "sw55"
        Me.sw55.Tag = "7"
        Me.sw55.UseVisualStyleBackColor = True
        '
        'sw51
        '
        resources.ApplyResources(Me.sw51, "sw51")
        Me.sw51.Name = "sw51"
        Me.sw51.Tag = "3"
        Me.sw51.UseVisualStyleBackColor = True
        '
        'sw54
        '
        resources.ApplyResources(Me.sw54, "sw54")
        Me.sw54.Name = "sw54"
        Me.sw54.Tag = "6"
        Me.sw54.UseVisualStyleBackColor = True
        '
        'sw53
        '
        resources.ApplyResources(Me.sw53, "sw53")
        Me.sw53.Name = "sw53"
        Me.sw53.Tag = "5"
        Me.sw53.UseVisualStyleBackColor = True
        '
        'azmGrp4
        '
        Me.azmGrp4.Controls.Add(Me.azmUpDown4)
        Me.azmGrp4.Controls.Add(Me.azmCheck03)
        Me.azmGrp4.Controls.Add(Me.Label24)
        Me.azmGrp4.Controls.Add(Me.azmGrp4D)
        Me.azmGrp4.Controls.Add(Me.azmGrp4B)
        resources.ApplyResources(Me.azmGrp4, "azmGrp4")
        Me.azmGrp4.Name = "azmGrp4"
        Me.azmGrp4.TabStop = False
        '
        'azmUpDown4
        '
        resources.ApplyResources(Me.azmUpDown4, "azmUpDown4")
        Me.azmUpDown4.Maximum = New Decimal(New Integer() {103, 0, 0, 0})
        Me.azmUpDown4.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.azmUpDown4.Name = "azmUpDown4"
        Me.azmUpDown4.Tag = "3"
        Me.azmUpDown4.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'azmCheck03
        '
        resources.ApplyResources(Me.azmCheck03, "azmCheck03")
        Me.azmCheck03.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.azmCheck03.Name = "azmCheck03"
        Me.azmCheck03.Tag = "3"
        Me.azmCheck03.UseVisualStyleBackColor = False
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'azmGrp4D
        '
        Me.azmGrp4D.Controls.Add(Me.sw26)
        Me.azmGrp4D.Controls.Add(Me.azmCheck15)
        Me.azmGrp4D.Controls.Add(Me.Label11)
        Me.azmGrp4D.Controls.Add(Me.sw25)
        Me.azmGrp4D.Controls.Add(Me.Label12)
        Me.azmGrp4D.Controls.Add(Me.sw27)
        Me.azmGrp4D.Controls.Add(Me.sw28)
        Me.azmGrp4D.Controls.Add(Me.sw29)
        Me.azmGrp4D.Controls.Add(Me.sw30)
        Me.azmGrp4D.Controls.Add(Me.sw31)
        Me.azmGrp4D.Controls.Add(Me.sw32)
        resources.ApplyResources(Me.azmGrp4D, "azmGrp4D")
        Me.azmGrp4D.Name = "azmGrp4D"
        Me.azmGrp4D.TabStop = False
        '
        'sw26
        '
        resources.ApplyResources(Me.sw26, "sw26")
        Me.sw26.Name = "sw26"
        Me.sw26.Tag = "2"
        Me.sw26.UseVisualStyleBackColor = True
        '
        'azmCheck15
        '
        resources.ApplyResources(Me.azmCheck15, "azmCheck15")
        Me.azmCheck15.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.azmCheck15.Name = "azmCheck15"
        Me.azmCheck15.Tag = "15"
        Me.azmCheck15.UseVisualStyleBackColor = False
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'sw25
        '
        resources.ApplyResources(Me.sw25, "sw25")
        Me.sw25.Name = "sw25"
        Me.sw25.Tag = "1"
        Me.sw25.UseVisualStyleBackColor = True
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'sw27
        '
        resources.ApplyResources(Me.sw27, "sw27")
        Me.sw27.Name = "sw27"
        Me.sw27.Tag = "3"
        Me.sw27.UseVisualStyleBackColor = True
        '
        'sw28
        '
        resources.ApplyResources(Me.sw28, "sw28")
        Me.sw28.Name = "sw28"
        Me.sw28.Tag = "4"
        Me.sw28.UseVisualStyleBackColor = True
        '
        'sw29
        '
        resources.ApplyResources(Me.sw29, "sw29")
        Me.sw29.Name = "sw29"
        Me.sw29.Tag = "5"
        Me.sw29.UseVisualStyleBackColor = True
        '
        'sw30
        '
        resources.ApplyResources(Me.sw30, "sw30")
        Me.sw30.Name = "sw30"
        Me.sw30.Tag = "6"
        Me.sw30.UseVisualStyleBackColor = True
        '
        'sw31
        '
        resources.ApplyResources(Me.sw31, "sw31")
        Me.sw31.Name = "sw31"
        Me.sw31.Tag = "7"
        Me.sw31.UseVisualStyleBackColor = True
        '
        'sw32
        '
        resources.ApplyResources(Me.sw32, "sw32")
        Me.sw32.Name = "sw32"
        Me.sw32.Tag = "8"
        Me.sw32.UseVisualStyleBackColor = True
        '
        'azmGrp4B
        '
        Me.azmGrp4B.Controls.Add(Me.sw60)
        Me.azmGrp4B.Controls.Add(Me.Label19)
        Me.azmGrp4B.Controls.Add(Me.azmCheck10)
        Me.azmGrp4B.Controls.Add(Me.Label20)
        Me.azmGrp4B.Controls.Add(Me.sw57)
        Me.azmGrp4B.Controls.Add(Me.sw64)
        Me.azmGrp4B.Controls.Add(Me.sw58)
        Me.azmGrp4B.Controls.Add(Me.sw63)
        Me.azmGrp4B.Controls.Add(Me.sw59)
        Me.azmGrp4B.Controls.Add(Me.sw62)
        Me.azmGrp4B.Controls.Add(Me.sw61)
        resources.ApplyResources(Me.azmGrp4B, "azmGrp4B")
        Me.azmGrp4B.Name = "azmGrp4B"
        Me.azmGrp4B.TabStop = False
        '
        'sw60
        '
        resources.ApplyResources(Me.sw60, "sw60")
        Me.sw60.Name = "sw60"
        Me.sw60.Tag = "4"
        Me.sw60.UseVisualStyleBackColor = True
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'azmCheck10
        '
        resources.ApplyResources(Me.azmCheck10, "azmCheck10")
        Me.azmCheck10.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.azmCheck10.Name = "azmCheck10"
        Me.azmCheck10.Tag = "10"
        Me.azmCheck10.UseVisualStyleBackColor = False
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'sw57
        '
        resources.ApplyResources(Me.sw57, "sw57")
        Me.sw57.Name = "sw57"
        Me.sw57.Tag = "1"
        Me.sw57.UseVisualStyleBackColor = True
        '
        'sw64
        '
        resources.ApplyResources(Me.sw64, "sw64")
        Me.sw64.Name = "sw64"
        Me.sw64.Tag = "8"
        Me.sw64.UseVisualStyleBackColor = True
        '
        'sw58
        '
        resources.ApplyResources(Me.sw58, "sw58")
        Me.sw58.Name = "sw58"
        Me.sw58.Tag = "2"
        Me.sw58.UseVisualStyleBackColor = True
        '
        'sw63
        '
        resources.ApplyResources(Me.sw63, "sw63")
        Me.sw63.Name = "sw63"
        Me.sw63.Tag = "7"
        Me.sw63.UseVisualStyleBackColor = True
        '
        'sw59
        '
        resources.ApplyResources(Me.sw59, "sw59")
        Me.sw59.Name = "sw59"
        Me.sw59.Tag = "3"
        Me.sw59.UseVisualStyleBackColor = True
        '
        'sw62
        '
        resources.ApplyResources(Me.sw62, "sw62")
        Me.sw62.Name = "sw62"
        Me.sw62.Tag = "6"
        Me.sw62.UseVisualStyleBackColor = True
        '
        'sw61
        '
        resources.ApplyResources(Me.sw61, "sw61")
        Me.sw61.Name = "sw61"
        Me.sw61.Tag = "5"
        Me.sw61.UseVisualStyleBackColor = True
        '
        'azmGrp2
        '
        Me.azmGrp2.BackColor = System.Drawing.SystemColors.Control
        Me.azmGrp2.Controls.Add(Me.azmUpDown2)
        Me.azmGrp2.Controls.Add(Me.azmCheck01)
        Me.azmGrp2.Controls.Add(Me.Label22)
        Me.azmGrp2.Controls.Add(Me.azmGrp2D)
        Me.azmGrp2.Controls.Add(Me.azmGrp2B)
        resources.ApplyResources(Me.azmGrp2, "azmGrp2")
        Me.azmGrp2.Name = "azmGrp2"
        Me.azmGrp2.TabStop = False
        '
        'azmUpDown2
        '
        resources.ApplyResources(Me.azmUpDown2, "azmUpDown2")
        Me.azmUpDown2.Maximum = New Decimal(New Integer() {103, 0, 0, 0})
        Me.azmUpDown2.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.azmUpDown2.Name = "azmUpDown2"
        Me.azmUpDown2.Tag = "1"
        Me.azmUpDown2.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'azmCheck01
        '
        resources.ApplyResources(Me.azmCheck01, "azmCheck01")
        Me.azmCheck01.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.azmCheck01.Name = "azmCheck01"
        Me.azmCheck01.Tag = "1"
        Me.azmCheck01.UseVisualStyleBackColor = False
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'azmGrp2D
        '
        Me.azmGrp2D.Controls.Add(Me.sw11)
        Me.azmGrp2D.Controls.Add(Me.azmCheck13)
        Me.azmGrp2D.Controls.Add(Me.Label7)
        Me.azmGrp2D.Controls.Add(Me.sw09)
        Me.azmGrp2D.Controls.Add(Me.Label8)
        Me.azmGrp2D.Controls.Add(Me.sw10)
        Me.azmGrp2D.Controls.Add(Me.sw12)
        Me.azmGrp2D.Controls.Add(Me.sw13)
        Me.azmGrp2D.Controls.Add(Me.sw14)
        Me.azmGrp2D.Controls.Add(Me.sw15)
        Me.azmGrp2D.Controls.Add(Me.sw16)
        resources.ApplyResources(Me.azmGrp2D, "azmGrp2D")
        Me.azmGrp2D.Name = "azmGrp2D"
        Me.azmGrp2D.TabStop = False
        '
        'sw11
        '
        resources.ApplyResources(Me.sw11, "sw11")
        Me.sw11.Name = "sw11"
        Me.sw11.Tag = "3"
        Me.sw11.UseVisualStyleBackColor = True
        '
        'azmCheck13
        '
        resources.ApplyResources(Me.azmCheck13, "azmCheck13")
        Me.azmCheck13.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.azmCheck13.Name = "azmCheck13"
        Me.azmCheck13.Tag = "13"
        Me.azmCheck13.UseVisualStyleBackColor = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'sw09
        '
        resources.ApplyResources(Me.sw09, "sw09")
        Me.sw09.Name = "sw09"
        Me.sw09.Tag = "1"
        Me.sw09.UseVisualStyleBackColor = True
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'sw10
        '
        resources.ApplyResources(Me.sw10, "sw10")
        Me.sw10.Name = "sw10"
        Me.sw10.Tag = "2"
        Me.sw10.UseVisualStyleBackColor = True
        '
        'sw12
        '
        resources.ApplyResources(Me.sw12, "sw12")
        Me.sw12.Name = "sw12"
        Me.sw12.Tag = "4"
        Me.sw12.UseVisualStyleBackColor = True
        '
        'sw13
        '
        resources.ApplyResources(Me.sw13, "sw13")
        Me.sw13.Name = "sw13"
        Me.sw13.Tag = "5"
        Me.sw13.UseVisualStyleBackColor = True
        '
        'sw14
        '
        resources.ApplyResources(Me.sw14, "sw14")
        Me.sw14.Name = "sw14"
        Me.sw14.Tag = "6"
        Me.sw14.UseVisualStyleBackColor = True
        '
        'sw15
        '
        resources.ApplyResources(Me.sw15, "sw15")
        Me.sw15.Name = "sw15"
        Me.sw15.Tag = "7"
        Me.sw15.UseVisualStyleBackColor = True
        '
        'sw16
        '
        resources.ApplyResources(Me.sw16, "sw16")
        Me.sw16.Name = "sw16"
        Me.sw16.Tag = "8"
        Me.sw16.UseVisualStyleBackColor = True
        '
        'azmGrp2B
        '
        Me.azmGrp2B.Controls.Add(Me.Label15)
        Me.azmGrp2B.Controls.Add(Me.sw44)
        Me.azmGrp2B.Controls.Add(Me.Label16)
        Me.azmGrp2B.Controls.Add(Me.azmCheck08)
        Me.azmGrp2B.Controls.Add(Me.sw48)
        Me.azmGrp2B.Controls.Add(Me.sw41)
        Me.azmGrp2B.Controls.Add(Me.sw47)
        Me.azmGrp2B.Controls.Add(Me.sw42)
        Me.azmGrp2B.Controls.Add(Me.sw46)
        Me.azmGrp2B.Controls.Add(Me.sw43)
        Me.azmGrp2B.Controls.Add(Me.sw45)
        resources.ApplyResources(Me.azmGrp2B, "azmGrp2B")
        Me.azmGrp2B.Name = "azmGrp2B"
        Me.azmGrp2B.TabStop = False
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'sw44
        '
        resources.ApplyResources(Me.sw44, "sw44")
        Me.sw44.Name = "sw44"
        Me.sw44.Tag = "4"
        Me.sw44.UseVisualStyleBackColor = True
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'azmCheck08
        '
        resources.ApplyResources(Me.azmCheck08, "azmCheck08")
        Me.azmCheck08.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.azmCheck08.Name = "azmCheck08"
        Me.azmCheck08.Tag = "8"
        Me.azmCheck08.UseVisualStyleBackColor = False
        '
        'sw48
        '
        resources.ApplyResources(Me.sw48, "sw48")
        Me.sw48.Name = "sw48"
        Me.sw48.Tag = "8"
        Me.sw48.UseVisualStyleBackColor = True
        '
        'sw41
        '
        resources.ApplyResources(Me.sw41, "sw41")
        Me.sw41.Name = "sw41"
        Me.sw41.Tag = "1"
        Me.sw41.UseVisualStyleBackColor = True
        '
        'sw47
        '
        resources.ApplyResources(Me.sw47, "sw47")
        Me.sw47.Name = "sw47"
        Me.sw47.Tag = "7"
        Me.sw47.UseVisualStyleBackColor = True
        '
        'sw42
        '
        resources.ApplyResources(Me.sw42, "sw42")
        Me.sw42.Name = "sw42"
        Me.sw42.Tag = "2"
        Me.sw42.UseVisualStyleBackColor = True
        '
        'sw46
        '
        resources.ApplyResources(Me.sw46, "sw46")
        Me.sw46.Name = "sw46"
        Me.sw46.Tag = "6"
        Me.sw46.UseVisualStyleBackColor = True
        '
        'sw43
        '
        resources.ApplyResources(Me.sw43, "sw43")
        Me.sw43.Name = "sw43"
        Me.sw43.Tag = "3"
        Me.sw43.UseVisualStyleBackColor = True
        '
        'sw45
        '
        resources.ApplyResources(Me.sw45, "sw45")
        Me.sw45.Name = "sw45"
        Me.sw45.Tag = "5"
        Me.sw45.UseVisualStyleBackColor = True
        '
        'azmGrp1
        '
        Me.azmGrp1.BackColor = System.Drawing.SystemColors.Control
        Me.azmGrp1.Controls.Add(Me.azmUpDown1)
        Me.azmGrp1.Controls.Add(Me.azmCheck00)
        Me.azmGrp1.Controls.Add(Me.Label21)
        Me.azmGrp1.Controls.Add(Me.azmGrp1D)
        Me.azmGrp1.Controls.Add(Me.azmGrp1B)
        resources.ApplyResources(Me.azmGrp1, "azmGrp1")
        Me.azmGrp1.Name = "azmGrp1"
        Me.azmGrp1.TabStop = False
        '
        'azmUpDown1
        '
        resources.ApplyResources(Me.azmUpDown1, "azmUpDown1")
        Me.azmUpDown1.Maximum = New Decimal(New Integer() {103, 0, 0, 0})
        Me.azmUpDown1.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.azmUpDown1.Name = "azmUpDown1"
        Me.azmUpDown1.Tag = "0"
        Me.azmUpDown1.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'azmCheck00
        '
        resources.ApplyResources(Me.azmCheck00, "azmCheck00")
        Me.azmCheck00.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.azmCheck00.Name = "azmCheck00"
        Me.azmCheck00.Tag = "0"
        Me.azmCheck00.UseVisualStyleBackColor = False
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'azmGrp1D
        '
        Me.azmGrp1D.Controls.Add(Me.sw04)
        Me.azmGrp1D.Controls.Add(Me.azmCheck12)
        Me.azmGrp1D.Controls.Add(Me.Label6)
        Me.azmGrp1D.Controls.Add(Me.Label2)
        Me.azmGrp1D.Controls.Add(Me.sw01)
        Me.azmGrp1D.Controls.Add(Me.sw08)
        Me.azmGrp1D.Controls.Add(Me.sw07)
        Me.azmGrp1D.Controls.Add(Me.sw02)
        Me.azmGrp1D.Controls.Add(Me.sw06)
        Me.azmGrp1D.Controls.Add(Me.sw05)
        Me.azmGrp1D.Controls.Add(Me.sw03)
        resources.ApplyResources(Me.azmGrp1D, "azmGrp1D")
        Me.azmGrp1D.Name = "azmGrp1D"
        Me.azmGrp1D.TabStop = False
        '
        'sw04
        '
        resources.ApplyResources(Me.sw04, "sw04")
        Me.sw04.Name = "sw04"
        Me.sw04.Tag = "4"
        Me.sw04.UseVisualStyleBackColor = True
        '
        'azmCheck12
        '
        resources.ApplyResources(Me.azmCheck12, "azmCheck12")
        Me.azmCheck12.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.azmCheck12.Name = "azmCheck12"
        Me.azmCheck12.Tag = "12"
        Me.azmCheck12.UseVisualStyleBackColor = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'sw01
        '
        resources.ApplyResources(Me.sw01, "sw01")
        Me.sw01.Name = "sw01"
        Me.sw01.Tag = "1"
        Me.sw01.UseVisualStyleBackColor = True
        '
        'sw08
        '
        resources.ApplyResources(Me.sw08, "sw08")
        Me.sw08.Name = "sw08"
        Me.sw08.Tag = "8"
        Me.sw08.UseVisualStyleBackColor = True
        '
        'sw07
        '
        resources.ApplyResources(Me.sw07, "sw07")
        Me.sw07.Name = "sw07"
        Me.sw07.Tag = "7"
        Me.sw07.UseVisualStyleBackColor = True
        '
        'sw02
        '
        resources.ApplyResources(Me.sw02, "sw02")
        Me.sw02.Name = "sw02"
        Me.sw02.Tag = "2"
        Me.sw02.UseVisualStyleBackColor = True
        '
        'sw06
        '
        resources.ApplyResources(Me.sw06, "sw06")
        Me.sw06.Name = "sw06"
        Me.sw06.Tag = "6"
        Me.sw06.UseVisualStyleBackColor = True
        '
        'sw05
        '
        resources.ApplyResources(Me.sw05, "sw05")
        Me.sw05.Name = "sw05"
        Me.sw05.Tag = "5"
        Me.sw05.UseVisualStyleBackColor = True
        '
        'sw03
        '
        resources.ApplyResources(Me.sw03, "sw03")
        Me.sw03.Name = "sw03"
        Me.sw03.Tag = "3"
        Me.sw03.UseVisualStyleBackColor = True
        '
        'azmGrp1B
        '
        Me.azmGrp1B.Controls.Add(Me.sw40)
        Me.azmGrp1B.Controls.Add(Me.Label13)
        Me.azmGrp1B.Controls.Add(Me.sw35)
        Me.azmGrp1B.Controls.Add(Me.Label14)
        Me.azmGrp1B.Controls.Add(Me.azmCheck07)
        Me.azmGrp1B.Controls.Add(Me.sw33)
        Me.azmGrp1B.Controls.Add(Me.sw39)
        Me.azmGrp1B.Controls.Add(Me.sw34)
        Me.azmGrp1B.Controls.Add(Me.sw38)
        Me.azmGrp1B.Controls.Add(Me.sw36)
        Me.azmGrp1B.Controls.Add(Me.sw37)
        resources.ApplyResources(Me.azmGrp1B, "azmGrp1B")
        Me.azmGrp1B.Name = "azmGrp1B"
        Me.azmGrp1B.TabStop = False
        '
        'sw40
        '
        resources.ApplyResources(Me.sw40, "sw40")
        Me.sw40.Name = "sw40"
        Me.sw40.Tag = "8"
        Me.sw40.UseVisualStyleBackColor = True
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'sw35
        '
        resources.ApplyResources(Me.sw35, "sw35")
        Me.sw35.Name = "sw35"
        Me.sw35.Tag = "3"
        Me.sw35.UseVisualStyleBackColor = True
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'azmCheck07
        '
        resources.ApplyResources(Me.azmCheck07, "azmCheck07")
        Me.azmCheck07.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.azmCheck07.Name = "azmCheck07"
        Me.azmCheck07.Tag = "7"
        Me.azmCheck07.UseVisualStyleBackColor = False
        '
        'sw33
        '
        resources.ApplyResources(Me.sw33, "sw33")
        Me.sw33.Name = "sw33"
        Me.sw33.Tag = "1"
        Me.sw33.UseVisualStyleBackColor = True
        '
        'sw39
        '
        resources.ApplyResources(Me.sw39, "sw39")
        Me.sw39.Name = "sw39"
        Me.sw39.Tag = "7"
        Me.sw39.UseVisualStyleBackColor = True
        '
        'sw34
        '
        resources.ApplyResources(Me.sw34, "sw34")
        Me.sw34.Name = "sw34"
        Me.sw34.Tag = "2"
        Me.sw34.UseVisualStyleBackColor = True
        '
        'sw38
        '
        resources.ApplyResources(Me.sw38, "sw38")
        Me.sw38.Name = "sw38"
        Me.sw38.Tag = "6"
        Me.sw38.UseVisualStyleBackColor = True
        '
        'sw36
        '
        resources.ApplyResources(Me.sw36, "sw36")
        Me.sw36.Name = "sw36"
        Me.sw36.Tag = "4"
        Me.sw36.UseVisualStyleBackColor = True
        '
        'sw37
        '
        resources.ApplyResources(Me.sw37, "sw37")
        Me.sw37.Name = "sw37"
        Me.sw37.Tag = "5"
        Me.sw37.UseVisualStyleBackColor = True
        '
        'azmGrpMode
        '
        Me.azmGrpMode.BackColor = System.Drawing.SystemColors.Control
        Me.azmGrpMode.Controls.Add(Me.modiChk4)
        Me.azmGrpMode.Controls.Add(Me.modiChk3)
        Me.azmGrpMode.Controls.Add(Me.modiChk2)
        Me.azmGrpMode.Controls.Add(Me.Label1)
        Me.azmGrpMode.Controls.Add(Me.modiChk1)
        Me.azmGrpMode.Controls.Add(Me.modiChk6)
        Me.azmGrpMode.Controls.Add(Me.modiChk5)
        Me.azmGrpMode.Controls.Add(Me.azmOpt12)
        Me.azmGrpMode.Controls.Add(Me.azmOpt11)
        Me.azmGrpMode.Controls.Add(Me.azmOpt10)
        Me.azmGrpMode.Controls.Add(Me.azmCheck04)
        resources.ApplyResources(Me.azmGrpMode, "azmGrpMode")
        Me.azmGrpMode.Name = "azmGrpMode"
        Me.azmGrpMode.TabStop = False
        '
        'modiChk4
        '
        resources.ApplyResources(Me.modiChk4, "modiChk4")
        Me.modiChk4.Name = "modiChk4"
        Me.modiChk4.Tag = "5"
        Me.modiChk4.UseVisualStyleBackColor = True
        '
        'modiChk3
        '
        resources.ApplyResources(Me.modiChk3, "modiChk3")
        Me.modiChk3.Name = "modiChk3"
        Me.modiChk3.Tag = "4"
        Me.modiChk3.UseVisualStyleBackColor = True
        '
        'modiChk2
        '
        resources.ApplyResources(Me.modiChk2, "modiChk2")
        Me.modiChk2.Name = "modiChk2"
        Me.modiChk2.Tag = "3"
        Me.modiChk2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'modiChk1
        '
        resources.ApplyResources(Me.modiChk1, "modiChk1")
        Me.modiChk1.Name = "modiChk1"
        Me.modiChk1.Tag = "2"
        Me.modiChk1.UseVisualStyleBackColor = True
        '
        'modiChk6
        '
        resources.ApplyResources(Me.modiChk6, "modiChk6")
        Me.modiChk6.Name = "modiChk6"
        Me.modiChk6.Tag = "7"
        Me.modiChk6.UseVisualStyleBackColor = True
        '
        'modiChk5
        '
        resources.ApplyResources(Me.modiChk5, "modiChk5")
        Me.modiChk5.Name = "modiChk5"
        Me.modiChk5.Tag = "6"
        Me.modiChk5.UseVisualStyleBackColor = True
        '
        'azmOpt12
        '
        resources.ApplyResources(Me.azmOpt12, "azmOpt12")
        Me.azmOpt12.Checked = True
        Me.azmOpt12.Name = "azmOpt12"
        Me.azmOpt12.TabStop = True
        Me.azmOpt12.UseVisualStyleBackColor = True
        '
        'azmOpt11
        '
        resources.ApplyResources(Me.azmOpt11, "azmOpt11")
        Me.azmOpt11.Name = "azmOpt11"
        Me.azmOpt11.TabStop = True
        Me.azmOpt11.UseVisualStyleBackColor = True
        '
        'azmOpt10
        '
        resources.ApplyResources(Me.azmOpt10, "azmOpt10")
        Me.azmOpt10.Name = "azmOpt10"
        Me.azmOpt10.TabStop = True
        Me.azmOpt10.UseVisualStyleBackColor = True
        '
        'azmCheck04
        '
        resources.ApplyResources(Me.azmCheck04, "azmCheck04")
        Me.azmCheck04.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.azmCheck04.Name = "azmCheck04"
        Me.azmCheck04.Tag = "4"
        Me.azmCheck04.UseVisualStyleBackColor = False
        '
        'cmdResetAll
        '
        resources.ApplyResources(Me.cmdResetAll, "cmdResetAll")
        Me.cmdResetAll.Name = "cmdResetAll"
        Me.cmdResetAll.UseVisualStyleBackColor = True
        '
        'cmdSetAll
        '
        resources.ApplyResources(Me.cmdSetAll, "cmdSetAll")
        Me.cmdSetAll.Name = "cmdSetAll"
        Me.cmdSetAll.UseVisualStyleBackColor = True
        '
        'cmdReset
        '
        resources.ApplyResources(Me.cmdReset, "cmdReset")
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'cmdProg
        '
        resources.ApplyResources(Me.cmdProg, "cmdProg")
        Me.cmdProg.Name = "cmdProg"
        Me.cmdProg.UseVisualStyleBackColor = True
        '
        'cmdRead
        '
        resources.ApplyResources(Me.cmdRead, "cmdRead")
        Me.cmdRead.Name = "cmdRead"
        Me.cmdRead.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        resources.ApplyResources(Me.cmdClose, "cmdClose")
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ProgBar})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        '
        'ToolStripStatusLabel2
        '
        resources.ApplyResources(Me.ToolStripStatusLabel2, "ToolStripStatusLabel2")
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        '
        'ProgBar
        '
        Me.ProgBar.Name = "ProgBar"
        resources.ApplyResources(Me.ProgBar, "ProgBar")
        Me.ProgBar.Step = 1
        Me.ProgBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'frmProgTools
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdResetAll)
        Me.Controls.Add(Me.cmdSetAll)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.cmdProg)
        Me.Controls.Add(Me.cmdRead)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Option11)
        Me.Controls.Add(Me.Option10)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmProgTools"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.UpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSD8V2parameter.ResumeLayout(False)
        Me.gbSD8V2parameter.PerformLayout()
        CType(Me.UpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSD8V2decode.ResumeLayout(False)
        Me.gbSD8V2decode.PerformLayout()
        CType(Me.UpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDown0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.azmUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.azmUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.azmUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.azmUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.azmGrp3.ResumeLayout(False)
        Me.azmGrp3.PerformLayout()
        CType(Me.azmUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.azmGrp3D.ResumeLayout(False)
        Me.azmGrp3D.PerformLayout()
        Me.azmGrp3B.ResumeLayout(False)
        Me.azmGrp3B.PerformLayout()
        Me.azmGrp4.ResumeLayout(False)
        Me.azmGrp4.PerformLayout()
        CType(Me.azmUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.azmGrp4D.ResumeLayout(False)
        Me.azmGrp4D.PerformLayout()
        Me.azmGrp4B.ResumeLayout(False)
        Me.azmGrp4B.PerformLayout()
        Me.azmGrp2.ResumeLayout(False)
        Me.azmGrp2.PerformLayout()
        CType(Me.azmUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.azmGrp2D.ResumeLayout(False)
        Me.azmGrp2D.PerformLayout()
        Me.azmGrp2B.ResumeLayout(False)
        Me.azmGrp2B.PerformLayout()
        Me.azmGrp1.ResumeLayout(False)
        Me.azmGrp1.PerformLayout()
        CType(Me.azmUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.azmGrp1D.ResumeLayout(False)
        Me.azmGrp1D.PerformLayout()
        Me.azmGrp1B.ResumeLayout(False)
        Me.azmGrp1B.PerformLayout()
        Me.azmGrpMode.ResumeLayout(False)
        Me.azmGrpMode.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
