''' <summary>
''' The rules in module Globals that the jobs rest on.
''' </summary>
Public Class GlobalsTests
    ''' <summary>
    ''' The expected text is the D command with four tuning-word bytes in hex, most significant
    ''' first. &amp;H40000000 therefore gives 40 followed by three 00 bytes.
    ''' </summary>
    <Fact>
    Sub Phase2StringSendsTheTuningWordMostSignificantByteFirst()
        ' The first byte after D stays 00 here, and only the tuning word fills the four bytes
        ' after it.
        Assert.Equal("D 00,40,00,00,00", Phase2String(&H40000000UL))
    End Sub

    <Fact>
    Sub Phase2StringRefusesATopByteAbove127()
        ' &H80000000 has a top byte of &H80 (128), which is one above the 127 this test names. The
        ' expected result is the message string, not a command.
        Assert.Equal("Required Frequency too high", Phase2String(&H80000000UL))
    End Sub

    <Fact>
    Sub Freq2PhaseUsesTheClockOfTheChipInUse()
        ' Each clock is set apart, so the result shows which chip's clock was used. For example,
        ' 25 MHz on the 100 MHz AD9851 clock is a quarter of 2^32, which is 1073741824.
        AD9850RefClk = 125000000
        AD9851RefClk = 100000000
        AD9851Flg = True
        Assert.Equal(1073741824UL, Freq2Phase(25000000))
        AD9851Flg = False
        ' On the AD9850's 125 MHz clock, 10 MHz gives 10/125 × 2^32 = 343597383.68, and the
        ' expected result 343597384 is that value rounded.
        Assert.Equal(343597384UL, Freq2Phase(10000000))
    End Sub

    <Fact>
    Sub String2VoltReadsOnlyAValidLastReading()
        Assert.Equal(740, String2Volt("V0102e4"))
        ' The same count from port 3 is expected to read 0.
        Assert.Equal(0, String2Volt("V0302e4"))
        Assert.Equal(0, String2Volt("V0102e"))
        ' With two replies run together, the expected value comes from the last one.
        Assert.Equal(740, String2Volt("V0001ffV0102e4"))
        ' A cut-off reply at the end gives 0 even though a whole reading comes before it.
        Assert.Equal(0, String2Volt("V0102e4V01"))
    End Sub

    <Fact>
    Sub MakePointsMapsDisplayValuesOntoTheScreen()
        ' On the forms' thread, where a paint of the main window sets ScreenWidth and ScreenHeight.
        Run(Sub()
                ' The span is 30 MHz over 400 pixels and 80 dB over 320 pixels. That gives 75000
                ' Hz and 0.25 dB per pixel, with 10 dB at the top.
                FDL = 1000000 : FDH = 31000000 : LDH = 10 : LDL = -70
                ScreenWidth = 400 : ScreenHeight = 320
                Dim Trace As New curve
                Trace.Values = {Reading(1000000, 10), Reading(8500000, -12.5), Reading(31000000, -70), Reading(0, 0)}
                ' Only the first three values are mapped. The fourth reading is there to show that
                ' NumPoints, not the array length, sets how many points are made.
                Trace.NumPoints = 3
                MakePoints(Trace)
                ' 8.5 MHz is 7.5 MHz above the start, so (7.5 / 30) × 400 = 100. -12.5 dB is 22.5
                ' dB below the top, so 22.5 × 4 = 90.
                Assert.Equal({New Drawing.Point(0, 0), New Drawing.Point(100, 90), New Drawing.Point(400, 320)}, Trace.Ps)
                ' The cross-hair readout of CROScreen_MouseMove, at the middle point.
                Dim X As Integer = Trace.Ps(1).X, Y As Integer = Trace.Ps(1).Y
                ' Reversed from pixel 100, this gives -(100 × -30e6 - 400e6) / 400 = 8.5e6.
                Assert.Equal(8500000.0, -(X * (FDL - FDH) - ScreenWidth * FDL) / ScreenWidth)
                ' Reversed from pixel 90, this gives (90 × -80 + 3200) / 320 = -12.5.
                Assert.Equal(-12.5, (Y * (LDL - LDH) + ScreenHeight * LDH) / ScreenHeight)
                Trace.NumPoints = 0
                MakePoints(Trace)
                Assert.Empty(Trace.Ps)
            End Sub)
    End Sub

    <Fact>
    Sub LevelAndNormalizeTakesTheReferenceAndTheStoredCurve()
        LevelRef = 1
        CurrentCurve(0).Values = {Reading(1000, 0, -20)}
        CurrentCurve(0).MeOFF = 2
        CurrentCurve(1).Values = {Reading(1000, 0, -5)}
        SavedCurve(0).Values = {Reading(1000, -4, -8)}
        LevelIt(0) = False : NormalizeIt(0) = False
        ' With both options off, the result is channel 0's raw level.
        Assert.Equal(-20, LevelAndNormalize(0, 0))
        LevelIt(0) = True
        ' Channel 1 is the reference: -20 - (-5) + the offset 2 = -13.
        Assert.Equal(-13, LevelAndNormalize(0, 0))
        NormalizeIt(0) = True
        ' Leveled and normalized, the stored point's display level is taken off: -13 - (-4) = -9.
        Assert.Equal(-9, LevelAndNormalize(0, 0))
        LevelIt(0) = False
        ' Normalized alone, the stored point's raw level is taken off: -20 - (-8) = -12.
        Assert.Equal(-12, LevelAndNormalize(0, 0))
        SavedCurve(0).Values(0).DF = 2000
        ' Once the stored point's frequency no longer matches, the expected result is 999, and
        ' normalizing is switched off.
        Assert.Equal(999, LevelAndNormalize(0, 0))
        Assert.False(NormalizeIt(0))
    End Sub

    <Fact>
    Sub MarkersAreCappedAtEightAndRemovalMovesTheLaterOnesDown()
        CurrentCurve(0).Markers = New Integer(7) {}
        CurrentCurve(0).NumMarkers = 0
        For i As Integer = 0 To 7
            ' Each new marker is expected to return its slot, from 0 to 7.
            Assert.Equal(i, SetResetmarker(10 + i, 0))
        Next
        Assert.Equal(-1, SetResetmarker(30, 0))
        Assert.Equal(-1, Setmarker(30, 0))
        ' -2 stands for a removal. The later markers then move down one slot, and the freed last
        ' slot reads 0.
        Assert.Equal(-2, SetResetmarker(12, 0))
        Assert.Equal({10, 11, 13, 14, 15, 16, 17, 0}, CurrentCurve(0).Markers)
        Assert.Equal(7, CurrentCurve(0).NumMarkers)
        ' Setmarker on a point that already has a marker returns that marker's slot (2) and does
        ' not remove it.
        Assert.Equal(2, Setmarker(13, 0))
        Assert.Equal(7, Setmarker(30, 0))
        ' 13 sits in slot 2, yet the expected result is 3.
        Assert.Equal(3, Index2Marker(13, 0))
        Assert.Equal(-1, Index2Marker(12, 0))
    End Sub

    <Fact>
    Sub ABadSettingsFileGivesTheDefaults()
        ' The first line is a valid clock, but the default clock still comes back below. One bad
        ' line therefore makes the whole file fall back to its defaults.
        IO.File.WriteAllText(IO.Path.Combine(Application.StartupPath, "myoption.txt"), "100000000" & vbCrLf & "bad" & vbCrLf)
        IO.File.WriteAllText(IO.Path.Combine(Application.StartupPath, "mychannel.txt"), "bad" & vbCrLf)
        OptLoad()
        ScreenOptLoad()
        Assert.Equal(124998925, AD9850RefClk)
        Assert.Equal(-88.0083, AD8307Off(2))
        Assert.Equal("Channel 2", CurrentCurve(2).MeName)
        Assert.Equal(10, VScale)
        Assert.Equal(1, LevelRef)
    End Sub

    Private Function Reading(ByVal DF As Double, ByVal DL As Double, Optional ByVal RL As Double = 0) As DataPoint
        Return New DataPoint With {.DF = DF, .DL = DL, .RL = RL}
    End Function
End Class
