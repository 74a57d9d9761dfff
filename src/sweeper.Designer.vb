<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sweeper
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.CROScreen = New System.Windows.Forms.PictureBox
        Me.Trig = New System.Windows.Forms.GroupBox
        Me.SMB = New System.Windows.Forms.Button
        Me.SLedLab = New System.Windows.Forms.Label
        Me.GoBut = New System.Windows.Forms.Button
        Me.SingleRB = New System.Windows.Forms.RadioButton
        Me.ContinuousRB = New System.Windows.Forms.RadioButton
        Me.StrtBut = New System.Windows.Forms.Button
        Me.ExitBut = New System.Windows.Forms.Button
        Me.VLab8 = New System.Windows.Forms.Label
        Me.VLab0 = New System.Windows.Forms.Label
        Me.VLab4 = New System.Windows.Forms.Label
        Me.VertScaleLab = New System.Windows.Forms.Label
        Me.HorizScaleLab = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.StartFreqLab = New System.Windows.Forms.Label
        Me.StopFreqLab = New System.Windows.Forms.Label
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AD9850ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AD8307ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChannelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommsGB = New System.Windows.Forms.GroupBox
        Me.LabCTS = New System.Windows.Forms.Label
        Me.LabDSR = New System.Windows.Forms.Label
        Me.labCD = New System.Windows.Forms.Label
        Me.btnCom = New System.Windows.Forms.Button
        Me.LabLed = New System.Windows.Forms.Label
        Me.PortSelect = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.ddBaud = New System.Windows.Forms.ComboBox
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.FreqGB = New System.Windows.Forms.GroupBox
        Me.DefFreqB = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.FreqOffNUD = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.StepsNUD = New System.Windows.Forms.NumericUpDown
        Me.MinNUD = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.MaxNUD = New System.Windows.Forms.NumericUpDown
        Me.MiscGB = New System.Windows.Forms.GroupBox
        Me.TRateL = New System.Windows.Forms.Label
        Me.AD9851CB = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.A2DAvgNUD = New System.Windows.Forms.NumericUpDown
        Me.RefNUD = New System.Windows.Forms.NumericUpDown
        Me.C0Group = New System.Windows.Forms.GroupBox
        Me.Level0CB = New System.Windows.Forms.CheckBox
        Me.Export0B = New System.Windows.Forms.Button
        Me.Marker0CB = New System.Windows.Forms.CheckBox
        Me.Norm0CB = New System.Windows.Forms.CheckBox
        Me.Save0But = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.MyTimer = New System.Windows.Forms.Timer(Me.components)
        Me.P0NameLab = New System.Windows.Forms.Label
        Me.P1NameLab = New System.Windows.Forms.Label
        Me.P2NameLab = New System.Windows.Forms.Label
        Me.C1Group = New System.Windows.Forms.GroupBox
        Me.Level1CB = New System.Windows.Forms.CheckBox
        Me.Export1B = New System.Windows.Forms.Button
        Me.Marker1CB = New System.Windows.Forms.CheckBox
        Me.Norm1CB = New System.Windows.Forms.CheckBox
        Me.Save1But = New System.Windows.Forms.Button
        Me.C2Group = New System.Windows.Forms.GroupBox
        Me.Level2CB = New System.Windows.Forms.CheckBox
        Me.Export2B = New System.Windows.Forms.Button
        Me.Marker2CB = New System.Windows.Forms.CheckBox
        Me.Norm2CB = New System.Windows.Forms.CheckBox
        Me.Save2But = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.VLab7 = New System.Windows.Forms.Label
        Me.VLab6 = New System.Windows.Forms.Label
        Me.VLab5 = New System.Windows.Forms.Label
        Me.VLab3 = New System.Windows.Forms.Label
        Me.VLab2 = New System.Windows.Forms.Label
        Me.VLab1 = New System.Windows.Forms.Label
        Me.CrosshairLab = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        CType(Me.CROScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Trig.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.CommsGB.SuspendLayout()
        Me.FreqGB.SuspendLayout()
        CType(Me.FreqOffNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StepsNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MinNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaxNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MiscGB.SuspendLayout()
        CType(Me.A2DAvgNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RefNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C0Group.SuspendLayout()
        Me.C1Group.SuspendLayout()
        Me.C2Group.SuspendLayout()
        Me.SuspendLayout()
        '
        'CROScreen
        '
        Me.CROScreen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.CROScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CROScreen.Location = New System.Drawing.Point(53, 31)
        Me.CROScreen.Name = "CROScreen"
        Me.CROScreen.Size = New System.Drawing.Size(400, 320)
        Me.CROScreen.TabIndex = 0
        Me.CROScreen.TabStop = False
        '
        'Trig
        '
        Me.Trig.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Trig.Controls.Add(Me.SMB)
        Me.Trig.Controls.Add(Me.SLedLab)
        Me.Trig.Controls.Add(Me.GoBut)
        Me.Trig.Controls.Add(Me.SingleRB)
        Me.Trig.Controls.Add(Me.ContinuousRB)
        Me.Trig.Controls.Add(Me.StrtBut)
        Me.Trig.Location = New System.Drawing.Point(457, 260)
        Me.Trig.Name = "Trig"
        Me.Trig.Size = New System.Drawing.Size(114, 93)
        Me.Trig.TabIndex = 3
        Me.Trig.TabStop = False
        Me.Trig.Text = "Trigger"
        '
        'SMB
        '
        Me.SMB.BackColor = System.Drawing.SystemColors.ControlLight
        Me.SMB.Location = New System.Drawing.Point(63, 66)
        Me.SMB.Name = "SMB"
        Me.SMB.Size = New System.Drawing.Size(34, 21)
        Me.SMB.TabIndex = 6
        Me.SMB.Text = "SM"
        Me.SMB.UseVisualStyleBackColor = False
        '
        'SLedLab
        '
        Me.SLedLab.AutoSize = True
        Me.SLedLab.BackColor = System.Drawing.Color.Red
        Me.SLedLab.Location = New System.Drawing.Point(6, 62)
        Me.SLedLab.Name = "SLedLab"
        Me.SLedLab.Size = New System.Drawing.Size(46, 13)
        Me.SLedLab.TabIndex = 5
        Me.SLedLab.Text = "SWEEP"
        '
        'GoBut
        '
        Me.GoBut.Enabled = False
        Me.GoBut.Location = New System.Drawing.Point(63, 39)
        Me.GoBut.Name = "GoBut"
        Me.GoBut.Size = New System.Drawing.Size(49, 23)
        Me.GoBut.TabIndex = 2
        Me.GoBut.Text = "Sweep"
        Me.GoBut.UseVisualStyleBackColor = True
        '
        'SingleRB
        '
        Me.SingleRB.AutoSize = True
        Me.SingleRB.Location = New System.Drawing.Point(6, 42)
        Me.SingleRB.Name = "SingleRB"
        Me.SingleRB.Size = New System.Drawing.Size(54, 17)
        Me.SingleRB.TabIndex = 1
        Me.SingleRB.Text = "Single"
        Me.SingleRB.UseVisualStyleBackColor = True
        '
        'ContinuousRB
        '
        Me.ContinuousRB.AutoSize = True
        Me.ContinuousRB.Checked = True
        Me.ContinuousRB.Location = New System.Drawing.Point(6, 19)
        Me.ContinuousRB.Name = "ContinuousRB"
        Me.ContinuousRB.Size = New System.Drawing.Size(50, 17)
        Me.ContinuousRB.TabIndex = 0
        Me.ContinuousRB.TabStop = True
        Me.ContinuousRB.Text = "Cont."
        Me.ContinuousRB.UseVisualStyleBackColor = True
        '
        'StrtBut
        '
        Me.StrtBut.Location = New System.Drawing.Point(63, 13)
        Me.StrtBut.Name = "StrtBut"
        Me.StrtBut.Size = New System.Drawing.Size(49, 23)
        Me.StrtBut.TabIndex = 4
        Me.StrtBut.Text = "Start"
        Me.StrtBut.UseVisualStyleBackColor = True
        '
        'ExitBut
        '
        Me.ExitBut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExitBut.Location = New System.Drawing.Point(651, 370)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.Size = New System.Drawing.Size(75, 23)
        Me.ExitBut.TabIndex = 16
        Me.ExitBut.Text = "Exit"
        Me.ExitBut.UseVisualStyleBackColor = True
        '
        'VLab8
        '
        Me.VLab8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.VLab8.AutoSize = True
        Me.VLab8.Location = New System.Drawing.Point(25, 31)
        Me.VLab8.Name = "VLab8"
        Me.VLab8.Size = New System.Drawing.Size(19, 13)
        Me.VLab8.TabIndex = 17
        Me.VLab8.Text = "40"
        '
        'VLab0
        '
        Me.VLab0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.VLab0.AutoSize = True
        Me.VLab0.Location = New System.Drawing.Point(25, 338)
        Me.VLab0.Name = "VLab0"
        Me.VLab0.Size = New System.Drawing.Size(22, 13)
        Me.VLab0.TabIndex = 18
        Me.VLab0.Text = "-40"
        '
        'VLab4
        '
        Me.VLab4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.VLab4.AutoSize = True
        Me.VLab4.Location = New System.Drawing.Point(25, 183)
        Me.VLab4.Name = "VLab4"
        Me.VLab4.Size = New System.Drawing.Size(13, 13)
        Me.VLab4.TabIndex = 19
        Me.VLab4.Text = "0"
        '
        'VertScaleLab
        '
        Me.VertScaleLab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.VertScaleLab.AutoSize = True
        Me.VertScaleLab.Location = New System.Drawing.Point(2, 125)
        Me.VertScaleLab.Name = "VertScaleLab"
        Me.VertScaleLab.Size = New System.Drawing.Size(19, 13)
        Me.VertScaleLab.TabIndex = 20
        Me.VertScaleLab.Text = "10"
        '
        'HorizScaleLab
        '
        Me.HorizScaleLab.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.HorizScaleLab.AutoSize = True
        Me.HorizScaleLab.Location = New System.Drawing.Point(190, 354)
        Me.HorizScaleLab.Name = "HorizScaleLab"
        Me.HorizScaleLab.Size = New System.Drawing.Size(129, 13)
        Me.HorizScaleLab.TabIndex = 23
        Me.HorizScaleLab.Text = "3,000,000 Hz per Division"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(2, 138)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 13)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "dB."
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(177, 367)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 13)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Nominal Frequency (Hz)"
        '
        'StartFreqLab
        '
        Me.StartFreqLab.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StartFreqLab.AutoSize = True
        Me.StartFreqLab.Location = New System.Drawing.Point(50, 354)
        Me.StartFreqLab.Name = "StartFreqLab"
        Me.StartFreqLab.Size = New System.Drawing.Size(16, 13)
        Me.StartFreqLab.TabIndex = 27
        Me.StartFreqLab.Text = "0 "
        '
        'StopFreqLab
        '
        Me.StopFreqLab.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StopFreqLab.AutoSize = True
        Me.StopFreqLab.Location = New System.Drawing.Point(416, 354)
        Me.StopFreqLab.Name = "StopFreqLab"
        Me.StopFreqLab.Size = New System.Drawing.Size(61, 13)
        Me.StopFreqLab.TabIndex = 32
        Me.StopFreqLab.Text = "30,000,000"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(732, 24)
        Me.MenuStrip1.TabIndex = 34
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ConfigToolStripMenuItem
        '
        Me.ConfigToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AD9850ToolStripMenuItem, Me.AD8307ToolStripMenuItem, Me.ChannelsToolStripMenuItem})
        Me.ConfigToolStripMenuItem.Name = "ConfigToolStripMenuItem"
        Me.ConfigToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.ConfigToolStripMenuItem.Text = "&Config"
        '
        'AD9850ToolStripMenuItem
        '
        Me.AD9850ToolStripMenuItem.Name = "AD9850ToolStripMenuItem"
        Me.AD9850ToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.AD9850ToolStripMenuItem.Text = "A&D9850/51"
        '
        'AD8307ToolStripMenuItem
        '
        Me.AD8307ToolStripMenuItem.Name = "AD8307ToolStripMenuItem"
        Me.AD8307ToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.AD8307ToolStripMenuItem.Text = "&AD8307"
        '
        'ChannelsToolStripMenuItem
        '
        Me.ChannelsToolStripMenuItem.Name = "ChannelsToolStripMenuItem"
        Me.ChannelsToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ChannelsToolStripMenuItem.Text = "&Screen Options"
        '
        'CommsGB
        '
        Me.CommsGB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CommsGB.Controls.Add(Me.LabCTS)
        Me.CommsGB.Controls.Add(Me.LabDSR)
        Me.CommsGB.Controls.Add(Me.labCD)
        Me.CommsGB.Controls.Add(Me.btnCom)
        Me.CommsGB.Controls.Add(Me.LabLed)
        Me.CommsGB.Controls.Add(Me.PortSelect)
        Me.CommsGB.Controls.Add(Me.Label25)
        Me.CommsGB.Controls.Add(Me.Label24)
        Me.CommsGB.Controls.Add(Me.ddBaud)
        Me.CommsGB.Controls.Add(Me.btnRefresh)
        Me.CommsGB.Location = New System.Drawing.Point(577, 263)
        Me.CommsGB.Name = "CommsGB"
        Me.CommsGB.Size = New System.Drawing.Size(149, 101)
        Me.CommsGB.TabIndex = 35
        Me.CommsGB.TabStop = False
        Me.CommsGB.Text = "Com Port"
        '
        'LabCTS
        '
        Me.LabCTS.AutoSize = True
        Me.LabCTS.BackColor = System.Drawing.Color.GreenYellow
        Me.LabCTS.Location = New System.Drawing.Point(48, 29)
        Me.LabCTS.Name = "LabCTS"
        Me.LabCTS.Size = New System.Drawing.Size(28, 13)
        Me.LabCTS.TabIndex = 33
        Me.LabCTS.Text = "CTS"
        '
        'LabDSR
        '
        Me.LabDSR.AutoSize = True
        Me.LabDSR.BackColor = System.Drawing.Color.GreenYellow
        Me.LabDSR.Location = New System.Drawing.Point(20, 29)
        Me.LabDSR.Name = "LabDSR"
        Me.LabDSR.Size = New System.Drawing.Size(30, 13)
        Me.LabDSR.TabIndex = 32
        Me.LabDSR.Text = "DSR"
        '
        'labCD
        '
        Me.labCD.AutoSize = True
        Me.labCD.BackColor = System.Drawing.Color.GreenYellow
        Me.labCD.Location = New System.Drawing.Point(0, 29)
        Me.labCD.Name = "labCD"
        Me.labCD.Size = New System.Drawing.Size(22, 13)
        Me.labCD.TabIndex = 31
        Me.labCD.Text = "CD"
        '
        'btnCom
        '
        Me.btnCom.Location = New System.Drawing.Point(94, 16)
        Me.btnCom.Name = "btnCom"
        Me.btnCom.Size = New System.Drawing.Size(49, 23)
        Me.btnCom.TabIndex = 30
        Me.btnCom.Text = "Start"
        Me.btnCom.UseVisualStyleBackColor = True
        '
        'LabLed
        '
        Me.LabLed.AutoSize = True
        Me.LabLed.BackColor = System.Drawing.Color.Red
        Me.LabLed.Location = New System.Drawing.Point(0, 16)
        Me.LabLed.Name = "LabLed"
        Me.LabLed.Size = New System.Drawing.Size(77, 13)
        Me.LabLed.TabIndex = 29
        Me.LabLed.Text = " Connected     "
        '
        'PortSelect
        '
        Me.PortSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PortSelect.FormattingEnabled = True
        Me.PortSelect.Location = New System.Drawing.Point(32, 43)
        Me.PortSelect.Name = "PortSelect"
        Me.PortSelect.Size = New System.Drawing.Size(62, 21)
        Me.PortSelect.TabIndex = 3
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(0, 46)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(26, 13)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "Port"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(0, 71)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(32, 13)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "Baud"
        '
        'ddBaud
        '
        Me.ddBaud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddBaud.FormattingEnabled = True
        Me.ddBaud.Location = New System.Drawing.Point(32, 66)
        Me.ddBaud.Name = "ddBaud"
        Me.ddBaud.Size = New System.Drawing.Size(62, 21)
        Me.ddBaud.TabIndex = 5
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(100, 45)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(26, 21)
        Me.btnRefresh.TabIndex = 4
        Me.btnRefresh.Text = "..."
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'FreqGB
        '
        Me.FreqGB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FreqGB.Controls.Add(Me.DefFreqB)
        Me.FreqGB.Controls.Add(Me.Label11)
        Me.FreqGB.Controls.Add(Me.FreqOffNUD)
        Me.FreqGB.Controls.Add(Me.Label4)
        Me.FreqGB.Controls.Add(Me.StepsNUD)
        Me.FreqGB.Controls.Add(Me.MinNUD)
        Me.FreqGB.Controls.Add(Me.Label2)
        Me.FreqGB.Controls.Add(Me.Label1)
        Me.FreqGB.Controls.Add(Me.MaxNUD)
        Me.FreqGB.Location = New System.Drawing.Point(577, 163)
        Me.FreqGB.Name = "FreqGB"
        Me.FreqGB.Size = New System.Drawing.Size(149, 100)
        Me.FreqGB.TabIndex = 41
        Me.FreqGB.TabStop = False
        Me.FreqGB.Text = "Frequency (Hz)"
        '
        'DefFreqB
        '
        Me.DefFreqB.Location = New System.Drawing.Point(118, 74)
        Me.DefFreqB.Name = "DefFreqB"
        Me.DefFreqB.Size = New System.Drawing.Size(24, 20)
        Me.DefFreqB.TabIndex = 38
        Me.DefFreqB.Text = "D"
        Me.DefFreqB.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 13)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "RF offset"
        '
        'FreqOffNUD
        '
        Me.FreqOffNUD.Increment = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.FreqOffNUD.Location = New System.Drawing.Point(51, 53)
        Me.FreqOffNUD.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.FreqOffNUD.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.FreqOffNUD.Name = "FreqOffNUD"
        Me.FreqOffNUD.Size = New System.Drawing.Size(73, 20)
        Me.FreqOffNUD.TabIndex = 36
        Me.FreqOffNUD.ThousandsSeparator = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(2, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Steps"
        '
        'StepsNUD
        '
        Me.StepsNUD.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.StepsNUD.Location = New System.Drawing.Point(51, 74)
        Me.StepsNUD.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.StepsNUD.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.StepsNUD.Name = "StepsNUD"
        Me.StepsNUD.Size = New System.Drawing.Size(50, 20)
        Me.StepsNUD.TabIndex = 34
        Me.StepsNUD.ThousandsSeparator = True
        Me.StepsNUD.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'MinNUD
        '
        Me.MinNUD.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.MinNUD.Location = New System.Drawing.Point(50, 14)
        Me.MinNUD.Maximum = New Decimal(New Integer() {60000000, 0, 0, 0})
        Me.MinNUD.Name = "MinNUD"
        Me.MinNUD.Size = New System.Drawing.Size(74, 20)
        Me.MinNUD.TabIndex = 33
        Me.MinNUD.ThousandsSeparator = True
        Me.MinNUD.Value = New Decimal(New Integer() {1000000, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "To (IF)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "From (IF)"
        '
        'MaxNUD
        '
        Me.MaxNUD.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.MaxNUD.Location = New System.Drawing.Point(51, 33)
        Me.MaxNUD.Maximum = New Decimal(New Integer() {80000000, 0, 0, 0})
        Me.MaxNUD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.MaxNUD.Name = "MaxNUD"
        Me.MaxNUD.Size = New System.Drawing.Size(74, 20)
        Me.MaxNUD.TabIndex = 30
        Me.MaxNUD.ThousandsSeparator = True
        Me.MaxNUD.Value = New Decimal(New Integer() {30000000, 0, 0, 0})
        '
        'MiscGB
        '
        Me.MiscGB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MiscGB.Controls.Add(Me.TRateL)
        Me.MiscGB.Controls.Add(Me.AD9851CB)
        Me.MiscGB.Controls.Add(Me.Label13)
        Me.MiscGB.Controls.Add(Me.Label3)
        Me.MiscGB.Controls.Add(Me.A2DAvgNUD)
        Me.MiscGB.Controls.Add(Me.RefNUD)
        Me.MiscGB.Location = New System.Drawing.Point(459, 163)
        Me.MiscGB.Name = "MiscGB"
        Me.MiscGB.Size = New System.Drawing.Size(112, 100)
        Me.MiscGB.TabIndex = 43
        Me.MiscGB.TabStop = False
        Me.MiscGB.Text = "Misc."
        '
        'TRateL
        '
        Me.TRateL.AutoSize = True
        Me.TRateL.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.TRateL.Location = New System.Drawing.Point(4, 80)
        Me.TRateL.Name = "TRateL"
        Me.TRateL.Size = New System.Drawing.Size(10, 13)
        Me.TRateL.TabIndex = 44
        Me.TRateL.Text = "-"
        '
        'AD9851CB
        '
        Me.AD9851CB.AutoSize = True
        Me.AD9851CB.Location = New System.Drawing.Point(30, 11)
        Me.AD9851CB.Name = "AD9851CB"
        Me.AD9851CB.Size = New System.Drawing.Size(65, 17)
        Me.AD9851CB.TabIndex = 43
        Me.AD9851CB.Text = "AD9851"
        Me.AD9851CB.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(1, 56)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 13)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "Refresh"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(1, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "A2D Avg."
        '
        'A2DAvgNUD
        '
        Me.A2DAvgNUD.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.A2DAvgNUD.Location = New System.Drawing.Point(59, 29)
        Me.A2DAvgNUD.Maximum = New Decimal(New Integer() {64, 0, 0, 0})
        Me.A2DAvgNUD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.A2DAvgNUD.Name = "A2DAvgNUD"
        Me.A2DAvgNUD.Size = New System.Drawing.Size(40, 20)
        Me.A2DAvgNUD.TabIndex = 41
        Me.A2DAvgNUD.ThousandsSeparator = True
        Me.A2DAvgNUD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'RefNUD
        '
        Me.RefNUD.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.RefNUD.Location = New System.Drawing.Point(59, 54)
        Me.RefNUD.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.RefNUD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.RefNUD.Name = "RefNUD"
        Me.RefNUD.Size = New System.Drawing.Size(40, 20)
        Me.RefNUD.TabIndex = 39
        Me.RefNUD.ThousandsSeparator = True
        Me.RefNUD.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'C0Group
        '
        Me.C0Group.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C0Group.Controls.Add(Me.Level0CB)
        Me.C0Group.Controls.Add(Me.Export0B)
        Me.C0Group.Controls.Add(Me.Marker0CB)
        Me.C0Group.Controls.Add(Me.Norm0CB)
        Me.C0Group.Controls.Add(Me.Save0But)
        Me.C0Group.Location = New System.Drawing.Point(459, 31)
        Me.C0Group.Name = "C0Group"
        Me.C0Group.Size = New System.Drawing.Size(79, 133)
        Me.C0Group.TabIndex = 44
        Me.C0Group.TabStop = False
        Me.C0Group.Text = "Channel 0"
        '
        'Level0CB
        '
        Me.Level0CB.AutoSize = True
        Me.Level0CB.Location = New System.Drawing.Point(6, 67)
        Me.Level0CB.Name = "Level0CB"
        Me.Level0CB.Size = New System.Drawing.Size(52, 17)
        Me.Level0CB.TabIndex = 20
        Me.Level0CB.Text = "Level"
        Me.Level0CB.UseVisualStyleBackColor = True
        '
        'Export0B
        '
        Me.Export0B.Location = New System.Drawing.Point(6, 107)
        Me.Export0B.Name = "Export0B"
        Me.Export0B.Size = New System.Drawing.Size(66, 23)
        Me.Export0B.TabIndex = 19
        Me.Export0B.Text = "Export"
        Me.Export0B.UseVisualStyleBackColor = True
        '
        'Marker0CB
        '
        Me.Marker0CB.AutoSize = True
        Me.Marker0CB.Location = New System.Drawing.Point(6, 90)
        Me.Marker0CB.Name = "Marker0CB"
        Me.Marker0CB.Size = New System.Drawing.Size(64, 17)
        Me.Marker0CB.TabIndex = 18
        Me.Marker0CB.Text = "Markers"
        Me.Marker0CB.UseVisualStyleBackColor = True
        '
        'Norm0CB
        '
        Me.Norm0CB.AutoSize = True
        Me.Norm0CB.Location = New System.Drawing.Point(6, 46)
        Me.Norm0CB.Name = "Norm0CB"
        Me.Norm0CB.Size = New System.Drawing.Size(72, 17)
        Me.Norm0CB.TabIndex = 16
        Me.Norm0CB.Text = "Normalize"
        Me.Norm0CB.UseVisualStyleBackColor = True
        '
        'Save0But
        '
        Me.Save0But.Location = New System.Drawing.Point(6, 19)
        Me.Save0But.Name = "Save0But"
        Me.Save0But.Size = New System.Drawing.Size(51, 23)
        Me.Save0But.TabIndex = 4
        Me.Save0But.Text = "Store"
        Me.Save0But.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(0, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = "Level"
        '
        'MyTimer
        '
        Me.MyTimer.Enabled = True
        Me.MyTimer.Interval = 1000
        '
        'P0NameLab
        '
        Me.P0NameLab.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.P0NameLab.AutoSize = True
        Me.P0NameLab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P0NameLab.Location = New System.Drawing.Point(208, 380)
        Me.P0NameLab.Name = "P0NameLab"
        Me.P0NameLab.Size = New System.Drawing.Size(60, 15)
        Me.P0NameLab.TabIndex = 47
        Me.P0NameLab.Text = "Channel 0 "
        Me.P0NameLab.UseCompatibleTextRendering = True
        '
        'P1NameLab
        '
        Me.P1NameLab.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.P1NameLab.AutoSize = True
        Me.P1NameLab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P1NameLab.Location = New System.Drawing.Point(303, 380)
        Me.P1NameLab.Name = "P1NameLab"
        Me.P1NameLab.Size = New System.Drawing.Size(60, 15)
        Me.P1NameLab.TabIndex = 48
        Me.P1NameLab.Text = "Channel 1 "
        Me.P1NameLab.UseCompatibleTextRendering = True
        '
        'P2NameLab
        '
        Me.P2NameLab.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.P2NameLab.AutoSize = True
        Me.P2NameLab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P2NameLab.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.P2NameLab.Location = New System.Drawing.Point(396, 380)
        Me.P2NameLab.Name = "P2NameLab"
        Me.P2NameLab.Size = New System.Drawing.Size(57, 15)
        Me.P2NameLab.TabIndex = 49
        Me.P2NameLab.Text = "Channel 2"
        Me.P2NameLab.UseCompatibleTextRendering = True
        '
        'C1Group
        '
        Me.C1Group.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1Group.Controls.Add(Me.Level1CB)
        Me.C1Group.Controls.Add(Me.Export1B)
        Me.C1Group.Controls.Add(Me.Marker1CB)
        Me.C1Group.Controls.Add(Me.Norm1CB)
        Me.C1Group.Controls.Add(Me.Save1But)
        Me.C1Group.Location = New System.Drawing.Point(551, 31)
        Me.C1Group.Name = "C1Group"
        Me.C1Group.Size = New System.Drawing.Size(79, 133)
        Me.C1Group.TabIndex = 50
        Me.C1Group.TabStop = False
        Me.C1Group.Text = "Channel 1"
        '
        'Level1CB
        '
        Me.Level1CB.AutoSize = True
        Me.Level1CB.Location = New System.Drawing.Point(6, 67)
        Me.Level1CB.Name = "Level1CB"
        Me.Level1CB.Size = New System.Drawing.Size(52, 17)
        Me.Level1CB.TabIndex = 21
        Me.Level1CB.Text = "Level"
        Me.Level1CB.UseVisualStyleBackColor = True
        '
        'Export1B
        '
        Me.Export1B.Location = New System.Drawing.Point(6, 107)
        Me.Export1B.Name = "Export1B"
        Me.Export1B.Size = New System.Drawing.Size(66, 23)
        Me.Export1B.TabIndex = 20
        Me.Export1B.Text = "Export"
        Me.Export1B.UseVisualStyleBackColor = True
        '
        'Marker1CB
        '
        Me.Marker1CB.AutoSize = True
        Me.Marker1CB.Location = New System.Drawing.Point(6, 90)
        Me.Marker1CB.Name = "Marker1CB"
        Me.Marker1CB.Size = New System.Drawing.Size(64, 17)
        Me.Marker1CB.TabIndex = 18
        Me.Marker1CB.Text = "Markers"
        Me.Marker1CB.UseVisualStyleBackColor = True
        '
        'Norm1CB
        '
        Me.Norm1CB.AutoSize = True
        Me.Norm1CB.Location = New System.Drawing.Point(6, 46)
        Me.Norm1CB.Name = "Norm1CB"
        Me.Norm1CB.Size = New System.Drawing.Size(72, 17)
        Me.Norm1CB.TabIndex = 16
        Me.Norm1CB.Text = "Normalize"
        Me.Norm1CB.UseVisualStyleBackColor = True
        '
        'Save1But
        '
        Me.Save1But.Location = New System.Drawing.Point(6, 19)
        Me.Save1But.Name = "Save1But"
        Me.Save1But.Size = New System.Drawing.Size(51, 23)
        Me.Save1But.TabIndex = 4
        Me.Save1But.Text = "Store"
        Me.Save1But.UseVisualStyleBackColor = True
        '
        'C2Group
        '
        Me.C2Group.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C2Group.BackColor = System.Drawing.SystemColors.Control
        Me.C2Group.Controls.Add(Me.Level2CB)
        Me.C2Group.Controls.Add(Me.Export2B)
        Me.C2Group.Controls.Add(Me.Marker2CB)
        Me.C2Group.Controls.Add(Me.Norm2CB)
        Me.C2Group.Controls.Add(Me.Save2But)
        Me.C2Group.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C2Group.Location = New System.Drawing.Point(636, 31)
        Me.C2Group.Name = "C2Group"
        Me.C2Group.Size = New System.Drawing.Size(84, 133)
        Me.C2Group.TabIndex = 51
        Me.C2Group.TabStop = False
        Me.C2Group.Text = "Channel 2"
        '
        'Level2CB
        '
        Me.Level2CB.AutoSize = True
        Me.Level2CB.Location = New System.Drawing.Point(6, 67)
        Me.Level2CB.Name = "Level2CB"
        Me.Level2CB.Size = New System.Drawing.Size(52, 17)
        Me.Level2CB.TabIndex = 21
        Me.Level2CB.Text = "Level"
        Me.Level2CB.UseVisualStyleBackColor = True
        '
        'Export2B
        '
        Me.Export2B.Location = New System.Drawing.Point(6, 107)
        Me.Export2B.Name = "Export2B"
        Me.Export2B.Size = New System.Drawing.Size(66, 23)
        Me.Export2B.TabIndex = 20
        Me.Export2B.Text = "Export"
        Me.Export2B.UseVisualStyleBackColor = True
        '
        'Marker2CB
        '
        Me.Marker2CB.AutoSize = True
        Me.Marker2CB.Location = New System.Drawing.Point(6, 90)
        Me.Marker2CB.Name = "Marker2CB"
        Me.Marker2CB.Size = New System.Drawing.Size(64, 17)
        Me.Marker2CB.TabIndex = 18
        Me.Marker2CB.Text = "Markers"
        Me.Marker2CB.UseVisualStyleBackColor = True
        '
        'Norm2CB
        '
        Me.Norm2CB.AutoSize = True
        Me.Norm2CB.Location = New System.Drawing.Point(6, 46)
        Me.Norm2CB.Name = "Norm2CB"
        Me.Norm2CB.Size = New System.Drawing.Size(72, 17)
        Me.Norm2CB.TabIndex = 16
        Me.Norm2CB.Text = "Normalize"
        Me.Norm2CB.UseVisualStyleBackColor = True
        '
        'Save2But
        '
        Me.Save2But.Location = New System.Drawing.Point(6, 19)
        Me.Save2But.Name = "Save2But"
        Me.Save2But.Size = New System.Drawing.Size(51, 23)
        Me.Save2But.TabIndex = 4
        Me.Save2But.Text = "Store"
        Me.Save2But.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(2, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "/ Div"
        '
        'VLab7
        '
        Me.VLab7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.VLab7.AutoSize = True
        Me.VLab7.Location = New System.Drawing.Point(25, 60)
        Me.VLab7.Name = "VLab7"
        Me.VLab7.Size = New System.Drawing.Size(19, 13)
        Me.VLab7.TabIndex = 53
        Me.VLab7.Text = "30"
        '
        'VLab6
        '
        Me.VLab6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.VLab6.AutoSize = True
        Me.VLab6.Location = New System.Drawing.Point(25, 86)
        Me.VLab6.Name = "VLab6"
        Me.VLab6.Size = New System.Drawing.Size(19, 13)
        Me.VLab6.TabIndex = 54
        Me.VLab6.Text = "20"
        '
        'VLab5
        '
        Me.VLab5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.VLab5.AutoSize = True
        Me.VLab5.Location = New System.Drawing.Point(25, 125)
        Me.VLab5.Name = "VLab5"
        Me.VLab5.Size = New System.Drawing.Size(19, 13)
        Me.VLab5.TabIndex = 55
        Me.VLab5.Text = "10"
        '
        'VLab3
        '
        Me.VLab3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.VLab3.AutoSize = True
        Me.VLab3.Location = New System.Drawing.Point(25, 224)
        Me.VLab3.Name = "VLab3"
        Me.VLab3.Size = New System.Drawing.Size(22, 13)
        Me.VLab3.TabIndex = 56
        Me.VLab3.Text = "-10"
        '
        'VLab2
        '
        Me.VLab2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.VLab2.AutoSize = True
        Me.VLab2.Location = New System.Drawing.Point(25, 260)
        Me.VLab2.Name = "VLab2"
        Me.VLab2.Size = New System.Drawing.Size(22, 13)
        Me.VLab2.TabIndex = 57
        Me.VLab2.Text = "-20"
        '
        'VLab1
        '
        Me.VLab1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.VLab1.AutoSize = True
        Me.VLab1.Location = New System.Drawing.Point(25, 298)
        Me.VLab1.Name = "VLab1"
        Me.VLab1.Size = New System.Drawing.Size(22, 13)
        Me.VLab1.TabIndex = 58
        Me.VLab1.Text = "-30"
        '
        'CrosshairLab
        '
        Me.CrosshairLab.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.CrosshairLab.AutoSize = True
        Me.CrosshairLab.Location = New System.Drawing.Point(12, 380)
        Me.CrosshairLab.Name = "CrosshairLab"
        Me.CrosshairLab.Size = New System.Drawing.Size(0, 13)
        Me.CrosshairLab.TabIndex = 59
        '
        'sweeper
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(732, 401)
        Me.Controls.Add(Me.CrosshairLab)
        Me.Controls.Add(Me.VLab1)
        Me.Controls.Add(Me.VLab2)
        Me.Controls.Add(Me.VLab3)
        Me.Controls.Add(Me.VLab5)
        Me.Controls.Add(Me.VLab6)
        Me.Controls.Add(Me.VLab7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.C2Group)
        Me.Controls.Add(Me.C1Group)
        Me.Controls.Add(Me.P2NameLab)
        Me.Controls.Add(Me.P1NameLab)
        Me.Controls.Add(Me.P0NameLab)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.C0Group)
        Me.Controls.Add(Me.MiscGB)
        Me.Controls.Add(Me.FreqGB)
        Me.Controls.Add(Me.CommsGB)
        Me.Controls.Add(Me.StopFreqLab)
        Me.Controls.Add(Me.StartFreqLab)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.HorizScaleLab)
        Me.Controls.Add(Me.VertScaleLab)
        Me.Controls.Add(Me.VLab4)
        Me.Controls.Add(Me.VLab0)
        Me.Controls.Add(Me.VLab8)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Trig)
        Me.Controls.Add(Me.CROScreen)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(748, 440)
        Me.Name = "sweeper"
        Me.Text = "MELRATRA Sweeper"
        CType(Me.CROScreen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Trig.ResumeLayout(False)
        Me.Trig.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.CommsGB.ResumeLayout(False)
        Me.CommsGB.PerformLayout()
        Me.FreqGB.ResumeLayout(False)
        Me.FreqGB.PerformLayout()
        CType(Me.FreqOffNUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StepsNUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MinNUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaxNUD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MiscGB.ResumeLayout(False)
        Me.MiscGB.PerformLayout()
        CType(Me.A2DAvgNUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RefNUD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C0Group.ResumeLayout(False)
        Me.C0Group.PerformLayout()
        Me.C1Group.ResumeLayout(False)
        Me.C1Group.PerformLayout()
        Me.C2Group.ResumeLayout(False)
        Me.C2Group.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CROScreen As System.Windows.Forms.PictureBox
    Friend WithEvents Trig As System.Windows.Forms.GroupBox
    Friend WithEvents GoBut As System.Windows.Forms.Button
    Friend WithEvents SingleRB As System.Windows.Forms.RadioButton
    Friend WithEvents ContinuousRB As System.Windows.Forms.RadioButton
    Friend WithEvents ExitBut As System.Windows.Forms.Button
    Friend WithEvents VLab8 As System.Windows.Forms.Label
    Friend WithEvents VLab0 As System.Windows.Forms.Label
    Friend WithEvents VLab4 As System.Windows.Forms.Label
    Friend WithEvents VertScaleLab As System.Windows.Forms.Label
    Friend WithEvents HorizScaleLab As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents StartFreqLab As System.Windows.Forms.Label
    Friend WithEvents StopFreqLab As System.Windows.Forms.Label
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ConfigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AD9850ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommsGB As System.Windows.Forms.GroupBox
    Friend WithEvents LabCTS As System.Windows.Forms.Label
    Friend WithEvents LabDSR As System.Windows.Forms.Label
    Friend WithEvents labCD As System.Windows.Forms.Label
    Friend WithEvents btnCom As System.Windows.Forms.Button
    Friend WithEvents LabLed As System.Windows.Forms.Label
    Friend WithEvents PortSelect As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ddBaud As System.Windows.Forms.ComboBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents StrtBut As System.Windows.Forms.Button
    Friend WithEvents FreqGB As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents FreqOffNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents StepsNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents MinNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MaxNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents MiscGB As System.Windows.Forms.GroupBox
    Friend WithEvents RefNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents C0Group As System.Windows.Forms.GroupBox
    Friend WithEvents Norm0CB As System.Windows.Forms.CheckBox
    Friend WithEvents Save0But As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents SLedLab As System.Windows.Forms.Label
    Friend WithEvents MyTimer As System.Windows.Forms.Timer
    Friend WithEvents AD8307ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents A2DAvgNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Marker0CB As System.Windows.Forms.CheckBox
    Friend WithEvents AD9851CB As System.Windows.Forms.CheckBox
    Friend WithEvents ChannelsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents P0NameLab As System.Windows.Forms.Label
    Friend WithEvents P1NameLab As System.Windows.Forms.Label
    Friend WithEvents P2NameLab As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents C1Group As System.Windows.Forms.GroupBox
    Friend WithEvents Marker1CB As System.Windows.Forms.CheckBox
    Friend WithEvents Norm1CB As System.Windows.Forms.CheckBox
    Friend WithEvents Save1But As System.Windows.Forms.Button
    Friend WithEvents C2Group As System.Windows.Forms.GroupBox
    Friend WithEvents Marker2CB As System.Windows.Forms.CheckBox
    Friend WithEvents Norm2CB As System.Windows.Forms.CheckBox
    Friend WithEvents Save2But As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents VLab7 As System.Windows.Forms.Label
    Friend WithEvents VLab6 As System.Windows.Forms.Label
    Friend WithEvents VLab5 As System.Windows.Forms.Label
    Friend WithEvents VLab3 As System.Windows.Forms.Label
    Friend WithEvents VLab2 As System.Windows.Forms.Label
    Friend WithEvents VLab1 As System.Windows.Forms.Label
    Friend WithEvents DefFreqB As System.Windows.Forms.Button
    Friend WithEvents CrosshairLab As System.Windows.Forms.Label
    Friend WithEvents Export0B As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Export1B As System.Windows.Forms.Button
    Friend WithEvents Export2B As System.Windows.Forms.Button
    Friend WithEvents Level0CB As System.Windows.Forms.CheckBox
    Friend WithEvents Level1CB As System.Windows.Forms.CheckBox
    Friend WithEvents Level2CB As System.Windows.Forms.CheckBox
    Friend WithEvents TRateL As System.Windows.Forms.Label
    Friend WithEvents SMB As System.Windows.Forms.Button

End Class
