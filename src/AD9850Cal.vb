''' <summary>
''' Dialog for choosing a clock and a frequency, showing the 32-bit frequency command and the exact
''' frequency that command yields. Load fills the clock field from one of two stored values chosen
''' by AD9851Flg, computes the first result, then sets ready so later edits to either field
''' recompute through changeme. RunB toggles CurMode between 2 and 0, and entering either field
''' forces CurMode to 0 and sets InEdit until that field is left. Only OK stores the clock back,
''' into the value Load read.
''' </summary>
Public Class AD9850Cal
    Private ready As Boolean = False
    ''' <summary>
    ''' Setting FClkNUD.Value here raises ValueChanged, which calls changeme while ready is still
    ''' False, so it does nothing and the result is computed once below.
    ''' </summary>
    Private Sub AD9850Cal_Load(sender As Object, _
                               e As EventArgs) Handles MyBase.Load
        If AD9851Flg = True Then
            FClkNUD.Value = AD9851RefClk
        Else
            FClkNUD.Value = AD9850RefClk
        End If
        ' Command is frequency times 2^32 over clock, rounded to the nearest whole number by
        ' CULng; for 1000000 Hz at 125000000 Hz that is 34359738.368, giving 34359738.
        Dim Ratio As ULong = CULng( _
                                (FReqNUD.Value * 2 ^ 32) / _
                                CDbl(FClkNUD.Value))
        ResultsL.Text = "Command = " & Phase2String(Ratio)
        Dim rf As Double
        ' Converting back shows the rounding error: 34359738 times 125000000 over 2^32 is about
        ' 999999.989 Hz.
        rf = CDbl(Ratio * FClkNUD.Value) _
            / (2 ^ 32)
        RealFreqLab.Text = "Exact Freq.=" & rf.ToString("#######0.000Hz")
        ready = True
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        RunB.Text = "Run"
        CurMode = 0
        If AD9851Flg = True Then
            ' CInt rounds any fractional clock value to a whole number before storing.
            AD9851RefClk = CInt(FClkNUD.Value)
        Else
            AD9850RefClk = CInt(FClkNUD.Value)
        End If
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        RunB.Text = "Run"
        CurMode = 0
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub RunB_Click(sender As Object, _
                           e As EventArgs) Handles RunB.Click
        If RunB.Text = "Run" Then
            RunB.Text = "Halt"
            CurMode = 2
        Else
            RunB.Text = "Run"
            CurMode = 0
        End If
    End Sub

    Private Sub FClkNUD_Enter(sender As Object, _
                              e As EventArgs) Handles FClkNUD.Enter
        InEdit = True
        RunB.Text = "Run"   'Halt generation
        CurMode = 0
    End Sub

    Private Sub FClkNUD_Leave(sender As Object, _
                              e As EventArgs) Handles FClkNUD.Leave
        InEdit = False
    End Sub

    Private Sub FReqNUD_Enter(sender As Object, _
                              e As EventArgs) Handles FReqNUD.Enter
        InEdit = True
        RunB.Text = "Run"   'Halt generation
        CurMode = 0
    End Sub

    Private Sub FReqNUD_Leave(sender As Object, _
                              e As EventArgs) Handles FReqNUD.Leave
        InEdit = False
    End Sub

    Private Sub changeme()
        If ready Then
            Dim Ratio As ULong = CULng( _
                                (FReqNUD.Value * 2 ^ 32) / _
                                CDbl(FClkNUD.Value))
            ResultsL.Text = "Command = " & Phase2String(Ratio)
            Dim rf As Double
            rf = CDbl(Ratio * FClkNUD.Value) _
                / (2 ^ 32)
            RealFreqLab.Text = "Exact Freq.=" & rf.ToString("#######0.000Hz")
        End If
    End Sub

    Private Sub FClkNUD_ValueChanged(sender As Object, _
                                     e As EventArgs) Handles FClkNUD.ValueChanged
        changeme()
    End Sub

    Private Sub FReqNUD_ValueChanged(sender As Object, _
                                     e As EventArgs) Handles FReqNUD.ValueChanged
        changeme()
    End Sub
End Class
