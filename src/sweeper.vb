' Drives a serial-attached frequency sweeper from one Windows form: it opens the port, steps a
' signal source across a span, reads up to three level channels at each step and draws the curves
' on a grid. Most control runs through MyTimer, whose tick dispatches on the shared CurMode (0
' stopped, 1 sweeping, 2 and 3 live calibration readouts). In mode 1 the tick calls DoSweep, which
' calls ReadMultiVatFa, which sends every command and reads every reply through SendReceive.
' Results live in the shared CurrentCurve array; ShowWhatUGotAll turns them into points, and the
' Paint handler draws them with their markers. CommsUp, set here by checkport, gates sweeping and
' calibration, and InEdit, raised while focus is in a settings group, makes the timer stop the
' sweep.
Imports System.IO.Ports

Public Class sweeper
    ''' <summary>
    ''' Parameterless delegate that SerialPort1_PinChanged uses with Me.Invoke to run checkport on
    ''' the UI thread, because SerialPort raises PinChanged on a secondary thread and the indicator
    ''' labels belong to the form's thread.
    ''' </summary>
    Public Delegate Sub myDelegate()
    Public minsize As Size

    ''' <summary>
    ''' Order matters here. The checkbox is set before OptLoad and MaxNUD after it, and each
    ''' assignment that changes a control's value fires that control's change handler. Those
    ''' handlers clear markers, recompute scales and turn normalization off as side effects.
    ''' </summary>
    Private Sub sweeper_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Text = "MELRATRA Generic Sweeper V" + MyVersion
        minsize = Me.Size
        ddBaud.Items.Add("4800")
        ddBaud.Items.Add("9600")
        ddBaud.Items.Add("19200")
        ddBaud.Items.Add("38400")
        ddBaud.Items.Add("57600")
        ddBaud.Items.Add("115200")
        ' Index 4 preselects 57600 baud; a change fires ddBaud_SelectedIndexChanged, which stops
        ' any open port.
        ddBaud.SelectedIndex = 4

        PortSelect.Items.Clear()
        For Each sp As String In My.Computer.Ports.SerialPortNames
            PortSelect.Items.Add(sp)
        Next
        ' With no ports listed, setting SelectedIndex to 0 throws, and the Catch leaves "OOPS" on
        ' btnCom, which btnCom_Click treats as the no-port state.
        Try
            PortSelect.SelectedIndex = 0
            btnCom.Text = "Start"
        Catch ex As Exception
            btnCom.Text = "OOPS"
            MsgBox("No free ports found")
        End Try
        AD9851CB.Checked = AD9851Flg
        OptLoad()
        ' The upper sweep limit follows the AD9851 flag: 60,000,000 Hz when set, 30,000,000
        ' otherwise. DefFreqB and AD9851CB apply the same pair.
        If AD9851Flg Then
            MaxNUD.Value = 60000000
        Else
            MaxNUD.Value = 30000000

        End If
        ScreenWidth = CROScreen.Width
        ScreenHeight = CROScreen.Height
        ' Each of the three curves starts empty with eight marker slots (ReDim to upper bound 7),
        ' the same size clearmarkers restores.
        For q = 0 To 2
            CurrentCurve(q).NumPoints = 0
            ReDim CurrentCurve(q).Markers(7)
            CurrentCurve(q).NumMarkers = 0
        Next

        ' ScreenOptLoad must run before the block below, which copies each curve's colour, name
        ' and active flag, and ScreenColor, into the labels and groups.
        ' ChannelsToolStripMenuItem_Click repeats the same block.
        ScreenOptLoad()
        P0NameLab.ForeColor = CurrentCurve(0).MeColor
        P1NameLab.ForeColor = CurrentCurve(1).MeColor
        P2NameLab.ForeColor = CurrentCurve(2).MeColor
        C0Group.ForeColor = CurrentCurve(0).MeColor
        C1Group.ForeColor = CurrentCurve(1).MeColor
        C2Group.ForeColor = CurrentCurve(2).MeColor
        P0NameLab.BackColor = ScreenColor
        P1NameLab.BackColor = ScreenColor
        P2NameLab.BackColor = ScreenColor
        P0NameLab.Text = CurrentCurve(0).MeName
        P1NameLab.Text = CurrentCurve(1).MeName
        P2NameLab.Text = CurrentCurve(2).MeName
        P0NameLab.Visible = CurrentCurve(0).MeActive
        C0Group.Enabled = CurrentCurve(0).MeActive
        C1Group.Text = "Channel 1"
        P1NameLab.Visible = CurrentCurve(1).MeActive
        C1Group.Enabled = CurrentCurve(1).MeActive
        P2NameLab.Visible = CurrentCurve(2).MeActive
        C2Group.Enabled = CurrentCurve(2).MeActive
        CROScreen.BackColor = ScreenColor


        A2DAvgNUD.Value = A2DAvg
        ' Checking SingleRB fires ChangeSweep, which stops any sweep and leaves only GoBut
        ' enabled, for one-shot sweeps.
        If CurMode = 0 Then SingleRB.Checked = True
        normalizeoffAll()
        UpdateScales()

    End Sub

    Private Sub ExitBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitBut.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' The whole screen is redrawn from shared state on each paint, so other methods change
    ''' CurrentCurve and then call CROScreen.Refresh rather than drawing directly.
    ''' </summary>
    Private Sub CROScreen_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles CROScreen.Paint
        Mydogrid(e)
    End Sub

    ''' <summary>
    ''' Draws the graticule, then each active curve with at least two points through its Ps array,
    ''' then that curve's numbered markers. Every pen, font and brush made here is disposed before
    ''' returning.
    ''' </summary>
    Private Sub Mydogrid(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim myGridPen As New Pen(GraticuleColor, 1)
        Dim LocalPens(2) As Pen

        ' Screen size is re-read on every paint, which keeps the mouse readout in
        ' CROScreen_MouseMove and the label placement in setvert in step with the control's
        ' current size.
        ScreenWidth = CROScreen.Width
        ScreenHeight = CROScreen.Height

        Dim i As Integer

        For i = 0 To 2
            LocalPens(i) = New Pen(CurrentCurve(i).MeColor, 2)
        Next

        Dim x, y As Single
        'Determine the grid pattern spacings in pixels
        Dim numhorizontals As Integer
        Dim numverticals As Integer
        numverticals = 10
        numhorizontals = 8

        ' The spacing gives 10 horizontal and 8 vertical divisions: a 500 by 400 screen gets a
        ' line every 50 pixels each way. UpdateScales labels the span per tenth and setvert labels
        ' 8 level divisions, so these counts must stay matched.
        x = ScreenWidth / numverticals
        y = ScreenHeight / numhorizontals
        ' Draw grid lines at x,y spacings.
        For n = 0 To Me.Width Step x
            e.Graphics.DrawLine(myGridPen, n, 0, n, CROScreen.Height)
        Next
        For n = 0 To Me.Height Step y
            e.Graphics.DrawLine(myGridPen, 0, n, CROScreen.Width, n)
        Next

        For curveno = 0 To 2
            With CurrentCurve(curveno)
                ' DrawLines needs at least two points, hence the NumPoints > 1 test.
                If .NumPoints > 1 And .MeActive Then
                    e.Graphics.DrawLines(LocalPens(curveno), .Ps)

                    If .NumMarkers > 0 And MarkersOn(curveno) Then

                        Dim myfont As New Font("Arial", 12)
                        Dim myBrush As New SolidBrush(.MeColor)
                        Dim mystring As New StringFormat()
                        mystring.FormatFlags = StringFormatFlags.DirectionRightToLeft
                        Dim MyMarkerPen As New Pen(MarkerColor, 1)
                        ' Half-size in pixels of the marker cross: each marker is an X reaching 5
                        ' pixels each way from its point, labelled with its one-based number.
                        Dim Mpos As Single = 5
                        For nm = 0 To .NumMarkers - 1
                            ' A marker indexing a point not yet drawn, as in a sweep still in
                            ' progress, is skipped, so Ps is never read past NumPoints.
                            If .Markers(nm) < .NumPoints Then
                                Dim Mpoint As PointF = New PointF(.Ps(.Markers(nm)).X, .Ps(.Markers(nm)).Y)
                                e.Graphics.DrawString((nm + 1).ToString("0"), myfont, myBrush, Mpoint, mystring)
                                Dim MCrossP1 As PointF = New PointF(.Ps(.Markers(nm)).X - Mpos, .Ps(.Markers(nm)).Y + Mpos)
                                Dim MCrossP2 As PointF = New PointF(.Ps(.Markers(nm)).X + Mpos, .Ps(.Markers(nm)).Y - Mpos)
                                Dim MCrossP3 As PointF = New PointF(.Ps(.Markers(nm)).X - Mpos, .Ps(.Markers(nm)).Y - Mpos)
                                Dim MCrossP4 As PointF = New PointF(.Ps(.Markers(nm)).X + Mpos, .Ps(.Markers(nm)).Y + Mpos)
                                e.Graphics.DrawLine(MyMarkerPen, MCrossP1, MCrossP2)
                                e.Graphics.DrawLine(MyMarkerPen, MCrossP3, MCrossP4)
                            End If
                        Next
                        MyMarkerPen.Dispose()
                        myfont.Dispose()
                        myBrush.Dispose()
                    End If
                End If
            End With
        Next
        LocalPens(0).Dispose()
        LocalPens(1).Dispose()
        LocalPens(2).Dispose()
        myGridPen.Dispose()
    End Sub


    ''' <summary>
    ''' Sends one line and blocks for one reply line, up to the 5000 ms ReadTimeout set in startit.
    ''' On any failure it closes the port, lets checkport clear CommsUp and returns "0". A closed
    ''' port also yields "0", so DoSweep checks CommsUp to tell a real reading from this fallback.
    ''' </summary>
    Function SendReceive(ByVal strout As String) As String
        If SerialPort1.IsOpen Then
            Try
                SerialPort1.WriteLine(strout)
                SendReceive = SerialPort1.ReadLine

            Catch Xcp As Exception
                stopit()
                checkport()
                MsgBox("Port Timed Out, Check Interface")
                SendReceive = "0"
            End Try
        Else

            SendReceive = "0"
        End If
    End Function
    ''' <summary>
    ''' Sets the source frequency, then reads each channel that is active or is the LevelRef
    ''' channel, storing channels 0, 1 and 2 in D0, D1 and D2. Channels not read keep their default.
    ''' The reply to the frequency command is overwritten unused.
    ''' </summary>
    Function ReadMultiVatFa(ByVal Freq As Double, ByVal Ravg As Integer) As TriDouble
        Dim templvl As Double
        Dim tempvalue As Integer = 0
        Dim rresult As String
        Dim resp As String = ""
        ' In SportsMode, commas and spaces are stripped from the frequency command, and the level
        ' queries below use the compact "A0n" form with no space or comma.
        If SportsMode Then
            resp = SendReceive(Phase2String(Freq2Phase(Freq)).Replace(",", "").Replace(" ", ""))
        Else
            resp = SendReceive(Phase2String(Freq2Phase(Freq)))
        End If

        For i = 0 To 2
            If (CurrentCurve(i).MeActive Or LevelRef = i) Then
                If i = 0 Then
                    If SportsMode Then
                        rresult = "A00" + BInt2Hex(Ravg)
                    Else
                        rresult = "A 00," + BInt2Hex(Ravg)
                    End If

                    resp = SendReceive(rresult)
                    ' The reply is held in an Integer, so String2Volt's result is rounded to a
                    ' whole number before it is divided by Ravg, the count sent in the query. The
                    ' channel's divisor and offset then give the level: Ravg 16, a value of 8000,
                    ' divisor 25 and offset -80 give 500 / 25 - 80 = -60.
                    tempvalue = String2Volt(resp)
                    templvl = tempvalue / Ravg
                    ReadMultiVatFa.D0 = templvl / AD8307Div(i) + AD8307Off(i)
                    ' A reading above 11 pops a modal message box, which holds the sweep until it
                    ' is dismissed, because this runs on the UI thread.
                    If ReadMultiVatFa.D0 > 11 Then MsgBox("Warning - Level Exceeding Linear Range Channel 0 = " + ReadMultiVatFa.D0.ToString("#0.#dB"))
                End If
                If i = 1 Then
                    If SportsMode Then
                        rresult = "A01" + BInt2Hex(Ravg)
                    Else
                        rresult = "A 01," + BInt2Hex(Ravg)
                    End If

                    resp = SendReceive(rresult)
                    tempvalue = String2Volt(resp)
                    templvl = tempvalue / Ravg
                    ReadMultiVatFa.D1 = templvl / AD8307Div(i) + AD8307Off(i)
                    If ReadMultiVatFa.D1 > 11 Then MsgBox("Warning - Level Exceeding Linear Range Channel 1= " + ReadMultiVatFa.D1.ToString("#0.#dB"))
                End If
                If i = 2 Then
                    If SportsMode Then
                        rresult = "A02" + BInt2Hex(Ravg)
                    Else
                        rresult = "A 02," + BInt2Hex(Ravg)
                    End If

                    resp = SendReceive(rresult)
                    tempvalue = String2Volt(resp)
                    templvl = tempvalue / Ravg
                    ReadMultiVatFa.D2 = templvl / AD8307Div(i) + AD8307Off(i)
                    If ReadMultiVatFa.D2 > 11 Then MsgBox("Warning - Level Exceeding Linear Range Channel 2= " + ReadMultiVatFa.D2.ToString("#0.#dB"))
                End If
            End If
        Next


    End Function



    ''' <summary>
    ''' Changing the port closes any open one and resets the caption, so the user must press Start
    ''' again; checkport then updates the indicators and CommsUp.
    ''' </summary>
    Private Sub portselect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortSelect.SelectedIndexChanged
        If SerialPort1.IsOpen Then
            SerialPort1.Close()
            btnCom.Text = "Start"
        End If
        checkport()
    End Sub

    ''' <summary>
    ''' A new baud rate only takes effect at the next startit, so an open port is closed here.
    ''' </summary>
    Private Sub ddBaud_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddBaud.SelectedIndexChanged
        If SerialPort1.IsOpen Then stopit()
        checkport()
    End Sub

    ''' <summary>
    ''' Re-enumerates the ports, with the same empty-list handling as sweeper_Load.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If SerialPort1.IsOpen Then stopit()
        PortSelect.Items.Clear()
        For Each sp As String In My.Computer.Ports.SerialPortNames
            PortSelect.Items.Add(sp)
        Next
        Try
            PortSelect.SelectedIndex = 0
            btnCom.Text = "Start"
        Catch ex As Exception
            btnCom.Text = "OOPS"
            MessageBox.Show("No free ports found")
        End Try
        checkport()
    End Sub

    ''' <summary>
    ''' btnCom's caption carries the connection state: "OOPS" means no ports, "Start" means closed
    ''' and "Stop" means open. checkport runs on every click, so CommsUp follows the port.
    ''' </summary>
    Private Sub btnCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCom.Click
        If btnCom.Text = "OOPS" Then
            MsgBox("No free ports found")
        Else
            If btnCom.Text = "Start" Then
                startit()
            Else
                stopit()
            End If
        End If
        checkport()
    End Sub

    ''' <summary>
    ''' Only the caption changes here; the callers in this form follow up with checkport to update
    ''' CommsUp.
    ''' </summary>
    Private Sub stopit()
        If SerialPort1.IsOpen Then
            Try
                SerialPort1.Close()
                btnCom.Text = "Start"
            Catch EX As Exception
                MsgBox(EX.ToString)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Opens the selected port at 8 data bits, no parity, one stop bit and no handshake, converting
    ''' the baud text from ddBaud implicitly. On failure the message shows and the caption stays
    ''' "Start".
    ''' </summary>
    Private Sub startit()
        If SerialPort1.IsOpen Then SerialPort1.Close()
        Try

            With SerialPort1
                .PortName = PortSelect.Text
                .BaudRate = ddBaud.Text
                .Handshake = Handshake.None
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One
                .ReadTimeout = 5000
            End With

            SerialPort1.Open()
            btnCom.Text = "Stop"

        Catch EX As Exception
            MsgBox(EX.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' PinChanged arrives off the UI thread, so the LED update is invoked on the form's thread.
    ''' </summary>
    Private Sub SerialPort1_PinChanged(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialPinChangedEventArgs) Handles SerialPort1.PinChanged
        Me.Invoke(New myDelegate(AddressOf checkport))
    End Sub

    ''' <summary>
    ''' CommsUp mirrors IsOpen and is the flag tested by StrtBut, DoSweep, the timer and the
    ''' calibration menus. The CD, CTS and DSR lamps are refreshed only while the port is open, and
    ''' they keep their last colours after it closes.
    ''' </summary>
    Sub checkport()
        If SerialPort1.IsOpen Then
            LabLed.BackColor = Color.GreenYellow
            CommsUp = True
            If SerialPort1.CDHolding Then
                labCD.BackColor = Color.GreenYellow
            Else
                labCD.BackColor = Color.Red
            End If
            If SerialPort1.CtsHolding Then
                LabCTS.BackColor = Color.GreenYellow
            Else
                LabCTS.BackColor = Color.Red
            End If
            If SerialPort1.DsrHolding Then
                LabDSR.BackColor = Color.GreenYellow
            Else
                LabDSR.BackColor = Color.Red
            End If
        Else
            LabLed.BackColor = Color.Red
            CommsUp = False
        End If

    End Sub

    ''' <summary>
    ''' Any sweep is stopped and normalization cleared before calibration. InEdit is cleared so the
    ''' timer's CurMode branches can run while the modal dialog is open. CurMode is reset to 0
    ''' afterwards, so the timer goes idle whatever mode was in effect during the dialog.
    ''' </summary>
    Private Sub AD9850ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AD9850ToolStripMenuItem.Click
        stopsweep()
        normalizeoffAll()
        If CommsUp Then
            If AD9851Flg Then
                ' The dialog's clock field is preset from the reference clock that matches the
                ' selected chip.
                AD9850Cal.FClkNUD.Value = AD9851RefClk
            Else
                AD9850Cal.FClkNUD.Value = AD9850RefClk
            End If
            InEdit = False
            Dim retval As Integer = AD9850Cal.ShowDialog()
            If retval = DialogResult.OK Then OptSave()
        Else
            MsgBox(" Start Comms First")
        End If
        CurMode = 0
    End Sub

    Private Sub AD8307ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AD8307ToolStripMenuItem.Click
        stopsweep()
        normalizeoffAll()
        If CommsUp Then
            InEdit = False
            ' On OK the settings are saved and A2DAvgNUD is reloaded, so the averaging control
            ' shows the current A2DAvg.
            Dim retval As DialogResult = AD8307Cal.ShowDialog()
            If retval = DialogResult.OK Then
                OptSave()
                A2DAvgNUD.Value = A2DAvg
            End If
        Else
            MsgBox(" Start Comms First")
        End If
        CurMode = 0
    End Sub

    ''' <summary>
    ''' Repeats the label and colour block from sweeper_Load, then rescales, saves the screen
    ''' options and repaints, so channel changes show at once.
    ''' </summary>
    Private Sub ChannelsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChannelsToolStripMenuItem.Click
        Dim retval As DialogResult = Channels.ShowDialog()
        If retval = DialogResult.OK Then
            P0NameLab.ForeColor = CurrentCurve(0).MeColor
            P1NameLab.ForeColor = CurrentCurve(1).MeColor
            P2NameLab.ForeColor = CurrentCurve(2).MeColor
            C0Group.ForeColor = CurrentCurve(0).MeColor
            C1Group.ForeColor = CurrentCurve(1).MeColor
            C2Group.ForeColor = CurrentCurve(2).MeColor
            P0NameLab.BackColor = ScreenColor
            P1NameLab.BackColor = ScreenColor
            P2NameLab.BackColor = ScreenColor
            P0NameLab.Text = CurrentCurve(0).MeName
            P1NameLab.Text = CurrentCurve(1).MeName
            P2NameLab.Text = CurrentCurve(2).MeName
            P0NameLab.Visible = CurrentCurve(0).MeActive
            C0Group.Enabled = CurrentCurve(0).MeActive
            C1Group.Text = "Channel 1"
            P1NameLab.Visible = CurrentCurve(1).MeActive
            C1Group.Enabled = CurrentCurve(1).MeActive
            P2NameLab.Visible = CurrentCurve(2).MeActive
            C2Group.Enabled = CurrentCurve(2).MeActive
            CROScreen.BackColor = ScreenColor
            UpdateScales()
            ScreenOptSave()
            CROScreen.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Resets the start caption and sets CurMode to 0, which the next timer tick treats as stopped.
    ''' DoEvents processes the caption change and any pending UI events immediately.
    ''' </summary>
    Sub stopsweep()
        StrtBut.Text = "Start"
        CurMode = 0
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Toggles continuous sweeping: with CurMode at 1, every MyTimer tick runs a full DoSweep.
    ''' </summary>
    Private Sub StrtBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StrtBut.Click

        If CommsUp Then
            If StrtBut.Text = "Start" Then
                StrtBut.Text = "Stop"
                CurMode = 1
            Else
                stopsweep()
            End If
            Application.DoEvents()
        Else
            MsgBox("Start Comms First")
        End If
    End Sub

    Private Sub ContinuousRB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContinuousRB.CheckedChanged
        ChangeSweep()
    End Sub

    Private Sub SingleRB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SingleRB.CheckedChanged
        ChangeSweep()
    End Sub


    ''' <summary>
    ''' Continuous mode runs through StrtBut and the timer, while single mode enables GoBut for one
    ''' immediate sweep. Either change stops a running sweep first.
    ''' </summary>
    Private Sub ChangeSweep()
        stopsweep()
        If ContinuousRB.Checked Then
            StrtBut.Enabled = True
            GoBut.Enabled = False
        Else
            StrtBut.Enabled = False
            GoBut.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs one complete sweep synchronously on the UI thread. It stores each step in CurrentCurve,
    ''' redraws every NumDisplayPoints + 1 steps, and at the end reports the rate and updates the
    ''' markers.
    ''' </summary>
    Sub DoSweep()

        Dim mystopwatch As New Stopwatch

        If CommsUp Then

            Dim t As Long
            Dim maxf As Double = CDbl(MaxNUD.Value)
            Dim minf As Double = CDbl(MinNUD.Value)
            Dim currentlevel As TriDouble
            Dim numsteps As Integer = CInt(StepsNUD.Value)
            Dim myrate As Double
            ' Sets the redraw interval: with 300 steps and RefNUD at 10, NumDisplayPoints is 30,
            ' so the trace refreshes after every 31 readings.
            Dim NumDisplayPoints As Integer = CInt(numsteps / RefNUD.Value)
            ' For example, 1,000,000 to 31,000,000 Hz in 300 steps gives a 100,000 Hz step.
            Dim stepsize As Double = (maxf - minf) / numsteps
            Dim RFFreq As Double = CDbl(FreqOffNUD.Value)
            Dim StimLevel As Double = CDbl(Channels.LevOffNUD.Value)
            Dim TC As Integer
            Dim undrawn As Integer

            ' With no span the step is zero, and the loop below would never end.
            If maxf = minf Then
                MsgBox("The start and stop frequencies must differ")
                stopsweep()
                Exit Sub
            End If

            ' Values is resized only on channels that will be read, using the same test as
            ' ReadMultiVatFa, with room for numsteps + 1 readings plus one spare slot.
            For i = 0 To 2
                If (CurrentCurve(i).MeActive Or LevelRef = i) Then
                    ReDim CurrentCurve(i).Values(numsteps + 1)
                End If
            Next


            TC = 0
            mystopwatch.Start()
            SLedLab.BackColor = Color.GreenYellow
            SLedLab.Refresh()
            Application.DoEvents()
            undrawn = 0


            ' Adding half a step to the end keeps floating-point drift from dropping the last
            ' frequency, so the loop makes numsteps + 1 readings; the example above gives 301
            ' points.
            For i = minf To maxf + (stepsize / 2) Step stepsize

                currentlevel = ReadMultiVatFa(i, A2DAvg)
                ' A reply that timed out closed the port, and no reading from there on is real.
                If Not CommsUp Then Exit For

                ' Every channel that was read, including LevelRef even when it is hidden, is
                ' stored at index TC before the second loop calls LevelAndNormalize for any
                ' channel. The sweep frequency i goes into RF, and i plus FreqOffNUD into DF;
                ' UpdateScales adds the same offset to the axis labels.
                For ch = 0 To 2
                    If (CurrentCurve(ch).MeActive Or LevelRef = ch) Then


                        CurrentCurve(ch).Values(TC).RF = i
                        If (ch = 0) Then CurrentCurve(ch).Values(TC).RL = currentlevel.D0

                        If (ch = 1) Then CurrentCurve(ch).Values(TC).RL = currentlevel.D1
                        If (ch = 2) Then CurrentCurve(ch).Values(TC).RL = currentlevel.D2
                        CurrentCurve(ch).Values(TC).DF = i + RFFreq
                    End If
                Next
                ' Only active channels get a DL value, computed by LevelAndNormalize from the step
                ' index and channel.
                For ch = 0 To 2
                    If CurrentCurve(ch).MeActive Then
                        CurrentCurve(ch).Values(TC).DL = LevelAndNormalize(TC, ch)

                    End If
                Next

                TC = TC + 1

                undrawn = undrawn + 1
                ' undrawn counts the readings since the last redraw; each redraw rebuilds the
                ' points up to TC for every active curve.
                If undrawn > NumDisplayPoints Then
                    undrawn = 0
                    ShowWhatUGotAll(TC)
                End If

            Next

            ' Draws any readings left after the last periodic redraw, so the trace ends at the
            ' final point.
            If undrawn Then
                undrawn = 0
                ShowWhatUGotAll(TC)

            End If
            mystopwatch.Stop()
            SLedLab.BackColor = Color.Red
            t = mystopwatch.ElapsedMilliseconds
            ' The rate is readings per second from the stopwatch: 300 steps in 6,000 ms shows 50.0
            ' TPS.
            myrate = (1000 * (numsteps)) / t
            TRateL.Text = myrate.ToString("###0.0 TPS")
            SLedLab.Refresh()
            Application.DoEvents()
            ' Markers are refreshed after the sweep, once every point exists.
            updatemarkers()
        Else
            MsgBox("Start Comms First")
            stopsweep()

        End If

    End Sub

    Private Sub GoBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoBut.Click
        DoSweep()
    End Sub


    ''' <summary>
    ''' FDL and FDH, the frequencies at the screen's left and right edges, include FreqOffNUD. The
    ''' horizontal scale divides the span by the 10 grid divisions, so 1,000,000 to 31,000,000 Hz
    ''' shows 3,000,000 Hz per division.
    ''' </summary>
    Private Sub UpdateScales()
        FDL = MinNUD.Value + FreqOffNUD.Value
        FDH = MaxNUD.Value + FreqOffNUD.Value
        StartFreqLab.Text = FDL.ToString("###,###,##0")
        HorizScaleLab.Text = ((MaxNUD.Value - MinNUD.Value) / 10).ToString("###,###,##0") + " Hz per Division"
        StopFreqLab.Text = FDH.ToString("###,###,##0")
        setvert()

    End Sub

    ''' <summary>
    ''' Single-curve counterpart of ShowWhatUGotAll.
    ''' </summary>
    Private Sub ShowWhatUGot(ByVal npoints As Integer, ByVal curveno As Integer)

        If CurrentCurve(curveno).MeActive Then
            CurrentCurve(curveno).NumPoints = npoints
            MakePoints(CurrentCurve(curveno))

        End If
        CROScreen.Refresh()
    End Sub

    ''' <summary>
    ''' Sets NumPoints on each active curve, so drawing and marker checks see only filled entries,
    ''' then rebuilds the point arrays with MakePoints and repaints.
    ''' </summary>
    Private Sub ShowWhatUGotAll(ByVal npoints As Integer)
        For i = 0 To 2
            If CurrentCurve(i).MeActive Then
                CurrentCurve(i).NumPoints = npoints
                MakePoints(CurrentCurve(i))

            End If
        Next

        CROScreen.Refresh()
    End Sub
    ''' <summary>
    ''' Rebuilds the points without changing NumPoints; the resize handler uses it.
    ''' </summary>
    Private Sub RecalcAll()
        For i = 0 To 2
            If CurrentCurve(i).MeActive Then
                MakePoints(CurrentCurve(i))
            End If
        Next

        CROScreen.Refresh()
    End Sub

    ''' <summary>
    ''' Leaving the screen refreshes the markers, clears the crosshair readout and restores the
    ''' cursor.
    ''' </summary>
    Private Sub CROScreen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CROScreen.MouseLeave
        updatemarkers()
        CrosshairLab.Text = ""
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Maps the pointer linearly onto the display ranges: the top edge reads LDH, the bottom LDL,
    ''' the left FDL and the right FDH. On a 500-pixel-wide screen with FDL 1,000,000 and FDH
    ''' 31,000,000, X = 250 reads 16,000,000 Hz. With LDH 40 and LDL -40, the pointer halfway down
    ''' reads 0 dB.
    ''' </summary>
    Private Sub CROScreen_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CROScreen.MouseMove
        Dim cfreq, clevl As Double
        clevl = (e.Y * (LDL - LDH) + ScreenHeight * LDH) / ScreenHeight
        cfreq = -(e.X * (FDL - FDH) - ScreenWidth * FDL) / ScreenWidth

        If ShowVSWR Then
            ' The level is turned into a linear ratio m = 10^(-dB/20) and then into (m + 1) / (m -
            ' 1): -20 dB gives m = 10 and 11 / 9 = 1.222:1.
            Dim mymod As Double = Math.Abs(10 ^ (-clevl / 20))
            Dim myvswr As Double = (mymod + 1) / (mymod - 1)
            CrosshairLab.Text = cfreq.ToString(("###,###,##0Hz")) + "  " + clevl.ToString(("##0.00dB")) + " (" + myvswr.ToString("#0.000") + ":1)"
        Else
            CrosshairLab.Text = cfreq.ToString(("###,###,##0Hz")) + "  " + clevl.ToString(("##0.00dB"))
        End If

    End Sub

    Private Sub CROScreen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CROScreen.MouseEnter
        Me.Cursor = Cursors.Cross
    End Sub

    ''' <summary>
    ''' Returns the index of the curve point nearest curpoint by squared pixel distance, or 0 when
    ''' none is within 10 pixels (squared distance under 100). A click 6 pixels right of and 7 below
    ''' a point scores 36 + 49 = 85 and selects it. Point 0 is never tested, so 0 serves as the
    ''' no-hit result.
    ''' </summary>
    Private Function overpoint(ByVal curpoint As Point, ByVal curveno As Integer) As Integer
        Dim closestmarker, tempno As Integer
        Dim tempdist As Integer
        Dim maxdist As Integer = 100
        ' Because curdist starts just above maxdist, only nearby points are ever recorded, and the
        ' final check narrows the limit to under 100.
        Dim curdist As Integer = 110
        closestmarker = 0
        tempno = 0
        For n = 1 To CurrentCurve(curveno).NumPoints - 1
            tempdist = (curpoint.X - CurrentCurve(curveno).Ps(n).X) ^ 2 + (curpoint.Y - CurrentCurve(curveno).Ps(n).Y) ^ 2
            If tempdist < curdist Then
                curdist = tempdist
                tempno = n
            End If
        Next
        If curdist < maxdist Then
            closestmarker = tempno
        End If
        Return closestmarker
    End Function

    ''' <summary>
    ''' The cursor is converted from screen to CROScreen coordinates. For each curve with a point
    ''' near it, that point's index goes to SetResetmarker, and then the markers and screen are
    ''' refreshed.
    ''' </summary>
    Private Sub CROScreen_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CROScreen.MouseClick
        Dim cpos As Point = CROScreen.PointToClient(Control.MousePosition)
        For ns = 0 To 2
            Dim markno As Integer = overpoint(cpos, ns)
            If markno > 0 Then
                SetResetmarker(markno, ns)
            End If
        Next
        updatemarkers()
        CROScreen.Refresh()
    End Sub


    ''' <summary>
    ''' Sets the displayed level range: LDH and LDL lie four divisions above and below VOffset, so
    ''' VScale 10 and VOffset 0 give +40 to -40. VLab0 to VLab8 sit against CROScreen's left edge,
    ''' running from the bottom grid line to the top one, each centred vertically on its line.
    ''' </summary>
    Private Sub setvert()
        ' vstep is one of the 8 vertical divisions that Mydogrid draws.
        Dim vstep As Integer = CInt(ScreenHeight / 8)
        VertScaleLab.Text = VScale.ToString("##0")
        LDH = VScale * 4 + VOffset
        LDL = VScale * -4 + VOffset
        VLab0.Text = Vscaletext(0)
        VLab0.Left = CROScreen.Location.X - VLab0.Size.Width
        VLab0.Top = CROScreen.Location.Y - VLab0.Size.Height / 2 + 8 * vstep

        VLab1.Text = Vscaletext(1)
        VLab1.Left = CROScreen.Location.X - VLab1.Size.Width
        VLab1.Top = CROScreen.Location.Y - VLab1.Size.Height / 2 + 7 * vstep

        VLab2.Text = Vscaletext(2)
        VLab2.Left = CROScreen.Location.X - VLab2.Size.Width
        VLab2.Top = CROScreen.Location.Y - VLab2.Size.Height / 2 + 6 * vstep

        VLab3.Text = Vscaletext(3)
        VLab3.Left = CROScreen.Location.X - VLab3.Size.Width
        VLab3.Top = CROScreen.Location.Y - VLab3.Size.Height / 2 + 5 * vstep

        VLab4.Text = Vscaletext(4)
        VLab4.Left = CROScreen.Location.X - VLab4.Size.Width
        VLab4.Top = CROScreen.Location.Y - VLab4.Size.Height / 2 + 4 * vstep

        VLab5.Text = Vscaletext(5)
        VLab5.Left = CROScreen.Location.X - VLab5.Size.Width
        VLab5.Top = CROScreen.Location.Y - VLab5.Size.Height / 2 + 3 * vstep

        VLab6.Text = Vscaletext(6)
        VLab6.Left = CROScreen.Location.X - VLab6.Size.Width
        VLab6.Top = CROScreen.Location.Y - VLab6.Size.Height / 2 + 2 * vstep

        VLab7.Text = Vscaletext(7)
        VLab7.Left = CROScreen.Location.X - VLab7.Size.Width
        VLab7.Top = CROScreen.Location.Y - VLab7.Size.Height / 2 + 1 * vstep


        VLab8.Text = Vscaletext(8)
        VLab8.Left = CROScreen.Location.X - VLab8.Size.Width
        VLab8.Top = CROScreen.Location.Y - VLab8.Size.Height / 2

    End Sub

    ''' <summary>
    ''' Gives the label value for grid line pnum, from 0 at the bottom to 8 at the top: VScale times
    ''' (pnum - 4) plus VOffset. pnum 6 with VScale 10 and VOffset 0 reads 20.
    ''' </summary>
    Private Function Vscaletext(ByVal pnum As Integer) As String

        Vscaletext = (VScale * (pnum - 4)) + VOffset.ToString("##0")

    End Function

    ''' <summary>
    ''' A new span invalidates the markers and any saved base curve, so both are cleared and the
    ''' scales recomputed.
    ''' </summary>
    Private Sub MinNUD_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinNUD.ValueChanged

        clearallmarkers()

        UpdateScales()
        normalizeoffAll()

    End Sub

    Private Sub MaxNUD_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxNUD.ValueChanged
        clearallmarkers()
        UpdateScales()
        normalizeoffAll()
    End Sub

    ''' <summary>
    ''' The offset only shifts the display labels, so markers and normalization are kept.
    ''' </summary>
    Private Sub FreqOffNUD_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FreqOffNUD.ValueChanged
        UpdateScales()
    End Sub

    ''' <summary>
    ''' A new step count shifts the marker indices, so markers are cleared; the scales are
    ''' unaffected.
    ''' </summary>
    Private Sub StepsNUD_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StepsNUD.ValueChanged
        clearallmarkers()
    End Sub

    ''' <summary>
    ''' Restores the default span, from 1,000,000 Hz to the chip-dependent maximum. A change of
    ''' value also fires the ValueChanged handlers, which do the same clearing.
    ''' </summary>
    Private Sub DefFreqB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefFreqB.Click
        If AD9851Flg Then
            MaxNUD.Value = 60000000
        Else
            MaxNUD.Value = 30000000

        End If
        MinNUD.Value = 1000000

        clearallmarkers()
        UpdateScales()
        normalizeoffAll()
    End Sub

    ''' <summary>
    ''' The timer is off for the whole tick, so a tick cannot re-enter while a sweep or serial
    ''' exchange runs, even when DoEvents pumps messages. It is re-enabled at the end with a 250 ms
    ''' interval in SportsMode and 1000 ms otherwise.
    ''' </summary>
    Private Sub Mytimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyTimer.Tick
        Dim mymW, myvrms As Double
        Dim tempresult As String
        Dim tempresp As String = ""
        Dim Phase As UInt64

        MyTimer.Enabled = False
        If SportsMode Then
            MyTimer.Interval = 250
        Else
            MyTimer.Interval = 1000
        End If
        ' While focus is in a settings group, InEdit holds off all serial work and stops the
        ' sweep.
        If InEdit Then
            stopsweep()
        Else


            If CommsUp Then

                Select Case CurMode
                    Case 0    ' Stopped
                    Case 1
                        DoSweep()
                    Case 2     ' Set Freq
                        tempresp = ""
                        ' The tuning word is the frequency times 2^32 divided by the clock,
                        ' rounded by CULng. With 10,000,000 Hz and a 100,000,000 Hz clock this is
                        ' 429,496,729.6, rounded to 429,496,730, and the exact frequency shown
                        ' below comes to about 10,000,000.009 Hz.
                        Phase = CULng(CDbl(AD9850Cal.FReqNUD.Value) * (2 ^ 32) / CDbl(AD9850Cal.FClkNUD.Value))
                        tempresp = Phase2String(Phase)
                        AD9850Cal.ResultsL.Text = "Command = " + tempresp
                        Dim RealFrq As Double = CDbl(Phase * AD9850Cal.FClkNUD.Value) / (2 ^ 32)
                        AD9850Cal.RealFreqLab.Text = "Exact Freq.=" + RealFrq.ToString("#######0.000Hz")
                        tempresp = SendReceive(tempresp)
                        AD9850Cal.Invalidate()

                    Case 3  ' Set Level
                        Dim voltresult As Double
                        Dim tempvalue As String = ""
                        ' PortNud picks the query, always in the comma form whatever SportsMode
                        ' is; any value other than 0, 1 or 2 falls back to channel 0.
                        Select Case AD8307Cal.PortNud.Value
                            Case 0
                                tempresult = "A00," + BInt2Hex(CInt(AD8307Cal.AvgNUD.Value))
                            Case 1
                                tempresult = "A01," + BInt2Hex(CInt(AD8307Cal.AvgNUD.Value))
                            Case 2
                                tempresult = "A02," + BInt2Hex(CInt(AD8307Cal.AvgNUD.Value))
                            Case Else
                                tempresult = "A00," + BInt2Hex(CInt(AD8307Cal.AvgNUD.Value))
                        End Select

                        tempvalue = SendReceive(tempresult)
                        voltresult = String2Volt(tempvalue)

                        ' Level in dBm is the reply divided by scale times averaging count, plus
                        ' the constant. 0 dBm gives 1 mW, and with P = V^2 / 50 that is sqrt(0.05)
                        ' = 0.2236 V, shown as 223.607 mV.
                        voltresult = voltresult / (AD8307Cal.AD8307ScaleNUD.Value * AD8307Cal.AvgNUD.Value) + AD8307Cal.AD8307ConstNUD.Value
                        AD8307Cal.dBmLab.Text = voltresult.ToString("##0.00 dBm")
                        mymW = 10 ^ (voltresult / 10)
                        tempvalue = mymW.ToString("###0.000 mW")
                        myvrms = (Math.Sqrt((50 * mymW / 1000)))
                        AD8307Cal.mWVLab.Text = tempvalue + " / " + (myvrms * 1000).ToString("###0.000 mV") + " @ 50 Ohms"
                        AD8307Cal.Invalidate()

                End Select
            End If
        End If
        MyTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' Copies the live curve into SavedCurve as the base for normalization. The button turning
    ''' GreenYellow is the state that Norm0CB checks.
    ''' </summary>
    Private Sub Save0But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save0But.Click
        If (CurrentCurve(0).NumPoints > 1) And CurrentCurve(0).MeActive Then


            SavedCurve(0) = CurrentCurve(0)

            Save0But.BackColor = Color.GreenYellow
        End If
    End Sub

    ''' <summary>
    ''' The channel 1 group's caption selects whether curve slot 1 or slot 3 is saved.
    ''' </summary>
    Private Sub Save1But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save1But.Click
        If C1Group.Text = "Channel 1" Then
            If (CurrentCurve(1).NumPoints > 1) And CurrentCurve(1).MeActive Then
                SavedCurve(1) = CurrentCurve(1)
                Save1But.BackColor = Color.GreenYellow
            End If
        Else
            If (CurrentCurve(3).NumPoints > 1) And CurrentCurve(3).MeActive Then
                SavedCurve(3) = CurrentCurve(3)
                Save1But.BackColor = Color.GreenYellow
            End If

        End If
    End Sub

    Private Sub Save2But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save2But.Click
        If (CurrentCurve(2).NumPoints > 1) And CurrentCurve(2).MeActive Then
            SavedCurve(2) = CurrentCurve(2)
            Save2But.BackColor = Color.GreenYellow
        End If
    End Sub

    ''' <summary>
    ''' A Save button still AntiqueWhite means there is no base curve, so the box is unchecked
    ''' again. That re-enters this handler through the Else branch and leaves NormalizeIt false. The
    ''' handlers for channels 1 and 2 work the same way.
    ''' </summary>
    Private Sub Norm0CB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Norm0CB.CheckedChanged
        If Norm0CB.Checked Then
            If Save0But.BackColor = Color.AntiqueWhite Then
                Norm0CB.Checked = False
                MsgBox("Save a base curve first")
            Else
                NormalizeIt(0) = True
            End If
        Else
            NormalizeIt(0) = False
        End If

    End Sub

    Private Sub Norm1CB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Norm1CB.CheckedChanged
        If Norm1CB.Checked Then
            If Save1But.BackColor = Color.AntiqueWhite Then
                Norm1CB.Checked = False
                MsgBox("Save a base curve first")
            Else
                NormalizeIt(1) = True
            End If
        Else
            NormalizeIt(1) = False
        End If
    End Sub

    Private Sub Norm2CB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Norm2CB.CheckedChanged
        If Norm2CB.Checked Then
            If Save2But.BackColor = Color.AntiqueWhite Then
                Norm2CB.Checked = False
                MsgBox("Save a base curve first")
            Else
                NormalizeIt(2) = True
            End If
        Else
            NormalizeIt(2) = False
        End If
    End Sub

    ''' <summary>
    ''' Resets one channel's normalization: the Save button returns to AntiqueWhite, marking the
    ''' base curve as unusable, and the checkbox is cleared.
    ''' </summary>
    Public Sub normalizeoff0()
        Save0But.BackColor = Color.AntiqueWhite
        NormalizeIt(0) = False
        Norm0CB.Checked = False

    End Sub
    Public Sub normalizeoff1()
        Save1But.BackColor = Color.AntiqueWhite
        NormalizeIt(1) = False
        Norm1CB.Checked = False
    End Sub
    Public Sub normalizeoff2()
        Save2But.BackColor = Color.AntiqueWhite
        NormalizeIt(2) = False
        Norm2CB.Checked = False
    End Sub
    ''' <summary>
    ''' Called when the span changes or calibration starts, since a saved base curve no longer lines
    ''' up with new readings.
    ''' </summary>
    Public Sub normalizeoffAll()
        Call normalizeoff0()
        Call normalizeoff1()
        Call normalizeoff2()
    End Sub

    ''' <summary>
    ''' Mirrors the checkbox into LevelIt(0); channels 1 and 2 follow the same pattern.
    ''' </summary>
    Private Sub Level0CB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Level0CB.CheckedChanged
        If Level0CB.Checked Then

            LevelIt(0) = True
        Else
            LevelIt(0) = False
        End If
    End Sub

    Private Sub Level1CB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Level1CB.CheckedChanged
        If Level1CB.Checked Then

            LevelIt(1) = True
        Else
            LevelIt(1) = False
        End If
    End Sub

    Private Sub Level2CB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Level2CB.CheckedChanged
        If Level2CB.Checked Then

            LevelIt(2) = True
        Else
            LevelIt(2) = False
        End If
    End Sub

    ''' <summary>
    ''' The Markers window shows while any channel has markers enabled and hides when none does.
    ''' Each toggle clears that channel's markers.
    ''' </summary>
    Private Sub Marker0CB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Marker0CB.CheckedChanged
        MarkersOn(0) = (Marker0CB.Checked)
        If Not (MarkersOn(0) Or MarkersOn(1) Or MarkersOn(2)) Then
            Markers.Hide()
        Else
            Markers.Show()

        End If
        clearmarkers(0)
        CROScreen.Refresh()
    End Sub

    Private Sub Marker1CB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Marker1CB.CheckedChanged
        MarkersOn(1) = (Marker1CB.Checked)
        If Not (MarkersOn(0) Or MarkersOn(1) Or MarkersOn(2)) Then
            Markers.Hide()
        Else
            Markers.Show()

        End If
        clearmarkers(1)
        CROScreen.Refresh()
    End Sub

    Private Sub Marker2CB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Marker2CB.CheckedChanged
        MarkersOn(2) = (Marker2CB.Checked)
        If Not (MarkersOn(0) Or MarkersOn(1) Or MarkersOn(2)) Then
            Markers.Hide()
        Else
            Markers.Show()

        End If
        clearmarkers(2)
        CROScreen.Refresh()
    End Sub

    ''' <summary>
    ''' Restores eight empty marker slots, repaints and refreshes the marker data through
    ''' updatemarkers.
    ''' </summary>
    Public Sub clearmarkers(ByVal curveno)

        ReDim CurrentCurve(curveno).Markers(7)
        CurrentCurve(curveno).NumMarkers = 0
        CROScreen.Refresh()
        updatemarkers()
    End Sub

    Public Sub clearallmarkers()
        For i = 0 To 2
            clearmarkers(i)
        Next
    End Sub

    ''' <summary>
    ''' Entering any settings group sets InEdit, so the next timer tick stops a running sweep, and
    ''' leaving clears it. The groups below use the same pair.
    ''' </summary>
    Private Sub C0Group_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles C0Group.Enter
        InEdit = True
    End Sub

    Private Sub C0Group_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles C0Group.Leave
        InEdit = False
    End Sub

    Private Sub C1Group_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Group.Enter
        InEdit = True
    End Sub

    Private Sub C1Group_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Group.Leave
        InEdit = False
    End Sub

    Private Sub C2Group_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles C2Group.Enter
        InEdit = True
    End Sub

    Private Sub C2Group_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles C2Group.Leave
        InEdit = False
    End Sub

    Private Sub FreqGB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FreqGB.Enter
        InEdit = True
    End Sub

    Private Sub FreqGB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FreqGB.Leave
        InEdit = False
    End Sub

    Private Sub MiscGB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MiscGB.Enter
        InEdit = True
    End Sub

    Private Sub MiscGB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MiscGB.Leave
        InEdit = False
    End Sub

    Private Sub CommsGB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommsGB.Enter
        InEdit = True
    End Sub

    Private Sub CommsGB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommsGB.Leave
        InEdit = False
    End Sub

    ''' <summary>
    ''' Writes one curve to a comma-separated text file: a header line, a column line, then one row
    ''' per point with the marker number wherever Index2Marker returns something other than -1. A
    ''' curve with fewer than 10 points is refused.
    ''' </summary>
    Private Sub ExportIt(ByRef ECurveNo As Integer)
        If CurrentCurve(ECurveNo).NumPoints < 10 Then
            MsgBox("No Data to export")
            Exit Sub
        End If

        Try

            With SaveFileDialog1
                .Title = "Select Export File"
                .FileName = "Trace" & LTrim(ECurveNo.ToString)
                .DefaultExt = "txt"
                .Filter = "Text file (*.txt)|*.txt"

                ' The dialog returns a rooted FileName, and Path.Combine returns a rooted second
                ' argument unchanged, so the file lands where the user chose. If writing fails,
                ' file number 1 is closed again in the Catch.
                If .ShowDialog = Windows.Forms.DialogResult.OK Then

                    ' open a file 
                    FileOpen(1, System.IO.Path.Combine(Application.StartupPath, .FileName), OpenMode.Output)
                    Printcr(1, "MELRATRA GenSweep , Version " & MyVersion & ", Export of " & CurrentCurve(ECurveNo).MeName & " , " & Now.ToString)
                    Printcr(1, " Raw Frequency (Hz) , Raw Level (dB) , Display Frequency (Hz) , Display Level (dB) , Marker")
                    Dim indx As Integer
                    Dim mark As Integer
                    For indx = 0 To CurrentCurve(ECurveNo).NumPoints - 1
                        mark = Index2Marker(indx, ECurveNo)
                        If mark <> -1 Then

                            Printcr(1, CurrentCurve(ECurveNo).Values(indx).RF.ToString & " , " & CurrentCurve(ECurveNo).Values(indx).RL.ToString & " , " & CurrentCurve(ECurveNo).Values(indx).DF.ToString & " , " & _
                                    CurrentCurve(ECurveNo).Values(indx).DL.ToString & " , " & mark.ToString)
                        Else
                            Printcr(1, CurrentCurve(ECurveNo).Values(indx).RF.ToString & " , " & CurrentCurve(ECurveNo).Values(indx).RL.ToString & " , " & CurrentCurve(ECurveNo).Values(indx).DF.ToString & " , " & CurrentCurve(ECurveNo).Values(indx).DL.ToString & " ,   ")
                        End If

                    Next
                    ' close the file  
                    FileClose(1)
                End If
            End With
        Catch Xcp As Exception
            MsgBox(Xcp.Message)
            FileClose(1)
        End Try


    End Sub

    Private Sub Export0B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Export0B.Click
        ExportIt(0)
    End Sub

    Private Sub Export1B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Export1B.Click
        ExportIt(1)
    End Sub

    Private Sub Export2B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Export2B.Click
        ExportIt(2)
    End Sub

    ''' <summary>
    ''' A2DAvg is the averaging count that DoSweep passes to ReadMultiVatFa for each level query.
    ''' </summary>
    Private Sub A2DAvgNUD_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A2DAvgNUD.ValueChanged
        A2DAvg = CInt(A2DAvgNUD.Value)
    End Sub

    ''' <summary>
    ''' The warning shows on every change of the box, including a change made by sweeper_Load, and
    ''' the maximum frequency follows the flag.
    ''' </summary>
    Private Sub AD9851CB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AD9851CB.CheckedChanged
        System.Windows.Forms.MessageBox.Show("Caution Do not set this to AD9851 unless you are sure you have one. Sending AD9851 control data to an AD9850 could permenantly damage it")
        AD9851Flg = AD9851CB.Checked
        If AD9851Flg Then
            MaxNUD.Value = 60000000
        Else
            MaxNUD.Value = 30000000

        End If
    End Sub

    ''' <summary>
    ''' After a resize, the curves' points are rebuilt and the level labels placed again for the new
    ''' screen size.
    ''' </summary>
    Private Sub sweeper_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        RecalcAll()
        setvert()
        CROScreen.Refresh()
    End Sub


    ''' <summary>
    ''' SportsMode switches ReadMultiVatFa to the compact command forms and the timer to 250 ms; the
    ''' yellow button shows that it is on.
    ''' </summary>
    Private Sub SMB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SMB.Click
        If SportsMode Then
            SMB.BackColor = System.Drawing.SystemColors.Control
            SportsMode = False
        Else
            SMB.BackColor = System.Drawing.Color.Yellow
            SportsMode = True
        End If
    End Sub
End Class
