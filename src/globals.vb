' Keeps the program's shared state in one module: DDS reference clocks, AD8307 calibration per
' port, the three channel curves (current and saved), display colors and per-channel flags.
' Frequencies go through Freq2Phase to a 32-bit tuning word and then through Phase2String to a "D"
' command, while String2Volt pulls a reading back out of received text. LevelAndNormalize and
' MakePoints turn curve values into plotted levels and screen points, and the marker functions
' keep each curve's marker list. Settings live in two text files beside the executable; each Save
' routine writes values in exactly the order its Load routine reads them, so the two must change
' together.
Imports System.IO

Module Globals

    Public CurMode As Integer = 0
    Public AD9851Flg As Boolean = False
    Public AD9850RefClk As Integer      'loaded at startup
    Public AD9851RefClk As Integer      'loaded at startup
    ''' <summary>
    ''' Three entries, indexes 0 to 2, one per AD8307 port; filled by OptLoad from the file or from
    ''' its defaults.
    ''' </summary>
    Public AD8307Div(2) As Double       'loaded at startup
    Public AD8307Off(2) As Double       'loaded at startup
    Public CurAD8307Port As Integer = 0
    Public VScale As Integer            ' cal Watts =  Amp*2^VScale
    Public VOffset As Integer           'cal Watts = Amp*2^Vscale+VOffset
    Public A2DAvg As Integer = 1        'average over this many A2D reads
    Public MyVersion As String = My.Application.Info.Version.ToString()
    Public CommsUp As Boolean = False
    Public InEdit As Boolean = False

    'recorded info
    Public SavedCurve(2) As curve
    ''' <summary>
    ''' Indexed by channel 0 to 2; every CurveNo argument in this module selects one of these.
    ''' </summary>
    Public CurrentCurve(2) As curve

    'working vars
    Public NormalizeIt() As Boolean = {False, False, False}
    Public MarkersOn() As Boolean = {False, False, False}
    Public LevelIt() As Boolean = {False, False, False}
    ''' <summary>
    ''' MakePoints divides by FDH - FDL and LDH - LDL, so each pair must differ before it runs.
    ''' </summary>
    Public FDH As Double        'max frequency in the array
    Public FDL As Double        'min frequency in the array
    Public LDH As Double        'max level in the array
    Public LDL As Double        'min level in the array

    Public ScreenWidth As Integer
    Public ScreenHeight As Integer
    Public ScreenColor As Color  'Black
    Public GraticuleColor As Color
    Public MarkerColor As Color
    Public ShowVSWR As Boolean = False
    Public SportsMode As Boolean = False

    ''' <summary>
    ''' Setmarker and SetResetmarker never let a curve's NumMarkers pass this count.
    ''' </summary>
    Public Const maxmarkers As Integer = 8

    ''' <summary>
    ''' Subtracted point by point from a channel's level whenever LevelIt is set for that channel;
    ''' ScreenOptLoad falls back to 1.
    ''' </summary>
    Public LevelRef As Integer          'channel number used as level reference


    'Used by DDS driver


    Function Phase2String(ByVal d_phase As ULong) As String
        Dim Mystr As String

        Dim i As ULong
        If AD9851Flg Then
            Mystr = "D 01,"
        Else
            Mystr = "D 00,"
        End If
        Dim j As ULong = d_phase

        ' A top byte above 127 means the word is 2^31 or more, i.e. above half the reference
        ' clock; the caller then gets this message text instead of a command.
        i = Int(j / (2 ^ 24)) : If i > 127 Then : Return "Required Frequency too high" : End If
        Mystr += BInt2Hex(CInt(i))

        ' Each step strips the byte just emitted, so j always holds the remaining lower bytes and
        ' every i stays in 0 to 255 for BInt2Hex.
        j = j - i * (2 ^ 24)
        i = Int(j / (2 ^ 16))
        Mystr += "," + BInt2Hex(CInt(i))

        j = j - i * (2 ^ 16)
        i = Int(j / (2 ^ 8))
        Mystr += "," + BInt2Hex(CInt(i))

        j = j - i * (2 ^ 8)
        i = j
        Mystr += "," + BInt2Hex(CInt(i))

        Return Mystr
    End Function

    ''' <summary>
    ''' Returns 0 for any text it cannot decode, so a failed parse and a genuine zero reading look
    ''' the same to the caller.
    ''' </summary>
    Function String2Volt(ByVal MyText As String) As Integer
        Dim CurChar As String
        Dim i As Integer
        Dim VState As Integer = 0 ' 0 - waiting for start; 1 - flagged start; 2 finished
        Dim RawVolt(9) As Integer
        Dim VoltPtr As Integer = 0
        Dim Codestr As String
        Dim TVal As Integer
        Dim IsGood As Boolean = False
        Dim VVal As Integer = 0
        ' Every "V" or "A" restarts the capture, so only the last marker in the text counts;
        ' digits and lowercase a to f add one nibble each, while uppercase hex letters and all
        ' other characters are skipped.
        For i = 1 To Len(MyText)
            CurChar = Mid(MyText, i, 1)
            Select Case CurChar
                Case "V", "A"
                    VState = 1
                    VoltPtr = 0
                Case "0" To "9"
                    If VoltPtr < 10 Then
                        RawVolt(VoltPtr) = CInt(Val(CurChar))
                        VoltPtr += 1
                    Else
                        VState = 0
                        VoltPtr = 0
                    End If
                Case "a" To "f"
                    If VoltPtr < 10 Then
                        Codestr = "&H" & CurChar
                        RawVolt(VoltPtr) = CInt(Val(Codestr))
                        VoltPtr += 1
                    Else
                        VState = 0
                        VoltPtr = 0
                    End If
            End Select
        Next i
        Select Case VState
            Case 1
                Select Case VoltPtr
                    ' Exactly six nibbles after the marker are accepted, with nibble 1 in 0 to 2
                    ' and nibbles 2 to 5 forming a 16-bit value, e.g. "V01a2b3" gives
                    ' 10*4096+2*256+11*16+3 = 41651.
                    Case 6
                        Select Case RawVolt(1)
                            Case 0, 1, 2
                                TVal = RawVolt(2) * 4096 + RawVolt(3) * 256 + RawVolt(4) * 16 + RawVolt(5) * 1
                                IsGood = True
                            Case Else
                                VState = 0
                                VoltPtr = 0
                        End Select
                    Case Else
                        VState = 0
                        VoltPtr = 0
                End Select
        End Select
        If IsGood Then : VVal = TVal : Else : VVal = 0 : End If
        Return (VVal)
    End Function

    ''' <summary>
    ''' Standard DDS tuning word, Freq * 2^32 / reference clock, rounded on assignment to ULong,
    ''' e.g. 10,000,000 against a 125,000,000 clock gives 343597383.68, stored as 343597384.
    ''' </summary>
    Function Freq2Phase(ByVal Freq As Double) As ULong
        Dim Phase As ULong

        If AD9851Flg Then
            Phase = Freq * (2 ^ 32) / AD9851RefClk
        Else
            Phase = Freq * (2 ^ 32) / AD9850RefClk
        End If

        Return Phase
    End Function

    ' this takes power and level it if requested and normalize it if requested
    Function LevelAndNormalize(ByVal index As Integer, ByVal CurveNo As Integer) As Double
        If NormalizeIt(CurveNo) Then
            If LevelIt(CurveNo) Then ' both level and normalize if desired
                ' Normalizing needs the saved point to sit at the same frequency as the current
                ' one; otherwise normalization is turned off for this channel and 999 is returned.
                If CurrentCurve(CurveNo).Values(index).DF = SavedCurve(CurveNo).Values(index).DF Then
                    ' Example: RL -20, saved DL -2, reference RL -5 and MeOFF 3 give -20 + 2 + 5 +
                    ' 3 = -10.
                    Return (CurrentCurve(CurveNo).Values(index).RL - SavedCurve(CurveNo).Values(index).DL - CurrentCurve(LevelRef).Values(index).RL + CurrentCurve(CurveNo).MeOFF)
                Else
                    NormalizeIt(CurveNo) = False
                    Return 999
                End If
            Else ' Normalize if desired
                If CurrentCurve(CurveNo).Values(index).DF = SavedCurve(CurveNo).Values(index).DF Then
                    Return (CurrentCurve(CurveNo).Values(index).RL - SavedCurve(CurveNo).Values(index).RL)
                Else
                    NormalizeIt(CurveNo) = False
                    Return 999
                End If
            End If
        Else
            If LevelIt(CurveNo) Then ' Only Level if desired
                ' Example: RL -20 against a reference RL of -5 with MeOFF 3 gives -12.
                Return (CurrentCurve(CurveNo).Values(index).RL - CurrentCurve(LevelRef).Values(index).RL + CurrentCurve(CurveNo).MeOFF)
            Else
                Return (CurrentCurve(CurveNo).Values(index).RL)
            End If
        End If
    End Function

    'fills the screen points of a curve, one point for each of its NumPoints values
    Sub MakePoints(ByRef MyCurve As curve)
        With MyCurve
            ' X runs from FDL at 0 to FDH at ScreenWidth and Y from LDH at 0 to LDL at
            ' ScreenHeight, the mapping that CROScreen_MouseMove inverts.
            ReDim .Ps(.NumPoints - 1)
            For i As Integer = 0 To .NumPoints - 1
                ' Example: FDL 1,000,000, FDH 2,000,000, width 800 and DF 1,500,000 give X 400;
                ' LDH 0, LDL -80, height 400 and DL -20 give Y 100.
                .Ps(i).X = CInt((.Values(i).DF - FDL) * ScreenWidth / (FDH - FDL))
                .Ps(i).Y = CInt((LDH - .Values(i).DL) * ScreenHeight / (LDH - LDL))
            Next i
        End With
    End Sub

    'sets or resets a marker in the current curve, if reset
    '  return value is -2, If no reset and error then -1
    '  else returns 0,1,2 ... (for the reset it's 0,1,2,... before reset)

    Function SetResetmarker(ByVal index As Integer, ByVal CurveNo As Integer) As Integer
        Const Err1 As Integer = -1
        Const reset As Integer = -2
        Dim retval As Integer = Err1
        Dim Mset As Boolean = False

        ' Toggles: a matching marker is removed by shifting the later ones down a slot, e.g.
        ' markers {5,9,12} with index 9 become {5,12,0} and NumMarkers drops from 3 to 2.
        For i As Integer = 0 To CurrentCurve(CurveNo).NumMarkers - 1
            If CurrentCurve(CurveNo).Markers(i) = index Then 'if set then reset and subst
                For j As Integer = i To CurrentCurve(CurveNo).NumMarkers - 2
                    CurrentCurve(CurveNo).Markers(j) = CurrentCurve(CurveNo).Markers(j + 1)
                Next j
                ' The freed last slot is set to 0 so stale indexes do not linger past NumMarkers.
                CurrentCurve(CurveNo).Markers(CurrentCurve(CurveNo).NumMarkers - 1) = 0
                CurrentCurve(CurveNo).NumMarkers -= 1
                Mset = True
                retval = reset
                Exit For
            End If
        Next i

        ' Nothing matched, so the index is appended and its zero-based slot returned, unless the
        ' list already holds maxmarkers entries.
        If Not Mset Then 'no reset do the set maybe
            If CurrentCurve(CurveNo).NumMarkers < maxmarkers Then ' set marker
                CurrentCurve(CurveNo).Markers(CurrentCurve(CurveNo).NumMarkers) = index
                retval = CurrentCurve(CurveNo).NumMarkers
                CurrentCurve(CurveNo).NumMarkers += 1
            Else
                retval = Err1
            End If
        End If
        Return retval
    End Function

    'sets a marker in the current curve, or returns marker that already exists
    '  if too many then returns -1, else returns 0,1,2 ...

    Function Setmarker(ByVal index As Integer, ByVal CurveNo As Integer) As Integer
        Dim i As Integer
        Dim retval As Integer = -1

        With CurrentCurve(CurveNo)
            For i = 0 To .NumMarkers - 1
                If .Markers(i) = index Then
                    retval = i
                    Exit For
                End If
            Next i

            If retval = -1 Then '' no marker created yet for this value, so do it
                If .NumMarkers < maxmarkers Then
                    .Markers(.NumMarkers) = index
                    retval = .NumMarkers
                    .NumMarkers += 1
                End If
            End If
        End With
        Return retval
    End Function

    'converts array index to marker index, if -1 then no match
    'markers displayed as 1,2,3...

    Function Index2Marker(ByRef TestIndex As Integer, ByRef TestCurveNo As Integer) As Integer
        Dim retval As Integer = -1
        Dim i As Integer
        For i = 0 To CurrentCurve(TestCurveNo).NumMarkers - 1
            If CurrentCurve(TestCurveNo).Markers(i) = TestIndex Then
                retval = i + 1
                Exit For
            End If
        Next i
        Return retval
    End Function

    ''' <summary>
    ''' Rebuilds the Markers list box from scratch for every channel whose MarkersOn flag is set;
    ''' BeginUpdate and EndUpdate hold off repainting while the items are replaced.
    ''' </summary>
    Sub updatemarkers()
        Dim i As Integer
        Dim j As Integer
        Markers.MarkList.BeginUpdate()
        Markers.MarkList.Items.Clear()
        For i = 0 To 2
            If MarkersOn(i) Then
                With CurrentCurve(i)
                    For j = 0 To .NumMarkers - 1
                        ' Each line is channel and marker number joined by the literal "_" in the
                        ' format, then the frequency with digit grouping and the raw DL level to
                        ' one decimal, e.g. "1_2", tab, "1,500,000", tab, "-20.0".
                        Markers.MarkList.Items.Add(i.ToString("0_") + (j + 1).ToString("0") + vbTab + .Values(.Markers(j)).DF.ToString("###,###,##0") + vbTab + .Values(.Markers(j)).DL.ToString("##0.0"))
                    Next j
                End With
            End If
        Next i
        Markers.MarkList.EndUpdate()
    End Sub

    
    Function Byte2Bin(ByVal DecNum As Byte) As String
        Dim BinStr As String
        ' Left-pads the binary text to eight digits, e.g. 5 becomes "00000101".
        BinStr = "00000000" + Convert.ToString(DecNum, 2)
        BinStr = Microsoft.VisualBasic.Right(BinStr, 8)
        Return BinStr
    End Function

    Function BInt2Hex(ByVal DecNum As Integer) As String
        Dim BinStr As String
        Dim Mytmp As Byte
        ' The value must fit in a Byte, 0 to 255; the result is always two lowercase hex digits,
        ' e.g. 10 gives "0a".
        Mytmp = DecNum
        BinStr = "00" + Convert.ToString(Mytmp, 16).ToLower
        BinStr = Microsoft.VisualBasic.Right(BinStr, 2)
        Return BinStr
    End Function
    

    ''' <summary>
    ''' All four load and save routines use file number 1, so each must finish before another opens
    ''' a file.
    ''' </summary>
    Sub OptLoad()
        Try
            FileOpen(1, Path.Combine(Application.StartupPath, "myoption.txt"), OpenMode.Input)
            Input(1, AD9850RefClk)
            Input(1, AD9851RefClk)
            For i As Integer = 0 To 2
                Input(1, AD8307Div(i))
                Input(1, AD8307Off(i))
            Next i
            FileClose(1)
        Catch ex As Exception
            FileClose(1)
            ' set to defaults if no file
            AD9850RefClk = 124998925
            AD9851RefClk = 179987000
            AD8307Div(0) = 9.9612
            AD8307Off(0) = -89.8225
            AD8307Div(1) = 9.829
            AD8307Off(1) = -89.3234
            AD8307Div(2) = 9.7734
            AD8307Off(2) = -88.0083
        End Try
    End Sub

    Sub OptSave()
        Try
            FileOpen(1, Path.Combine(Application.StartupPath, "myoption.txt"), OpenMode.Output)
            Printcr(1, AD9850RefClk)
            Printcr(1, AD9851RefClk)
            For i As Integer = 0 To 2
                Printcr(1, AD8307Div(i))
                Printcr(1, AD8307Off(i))
            Next i
            FileClose(1)
        Catch ex As Exception
            MsgBox(ex.Message)
            FileClose(1)
        End Try
    End Sub

    Sub ScreenOptLoad()
        Dim TMP As Integer
        Try
            FileOpen(1, Path.Combine(Application.StartupPath, "mychannel.txt"), OpenMode.Input)
            Input(1, TMP)
            ' Colors are stored as single ARGB integers and rebuilt here.
            ScreenColor = Color.FromArgb(TMP)
            Input(1, TMP)
            GraticuleColor = Color.FromArgb(TMP)
            Input(1, TMP)
            MarkerColor = Color.FromArgb(TMP)
            Input(1, CurrentCurve(0).MeActive)
            Input(1, CurrentCurve(1).MeActive)
            Input(1, CurrentCurve(2).MeActive)
            Input(1, TMP)
            CurrentCurve(0).MeColor = Color.FromArgb(TMP)
            Input(1, TMP)
            CurrentCurve(1).MeColor = Color.FromArgb(TMP)
            Input(1, TMP)
            CurrentCurve(2).MeColor = Color.FromArgb(TMP)
            Input(1, CurrentCurve(0).MeName)
            Input(1, CurrentCurve(1).MeName)
            Input(1, CurrentCurve(2).MeName)
            Input(1, CurrentCurve(0).MeOFF)
            Input(1, CurrentCurve(1).MeOFF)
            Input(1, CurrentCurve(2).MeOFF)
            Input(1, CurrentCurve(0).MeLevel)
            Input(1, CurrentCurve(1).MeLevel)
            Input(1, CurrentCurve(2).MeLevel)
            Input(1, VScale)
            Input(1, VOffset)
            Input(1, ShowVSWR)
            Input(1, LevelRef)
            FileClose(1)
        Catch ex As Exception
            ' As in OptLoad, a partial read is discarded and all channel and screen settings fall
            ' back together.
            FileClose(1)
            ScreenColor = Color.FromArgb(0, 64, 0)
            GraticuleColor = Color.Black
            MarkerColor = Color.AntiqueWhite
            CurrentCurve(0).MeActive = True
            CurrentCurve(1).MeActive = False
            CurrentCurve(2).MeActive = False
            CurrentCurve(0).MeColor = Color.LightGreen
            CurrentCurve(1).MeColor = Color.LightSteelBlue
            CurrentCurve(2).MeColor = Color.LightSalmon
            CurrentCurve(0).MeName = "Channel 0"
            CurrentCurve(1).MeName = "Channel 1"
            CurrentCurve(2).MeName = "Channel 2"
            CurrentCurve(0).MeOFF = 0
            CurrentCurve(1).MeOFF = 0
            CurrentCurve(2).MeOFF = 0
            CurrentCurve(0).MeLevel = False
            CurrentCurve(1).MeLevel = False
            CurrentCurve(2).MeLevel = False
            VScale = 10
            VOffset = -30
            ShowVSWR = False
            LevelRef = 1
        End Try
    End Sub

    Sub ScreenOptSave()
        Try
            FileOpen(1, Path.Combine(Application.StartupPath, "mychannel.txt"), OpenMode.Output)
            ' The write order must match ScreenOptLoad field for field; Booleans reach the file as
            ' "True" or "False" through Printcr's string parameter, which Input reads back.
            Printcr(1, ScreenColor.ToArgb.ToString())
            Printcr(1, GraticuleColor.ToArgb.ToString())
            Printcr(1, MarkerColor.ToArgb.ToString())
            Printcr(1, CurrentCurve(0).MeActive)
            Printcr(1, CurrentCurve(1).MeActive)
            Printcr(1, CurrentCurve(2).MeActive)
            Printcr(1, CurrentCurve(0).MeColor.ToArgb.ToString())
            Printcr(1, CurrentCurve(1).MeColor.ToArgb.ToString())
            Printcr(1, CurrentCurve(2).MeColor.ToArgb.ToString())
            ' Names are written in quotes, so that a comma in one stays part of it.
            WriteLine(1, CurrentCurve(0).MeName)
            WriteLine(1, CurrentCurve(1).MeName)
            WriteLine(1, CurrentCurve(2).MeName)
            Printcr(1, CurrentCurve(0).MeOFF)
            Printcr(1, CurrentCurve(1).MeOFF)
            Printcr(1, CurrentCurve(2).MeOFF)
            Printcr(1, CurrentCurve(0).MeLevel)
            Printcr(1, CurrentCurve(1).MeLevel)
            Printcr(1, CurrentCurve(2).MeLevel)
            Printcr(1, VScale)
            Printcr(1, VOffset)
            Printcr(1, ShowVSWR)
            Printcr(1, LevelRef)
            FileClose(1)
        Catch ex As Exception
            MsgBox(ex.Message)
            FileClose(1)
        End Try
    End Sub

    ''' <summary>
    ''' Print adds no line end of its own, so the CrLf puts each value on its own line and the
    ''' matching Input call reads one value per line.
    ''' </summary>
    Sub Printcr(ByVal fn As Integer, ByVal strin As String)
        Print(fn, strin + ControlChars.CrLf)
    End Sub
End Module
