''' <summary>
''' Form for calibrating the scale and offset of a per-port detector reading. On load, and whenever
''' the port changes, it copies that port's entries from the AD8307Div and AD8307Off arrays into the
''' two calibration fields, and it loads the shared A2DAvg averaging count. OK writes the fields
''' back, while Cancel closes without writing. Two capture buttons read the converter for the
''' selected port through sweeper, and the calculate button turns the two level/count pairs into a
''' slope and an offset. RunB sets CurMode to 3, while halting, OK, Cancel and entering the edit
''' areas set it back to 0.
''' </summary>
Public Class AD8307Cal
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Values are stored under the selected port index. Every exit path restores the Run
        ' caption, re-enables TestGroup and sets CurMode to 0.
        AD8307Div(PortNud.Value) = AD8307ScaleNUD.Value
        AD8307Off(PortNud.Value) = AD8307ConstNUD.Value
        A2DAvg = AvgNUD.Value

        TestGroup.Enabled = True
        RunB.Text = "Run"
        CurMode = 0
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        TestGroup.Enabled = True
        RunB.Text = "Run"
        CurMode = 0

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Calc Scale and Offset
        Dim _dBm1, _dBm2, _A2DCnt1, _A2DCnt2, Slope, Offset As Double

        _dBm1 = In1dBNUD.Value
        _dBm2 = In2dBNUD.Value

        _A2DCnt1 = In1CntNUD.Value
        _A2DCnt2 = In2CntNUD.Value

        ' Both differences must be nonzero: the level difference is a divisor in the slope, and
        ' equal counts would make the slope zero, which the offset then divides by.
        If _dBm1 = _dBm2 Or _A2DCnt1 = _A2DCnt2 Then
            MsgBox("The two levels, and their two counts, must differ")
            Exit Sub
        End If

        ' For example, -60 dBm at 200 counts and -10 dBm at 1200 counts give a slope of |1000 /
        ' 50| = 20 counts per dB and an offset of -60 - 200 / 20 = -70. Because of Abs, the order
        ' of the two points does not change the slope.
        Slope = Math.Abs((_A2DCnt2 - _A2DCnt1) / (_dBm2 - _dBm1))
        Offset = _dBm1 - _A2DCnt1 / Slope

        ' The stored scale is the slope divided by the averaging count, so a slope of 20 with
        ' AvgNUD at 4 stores 5. Assigning a result outside a control's Minimum or Maximum raises
        ' an exception.
        AD8307ScaleNUD.Value = Slope / AvgNUD.Value
        AD8307ConstNUD.Value = Offset

    End Sub

    Private Sub AD8307Cal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AD8307ScaleNUD.Value = AD8307Div(PortNud.Value)
        AD8307ConstNUD.Value = AD8307Off(PortNud.Value)

        AvgNUD.Value = A2DAvg

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'PA Converted Volts
        'find current A2D value

        Dim cmd As String
        Dim received As String = ""
        'get data
        Select Case PortNud.Value
            Case 0
                cmd = "A00," & BInt2Hex(AvgNUD.Value)
            Case 1
                cmd = "A01," & BInt2Hex(AvgNUD.Value)
            Case 2
                cmd = "A02," & BInt2Hex(AvgNUD.Value)
            Case Else
                cmd = "A00," & BInt2Hex(AvgNUD.Value)
        End Select
        ' The converted reply becomes the count for the first point. Button2 repeats this for the
        ' second point.
        received = sweeper.SendReceive(cmd)
        In1CntNUD.Value = String2Volt(received)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'PA Converted Volts
        'find current A2D value

        Dim cmd As String
        Dim received As String = ""
        'get data
        Select Case PortNud.Value
            Case 0
                cmd = "A00," & BInt2Hex(AvgNUD.Value)
            Case 1
                cmd = "A01," & BInt2Hex(AvgNUD.Value)
            Case 2
                cmd = "A02," & BInt2Hex(AvgNUD.Value)
            Case Else
                cmd = "A00," & BInt2Hex(AvgNUD.Value)
        End Select
        received = sweeper.SendReceive(cmd)
        In2CntNUD.Value = String2Volt(received)

    End Sub

    Private Sub RunB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunB.Click

        ' The button caption holds the run state, so code that changes the caption also changes
        ' what the next click does.
        If RunB.Text = "Run" Then
            TestGroup.Enabled = False
            RunB.Text = "Halt"
            CurMode = 3
        Else
            TestGroup.Enabled = True
            RunB.Text = "Run"
            CurMode = 0
        End If

    End Sub

    ''' <summary>
    ''' Entering an edit area sets InEdit and stops run mode. The matching Leave handler clears
    ''' InEdit.
    ''' </summary>
    Private Sub GroupBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox4.Enter
        InEdit = True
        RunB.Text = "Run"
        CurMode = 0
        TestGroup.Enabled = True
    End Sub

    Private Sub GroupBox4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox4.Leave
        InEdit = False
    End Sub

    ''' <summary>
    ''' Unlike the other Enter handlers, this one leaves TestGroup's Enabled state unchanged.
    ''' </summary>
    Private Sub TestGroup_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestGroup.Enter
        InEdit = True
        RunB.Text = "Run"
        CurMode = 0
    End Sub

    Private Sub TestGroup_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestGroup.Leave
        InEdit = False
    End Sub

    Private Sub AD8307ConstNUD_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AD8307ConstNUD.Enter
        InEdit = True
        RunB.Text = "Run"
        CurMode = 0
        TestGroup.Enabled = True
    End Sub

    Private Sub AD8307ConstNUD_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AD8307ConstNUD.Leave
        InEdit = False
    End Sub

    Private Sub AD8307ScaleNUD_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AD8307ScaleNUD.Enter
        InEdit = True
        RunB.Text = "Run"
        CurMode = 0
        TestGroup.Enabled = True
    End Sub

    Private Sub AD8307ScaleNUD_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AD8307ScaleNUD.Leave
        InEdit = False
    End Sub

    ''' <summary>
    ''' Switching ports reloads that port's stored values, so unsaved edits in these fields are
    ''' lost.
    ''' </summary>
    Private Sub PortNud_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortNud.ValueChanged
        AD8307ScaleNUD.Value = AD8307Div(PortNud.Value)
        AD8307ConstNUD.Value = AD8307Off(PortNud.Value)
    End Sub
End Class
