<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AD9850Cal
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FReqNUD = New System.Windows.Forms.NumericUpDown()
        Me.FClkNUD = New System.Windows.Forms.NumericUpDown()
        Me.ResultsL = New System.Windows.Forms.Label()
        Me.RunB = New System.Windows.Forms.Button()
        Me.RealFreqLab = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.FReqNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FClkNUD, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(17, 143)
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Frequency Out (Hz)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Clock/Reference (Hz)"
        '
        'FReqNUD
        '
        Me.FReqNUD.Location = New System.Drawing.Point(12, 78)
        Me.FReqNUD.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.FReqNUD.Name = "FReqNUD"
        Me.FReqNUD.Size = New System.Drawing.Size(100, 20)
        Me.FReqNUD.TabIndex = 8
        Me.FReqNUD.ThousandsSeparator = True
        Me.FReqNUD.Value = New Decimal(New Integer() {10000000, 0, 0, 0})
        '
        'FClkNUD
        '
        Me.FClkNUD.Location = New System.Drawing.Point(12, 32)
        Me.FClkNUD.Maximum = New Decimal(New Integer() {200000000, 0, 0, 0})
        Me.FClkNUD.Minimum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.FClkNUD.Name = "FClkNUD"
        Me.FClkNUD.Size = New System.Drawing.Size(100, 20)
        Me.FClkNUD.TabIndex = 7
        Me.FClkNUD.ThousandsSeparator = True
        Me.FClkNUD.Value = New Decimal(New Integer() {124998925, 0, 0, 0})
        '
        'ResultsL
        '
        Me.ResultsL.AutoSize = True
        Me.ResultsL.Location = New System.Drawing.Point(-1, 101)
        Me.ResultsL.Name = "ResultsL"
        Me.ResultsL.Size = New System.Drawing.Size(15, 13)
        Me.ResultsL.TabIndex = 13
        Me.ResultsL.Text = "D"
        '
        'RunB
        '
        Me.RunB.Location = New System.Drawing.Point(119, 75)
        Me.RunB.Name = "RunB"
        Me.RunB.Size = New System.Drawing.Size(44, 23)
        Me.RunB.TabIndex = 14
        Me.RunB.Text = "Run"
        Me.RunB.UseVisualStyleBackColor = True
        '
        'RealFreqLab
        '
        Me.RealFreqLab.AutoSize = True
        Me.RealFreqLab.Location = New System.Drawing.Point(-1, 114)
        Me.RealFreqLab.Name = "RealFreqLab"
        Me.RealFreqLab.Size = New System.Drawing.Size(13, 13)
        Me.RealFreqLab.TabIndex = 15
        Me.RealFreqLab.Text = "F"
        '
        'AD9850Cal
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(175, 184)
        Me.Controls.Add(Me.RealFreqLab)
        Me.Controls.Add(Me.RunB)
        Me.Controls.Add(Me.ResultsL)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.FReqNUD)
        Me.Controls.Add(Me.FClkNUD)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AD9850Cal"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AD9850/1 Calibration"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.FReqNUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FClkNUD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FReqNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents FClkNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents ResultsL As System.Windows.Forms.Label
    Friend WithEvents RunB As System.Windows.Forms.Button
    Friend WithEvents RealFreqLab As System.Windows.Forms.Label

End Class
