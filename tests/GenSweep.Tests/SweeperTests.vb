''' <summary>
''' The program's jobs, through its own forms as it joins them, on the board's stand-in at
''' /dev/ttyUSB0.
''' </summary>
Public Class SweeperTests
    ''' <summary>
    ''' What the board measures on port 0 at F: the DDS's -10 dBm with its sin(x)/x roll-off,
    ''' through a band-pass filter at 10.7 MHz with Q 5.
    ''' </summary>
    Private Shared Function BandPass(ByVal F As Double, Optional ByVal Clock As Double = 125000000.0) As Double
        Dim X As Double = Math.PI * F / Clock
        Return -10 + 20 * Math.Log10(Math.Sin(X) / X) - 10 * Math.Log10(1 + 25 * (F / 10700000.0 - 10700000.0 / F) ^ 2)
    End Function

    Private Shared Sub Sweep()
        ' Run waits until the click handler returns, and the tests read the trace right after. A
        ' single sweep is therefore done within the click.
        Run(Sub() Forms.sweeper.GoBut.PerformClick())
    End Sub

    ''' <summary>
    ''' Clicks the screen over a point of channel 0's trace, the mouse pointer there.
    ''' </summary>
    Private Shared Sub ClickOnTrace(ByVal Index As Integer)
        Dim Screen As PictureBox = Forms.sweeper.CROScreen
        ' The click event below carries the position 0,0. Only the mouse pointer, placed over the
        ' trace point, tells where the click lands.
        Cursor.Position = Screen.PointToScreen(CurrentCurve(0).Ps(Index))
        Raise(Screen, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    ''' <summary>
    ''' The port closed and the program knowing it: Start on the button, Connected red.
    ''' </summary>
    Private Shared Sub AssertDisconnected(ByVal Main As sweeper)
        Assert.False(Main.SerialPort1.IsOpen)
        Assert.Equal("Start", Main.btnCom.Text)
        Assert.False(CommsUp)
        ' This checks the port, the button text, the shared flag and the lamp. A change that
        ' updates only some of them fails here.
        Assert.Equal(Drawing.Color.Red, Main.LabLed.BackColor)
    End Sub

    <Fact>
    Sub StartUpLoadsTheDefaults()
        Fresh()
        Run(Sub()
                Dim Main As sweeper = Forms.sweeper
                Assert.Equal("MELRATRA Generic Sweeper V1.0.0.0", Main.Text)
                ' These clocks and AD8307 factors are the same defaults that a bad settings file
                ' falls back to.
                Assert.Equal(124998925, AD9850RefClk)
                Assert.Equal(179987000, AD9851RefClk)
                Assert.Equal({9.9612, 9.829, 9.7734}, AD8307Div)
                Assert.Equal({-89.8225, -89.3234, -88.0083}, AD8307Off)
                Assert.Equal("Channel 0", Main.P0NameLab.Text)
                Assert.True(Main.P0NameLab.Visible)
                Assert.False(Main.C1Group.Enabled)
                Assert.Equal(1, LevelRef)
                ' The labels run bottom to top in 10 dB steps, from -70 to 10.
                Assert.Equal({"-70", "-60", "-50", "-40", "-30", "-20", "-10", "0", "10"},
                             {Main.VLab0.Text, Main.VLab1.Text, Main.VLab2.Text, Main.VLab3.Text, Main.VLab4.Text, Main.VLab5.Text, Main.VLab6.Text, Main.VLab7.Text, Main.VLab8.Text})
                Assert.Equal("1,000,000", Main.StartFreqLab.Text)
                Assert.Equal("30,000,000", Main.StopFreqLab.Text)
            End Sub)
    End Sub

    <Fact>
    Sub StartConnectsAndStopDisconnects()
        Fresh()
        Connect()
        Run(Sub()
                Dim Main As sweeper = Forms.sweeper
                Assert.Equal("Stop", Main.btnCom.Text)
                Assert.True(CommsUp)
                Assert.Equal({Drawing.Color.GreenYellow, Drawing.Color.GreenYellow, Drawing.Color.GreenYellow, Drawing.Color.GreenYellow},
                             {Main.LabLed.BackColor, Main.labCD.BackColor, Main.LabDSR.BackColor, Main.LabCTS.BackColor})
                Main.btnCom.PerformClick()
                AssertDisconnected(Main)
            End Sub)
    End Sub

    <Fact>
    Sub PickingAnotherPortOrBaudDisconnects()
        Fresh()
        Connect()
        Run(Sub()
                Dim Main As sweeper = Forms.sweeper
                ' Items.Add returns the new item's index, so the new port is added and selected in
                ' one step.
                Main.PortSelect.SelectedIndex = Main.PortSelect.Items.Add("/dev/ttyUSB1")
                AssertDisconnected(Main)
            End Sub)
        ' The board is reconnected so the baud change below starts from a live link.
        Connect()
        Run(Sub()
                Dim Main As sweeper = Forms.sweeper
                Assert.True(CommsUp)
                Main.ddBaud.SelectedIndex = 5
                AssertDisconnected(Main)
            End Sub)
    End Sub

    <Fact>
    Sub ASingleSweepStoresTheBoardsReadings()
        Fresh()
        Connect()
        Run(Sub()
                ' Set to the board's own scale, counts = 10 × (dBm + 84) reverses exactly. Only
                ' the rounding to whole counts is left, at most 0.05 dB, which is the reason for
                ' the 0.06 margin.
                AD8307Div(0) = 10
                AD8307Off(0) = -84
            End Sub)
        Sweep()
        Dim Trace As curve = Run(Function() CurrentCurve(0))
        ' With the default 1 to 30 MHz, 101 points are 290 kHz apart.
        Assert.Equal(101, Trace.NumPoints)
        Assert.Equal(1000000, Trace.Values(0).RF)
        Assert.InRange(Trace.Values(0).RL, BandPass(1000000) - 0.06, BandPass(1000000) + 0.06)
        ' Point 34 is at 1 MHz + 34 × 290 kHz = 10.86 MHz, near the filter's peak.
        Assert.Equal(10860000, Trace.Values(34).RF)
        Assert.InRange(Trace.Values(34).RL, BandPass(10860000) - 0.06, BandPass(10860000) + 0.06)
        ' A sweep from a frequency to itself is refused, and the last trace stays.
        Run(Sub() Forms.sweeper.MinNUD.Value = Forms.sweeper.MaxNUD.Value)
        CloseTheBoxShown(Sub() Forms.sweeper.GoBut.PerformClick(), "GenSweep")
        ' NumPoints is still 101 after the refused sweep.
        Assert.Equal(101, Run(Function() CurrentCurve(0).NumPoints))
    End Sub

    <Fact>
    Sub AContinuousSweepRepeatsUntilStop()
        Fresh()
        Connect()
        Run(Sub()
                Forms.sweeper.ContinuousRB.Checked = True
                Forms.sweeper.StrtBut.PerformClick()
            End Sub)
        For Sweeps As Integer = 1 To 2
            ' Clearing the count before each wait shows that a new sweep has filled it again. An
            ' earlier sweep could not do that.
            Run(Sub() CurrentCurve(0).NumPoints = 0)
            WaitFor(Function() CurrentCurve(0).NumPoints = 101)
        Next
        Run(Sub() Forms.sweeper.StrtBut.PerformClick())
        ' The red lamp marks the end of the sweeping. The wait below then checks that no further
        ' sweep fills the trace.
        WaitFor(Function() Forms.sweeper.SLedLab.BackColor = Drawing.Color.Red)
        Run(Sub() CurrentCurve(0).NumPoints = 0)
        ' This waits to see whether any sweep starts after Stop.
        Threading.Thread.Sleep(2500)
        ' NumPoints is still 0 after the wait.
        Assert.Equal(0, Run(Function() CurrentCurve(0).NumPoints))
        Assert.Equal("Start", Run(Function() Forms.sweeper.StrtBut.Text))
    End Sub

    <Fact>
    Sub CompactModeReadsTheSameLevels()
        Fresh()
        Connect()
        Sweep()
        Dim Plain As DataPoint() = Run(Function() CurrentCurve(0).Values)
        Run(Sub() Forms.sweeper.SMB.PerformClick())
        Sweep()
        Assert.True(SportsMode)
        ' The values from the compact sweep match the plain sweep's values.
        Assert.Equal(Plain, Run(Function() CurrentCurve(0).Values))
    End Sub

    <Fact>
    Sub AveragingAndTheAD9851ReachTheBoard()
        Fresh()
        Connect()
        Run(Sub()
                AD8307Div(0) = 10
                AD8307Off(0) = -84
                ' With four readings per point the board returns a sum four times as large. The
                ' level still matches, so the sum is divided back down.
                Forms.sweeper.A2DAvgNUD.Value = 4
            End Sub)
        ' Checking the AD9851 box shows a message box with an empty title, and the helper closes
        ' it.
        CloseTheBoxShown(Sub() Forms.sweeper.AD9851CB.Checked = True, "")
        Sweep()
        Assert.Equal(4, A2DAvg)
        Assert.Equal(60000000D, Run(Function() Forms.sweeper.MaxNUD.Value))
        ' At 60 MHz the board's 180 MHz clock of the AD9851 gives this level, and only the D 01
        ' control byte sets that clock.
        Dim Last As DataPoint = Run(Function() CurrentCurve(0).Values(100))
        Assert.Equal(60000000, Last.RF)
        ' At 60 MHz on a 180 MHz clock, x = π/3 gives a roll-off of -1.65 dB. On 125 MHz it would
        ' be -3.58 dB, nearly 2 dB off and well outside the 0.06 margin.
        Assert.InRange(Last.RL, BandPass(60000000, 180000000) - 0.06, BandPass(60000000, 180000000) + 0.06)
    End Sub

    <Fact>
    Sub FrequencySettingsRescaleAndDropMarkersAndStoredCurves()
        Fresh()
        Connect()
        Sweep()
        Run(Sub()
                Dim Main As sweeper = Forms.sweeper
                ' The button's colour shows whether channel 0 has a stored curve. AntiqueWhite
                ' below is what it shows once that curve is dropped.
                Main.Save0But.PerformClick()
                SetResetmarker(5, 0)
                Main.MinNUD.Value = 2000000
                Main.MaxNUD.Value = 22000000
                Assert.Equal("2,000,000", Main.StartFreqLab.Text)
                Assert.Equal("22,000,000", Main.StopFreqLab.Text)
                ' The 20 MHz span over 10 divisions gives 2 MHz per division.
                Assert.Equal("2,000,000 Hz per Division", Main.HorizScaleLab.Text)
                Assert.Equal(0, CurrentCurve(0).NumMarkers)
                Assert.Equal(Drawing.Color.AntiqueWhite, Main.Save0But.BackColor)
                ' The frequency offset moves only the shown frequencies. 2 to 22 MHz reads 12 to
                ' 32 MHz.
                Main.FreqOffNUD.Value = 10000000
                Assert.Equal("12,000,000", Main.StartFreqLab.Text)
                Assert.Equal("32,000,000", Main.StopFreqLab.Text)
                Main.Save0But.PerformClick()
                SetResetmarker(5, 0)
                ' The default 1 to 30 MHz keeps the 10 MHz offset, giving 11 to 40 MHz. A fresh
                ' store and marker are also dropped.
                Main.DefFreqB.PerformClick()
                Assert.Equal("11,000,000", Main.StartFreqLab.Text)
                Assert.Equal("40,000,000", Main.StopFreqLab.Text)
                Assert.Equal(0, CurrentCurve(0).NumMarkers)
                Assert.Equal(Drawing.Color.AntiqueWhite, Main.Save0But.BackColor)
            End Sub)
    End Sub

    <Fact>
    Sub ASweepNormalizedAgainstTheStoredOneReadsZero()
        Fresh()
        Connect()
        Sweep()
        Run(Sub()
                Forms.sweeper.Save0But.PerformClick()
                Forms.sweeper.Norm0CB.Checked = True
            End Sub)
        Sweep()
        Dim Trace As curve = Run(Function() CurrentCurve(0))
        Assert.True(NormalizeIt(0))
        ' Only points up to NumPoints are checked.
        Assert.All(Trace.Values.Take(Trace.NumPoints), Sub(P) Assert.Equal(0, P.DL))
    End Sub

    <Fact>
    Sub LevelSubtractsTheReferenceChannelAndAddsTheOffset()
        Fresh()
        Connect()
        Run(Sub()
                ' The default reference is channel 1, so each point expected is channel 0's raw
                ' level, less channel 1's, plus 3.
                CurrentCurve(0).MeOFF = 3
                Forms.sweeper.Level0CB.Checked = True
            End Sub)
        Sweep()
        Dim Trace As curve = Run(Function() CurrentCurve(0))
        Dim Reference As curve = Run(Function() CurrentCurve(1))
        For i As Integer = 0 To Trace.NumPoints - 1
            ' The levels are compared to nine decimal places.
            Assert.Equal(Trace.Values(i).RL - Reference.Values(i).RL + 3, Trace.Values(i).DL, 9)
        Next
    End Sub

    <Fact>
    Sub MarkersAreSetAndRemovedOnTheTraceAndInTheList()
        Fresh()
        Connect()
        Sweep()
        Run(Sub()
                Forms.sweeper.Marker0CB.Checked = True
                Assert.True(Forms.Markers.Visible)
                ClickOnTrace(20)
                Assert.Equal(1, CurrentCurve(0).NumMarkers)
                Assert.Equal(20, CurrentCurve(0).Markers(0))
                ' A second click on a point that already has a marker removes it.
                ClickOnTrace(20)
                Assert.Equal(0, CurrentCurve(0).NumMarkers)
                ClickOnTrace(20)
                ClickOnTrace(40)
                Dim List As ListBox = Forms.Markers.MarkList
                Assert.Equal(2, List.Items.Count)
                List.SelectedIndex = 0
                ' Double-clicking the first list entry removes marker 20. Marker 40 then moves
                ' down into slot 0.
                Raise(List, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                Assert.Equal(1, CurrentCurve(0).NumMarkers)
                Assert.Equal(40, CurrentCurve(0).Markers(0))
                ' Button1 clears the markers and leaves the window open.
                Forms.Markers.Button1.PerformClick()
                Assert.Equal(0, CurrentCurve(0).NumMarkers)
                ClickOnTrace(20)
                ' Button2 clears the markers, closes the window and unchecks the box on the main
                ' window.
                Forms.Markers.Button2.PerformClick()
                Assert.Equal(0, CurrentCurve(0).NumMarkers)
                Assert.False(Forms.sweeper.Marker0CB.Checked)
                Assert.False(Forms.Markers.Visible)
            End Sub)
    End Sub

    <Fact>
    Sub TheMarkerWindowFindsPeaksAndNullsAndZooms()
        Fresh()
        Connect()
        Sweep()
        Run(Sub()
                Forms.sweeper.Marker0CB.Checked = True
                Forms.Markers.Button4.PerformClick()
                Dim Peak As DataPoint = CurrentCurve(0).Values(CurrentCurve(0).Markers(0))
                Assert.Equal(1, CurrentCurve(0).NumMarkers)
                ' On the 290 kHz grid the peak falls on 10.57 or 10.86 MHz, both inside this
                ' range.
                Assert.InRange(Peak.DF, 10400000, 11000000)
                ' Turned over, the band-pass trace has its null where its peak was.
                For i As Integer = 0 To CurrentCurve(0).NumPoints - 1
                    ' The display levels are negated in place, so no new sweep is needed.
                    CurrentCurve(0).Values(i).DL = -CurrentCurve(0).Values(i).DL
                Next
                Forms.Markers.Button5.PerformClick()
                Assert.Equal(1, CurrentCurve(0).NumMarkers)
                Assert.Equal(Peak.DF, CurrentCurve(0).Values(CurrentCurve(0).Markers(0)).DF)
                ' Point 80 is at 1 MHz + 80 × 290 kHz = 24.2 MHz.
                SetResetmarker(80, 0)
                ' Button3 zooms between the two markers. It drops them and sweeps the new range
                ' before returning, as the first and last points below show.
                Forms.Markers.Button3.PerformClick()
                Assert.Equal(CDec(Peak.RF), Forms.sweeper.MinNUD.Value)
                Assert.Equal(24200000D, Forms.sweeper.MaxNUD.Value)
                Assert.Equal(0, CurrentCurve(0).NumMarkers)
                Assert.Equal(Peak.RF, CurrentCurve(0).Values(0).RF)
                Assert.Equal(24200000, CurrentCurve(0).Values(100).RF, 3)
            End Sub)
    End Sub

    <Fact>
    Sub ExportWritesTheTraceWithItsMarkers()
        Fresh()
        Connect()
        Sweep()
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "GenSweepExport")
        ' The folder is emptied and made again, so only this export's file can be read.
        If IO.Directory.Exists(Folder) Then IO.Directory.Delete(Folder, True)
        IO.Directory.CreateDirectory(Folder)
        Run(Sub()
                SetResetmarker(3, 0)
                Forms.sweeper.SaveFileDialog1.InitialDirectory = Folder
            End Sub)
        Dim Dialog As Form = Nothing
        Dim Exporting As IAsyncResult = OpenDialog(Sub() Forms.sweeper.Export0B.PerformClick(), "Select Export File", Dialog)
        ' The dialog's accept button saves under the name it offers, Trace0.txt.
        Run(Sub() Dialog.AcceptButton.PerformClick())
        Finish(Exporting)
        Dim Lines As String() = IO.File.ReadAllLines(IO.Path.Combine(Folder, "Trace0.txt"))
        Assert.StartsWith("MELRATRA GenSweep , Version 1.0.0.0, Export of Channel 0 , ", Lines(0))
        Assert.Equal(" Raw Frequency (Hz) , Raw Level (dB) , Display Frequency (Hz) , Display Level (dB) , Marker", Lines(1))
        ' There are two header lines and one line per point, 101 in all.
        Assert.Equal(103, Lines.Length)
        Dim P As DataPoint = Run(Function() CurrentCurve(0).Values(3))
        ' The point with the marker is index 3, which comes after the two headers. Its marker
        ' column reads 1.
        Assert.Equal(P.RF.ToString & " , " & P.RL.ToString & " , " & P.DF.ToString & " , " & P.DL.ToString & " , 1", Lines(5))
        ' The point before it has a blank marker column.
        Assert.EndsWith(" ,   ", Lines(4))
    End Sub

    <Fact>
    Sub TheCrossHairReadsFrequencyLevelAndVSWR()
        Fresh()
        Run(Sub()
                Dim Screen As PictureBox = Forms.sweeper.CROScreen
                ' The bottom-right corner is the top frequency and the lowest level on the screen.
                Dim AtTheBottomRight As New MouseEventArgs(MouseButtons.None, 0, ScreenWidth, ScreenHeight, 0)
                Raise(Screen, "OnMouseMove", AtTheBottomRight)
                Assert.Equal("30,000,000Hz  -70.00dB", Forms.sweeper.CrosshairLab.Text)
                ShowVSWR = True
                Raise(Screen, "OnMouseMove", AtTheBottomRight)
                ' -70 dB gives ρ = 10^(-3.5) ≈ 0.000316. That makes (1 + ρ) / (1 - ρ) ≈ 1.0006,
                ' shown as 1.001.
                Assert.Equal("30,000,000Hz  -70.00dB (1.001:1)", Forms.sweeper.CrosshairLab.Text)
            End Sub)
    End Sub

    <Fact>
    Sub ScreenOptionsAreKeptAndComeBackAtTheNextStart()
        Fresh()
        Dim Dialog As Form = Nothing
        ' The dialog stays open while the steps below set its controls through Run.
        Dim Showing As IAsyncResult = OpenDialog(Sub() Forms.sweeper.ChannelsToolStripMenuItem.PerformClick(), "Screen Options", Dialog)
        Run(Sub()
                With Forms.Channels
                    .Port1CB.Checked = True
                    .P1NameTB.Text = "Reference, 20 dB"
                    .Port1ColorB.ForeColor = Drawing.Color.Orange
                    .Off1NUD.Value = 3
                    .LevelRef2RB.Checked = True
                    .LScaleNUD.Value = 5
                    .LevOffNUD.Value = -20
                End With
            End Sub)
        ' Each port's colour picker, taken as it opens, keeps that port's colour.
        AcceptTheColourShown(Sub() Forms.Channels.Port0ColorB.PerformClick())
        ' Each colour picker opens with its port's colour and is accepted unchanged. Port 1
        ' therefore keeps the orange set above.
        AcceptTheColourShown(Sub() Forms.Channels.Port1ColorB.PerformClick())
        AcceptTheColourShown(Sub() Forms.Channels.Port2ColorB.PerformClick())
        Run(Sub() Forms.Channels.OK_Button.PerformClick())
        ' The OK click closes the dialog, so the step started by OpenDialog can finish.
        Finish(Showing)
        Dim Kept As Action = Sub()
                                 Dim Main As sweeper = Forms.sweeper
                                 Assert.Equal("Reference, 20 dB", Main.P1NameLab.Text)
                                 Assert.True(Main.P1NameLab.Visible)
                                 Assert.True(Main.C1Group.Enabled)
                                 Assert.Equal({Drawing.Color.LightGreen.ToArgb(), Drawing.Color.Orange.ToArgb(), Drawing.Color.LightSalmon.ToArgb()},
                                              {Main.P0NameLab.ForeColor.ToArgb(), Main.P1NameLab.ForeColor.ToArgb(), Main.P2NameLab.ForeColor.ToArgb()})
                                 Assert.Equal(3, CurrentCurve(1).MeOFF)
                                 Assert.Equal(2, LevelRef)
                                 ' The scale is 5 dB per division over the eight divisions, so the
                                 ' top and bottom labels are 40 dB apart.
                                 Assert.Equal("0", Main.VLab8.Text)
                                 Assert.Equal("-40", Main.VLab0.Text)
                             End Sub
        Run(Kept)
        ' This restarts with the files the dialog wrote. Reading them back must give the same
        ' screen.
        Fresh(KeepSettings:=True)
        Run(Kept)
    End Sub

    ''' <summary>
    ''' Opens a colour picker of the screen options and takes the colour that it opens with.
    ''' </summary>
    Private Shared Sub AcceptTheColourShown(ByVal Click As Action)
        Dim Picker As Form = Nothing
        Dim Picking As IAsyncResult = OpenDialog(Click, "Color", Picker)
        ' The OK button is found by its text.
        Run(Sub() Picker.Controls.OfType(Of Button)().First(Function(B) B.Text = "OK").PerformClick())
        Finish(Picking)
    End Sub

    <Fact>
    Sub TheAD9850DialogShowsTheCommandAndKeepsTheClock()
        Fresh()
        Connect()
        Dim Dialog As Form = Nothing
        Dim Showing As IAsyncResult = OpenDialog(Sub() Forms.sweeper.AD9850ToolStripMenuItem.PerformClick(), "AD9850/1 Calibration", Dialog)
        Run(Sub()
                With Forms.AD9850Cal
                    .FClkNUD.Value = 125000000
                    .FReqNUD.Value = 10000000
                    ' The tuning word is 10 / 125 × 2^32, rounded to 343597384, which is
                    ' &H147AE148 sent one byte at a time.
                    Assert.Equal("Command = D 00,14,7a,e1,48", .ResultsL.Text)
                    ' 343597384 × 125e6 / 2^32 is about 10000000.0094 Hz, which is the frequency
                    ' the chip really gives.
                    Assert.Equal("Exact Freq.=10000000.009Hz", .RealFreqLab.Text)
                    .OK_Button.PerformClick()
                End With
            End Sub)
        Finish(Showing)
        Assert.Equal(125000000, AD9850RefClk)
        ' The clock is written as the first line of the settings file.
        Assert.Equal("125000000", IO.File.ReadLines(IO.Path.Combine(Application.StartupPath, "myoption.txt")).First())
    End Sub

    <Fact>
    Sub TheAD8307DialogCalibratesAPortFromTwoKnownLevels()
        Fresh()
        Connect()
        ' The board's DDS at 0 Hz: -10 dBm on port 1, -30 dBm on port 2.
        Run(Sub() Forms.sweeper.SendReceive(Phase2String(0)))
        Dim Dialog As Form = Nothing
        Dim Showing As IAsyncResult = OpenDialog(Sub() Forms.sweeper.AD8307ToolStripMenuItem.PerformClick(), "AD8307 Calibration", Dialog)
        Run(Sub() Forms.AD8307Cal.In1dBNUD.Value = Forms.AD8307Cal.In2dBNUD.Value)
        ' Calc with two equal levels, before any count is read, is refused and keeps the factors.
        CloseTheBoxShown(Sub() Forms.AD8307Cal.Button3.PerformClick(), "GenSweep")
        Run(Sub()
                With Forms.AD8307Cal
                    Assert.Equal(CDec(9.9612), .AD8307ScaleNUD.Value)
                    Assert.Equal(CDec(-89.8225), .AD8307ConstNUD.Value)
                    .PortNud.Value = 1
                    .In1dBNUD.Value = -10
                    .Button1.PerformClick()
                    .PortNud.Value = 2
                    .In2dBNUD.Value = -30
                    .Button2.PerformClick()
                    ' -10 dBm gives 10 × 74 = 740 counts, and -30 dBm gives 10 × 54 = 540.
                    Assert.Equal(740D, .In1CntNUD.Value)
                    Assert.Equal(540D, .In2CntNUD.Value)
                    .Button3.PerformClick()
                    ' 200 counts over 20 dB is 10 counts per dB. -10 - 740 / 10 gives -84 as the
                    ' offset.
                    Assert.Equal(10D, .AD8307ScaleNUD.Value)
                    Assert.Equal(-84D, .AD8307ConstNUD.Value)
                    ' A read once the interface is gone gives 0 counts.
                    Forms.sweeper.SerialPort1.Close()
                    .Button1.PerformClick()
                    Assert.Equal(0D, .In1CntNUD.Value)
                    .OK_Button.PerformClick()
                End With
            End Sub)
        Finish(Showing)
        ' The factors are saved for the port chosen last, port 2. Port 1 keeps its default.
        Assert.Equal({9.829, 10}, {AD8307Div(1), AD8307Div(2)})
        Assert.Equal(-84, AD8307Off(2))
        Dim Saved As String() = IO.File.ReadAllLines(IO.Path.Combine(Application.StartupPath, "myoption.txt"))
        ' The new factors are on the settings file's seventh and eighth lines.
        Assert.Equal({"10", "-84"}, {Saved(6), Saved(7)})
    End Sub

    <Fact>
    Sub RunInTheCalibrationDialogsWorksAfterStartOnTheCommsPanel()
        Fresh()
        Connect()
        Run(Sub()
                Forms.sweeper.SendReceive(Phase2String(0))
                ' InEdit is set as the Start button on the comms panel would set it. The dialogs'
                ' Run must then still reach the board.
                InEdit = True
            End Sub)
        Dim Dialog As Form = Nothing
        Dim Showing As IAsyncResult = OpenDialog(Sub() Forms.sweeper.AD8307ToolStripMenuItem.PerformClick(), "AD8307 Calibration", Dialog)
        Run(Sub() Forms.AD8307Cal.RunB.PerformClick())
        ' Port 0 reads the -80 dBm floor, 40 counts, at 0 Hz.
        WaitFor(Function() Forms.AD8307Cal.dBmLab.Text = "-85.81 dBm", 5)
        Run(Sub() Forms.AD8307Cal.Cancel_Button.PerformClick())
        Finish(Showing)
        Run(Sub() InEdit = True)
        Showing = OpenDialog(Sub() Forms.sweeper.AD9850ToolStripMenuItem.PerformClick(), "AD9850/1 Calibration", Dialog)
        Run(Sub()
                Forms.AD9850Cal.FReqNUD.Value = 60000000
                Forms.AD9850Cal.RunB.PerformClick()
            End Sub)
        ' Port 1 reads the DDS itself: 740 counts at 0 Hz, 704 at 60 MHz.
        WaitFor(Function() String2Volt(Forms.sweeper.SendReceive("A 01,01")) = 704, 5)
        Run(Sub() Forms.AD9850Cal.Cancel_Button.PerformClick())
        Finish(Showing)
    End Sub

    <Fact>
    Sub AResizeRecomputesTheTracePoints()
        Fresh()
        Connect()
        Sweep()
        Run(Sub()
                Dim Main As sweeper = Forms.sweeper
                Dim Before As Integer = Main.CROScreen.Width
                ' Both sizes change, as a user's drag would change them.
                Main.Width += 200
                Main.Height += 80
                ' The paints that a user's drag brings before the resize ends.
                Main.CROScreen.Refresh()
                Raise(Main, "OnResizeEnd", EventArgs.Empty)
                Assert.Equal(Before + 200, Main.CROScreen.Width)
                ' The last trace point lands on the screen's new right edge.
                Assert.Equal(Main.CROScreen.Width, CurrentCurve(0).Ps(100).X)
            End Sub)
    End Sub
End Class
