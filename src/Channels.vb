''' <summary>
''' Edits display settings for three curves and the plot. On load it copies these values from shared
''' state into the controls: each curve's active flag, color, name and offset, the level reference,
''' the screen, graticule and marker colors, and the scale, offset and VSWR flag. While the dialog
''' is open, the color buttons hold the working colors: the screen color as every button's
''' BackColor, and the curve, graticule and marker colors as ForeColor. Each color button opens
''' ColorDialog1 with the current colors preloaded as custom swatches. Only OK writes the controls
''' back to shared state, through Portcheck, and Cancel closes without touching it.
''' </summary>
Public Class Channels

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Portcheck copies the controls into shared state, so it has to run before Close while the
        ' controls still hold the user's edits.
        Portcheck()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing is written back, so every edit made in the dialog, including chosen colors, is
    ''' discarded.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Channels_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Curve indices 0 to 2 map to the Port0, Port1 and Port2 controls throughout the dialog.
        Port0CB.Checked = CurrentCurve(0).MeActive
        Port1CB.Checked = CurrentCurve(1).MeActive
        Port2CB.Checked = CurrentCurve(2).MeActive

        ' Every color button gets the screen color as background, so each ForeColor shows that
        ' color against the screen color.
        Port0ColorB.BackColor = ScreenColor
        Port1ColorB.BackColor = ScreenColor
        Port2ColorB.BackColor = ScreenColor


        ScreenColorB.BackColor = ScreenColor
        GratColorB.BackColor = ScreenColor
        MarkColorB.BackColor = ScreenColor

        ScreenColorB.ForeColor = GraticuleColor
        GratColorB.ForeColor = GraticuleColor
        MarkColorB.ForeColor = MarkerColor

        Port0ColorB.ForeColor = CurrentCurve(0).MeColor
        Port1ColorB.ForeColor = CurrentCurve(1).MeColor
        Port2ColorB.ForeColor = CurrentCurve(2).MeColor

        P0NameTB.Text = CurrentCurve(0).MeName
        P1NameTB.Text = CurrentCurve(1).MeName
        P2NameTB.Text = CurrentCurve(2).MeName

        ' Assigning a NumericUpDown Value outside its Minimum to Maximum range throws, so stored
        ' offsets must lie within the range set on these controls.
        Off0NUD.Value = CurrentCurve(0).MeOFF
        Off1NUD.Value = CurrentCurve(1).MeOFF
        Off2NUD.Value = CurrentCurve(2).MeOFF

        ' A LevelRef other than 0, 1 or 2 leaves the radio buttons as designed, and Portcheck then
        ' keeps the old LevelRef if none is checked.
        Select Case LevelRef
            Case 0
                LevelRef0RB.Checked = True
            Case 1
                LevelRef1RB.Checked = True
            Case 2
                LevelRef2RB.Checked = True
        End Select

        LScaleNUD.Value = VScale
        LevOffNUD.Value = VOffset
        VSWRCB.Checked = ShowVSWR

    End Sub

    ''' <summary>
    ''' Lets the user pick curve 0's color, which stays in Port0ColorB.ForeColor until OK commits
    ''' it.
    ''' </summary>
    Private Sub Port0ColorB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Port0ColorB.Click

        ColorDialog1.AnyColor = True
        ColorDialog1.ShowHelp = True

        ' Indices 0 to 2 hold the curve colors, 3 the screen, 4 the graticule and 5 the marker
        ' color, giving six swatches.
        Dim colorList(5) As Color

        Dim I As Integer
        For I = 0 To 2
            colorList(I) = CurrentCurve(I).MeColor
        Next


        colorList(3) = ScreenColor
        colorList(4) = GraticuleColor
        colorList(5) = MarkerColor

        Dim intColorList() As Integer

        ReDim intColorList(colorList.Length - 1)
        For I = 0 To colorList.Length - 1
            ' Account for the inverted format (AABBGGRR)
            Dim B As Integer = colorList(I).B
            Dim G As Integer = colorList(I).G
            Dim R As Integer = colorList(I).R
            ' For example, pure red (R=255, G=0, B=0) becomes &HFF and pure blue becomes &HFF0000,
            ' and the alpha channel is dropped.
            Dim RGBInteger As Integer = (B << 16) Or (G << 8) Or (R)
            intColorList(I) = RGBInteger
        Next I

        ' The swatches come from the committed shared values, so colors picked earlier in this
        ' session but not yet saved are not among them.
        ColorDialog1.CustomColors = intColorList
        ColorDialog1.Color = Port0ColorB.ForeColor
        ' Any result other than Cancel counts as accepting the picked color.
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Port0ColorB.ForeColor = ColorDialog1.Color
        End If

    End Sub


    ''' <summary>
    ''' Works the same as the curve 0 handler, but for curve 1 and Port1ColorB.
    ''' </summary>
    Private Sub Port1ColorB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Port1ColorB.Click
        ColorDialog1.AnyColor = True
        ColorDialog1.ShowHelp = True

        Dim colorList(5) As Color

        Dim I As Integer
        For I = 0 To 2
            colorList(I) = CurrentCurve(I).MeColor
        Next

        colorList(3) = ScreenColor
        colorList(4) = GraticuleColor
        colorList(5) = MarkerColor

        Dim intColorList() As Integer

        ReDim intColorList(colorList.Length - 1)
        For I = 0 To colorList.Length - 1
            ' Account for the inverted format (AABBGGRR)
            Dim B As Integer = colorList(I).B
            Dim G As Integer = colorList(I).G
            Dim R As Integer = colorList(I).R
            Dim RGBInteger As Integer = (B << 16) Or (G << 8) Or (R)
            intColorList(I) = RGBInteger
        Next I

        ColorDialog1.CustomColors = intColorList
        ColorDialog1.Color = Port1ColorB.ForeColor
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Port1ColorB.ForeColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Works the same as the curve 0 handler, but for curve 2 and Port2ColorB.
    ''' </summary>
    Private Sub Port2ColorB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Port2ColorB.Click
        ColorDialog1.AnyColor = True
        ColorDialog1.ShowHelp = True

        Dim colorList(5) As Color

        Dim I As Integer
        For I = 0 To 2
            colorList(I) = CurrentCurve(I).MeColor
        Next

        colorList(3) = ScreenColor
        colorList(4) = GraticuleColor
        colorList(5) = MarkerColor

        Dim intColorList() As Integer

        ReDim intColorList(colorList.Length - 1)
        For I = 0 To colorList.Length - 1
            ' Account for the inverted format (AABBGGRR)
            Dim B As Integer = colorList(I).B
            Dim G As Integer = colorList(I).G
            Dim R As Integer = colorList(I).R
            Dim RGBInteger As Integer = (B << 16) Or (G << 8) Or (R)
            intColorList(I) = RGBInteger
        Next I

        ColorDialog1.CustomColors = intColorList
        ColorDialog1.Color = Port2ColorB.ForeColor
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Port2ColorB.ForeColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Copies every control back into the shared curve array and display settings. It is called
    ''' only from the OK handler, so this is the single place the dialog commits changes.
    ''' </summary>
    Private Sub Portcheck()

        CurrentCurve(0).MeActive = Port0CB.Checked
        CurrentCurve(1).MeActive = Port1CB.Checked
        CurrentCurve(2).MeActive = Port2CB.Checked

        CurrentCurve(0).MeColor = Port0ColorB.ForeColor
        CurrentCurve(1).MeColor = Port1ColorB.ForeColor
        CurrentCurve(2).MeColor = Port2ColorB.ForeColor

        CurrentCurve(0).MeName = P0NameTB.Text
        CurrentCurve(1).MeName = P1NameTB.Text
        CurrentCurve(2).MeName = P2NameTB.Text

        CurrentCurve(0).MeOFF = Off0NUD.Value
        CurrentCurve(1).MeOFF = Off1NUD.Value
        CurrentCurve(2).MeOFF = Off2NUD.Value

        ' If no radio button is checked, LevelRef keeps its previous value.
        If LevelRef0RB.Checked Then
            LevelRef = 0
        ElseIf LevelRef1RB.Checked Then
            LevelRef = 1
        ElseIf LevelRef2RB.Checked Then
            LevelRef = 2
        End If

        ' The screen color is read from ScreenColorB.BackColor and the graticule color from
        ' GratColorB.ForeColor, matching where the color handlers store them.
        ScreenColor = ScreenColorB.BackColor
        GraticuleColor = GratColorB.ForeColor
        MarkerColor = MarkColorB.ForeColor

        ' CInt rounds halves to the nearest even integer, so a fractional value such as 2.5
        ' becomes 2 and 3.5 becomes 4.
        VScale = CInt(LScaleNUD.Value)
        VOffset = CInt(LevOffNUD.Value)
        ShowVSWR = VSWRCB.Checked


    End Sub

    Private Sub ScreenColorB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScreenColorB.Click
        ColorDialog1.AnyColor = True
        ColorDialog1.ShowHelp = True

        Dim colorList(5) As Color

        Dim I As Integer
        For I = 0 To 2
            colorList(I) = CurrentCurve(I).MeColor
        Next

        colorList(3) = ScreenColor
        colorList(4) = GraticuleColor
        colorList(5) = MarkerColor

        Dim intColorList() As Integer

        ReDim intColorList(colorList.Length - 1)
        For I = 0 To colorList.Length - 1
            ' Account for the inverted format (AABBGGRR)
            Dim B As Integer = colorList(I).B
            Dim G As Integer = colorList(I).G
            Dim R As Integer = colorList(I).R
            Dim RGBInteger As Integer = (B << 16) Or (G << 8) Or (R)
            intColorList(I) = RGBInteger
        Next I

        ColorDialog1.CustomColors = intColorList
        ' The dialog starts on the working screen color rather than the stored one, so repeated
        ' picks continue from the last choice.
        ColorDialog1.Color = ScreenColorB.BackColor
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            ' All six buttons share the new screen color as background, so their foreground colors
            ' are still shown against it.
            Port0ColorB.BackColor = ColorDialog1.Color
            Port1ColorB.BackColor = ColorDialog1.Color
            Port2ColorB.BackColor = ColorDialog1.Color
            ScreenColorB.BackColor = ColorDialog1.Color
            GratColorB.BackColor = ColorDialog1.Color
            MarkColorB.BackColor = ColorDialog1.Color

        End If
    End Sub

    ''' <summary>
    ''' Picks the graticule color, which is shown as foreground on both the screen and graticule
    ''' buttons.
    ''' </summary>
    Private Sub GratColorB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GratColorB.Click
        ColorDialog1.AnyColor = True
        ColorDialog1.ShowHelp = True

        Dim colorList(5) As Color

        Dim I As Integer
        For I = 0 To 2
            colorList(I) = CurrentCurve(I).MeColor
        Next

        colorList(3) = ScreenColor
        colorList(4) = GraticuleColor
        colorList(5) = MarkerColor

        Dim intColorList() As Integer

        ReDim intColorList(colorList.Length - 1)
        For I = 0 To colorList.Length - 1
            ' Account for the inverted format (AABBGGRR)
            Dim B As Integer = colorList(I).B
            Dim G As Integer = colorList(I).G
            Dim R As Integer = colorList(I).R
            Dim RGBInteger As Integer = (B << 16) Or (G << 8) Or (R)
            intColorList(I) = RGBInteger
        Next I

        ColorDialog1.CustomColors = intColorList
        ColorDialog1.Color = GratColorB.ForeColor
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            ' ScreenColorB shows the graticule color as foreground on the screen color background.
            ScreenColorB.ForeColor = ColorDialog1.Color
            GratColorB.ForeColor = ColorDialog1.Color

        End If
    End Sub

    ''' <summary>
    ''' Picks the marker color, which stays only in MarkColorB.ForeColor until OK commits it.
    ''' </summary>
    Private Sub MarkColorB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkColorB.Click
        ColorDialog1.AnyColor = True
        ColorDialog1.ShowHelp = True

        Dim colorList(5) As Color

        Dim I As Integer
        For I = 0 To 2
            colorList(I) = CurrentCurve(I).MeColor
        Next

        colorList(3) = ScreenColor
        colorList(4) = GraticuleColor
        colorList(5) = MarkerColor

        Dim intColorList() As Integer

        ReDim intColorList(colorList.Length - 1)
        For I = 0 To colorList.Length - 1
            ' Account for the inverted format (AABBGGRR)
            Dim B As Integer = colorList(I).B
            Dim G As Integer = colorList(I).G
            Dim R As Integer = colorList(I).R
            Dim RGBInteger As Integer = (B << 16) Or (G << 8) Or (R)
            intColorList(I) = RGBInteger
        Next I

        ColorDialog1.CustomColors = intColorList
        ColorDialog1.Color = MarkColorB.ForeColor
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            MarkColorB.ForeColor = ColorDialog1.Color
        End If
    End Sub
End Class
