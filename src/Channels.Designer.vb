<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Channels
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
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Port1ColorB = New System.Windows.Forms.Button()
        Me.Port2ColorB = New System.Windows.Forms.Button()
        Me.Port0ColorB = New System.Windows.Forms.Button()
        Me.Port0CB = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Port1CB = New System.Windows.Forms.CheckBox()
        Me.Port2CB = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.P0NameTB = New System.Windows.Forms.TextBox()
        Me.P1NameTB = New System.Windows.Forms.TextBox()
        Me.P2NameTB = New System.Windows.Forms.TextBox()
        Me.ScreenColorB = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MarkColorB = New System.Windows.Forms.Button()
        Me.GratColorB = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LScaleNUD = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LevOffNUD = New System.Windows.Forms.NumericUpDown()
        Me.VSWRCB = New System.Windows.Forms.CheckBox()
        Me.LevelRef0RB = New System.Windows.Forms.RadioButton()
        Me.LevelRef1RB = New System.Windows.Forms.RadioButton()
        Me.LevelRef2RB = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Off0NUD = New System.Windows.Forms.NumericUpDown()
        Me.Off1NUD = New System.Windows.Forms.NumericUpDown()
        Me.Off2NUD = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.LScaleNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LevOffNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Off0NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Off1NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Off2NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(286, 223)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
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
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Item ( Enable)"
        '
        'Port1ColorB
        '
        Me.Port1ColorB.Location = New System.Drawing.Point(112, 64)
        Me.Port1ColorB.Name = "Port1ColorB"
        Me.Port1ColorB.Size = New System.Drawing.Size(75, 23)
        Me.Port1ColorB.TabIndex = 16
        Me.Port1ColorB.Text = "Select..."
        Me.Port1ColorB.UseVisualStyleBackColor = True
        '
        'Port2ColorB
        '
        Me.Port2ColorB.Location = New System.Drawing.Point(112, 90)
        Me.Port2ColorB.Name = "Port2ColorB"
        Me.Port2ColorB.Size = New System.Drawing.Size(75, 23)
        Me.Port2ColorB.TabIndex = 17
        Me.Port2ColorB.Text = "Select..."
        Me.Port2ColorB.UseVisualStyleBackColor = True
        '
        'Port0ColorB
        '
        Me.Port0ColorB.Location = New System.Drawing.Point(112, 35)
        Me.Port0ColorB.Name = "Port0ColorB"
        Me.Port0ColorB.Size = New System.Drawing.Size(75, 23)
        Me.Port0ColorB.TabIndex = 18
        Me.Port0ColorB.Text = "Select..."
        Me.Port0ColorB.UseVisualStyleBackColor = True
        '
        'Port0CB
        '
        Me.Port0CB.AutoSize = True
        Me.Port0CB.Checked = True
        Me.Port0CB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Port0CB.Location = New System.Drawing.Point(28, 39)
        Me.Port0CB.Name = "Port0CB"
        Me.Port0CB.Size = New System.Drawing.Size(44, 17)
        Me.Port0CB.TabIndex = 19
        Me.Port0CB.Text = "In 0"
        Me.Port0CB.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(127, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Line Colour"
        '
        'Port1CB
        '
        Me.Port1CB.AutoSize = True
        Me.Port1CB.Location = New System.Drawing.Point(28, 68)
        Me.Port1CB.Name = "Port1CB"
        Me.Port1CB.Size = New System.Drawing.Size(44, 17)
        Me.Port1CB.TabIndex = 21
        Me.Port1CB.Text = "In 1"
        Me.Port1CB.UseVisualStyleBackColor = True
        '
        'Port2CB
        '
        Me.Port2CB.AutoSize = True
        Me.Port2CB.Location = New System.Drawing.Point(28, 94)
        Me.Port2CB.Name = "Port2CB"
        Me.Port2CB.Size = New System.Drawing.Size(44, 17)
        Me.Port2CB.TabIndex = 22
        Me.Port2CB.Text = "In 2"
        Me.Port2CB.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(239, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Name"
        '
        'P0NameTB
        '
        Me.P0NameTB.Location = New System.Drawing.Point(207, 37)
        Me.P0NameTB.Name = "P0NameTB"
        Me.P0NameTB.Size = New System.Drawing.Size(126, 20)
        Me.P0NameTB.TabIndex = 24
        '
        'P1NameTB
        '
        Me.P1NameTB.Location = New System.Drawing.Point(207, 65)
        Me.P1NameTB.Name = "P1NameTB"
        Me.P1NameTB.Size = New System.Drawing.Size(126, 20)
        Me.P1NameTB.TabIndex = 25
        '
        'P2NameTB
        '
        Me.P2NameTB.Location = New System.Drawing.Point(207, 91)
        Me.P2NameTB.Name = "P2NameTB"
        Me.P2NameTB.Size = New System.Drawing.Size(126, 20)
        Me.P2NameTB.TabIndex = 26
        '
        'ScreenColorB
        '
        Me.ScreenColorB.Location = New System.Drawing.Point(112, 132)
        Me.ScreenColorB.Name = "ScreenColorB"
        Me.ScreenColorB.Size = New System.Drawing.Size(75, 23)
        Me.ScreenColorB.TabIndex = 27
        Me.ScreenColorB.Text = "Select..."
        Me.ScreenColorB.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 137)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Screen Background"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 196)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Markers"
        '
        'MarkColorB
        '
        Me.MarkColorB.Location = New System.Drawing.Point(112, 191)
        Me.MarkColorB.Name = "MarkColorB"
        Me.MarkColorB.Size = New System.Drawing.Size(75, 23)
        Me.MarkColorB.TabIndex = 29
        Me.MarkColorB.Text = "Select..."
        Me.MarkColorB.UseVisualStyleBackColor = True
        '
        'GratColorB
        '
        Me.GratColorB.Location = New System.Drawing.Point(112, 161)
        Me.GratColorB.Name = "GratColorB"
        Me.GratColorB.Size = New System.Drawing.Size(75, 23)
        Me.GratColorB.TabIndex = 31
        Me.GratColorB.Text = "Select..."
        Me.GratColorB.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 166)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Graticule"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LScaleNUD)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.LevOffNUD)
        Me.GroupBox3.Location = New System.Drawing.Point(207, 132)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(224, 52)
        Me.GroupBox3.TabIndex = 43
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "View Window Level Axis (dB)"
        '
        'LScaleNUD
        '
        Me.LScaleNUD.Location = New System.Drawing.Point(54, 18)
        Me.LScaleNUD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LScaleNUD.Name = "LScaleNUD"
        Me.LScaleNUD.Size = New System.Drawing.Size(40, 20)
        Me.LScaleNUD.TabIndex = 47
        Me.LScaleNUD.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 13)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "Per Div"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(124, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "Centre"
        '
        'LevOffNUD
        '
        Me.LevOffNUD.Location = New System.Drawing.Point(168, 20)
        Me.LevOffNUD.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.LevOffNUD.Name = "LevOffNUD"
        Me.LevOffNUD.Size = New System.Drawing.Size(40, 20)
        Me.LevOffNUD.TabIndex = 43
        '
        'VSWRCB
        '
        Me.VSWRCB.AutoSize = True
        Me.VSWRCB.Location = New System.Drawing.Point(207, 192)
        Me.VSWRCB.Name = "VSWRCB"
        Me.VSWRCB.Size = New System.Drawing.Size(92, 17)
        Me.VSWRCB.TabIndex = 44
        Me.VSWRCB.Text = "Show  VSWR"
        Me.VSWRCB.UseVisualStyleBackColor = True
        '
        'LevelRef0RB
        '
        Me.LevelRef0RB.AutoSize = True
        Me.LevelRef0RB.Location = New System.Drawing.Point(340, 39)
        Me.LevelRef0RB.Name = "LevelRef0RB"
        Me.LevelRef0RB.Size = New System.Drawing.Size(31, 17)
        Me.LevelRef0RB.TabIndex = 51
        Me.LevelRef0RB.Text = "0"
        Me.LevelRef0RB.UseVisualStyleBackColor = True
        '
        'LevelRef1RB
        '
        Me.LevelRef1RB.AutoSize = True
        Me.LevelRef1RB.Checked = True
        Me.LevelRef1RB.Location = New System.Drawing.Point(340, 65)
        Me.LevelRef1RB.Name = "LevelRef1RB"
        Me.LevelRef1RB.Size = New System.Drawing.Size(31, 17)
        Me.LevelRef1RB.TabIndex = 52
        Me.LevelRef1RB.TabStop = True
        Me.LevelRef1RB.Text = "1"
        Me.LevelRef1RB.UseVisualStyleBackColor = True
        '
        'LevelRef2RB
        '
        Me.LevelRef2RB.AutoSize = True
        Me.LevelRef2RB.Location = New System.Drawing.Point(340, 91)
        Me.LevelRef2RB.Name = "LevelRef2RB"
        Me.LevelRef2RB.Size = New System.Drawing.Size(31, 17)
        Me.LevelRef2RB.TabIndex = 53
        Me.LevelRef2RB.Text = "2"
        Me.LevelRef2RB.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(323, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = "Reference"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(382, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 13)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "Offset dB"
        '
        'Off0NUD
        '
        Me.Off0NUD.DecimalPlaces = 1
        Me.Off0NUD.Location = New System.Drawing.Point(377, 39)
        Me.Off0NUD.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.Off0NUD.Name = "Off0NUD"
        Me.Off0NUD.Size = New System.Drawing.Size(55, 20)
        Me.Off0NUD.TabIndex = 55
        '
        'Off1NUD
        '
        Me.Off1NUD.DecimalPlaces = 1
        Me.Off1NUD.Location = New System.Drawing.Point(377, 67)
        Me.Off1NUD.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.Off1NUD.Name = "Off1NUD"
        Me.Off1NUD.Size = New System.Drawing.Size(56, 20)
        Me.Off1NUD.TabIndex = 57
        '
        'Off2NUD
        '
        Me.Off2NUD.DecimalPlaces = 1
        Me.Off2NUD.Location = New System.Drawing.Point(377, 92)
        Me.Off2NUD.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.Off2NUD.Name = "Off2NUD"
        Me.Off2NUD.Size = New System.Drawing.Size(55, 20)
        Me.Off2NUD.TabIndex = 58
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(350, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 59
        Me.Label10.Text = "Leveling"
        '
        'Channels
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(444, 264)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Off2NUD)
        Me.Controls.Add(Me.Off1NUD)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Off0NUD)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LevelRef2RB)
        Me.Controls.Add(Me.LevelRef1RB)
        Me.Controls.Add(Me.LevelRef0RB)
        Me.Controls.Add(Me.VSWRCB)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GratColorB)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.MarkColorB)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ScreenColorB)
        Me.Controls.Add(Me.P2NameTB)
        Me.Controls.Add(Me.P1NameTB)
        Me.Controls.Add(Me.P0NameTB)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Port2CB)
        Me.Controls.Add(Me.Port1CB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Port0CB)
        Me.Controls.Add(Me.Port0ColorB)
        Me.Controls.Add(Me.Port2ColorB)
        Me.Controls.Add(Me.Port1ColorB)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Channels"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Screen Options"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.LScaleNUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LevOffNUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Off0NUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Off1NUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Off2NUD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Port1ColorB As System.Windows.Forms.Button
    Friend WithEvents Port2ColorB As System.Windows.Forms.Button
    Friend WithEvents Port0ColorB As System.Windows.Forms.Button
    Friend WithEvents Port0CB As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Port1CB As System.Windows.Forms.CheckBox
    Friend WithEvents Port2CB As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents P0NameTB As System.Windows.Forms.TextBox
    Friend WithEvents P1NameTB As System.Windows.Forms.TextBox
    Friend WithEvents P2NameTB As System.Windows.Forms.TextBox
    Friend WithEvents ScreenColorB As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MarkColorB As System.Windows.Forms.Button
    Friend WithEvents GratColorB As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LScaleNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LevOffNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents VSWRCB As System.Windows.Forms.CheckBox
    Friend WithEvents LevelRef0RB As System.Windows.Forms.RadioButton
    Friend WithEvents LevelRef1RB As System.Windows.Forms.RadioButton
    Friend WithEvents LevelRef2RB As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Off0NUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Off1NUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Off2NUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
