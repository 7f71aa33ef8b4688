<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BelnoBex_An2_LM_Main
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BelnoBex_An2_LM_Main))
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.MainMenu_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu_Close = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddPayloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuNoPayload = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuRandomPayload = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuKg = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuLBS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuFSUIPC = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuFSUIPCFSX = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuFSUIPCP3D = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.gbLM_1 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbResults = New System.Windows.Forms.ListBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.pnlHider2 = New System.Windows.Forms.Panel()
        Me.pgFuelLeft = New System.Windows.Forms.ProgressBar()
        Me.pnlHider1 = New System.Windows.Forms.Panel()
        Me.pgFuelRight = New System.Windows.Forms.ProgressBar()
        Me.pnlPilot2 = New System.Windows.Forms.Panel()
        Me.pnlPilot1 = New System.Windows.Forms.Panel()
        Me.pnlSeat12 = New System.Windows.Forms.Panel()
        Me.pnlSeat2 = New System.Windows.Forms.Panel()
        Me.pnlSeat6 = New System.Windows.Forms.Panel()
        Me.pnlSeat1 = New System.Windows.Forms.Panel()
        Me.pnlSeat9 = New System.Windows.Forms.Panel()
        Me.pnlSeat7 = New System.Windows.Forms.Panel()
        Me.pnlSeat3 = New System.Windows.Forms.Panel()
        Me.pnlSeat5 = New System.Windows.Forms.Panel()
        Me.pnlSeat10 = New System.Windows.Forms.Panel()
        Me.pnlSeat8 = New System.Windows.Forms.Panel()
        Me.pnlSeat4 = New System.Windows.Forms.Panel()
        Me.pnlSeat11 = New System.Windows.Forms.Panel()
        Me.pnlEmptyMAC = New System.Windows.Forms.Panel()
        Me.pnlLoadedMAC = New System.Windows.Forms.Panel()
        Me.gbPayload = New System.Windows.Forms.GroupBox()
        Me.tbCargoWeight = New System.Windows.Forms.NumericUpDown()
        Me.tbCrewWeight = New System.Windows.Forms.TextBox()
        Me.lblCrewWeight = New System.Windows.Forms.Label()
        Me.tbCrew = New System.Windows.Forms.TextBox()
        Me.lblNrCrew = New System.Windows.Forms.Label()
        Me.lblCargoWeight = New System.Windows.Forms.Label()
        Me.tbPassengerWeight = New System.Windows.Forms.TextBox()
        Me.lblPassengerWeight = New System.Windows.Forms.Label()
        Me.tbPassengers = New System.Windows.Forms.TextBox()
        Me.lblNrPax = New System.Windows.Forms.Label()
        Me.gbFuel = New System.Windows.Forms.GroupBox()
        Me.TrackBarFuel = New System.Windows.Forms.TrackBar()
        Me.tbMaxFuel = New System.Windows.Forms.TextBox()
        Me.tbCurrentFuel = New System.Windows.Forms.TextBox()
        Me.lblMaxFuel = New System.Windows.Forms.Label()
        Me.lblCurrentFuel = New System.Windows.Forms.Label()
        Me.gbWandB = New System.Windows.Forms.GroupBox()
        Me.lblTrimSetting = New System.Windows.Forms.Label()
        Me.tbLoadedAircraftMAC = New System.Windows.Forms.TextBox()
        Me.tbEmptyAircraftMAC = New System.Windows.Forms.TextBox()
        Me.lblEmptyAircraftPercentMAC = New System.Windows.Forms.Label()
        Me.lbLoadedAircraftPercentMac = New System.Windows.Forms.Label()
        Me.tbTOW = New System.Windows.Forms.TextBox()
        Me.lblTakeOffWeight = New System.Windows.Forms.Label()
        Me.tbMTOW = New System.Windows.Forms.TextBox()
        Me.lblMaximalAllowedWeight = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.gbFlightInformations = New System.Windows.Forms.GroupBox()
        Me.lblCost = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.CurrencyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuUSD = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuEUR = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu.SuspendLayout()
        Me.gbLM_1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlHider2.SuspendLayout()
        Me.pnlHider1.SuspendLayout()
        Me.gbPayload.SuspendLayout()
        CType(Me.tbCargoWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFuel.SuspendLayout()
        CType(Me.TrackBarFuel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbWandB.SuspendLayout()
        Me.gbFlightInformations.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainMenu_File, Me.AddPayloadToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(1009, 24)
        Me.MainMenu.TabIndex = 0
        '
        'MainMenu_File
        '
        Me.MainMenu_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainMenu_Close})
        Me.MainMenu_File.Name = "MainMenu_File"
        Me.MainMenu_File.Size = New System.Drawing.Size(37, 20)
        Me.MainMenu_File.Text = "File"
        '
        'MainMenu_Close
        '
        Me.MainMenu_Close.Name = "MainMenu_Close"
        Me.MainMenu_Close.Size = New System.Drawing.Size(103, 22)
        Me.MainMenu_Close.Text = "Close"
        '
        'AddPayloadToolStripMenuItem
        '
        Me.AddPayloadToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainMenuNoPayload, Me.MainMenuRandomPayload})
        Me.AddPayloadToolStripMenuItem.Name = "AddPayloadToolStripMenuItem"
        Me.AddPayloadToolStripMenuItem.Size = New System.Drawing.Size(86, 20)
        Me.AddPayloadToolStripMenuItem.Text = "Add payload"
        '
        'MainMenuNoPayload
        '
        Me.MainMenuNoPayload.Name = "MainMenuNoPayload"
        Me.MainMenuNoPayload.Size = New System.Drawing.Size(164, 22)
        Me.MainMenuNoPayload.Text = "No payload"
        '
        'MainMenuRandomPayload
        '
        Me.MainMenuRandomPayload.Name = "MainMenuRandomPayload"
        Me.MainMenuRandomPayload.Size = New System.Drawing.Size(164, 22)
        Me.MainMenuRandomPayload.Text = "Random payload"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UnitToolStripMenuItem, Me.MainMenuFSUIPC, Me.CurrencyToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'UnitToolStripMenuItem
        '
        Me.UnitToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainMenuKg, Me.MainMenuLBS})
        Me.UnitToolStripMenuItem.Name = "UnitToolStripMenuItem"
        Me.UnitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.UnitToolStripMenuItem.Text = "Unit"
        '
        'MainMenuKg
        '
        Me.MainMenuKg.Checked = True
        Me.MainMenuKg.CheckOnClick = True
        Me.MainMenuKg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MainMenuKg.Name = "MainMenuKg"
        Me.MainMenuKg.Size = New System.Drawing.Size(152, 22)
        Me.MainMenuKg.Text = "Kg"
        '
        'MainMenuLBS
        '
        Me.MainMenuLBS.CheckOnClick = True
        Me.MainMenuLBS.Name = "MainMenuLBS"
        Me.MainMenuLBS.Size = New System.Drawing.Size(152, 22)
        Me.MainMenuLBS.Text = "Lbs"
        '
        'MainMenuFSUIPC
        '
        Me.MainMenuFSUIPC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainMenuFSUIPCFSX, Me.MainMenuFSUIPCP3D})
        Me.MainMenuFSUIPC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MainMenuFSUIPC.Name = "MainMenuFSUIPC"
        Me.MainMenuFSUIPC.Size = New System.Drawing.Size(152, 22)
        Me.MainMenuFSUIPC.Text = "- - -"
        '
        'MainMenuFSUIPCFSX
        '
        Me.MainMenuFSUIPCFSX.Checked = True
        Me.MainMenuFSUIPCFSX.CheckOnClick = True
        Me.MainMenuFSUIPCFSX.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MainMenuFSUIPCFSX.Name = "MainMenuFSUIPCFSX"
        Me.MainMenuFSUIPCFSX.Size = New System.Drawing.Size(152, 22)
        Me.MainMenuFSUIPCFSX.Text = "FSX"
        '
        'MainMenuFSUIPCP3D
        '
        Me.MainMenuFSUIPCP3D.CheckOnClick = True
        Me.MainMenuFSUIPCP3D.Name = "MainMenuFSUIPCP3D"
        Me.MainMenuFSUIPCP3D.Size = New System.Drawing.Size(152, 22)
        Me.MainMenuFSUIPCP3D.Text = "Prepar3D"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'gbLM_1
        '
        Me.gbLM_1.Controls.Add(Me.Panel1)
        Me.gbLM_1.Location = New System.Drawing.Point(12, 27)
        Me.gbLM_1.Name = "gbLM_1"
        Me.gbLM_1.Size = New System.Drawing.Size(777, 564)
        Me.gbLM_1.TabIndex = 1
        Me.gbLM_1.TabStop = False
        Me.gbLM_1.Text = "Loadmanager"
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.Loadmanager_Background
        Me.Panel1.Controls.Add(Me.lbResults)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.pnlHider2)
        Me.Panel1.Controls.Add(Me.pnlHider1)
        Me.Panel1.Controls.Add(Me.pnlPilot2)
        Me.Panel1.Controls.Add(Me.pnlPilot1)
        Me.Panel1.Controls.Add(Me.pnlSeat12)
        Me.Panel1.Controls.Add(Me.pnlSeat2)
        Me.Panel1.Controls.Add(Me.pnlSeat6)
        Me.Panel1.Controls.Add(Me.pnlSeat1)
        Me.Panel1.Controls.Add(Me.pnlSeat9)
        Me.Panel1.Controls.Add(Me.pnlSeat7)
        Me.Panel1.Controls.Add(Me.pnlSeat3)
        Me.Panel1.Controls.Add(Me.pnlSeat5)
        Me.Panel1.Controls.Add(Me.pnlSeat10)
        Me.Panel1.Controls.Add(Me.pnlSeat8)
        Me.Panel1.Controls.Add(Me.pnlSeat4)
        Me.Panel1.Controls.Add(Me.pnlSeat11)
        Me.Panel1.Controls.Add(Me.pnlEmptyMAC)
        Me.Panel1.Controls.Add(Me.pnlLoadedMAC)
        Me.Panel1.Location = New System.Drawing.Point(9, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(765, 539)
        Me.Panel1.TabIndex = 1
        '
        'lbResults
        '
        Me.lbResults.FormattingEnabled = True
        Me.lbResults.Location = New System.Drawing.Point(665, 513)
        Me.lbResults.Name = "lbResults"
        Me.lbResults.Size = New System.Drawing.Size(32, 17)
        Me.lbResults.TabIndex = 6
        Me.lbResults.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(717, 513)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'pnlHider2
        '
        Me.pnlHider2.BackColor = System.Drawing.Color.White
        Me.pnlHider2.Controls.Add(Me.pgFuelLeft)
        Me.pnlHider2.Location = New System.Drawing.Point(431, 324)
        Me.pnlHider2.Name = "pnlHider2"
        Me.pnlHider2.Size = New System.Drawing.Size(300, 64)
        Me.pnlHider2.TabIndex = 3
        '
        'pgFuelLeft
        '
        Me.pgFuelLeft.BackColor = System.Drawing.Color.White
        Me.pgFuelLeft.Location = New System.Drawing.Point(3, 3)
        Me.pgFuelLeft.Maximum = 431
        Me.pgFuelLeft.Name = "pgFuelLeft"
        Me.pgFuelLeft.Size = New System.Drawing.Size(297, 53)
        Me.pgFuelLeft.Step = 1
        Me.pgFuelLeft.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pgFuelLeft.TabIndex = 0
        '
        'pnlHider1
        '
        Me.pnlHider1.BackColor = System.Drawing.Color.White
        Me.pnlHider1.Controls.Add(Me.pgFuelRight)
        Me.pnlHider1.Location = New System.Drawing.Point(35, 324)
        Me.pnlHider1.Name = "pnlHider1"
        Me.pnlHider1.Size = New System.Drawing.Size(300, 64)
        Me.pnlHider1.TabIndex = 2
        '
        'pgFuelRight
        '
        Me.pgFuelRight.BackColor = System.Drawing.Color.White
        Me.pgFuelRight.Location = New System.Drawing.Point(0, 3)
        Me.pgFuelRight.Maximum = 431
        Me.pgFuelRight.Name = "pgFuelRight"
        Me.pgFuelRight.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pgFuelRight.RightToLeftLayout = True
        Me.pgFuelRight.Size = New System.Drawing.Size(297, 53)
        Me.pgFuelRight.Step = 1
        Me.pgFuelRight.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pgFuelRight.TabIndex = 0
        '
        'pnlPilot2
        '
        Me.pnlPilot2.BackColor = System.Drawing.Color.White
        Me.pnlPilot2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPilot2.Location = New System.Drawing.Point(363, 410)
        Me.pnlPilot2.Name = "pnlPilot2"
        Me.pnlPilot2.Size = New System.Drawing.Size(12, 14)
        Me.pnlPilot2.TabIndex = 1
        '
        'pnlPilot1
        '
        Me.pnlPilot1.BackColor = System.Drawing.Color.White
        Me.pnlPilot1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPilot1.Location = New System.Drawing.Point(388, 410)
        Me.pnlPilot1.Name = "pnlPilot1"
        Me.pnlPilot1.Size = New System.Drawing.Size(12, 14)
        Me.pnlPilot1.TabIndex = 1
        '
        'pnlSeat12
        '
        Me.pnlSeat12.BackColor = System.Drawing.Color.White
        Me.pnlSeat12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeat12.Location = New System.Drawing.Point(401, 246)
        Me.pnlSeat12.Name = "pnlSeat12"
        Me.pnlSeat12.Size = New System.Drawing.Size(12, 14)
        Me.pnlSeat12.TabIndex = 0
        '
        'pnlSeat2
        '
        Me.pnlSeat2.BackColor = System.Drawing.Color.White
        Me.pnlSeat2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeat2.Location = New System.Drawing.Point(365, 327)
        Me.pnlSeat2.Name = "pnlSeat2"
        Me.pnlSeat2.Size = New System.Drawing.Size(12, 14)
        Me.pnlSeat2.TabIndex = 0
        '
        'pnlSeat6
        '
        Me.pnlSeat6.BackColor = System.Drawing.Color.White
        Me.pnlSeat6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeat6.Location = New System.Drawing.Point(401, 300)
        Me.pnlSeat6.Name = "pnlSeat6"
        Me.pnlSeat6.Size = New System.Drawing.Size(12, 14)
        Me.pnlSeat6.TabIndex = 0
        '
        'pnlSeat1
        '
        Me.pnlSeat1.BackColor = System.Drawing.Color.White
        Me.pnlSeat1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeat1.Location = New System.Drawing.Point(347, 327)
        Me.pnlSeat1.Name = "pnlSeat1"
        Me.pnlSeat1.Size = New System.Drawing.Size(12, 14)
        Me.pnlSeat1.TabIndex = 0
        '
        'pnlSeat9
        '
        Me.pnlSeat9.BackColor = System.Drawing.Color.White
        Me.pnlSeat9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeat9.Location = New System.Drawing.Point(401, 273)
        Me.pnlSeat9.Name = "pnlSeat9"
        Me.pnlSeat9.Size = New System.Drawing.Size(12, 14)
        Me.pnlSeat9.TabIndex = 0
        '
        'pnlSeat7
        '
        Me.pnlSeat7.BackColor = System.Drawing.Color.White
        Me.pnlSeat7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeat7.Location = New System.Drawing.Point(347, 273)
        Me.pnlSeat7.Name = "pnlSeat7"
        Me.pnlSeat7.Size = New System.Drawing.Size(12, 14)
        Me.pnlSeat7.TabIndex = 0
        '
        'pnlSeat3
        '
        Me.pnlSeat3.BackColor = System.Drawing.Color.White
        Me.pnlSeat3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeat3.Location = New System.Drawing.Point(401, 327)
        Me.pnlSeat3.Name = "pnlSeat3"
        Me.pnlSeat3.Size = New System.Drawing.Size(12, 14)
        Me.pnlSeat3.TabIndex = 0
        '
        'pnlSeat5
        '
        Me.pnlSeat5.BackColor = System.Drawing.Color.White
        Me.pnlSeat5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeat5.Location = New System.Drawing.Point(365, 300)
        Me.pnlSeat5.Name = "pnlSeat5"
        Me.pnlSeat5.Size = New System.Drawing.Size(12, 14)
        Me.pnlSeat5.TabIndex = 0
        '
        'pnlSeat10
        '
        Me.pnlSeat10.BackColor = System.Drawing.Color.White
        Me.pnlSeat10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeat10.Location = New System.Drawing.Point(347, 246)
        Me.pnlSeat10.Name = "pnlSeat10"
        Me.pnlSeat10.Size = New System.Drawing.Size(12, 14)
        Me.pnlSeat10.TabIndex = 0
        '
        'pnlSeat8
        '
        Me.pnlSeat8.BackColor = System.Drawing.Color.White
        Me.pnlSeat8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeat8.Location = New System.Drawing.Point(365, 273)
        Me.pnlSeat8.Name = "pnlSeat8"
        Me.pnlSeat8.Size = New System.Drawing.Size(12, 14)
        Me.pnlSeat8.TabIndex = 0
        '
        'pnlSeat4
        '
        Me.pnlSeat4.BackColor = System.Drawing.Color.White
        Me.pnlSeat4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeat4.Location = New System.Drawing.Point(347, 300)
        Me.pnlSeat4.Name = "pnlSeat4"
        Me.pnlSeat4.Size = New System.Drawing.Size(12, 14)
        Me.pnlSeat4.TabIndex = 0
        '
        'pnlSeat11
        '
        Me.pnlSeat11.BackColor = System.Drawing.Color.White
        Me.pnlSeat11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeat11.Location = New System.Drawing.Point(365, 246)
        Me.pnlSeat11.Name = "pnlSeat11"
        Me.pnlSeat11.Size = New System.Drawing.Size(12, 14)
        Me.pnlSeat11.TabIndex = 0
        '
        'pnlEmptyMAC
        '
        Me.pnlEmptyMAC.BackColor = System.Drawing.Color.Blue
        Me.pnlEmptyMAC.ForeColor = System.Drawing.Color.Blue
        Me.pnlEmptyMAC.Location = New System.Drawing.Point(376, 250)
        Me.pnlEmptyMAC.Name = "pnlEmptyMAC"
        Me.pnlEmptyMAC.Size = New System.Drawing.Size(10, 10)
        Me.pnlEmptyMAC.TabIndex = 0
        Me.pnlEmptyMAC.TabStop = True
        Me.pnlEmptyMAC.Visible = False
        '
        'pnlLoadedMAC
        '
        Me.pnlLoadedMAC.BackColor = System.Drawing.Color.Yellow
        Me.pnlLoadedMAC.ForeColor = System.Drawing.Color.Yellow
        Me.pnlLoadedMAC.Location = New System.Drawing.Point(376, 280)
        Me.pnlLoadedMAC.Name = "pnlLoadedMAC"
        Me.pnlLoadedMAC.Size = New System.Drawing.Size(10, 10)
        Me.pnlLoadedMAC.TabIndex = 0
        Me.pnlLoadedMAC.TabStop = True
        '
        'gbPayload
        '
        Me.gbPayload.Controls.Add(Me.tbCargoWeight)
        Me.gbPayload.Controls.Add(Me.tbCrewWeight)
        Me.gbPayload.Controls.Add(Me.lblCrewWeight)
        Me.gbPayload.Controls.Add(Me.tbCrew)
        Me.gbPayload.Controls.Add(Me.lblNrCrew)
        Me.gbPayload.Controls.Add(Me.lblCargoWeight)
        Me.gbPayload.Controls.Add(Me.tbPassengerWeight)
        Me.gbPayload.Controls.Add(Me.lblPassengerWeight)
        Me.gbPayload.Controls.Add(Me.tbPassengers)
        Me.gbPayload.Controls.Add(Me.lblNrPax)
        Me.gbPayload.Location = New System.Drawing.Point(795, 27)
        Me.gbPayload.Name = "gbPayload"
        Me.gbPayload.Size = New System.Drawing.Size(200, 172)
        Me.gbPayload.TabIndex = 2
        Me.gbPayload.TabStop = False
        Me.gbPayload.Text = "Payload"
        '
        'tbCargoWeight
        '
        Me.tbCargoWeight.Location = New System.Drawing.Point(139, 138)
        Me.tbCargoWeight.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.tbCargoWeight.Name = "tbCargoWeight"
        Me.tbCargoWeight.Size = New System.Drawing.Size(55, 20)
        Me.tbCargoWeight.TabIndex = 0
        '
        'tbCrewWeight
        '
        Me.tbCrewWeight.Location = New System.Drawing.Point(139, 53)
        Me.tbCrewWeight.Name = "tbCrewWeight"
        Me.tbCrewWeight.ReadOnly = True
        Me.tbCrewWeight.Size = New System.Drawing.Size(55, 20)
        Me.tbCrewWeight.TabIndex = 0
        Me.tbCrewWeight.TabStop = False
        Me.tbCrewWeight.Text = "0"
        '
        'lblCrewWeight
        '
        Me.lblCrewWeight.AutoSize = True
        Me.lblCrewWeight.Location = New System.Drawing.Point(6, 56)
        Me.lblCrewWeight.Name = "lblCrewWeight"
        Me.lblCrewWeight.Size = New System.Drawing.Size(68, 13)
        Me.lblCrewWeight.TabIndex = 6
        Me.lblCrewWeight.Text = "Crew weight:"
        '
        'tbCrew
        '
        Me.tbCrew.Location = New System.Drawing.Point(139, 25)
        Me.tbCrew.Name = "tbCrew"
        Me.tbCrew.ReadOnly = True
        Me.tbCrew.Size = New System.Drawing.Size(55, 20)
        Me.tbCrew.TabIndex = 0
        Me.tbCrew.TabStop = False
        Me.tbCrew.Text = "0"
        '
        'lblNrCrew
        '
        Me.lblNrCrew.AutoSize = True
        Me.lblNrCrew.Location = New System.Drawing.Point(6, 28)
        Me.lblNrCrew.Name = "lblNrCrew"
        Me.lblNrCrew.Size = New System.Drawing.Size(130, 13)
        Me.lblNrCrew.TabIndex = 5
        Me.lblNrCrew.Text = "Number of crew members:"
        '
        'lblCargoWeight
        '
        Me.lblCargoWeight.AutoSize = True
        Me.lblCargoWeight.Location = New System.Drawing.Point(6, 140)
        Me.lblCargoWeight.Name = "lblCargoWeight"
        Me.lblCargoWeight.Size = New System.Drawing.Size(72, 13)
        Me.lblCargoWeight.TabIndex = 4
        Me.lblCargoWeight.Text = "Cargo weight:"
        '
        'tbPassengerWeight
        '
        Me.tbPassengerWeight.Location = New System.Drawing.Point(139, 109)
        Me.tbPassengerWeight.MaxLength = 3
        Me.tbPassengerWeight.Name = "tbPassengerWeight"
        Me.tbPassengerWeight.ReadOnly = True
        Me.tbPassengerWeight.Size = New System.Drawing.Size(55, 20)
        Me.tbPassengerWeight.TabIndex = 0
        Me.tbPassengerWeight.TabStop = False
        Me.tbPassengerWeight.Text = "0"
        '
        'lblPassengerWeight
        '
        Me.lblPassengerWeight.AutoSize = True
        Me.lblPassengerWeight.Location = New System.Drawing.Point(6, 112)
        Me.lblPassengerWeight.Name = "lblPassengerWeight"
        Me.lblPassengerWeight.Size = New System.Drawing.Size(99, 13)
        Me.lblPassengerWeight.TabIndex = 2
        Me.lblPassengerWeight.Text = "Passengers weight:"
        '
        'tbPassengers
        '
        Me.tbPassengers.Location = New System.Drawing.Point(139, 81)
        Me.tbPassengers.MaxLength = 2
        Me.tbPassengers.Name = "tbPassengers"
        Me.tbPassengers.ReadOnly = True
        Me.tbPassengers.Size = New System.Drawing.Size(55, 20)
        Me.tbPassengers.TabIndex = 0
        Me.tbPassengers.TabStop = False
        Me.tbPassengers.Text = "0"
        '
        'lblNrPax
        '
        Me.lblNrPax.AutoSize = True
        Me.lblNrPax.Location = New System.Drawing.Point(6, 84)
        Me.lblNrPax.Name = "lblNrPax"
        Me.lblNrPax.Size = New System.Drawing.Size(116, 13)
        Me.lblNrPax.TabIndex = 0
        Me.lblNrPax.Text = "Number of passengers:"
        '
        'gbFuel
        '
        Me.gbFuel.Controls.Add(Me.TrackBarFuel)
        Me.gbFuel.Controls.Add(Me.tbMaxFuel)
        Me.gbFuel.Controls.Add(Me.tbCurrentFuel)
        Me.gbFuel.Controls.Add(Me.lblMaxFuel)
        Me.gbFuel.Controls.Add(Me.lblCurrentFuel)
        Me.gbFuel.Location = New System.Drawing.Point(795, 205)
        Me.gbFuel.Name = "gbFuel"
        Me.gbFuel.Size = New System.Drawing.Size(200, 172)
        Me.gbFuel.TabIndex = 3
        Me.gbFuel.TabStop = False
        Me.gbFuel.Text = "Fuel"
        '
        'TrackBarFuel
        '
        Me.TrackBarFuel.LargeChange = 1
        Me.TrackBarFuel.Location = New System.Drawing.Point(151, 13)
        Me.TrackBarFuel.Maximum = 862
        Me.TrackBarFuel.Name = "TrackBarFuel"
        Me.TrackBarFuel.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBarFuel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBarFuel.Size = New System.Drawing.Size(45, 147)
        Me.TrackBarFuel.TabIndex = 1
        Me.TrackBarFuel.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'tbMaxFuel
        '
        Me.tbMaxFuel.Location = New System.Drawing.Point(111, 143)
        Me.tbMaxFuel.Name = "tbMaxFuel"
        Me.tbMaxFuel.ReadOnly = True
        Me.tbMaxFuel.Size = New System.Drawing.Size(34, 20)
        Me.tbMaxFuel.TabIndex = 0
        Me.tbMaxFuel.TabStop = False
        Me.tbMaxFuel.Text = "862"
        '
        'tbCurrentFuel
        '
        Me.tbCurrentFuel.Location = New System.Drawing.Point(111, 16)
        Me.tbCurrentFuel.MaxLength = 5
        Me.tbCurrentFuel.Name = "tbCurrentFuel"
        Me.tbCurrentFuel.ReadOnly = True
        Me.tbCurrentFuel.Size = New System.Drawing.Size(34, 20)
        Me.tbCurrentFuel.TabIndex = 0
        Me.tbCurrentFuel.TabStop = False
        Me.tbCurrentFuel.Text = "0"
        '
        'lblMaxFuel
        '
        Me.lblMaxFuel.AutoSize = True
        Me.lblMaxFuel.Location = New System.Drawing.Point(6, 146)
        Me.lblMaxFuel.Name = "lblMaxFuel"
        Me.lblMaxFuel.Size = New System.Drawing.Size(74, 13)
        Me.lblMaxFuel.TabIndex = 1
        Me.lblMaxFuel.Text = "Maximum fuel:"
        '
        'lblCurrentFuel
        '
        Me.lblCurrentFuel.AutoSize = True
        Me.lblCurrentFuel.Location = New System.Drawing.Point(6, 19)
        Me.lblCurrentFuel.Name = "lblCurrentFuel"
        Me.lblCurrentFuel.Size = New System.Drawing.Size(64, 13)
        Me.lblCurrentFuel.TabIndex = 0
        Me.lblCurrentFuel.Text = "Current fuel:"
        '
        'gbWandB
        '
        Me.gbWandB.Controls.Add(Me.lblTrimSetting)
        Me.gbWandB.Controls.Add(Me.tbLoadedAircraftMAC)
        Me.gbWandB.Controls.Add(Me.tbEmptyAircraftMAC)
        Me.gbWandB.Controls.Add(Me.lblEmptyAircraftPercentMAC)
        Me.gbWandB.Controls.Add(Me.lbLoadedAircraftPercentMac)
        Me.gbWandB.Controls.Add(Me.tbTOW)
        Me.gbWandB.Controls.Add(Me.lblTakeOffWeight)
        Me.gbWandB.Controls.Add(Me.tbMTOW)
        Me.gbWandB.Controls.Add(Me.lblMaximalAllowedWeight)
        Me.gbWandB.Location = New System.Drawing.Point(795, 383)
        Me.gbWandB.Name = "gbWandB"
        Me.gbWandB.Size = New System.Drawing.Size(200, 172)
        Me.gbWandB.TabIndex = 4
        Me.gbWandB.TabStop = False
        Me.gbWandB.Text = "Weight && Balance"
        '
        'lblTrimSetting
        '
        Me.lblTrimSetting.AutoSize = True
        Me.lblTrimSetting.Location = New System.Drawing.Point(6, 140)
        Me.lblTrimSetting.Name = "lblTrimSetting"
        Me.lblTrimSetting.Size = New System.Drawing.Size(157, 13)
        Me.lblTrimSetting.TabIndex = 4
        Me.lblTrimSetting.Text = "Please first enter a few values..."
        '
        'tbLoadedAircraftMAC
        '
        Me.tbLoadedAircraftMAC.BackColor = System.Drawing.Color.Yellow
        Me.tbLoadedAircraftMAC.Location = New System.Drawing.Point(136, 109)
        Me.tbLoadedAircraftMAC.MaxLength = 5
        Me.tbLoadedAircraftMAC.Name = "tbLoadedAircraftMAC"
        Me.tbLoadedAircraftMAC.ReadOnly = True
        Me.tbLoadedAircraftMAC.Size = New System.Drawing.Size(60, 20)
        Me.tbLoadedAircraftMAC.TabIndex = 0
        Me.tbLoadedAircraftMAC.TabStop = False
        Me.tbLoadedAircraftMAC.Text = "0"
        '
        'tbEmptyAircraftMAC
        '
        Me.tbEmptyAircraftMAC.BackColor = System.Drawing.Color.Blue
        Me.tbEmptyAircraftMAC.ForeColor = System.Drawing.Color.White
        Me.tbEmptyAircraftMAC.Location = New System.Drawing.Point(136, 81)
        Me.tbEmptyAircraftMAC.MaxLength = 5
        Me.tbEmptyAircraftMAC.Name = "tbEmptyAircraftMAC"
        Me.tbEmptyAircraftMAC.ReadOnly = True
        Me.tbEmptyAircraftMAC.Size = New System.Drawing.Size(60, 20)
        Me.tbEmptyAircraftMAC.TabIndex = 0
        Me.tbEmptyAircraftMAC.TabStop = False
        Me.tbEmptyAircraftMAC.Text = "0"
        '
        'lblEmptyAircraftPercentMAC
        '
        Me.lblEmptyAircraftPercentMAC.AutoSize = True
        Me.lblEmptyAircraftPercentMAC.Location = New System.Drawing.Point(6, 84)
        Me.lblEmptyAircraftPercentMAC.Name = "lblEmptyAircraftPercentMAC"
        Me.lblEmptyAircraftPercentMAC.Size = New System.Drawing.Size(111, 13)
        Me.lblEmptyAircraftPercentMAC.TabIndex = 3
        Me.lblEmptyAircraftPercentMAC.Text = "Empty aircraft % MAC:"
        '
        'lbLoadedAircraftPercentMac
        '
        Me.lbLoadedAircraftPercentMac.AutoSize = True
        Me.lbLoadedAircraftPercentMac.Location = New System.Drawing.Point(6, 112)
        Me.lbLoadedAircraftPercentMac.Name = "lbLoadedAircraftPercentMac"
        Me.lbLoadedAircraftPercentMac.Size = New System.Drawing.Size(118, 13)
        Me.lbLoadedAircraftPercentMac.TabIndex = 2
        Me.lbLoadedAircraftPercentMac.Text = "Loaded aircraft % MAC:"
        '
        'tbTOW
        '
        Me.tbTOW.ForeColor = System.Drawing.Color.White
        Me.tbTOW.Location = New System.Drawing.Point(136, 53)
        Me.tbTOW.Name = "tbTOW"
        Me.tbTOW.ReadOnly = True
        Me.tbTOW.Size = New System.Drawing.Size(60, 20)
        Me.tbTOW.TabIndex = 0
        Me.tbTOW.TabStop = False
        Me.tbTOW.Text = "3300"
        Me.tbTOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTakeOffWeight
        '
        Me.lblTakeOffWeight.AutoSize = True
        Me.lblTakeOffWeight.Location = New System.Drawing.Point(6, 56)
        Me.lblTakeOffWeight.Name = "lblTakeOffWeight"
        Me.lblTakeOffWeight.Size = New System.Drawing.Size(84, 13)
        Me.lblTakeOffWeight.TabIndex = 1
        Me.lblTakeOffWeight.Text = "Take off weight:"
        '
        'tbMTOW
        '
        Me.tbMTOW.Location = New System.Drawing.Point(136, 25)
        Me.tbMTOW.Name = "tbMTOW"
        Me.tbMTOW.ReadOnly = True
        Me.tbMTOW.Size = New System.Drawing.Size(60, 20)
        Me.tbMTOW.TabIndex = 0
        Me.tbMTOW.TabStop = False
        Me.tbMTOW.Text = "5500"
        Me.tbMTOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMaximalAllowedWeight
        '
        Me.lblMaximalAllowedWeight.AutoSize = True
        Me.lblMaximalAllowedWeight.Location = New System.Drawing.Point(6, 28)
        Me.lblMaximalAllowedWeight.Name = "lblMaximalAllowedWeight"
        Me.lblMaximalAllowedWeight.Size = New System.Drawing.Size(121, 13)
        Me.lblMaximalAllowedWeight.TabIndex = 0
        Me.lblMaximalAllowedWeight.Text = "Maximal take off weight:"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(795, 559)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(200, 26)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Send to FSX"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'gbFlightInformations
        '
        Me.gbFlightInformations.Controls.Add(Me.lblCost)
        Me.gbFlightInformations.Controls.Add(Me.lblTime)
        Me.gbFlightInformations.Location = New System.Drawing.Point(12, 597)
        Me.gbFlightInformations.Name = "gbFlightInformations"
        Me.gbFlightInformations.Size = New System.Drawing.Size(983, 41)
        Me.gbFlightInformations.TabIndex = 5
        Me.gbFlightInformations.TabStop = False
        Me.gbFlightInformations.Text = "Additional Informations"
        '
        'lblCost
        '
        Me.lblCost.Location = New System.Drawing.Point(711, 16)
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Size = New System.Drawing.Size(261, 16)
        Me.lblCost.TabIndex = 2
        Me.lblCost.Text = "This flight would cost you around 0 Euros."
        Me.lblCost.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTime
        '
        Me.lblTime.Location = New System.Drawing.Point(9, 16)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(246, 16)
        Me.lblTime.TabIndex = 0
        Me.lblTime.Text = "The loaded fuel lasts for 0 minutes of flying."
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CurrencyToolStripMenuItem
        '
        Me.CurrencyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainMenuUSD, Me.MainMenuEUR})
        Me.CurrencyToolStripMenuItem.Name = "CurrencyToolStripMenuItem"
        Me.CurrencyToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CurrencyToolStripMenuItem.Text = "Currency"
        '
        'MainMenuUSD
        '
        Me.MainMenuUSD.Checked = True
        Me.MainMenuUSD.CheckOnClick = True
        Me.MainMenuUSD.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MainMenuUSD.Name = "MainMenuUSD"
        Me.MainMenuUSD.Size = New System.Drawing.Size(152, 22)
        Me.MainMenuUSD.Text = "US Dollar"
        '
        'MainMenuEUR
        '
        Me.MainMenuEUR.CheckOnClick = True
        Me.MainMenuEUR.Name = "MainMenuEUR"
        Me.MainMenuEUR.Size = New System.Drawing.Size(152, 22)
        Me.MainMenuEUR.Text = "Euro"
        '
        'BelnoBex_An2_LM_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1009, 645)
        Me.Controls.Add(Me.gbFlightInformations)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.gbWandB)
        Me.Controls.Add(Me.gbFuel)
        Me.Controls.Add(Me.gbPayload)
        Me.Controls.Add(Me.gbLM_1)
        Me.Controls.Add(Me.MainMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BelnoBex_An2_LM_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BelnoBex An-2 LoadManager"
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.gbLM_1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnlHider2.ResumeLayout(False)
        Me.pnlHider1.ResumeLayout(False)
        Me.gbPayload.ResumeLayout(False)
        Me.gbPayload.PerformLayout()
        CType(Me.tbCargoWeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFuel.ResumeLayout(False)
        Me.gbFuel.PerformLayout()
        CType(Me.TrackBarFuel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbWandB.ResumeLayout(False)
        Me.gbWandB.PerformLayout()
        Me.gbFlightInformations.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents MainMenu_File As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenu_Close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gbLM_1 As System.Windows.Forms.GroupBox
    Friend WithEvents gbPayload As System.Windows.Forms.GroupBox
    Friend WithEvents tbPassengers As System.Windows.Forms.TextBox
    Friend WithEvents lblNrPax As System.Windows.Forms.Label
    Friend WithEvents lblCargoWeight As System.Windows.Forms.Label
    Friend WithEvents tbPassengerWeight As System.Windows.Forms.TextBox
    Friend WithEvents lblPassengerWeight As System.Windows.Forms.Label
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenuKg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenuLBS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gbFuel As System.Windows.Forms.GroupBox
    Friend WithEvents TrackBarFuel As System.Windows.Forms.TrackBar
    Friend WithEvents tbMaxFuel As System.Windows.Forms.TextBox
    Friend WithEvents tbCurrentFuel As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxFuel As System.Windows.Forms.Label
    Friend WithEvents lblCurrentFuel As System.Windows.Forms.Label
    Friend WithEvents gbWandB As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents pnlSeat12 As System.Windows.Forms.Panel
    Friend WithEvents pnlSeat6 As System.Windows.Forms.Panel
    Friend WithEvents pnlSeat9 As System.Windows.Forms.Panel
    Friend WithEvents pnlSeat3 As System.Windows.Forms.Panel
    Friend WithEvents pnlSeat10 As System.Windows.Forms.Panel
    Friend WithEvents pnlSeat4 As System.Windows.Forms.Panel
    Friend WithEvents pnlSeat11 As System.Windows.Forms.Panel
    Friend WithEvents pnlSeat8 As System.Windows.Forms.Panel
    Friend WithEvents pnlSeat5 As System.Windows.Forms.Panel
    Friend WithEvents pnlSeat7 As System.Windows.Forms.Panel
    Friend WithEvents pnlSeat2 As System.Windows.Forms.Panel
    Friend WithEvents pnlSeat1 As System.Windows.Forms.Panel
    Friend WithEvents tbMTOW As System.Windows.Forms.TextBox
    Friend WithEvents lblMaximalAllowedWeight As System.Windows.Forms.Label
    Friend WithEvents tbTOW As System.Windows.Forms.TextBox
    Friend WithEvents lblTakeOffWeight As System.Windows.Forms.Label
    Friend WithEvents lbResults As System.Windows.Forms.ListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlPilot2 As System.Windows.Forms.Panel
    Friend WithEvents pnlPilot1 As System.Windows.Forms.Panel
    Friend WithEvents tbCrewWeight As System.Windows.Forms.TextBox
    Friend WithEvents lblCrewWeight As System.Windows.Forms.Label
    Friend WithEvents tbCrew As System.Windows.Forms.TextBox
    Friend WithEvents lblNrCrew As System.Windows.Forms.Label
    Friend WithEvents tbCargoWeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents AddPayloadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenuNoPayload As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenuRandomPayload As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbLoadedAircraftPercentMac As System.Windows.Forms.Label
    Friend WithEvents tbLoadedAircraftMAC As System.Windows.Forms.TextBox
    Friend WithEvents tbEmptyAircraftMAC As System.Windows.Forms.TextBox
    Friend WithEvents lblEmptyAircraftPercentMAC As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblTrimSetting As System.Windows.Forms.Label
    Friend WithEvents MainMenuFSUIPC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pgFuelLeft As System.Windows.Forms.ProgressBar
    Friend WithEvents pgFuelRight As System.Windows.Forms.ProgressBar
    Friend WithEvents pnlHider1 As System.Windows.Forms.Panel
    Friend WithEvents pnlHider2 As System.Windows.Forms.Panel
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlEmptyMAC As System.Windows.Forms.Panel
    Friend WithEvents pnlLoadedMAC As System.Windows.Forms.Panel
    Friend WithEvents MainMenuFSUIPCFSX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenuFSUIPCP3D As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gbFlightInformations As System.Windows.Forms.GroupBox
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents lblCost As System.Windows.Forms.Label
    Friend WithEvents CurrencyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenuUSD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenuEUR As System.Windows.Forms.ToolStripMenuItem

End Class
