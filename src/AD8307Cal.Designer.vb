<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AD8307Cal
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RunB = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.AD8307ConstNUD = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AD8307ScaleNUD = New System.Windows.Forms.NumericUpDown()
        Me.TestGroup = New System.Windows.Forms.GroupBox()
        Me.In2CntNUD = New System.Windows.Forms.NumericUpDown()
        Me.In1CntNUD = New System.Windows.Forms.NumericUpDown()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.In2dBNUD = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.In1dBNUD = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.mWVLab = New System.Windows.Forms.Label()
        Me.dBmLab = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PortNud = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.AvgNUD = New System.Windows.Forms.NumericUpDown()
        Me.TableLayoutPanel1.SuspendLayout
        Me.GroupBox1.SuspendLayout
        CType(Me.AD8307ConstNUD,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.AD8307ScaleNUD,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TestGroup.SuspendLayout
        CType(Me.In2CntNUD,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.In1CntNUD,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.In2dBNUD,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.In1dBNUD,System.ComponentModel.ISupportInitialize).BeginInit
        Me.GroupBox3.SuspendLayout
        Me.GroupBox4.SuspendLayout
        CType(Me.PortNud,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.AvgNUD,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(130, 307)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RunB)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.AD8307ConstNUD)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.AD8307ScaleNUD)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 73)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(264, 68)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Test Calibration Factors"
        '
        'RunB
        '
        Me.RunB.Location = New System.Drawing.Point(197, 34)
        Me.RunB.Name = "RunB"
        Me.RunB.Size = New System.Drawing.Size(56, 23)
        Me.RunB.TabIndex = 9
        Me.RunB.Text = "Run"
        Me.RunB.UseVisualStyleBackColor = true
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(115, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Constant"
        '
        'AD8307ConstNUD
        '
        Me.AD8307ConstNUD.DecimalPlaces = 5
        Me.AD8307ConstNUD.Location = New System.Drawing.Point(104, 37)
        Me.AD8307ConstNUD.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.AD8307ConstNUD.Name = "AD8307ConstNUD"
        Me.AD8307ConstNUD.Size = New System.Drawing.Size(73, 20)
        Me.AD8307ConstNUD.TabIndex = 7
        Me.AD8307ConstNUD.Value = New Decimal(New Integer() {880, 0, 0, -2147418112})
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(15, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Divisor"
        '
        'AD8307ScaleNUD
        '
        Me.AD8307ScaleNUD.DecimalPlaces = 5
        Me.AD8307ScaleNUD.Location = New System.Drawing.Point(9, 37)
        Me.AD8307ScaleNUD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AD8307ScaleNUD.Name = "AD8307ScaleNUD"
        Me.AD8307ScaleNUD.Size = New System.Drawing.Size(73, 20)
        Me.AD8307ScaleNUD.TabIndex = 5
        Me.AD8307ScaleNUD.Value = New Decimal(New Integer() {999023, 0, 0, 327680})
        '
        'TestGroup
        '
        Me.TestGroup.Controls.Add(Me.In2CntNUD)
        Me.TestGroup.Controls.Add(Me.In1CntNUD)
        Me.TestGroup.Controls.Add(Me.Button3)
        Me.TestGroup.Controls.Add(Me.Button2)
        Me.TestGroup.Controls.Add(Me.Button1)
        Me.TestGroup.Controls.Add(Me.Label4)
        Me.TestGroup.Controls.Add(Me.In2dBNUD)
        Me.TestGroup.Controls.Add(Me.Label3)
        Me.TestGroup.Controls.Add(Me.In1dBNUD)
        Me.TestGroup.Location = New System.Drawing.Point(12, 147)
        Me.TestGroup.Name = "TestGroup"
        Me.TestGroup.Size = New System.Drawing.Size(264, 98)
        Me.TestGroup.TabIndex = 6
        Me.TestGroup.TabStop = false
        Me.TestGroup.Text = "Test and Calibrate"
        '
        'In2CntNUD
        '
        Me.In2CntNUD.Location = New System.Drawing.Point(122, 66)
        Me.In2CntNUD.Maximum = New Decimal(New Integer() {65472, 0, 0, 0})
        Me.In2CntNUD.Name = "In2CntNUD"
        Me.In2CntNUD.Size = New System.Drawing.Size(65, 20)
        Me.In2CntNUD.TabIndex = 10
        Me.In2CntNUD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'In1CntNUD
        '
        Me.In1CntNUD.Location = New System.Drawing.Point(122, 40)
        Me.In1CntNUD.Maximum = New Decimal(New Integer() {65472, 0, 0, 0})
        Me.In1CntNUD.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.In1CntNUD.Name = "In1CntNUD"
        Me.In1CntNUD.Size = New System.Drawing.Size(65, 20)
        Me.In1CntNUD.TabIndex = 9
        Me.In1CntNUD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(202, 37)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(51, 49)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "Calc. Factors"
        Me.Button3.UseVisualStyleBackColor = true
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(71, 66)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(45, 20)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Get->"
        Me.Button2.UseVisualStyleBackColor = true
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(71, 40)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(45, 20)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Get->"
        Me.Button1.UseVisualStyleBackColor = true
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(122, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "A2D Count"
        '
        'In2dBNUD
        '
        Me.In2dBNUD.DecimalPlaces = 2
        Me.In2dBNUD.Location = New System.Drawing.Point(9, 66)
        Me.In2dBNUD.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.In2dBNUD.Name = "In2dBNUD"
        Me.In2dBNUD.Size = New System.Drawing.Size(56, 20)
        Me.In2dBNUD.TabIndex = 2
        Me.In2dBNUD.Value = New Decimal(New Integer() {60, 0, 0, -2147483648})
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(1, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "In Level (dBm)"
        '
        'In1dBNUD
        '
        Me.In1dBNUD.DecimalPlaces = 2
        Me.In1dBNUD.Location = New System.Drawing.Point(9, 40)
        Me.In1dBNUD.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.In1dBNUD.Name = "In1dBNUD"
        Me.In1dBNUD.Size = New System.Drawing.Size(56, 20)
        Me.In1dBNUD.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.mWVLab)
        Me.GroupBox3.Controls.Add(Me.dBmLab)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(260, 61)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "Current Calculated Reading"
        '
        'mWVLab
        '
        Me.mWVLab.AutoSize = true
        Me.mWVLab.Location = New System.Drawing.Point(12, 45)
        Me.mWVLab.Name = "mWVLab"
        Me.mWVLab.Size = New System.Drawing.Size(38, 13)
        Me.mWVLab.TabIndex = 1
        Me.mWVLab.Text = "mW/V"
        '
        'dBmLab
        '
        Me.dBmLab.AutoSize = true
        Me.dBmLab.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dBmLab.Location = New System.Drawing.Point(12, 16)
        Me.dBmLab.Name = "dBmLab"
        Me.dBmLab.Size = New System.Drawing.Size(52, 24)
        Me.dBmLab.TabIndex = 0
        Me.dBmLab.Text = "dBm"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.PortNud)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.AvgNUD)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 252)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(264, 49)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = "Common"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Location = New System.Drawing.Point(161, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Port"
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label6.Location = New System.Drawing.Point(3, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Average Over"
        '
        'PortNud
        '
        Me.PortNud.Location = New System.Drawing.Point(197, 14)
        Me.PortNud.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.PortNud.Name = "PortNud"
        Me.PortNud.Size = New System.Drawing.Size(56, 20)
        Me.PortNud.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Location = New System.Drawing.Point(8, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Average Over"
        '
        'AvgNUD
        '
        Me.AvgNUD.Location = New System.Drawing.Point(87, 14)
        Me.AvgNUD.Maximum = New Decimal(New Integer() {64, 0, 0, 0})
        Me.AvgNUD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AvgNUD.Name = "AvgNUD"
        Me.AvgNUD.Size = New System.Drawing.Size(56, 20)
        Me.AvgNUD.TabIndex = 9
        Me.AvgNUD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'AD8307Cal
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(288, 348)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.TestGroup)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "AD8307Cal"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AD8307 Calibration"
        Me.TableLayoutPanel1.ResumeLayout(false)
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        CType(Me.AD8307ConstNUD,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.AD8307ScaleNUD,System.ComponentModel.ISupportInitialize).EndInit
        Me.TestGroup.ResumeLayout(false)
        Me.TestGroup.PerformLayout
        CType(Me.In2CntNUD,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.In1CntNUD,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.In2dBNUD,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.In1dBNUD,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox4.PerformLayout
        CType(Me.PortNud,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.AvgNUD,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AD8307ConstNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AD8307ScaleNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents TestGroup As System.Windows.Forms.GroupBox
    Friend WithEvents In2CntNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents In1CntNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents In2dBNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents In1dBNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents mWVLab As System.Windows.Forms.Label
    Friend WithEvents dBmLab As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents AvgNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PortNud As System.Windows.Forms.NumericUpDown
    Friend WithEvents RunB As System.Windows.Forms.Button

End Class
