Public Class Markers
    'Manages form used to control markers

    Public minsize As Size 'To keep track of smallest size this form can be (for resizing)

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Clear all markers from the screen
        sweeper.clearallmarkers()
    End Sub

    Private Sub Markers_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'If markers are closed then clear all the markers and the markers on screen checkboxes
        sweeper.clearallmarkers()
        ' Unchecking the on-screen marker boxes keeps them in step with the cleared markers.
        sweeper.Marker0CB.Checked = False
        sweeper.Marker1CB.Checked = False
        sweeper.Marker2CB.Checked = False
    End Sub

    Private Sub Zoomin()
        'Zoom in function calculate max and min F and zooms in sweep parameters
        Dim mymax As Double = 0
        ' The start values sit outside any marker frequency, so a limit still equal to its start
        ' value means no marker set it.
        Dim mymin As Double = 3000000000.0
        Dim cf As Double

        If CurrentCurve(0).NumMarkers + CurrentCurve(1).NumMarkers + CurrentCurve(2).NumMarkers < 2 Then
            'Need two markers to use this function
            MsgBox("You need at least two markers to use this feature")
            Exit Sub
        End If

        sweeper.stopsweep()

        'find max and min F of markers
        For i = 0 To 2
            With CurrentCurve(i)
                For j = 0 To .NumMarkers - 1
                    'check point, if frequency is higher than current max or lower than current min, then update them
                    cf = .Values(.Markers(j)).RF
                    If cf > mymax Then mymax = cf
                    If cf < mymin Then mymin = cf
                Next j
            End With
        Next i

        'Update max and min sweep F
        If Not mymin = 3000000000.0 Then
            ' Setting Value outside the control's Minimum to Maximum range throws.
            sweeper.MinNUD.Value = CDec(mymin)
        End If
        If Not mymax = 0 Then
            sweeper.MaxNUD.Value = CDec(mymax)
        End If

        ' Marker indices refer to points of the old span, so they are cleared before the new
        ' sweep.
        sweeper.clearallmarkers()

        sweeper.DoSweep()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'Close markers window and clear all markers

        sweeper.clearallmarkers()
        sweeper.Marker0CB.Checked = False
        sweeper.Marker1CB.Checked = False
        sweeper.Marker2CB.Checked = False

        Me.Close()

    End Sub

    Private Sub MarkList_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles MarkList.DrawItem
        'Custom draw each item in the marker list box, draw text in same colour as active trace
        Dim dMyFormat As New StringFormat
        Dim fTabList(1) As Single
        Dim textcolor As Color
        Dim bsolidbrush As SolidBrush
        ' The tab stop is at the frequency header's X position, so each item's columns line up
        ' under the labels.
        Dim fTabWidth As Single = CSng(Flab.Location.X)

        fTabList(0) = fTabWidth
        fTabList(1) = fTabWidth

        dMyFormat.SetTabStops(0, fTabList)
        MarkList.BackColor = ScreenColor

        e.DrawBackground()

        ' An empty list raises DrawItem with index -1, and then only the background is drawn.
        If e.Index > -1 Then
            ' The first character of an item is its trace number (0 to 2), which picks the text
            ' colour.
            Select Case MarkList.Items(e.Index).substring(0, 1)
                Case "0"
                    textcolor = CurrentCurve(0).MeColor
                Case "1"
                    textcolor = CurrentCurve(1).MeColor
                Case "2"
                    textcolor = CurrentCurve(2).MeColor
                Case Else
                    textcolor = Color.Black
            End Select
            bsolidbrush = New SolidBrush(textcolor)

            e.Graphics.DrawString(MarkList.Items(e.Index).ToString, e.Font, bsolidbrush, e.Bounds, dMyFormat)
            bsolidbrush.Dispose()
        End If
        dMyFormat.Dispose()

    End Sub

    Private Sub MarkTrough()
        'Find all minimums and mark them

        Dim smnull As Integer
        Dim strflag As Boolean = False
        Dim j, k, i As Integer

        sweeper.stopsweep()

        sweeper.clearallmarkers()

        For i = 0 To 2
            With CurrentCurve(i)
                If .MeActive And MarkersOn(i) And .NumPoints > 10 Then
                    strflag = False
                    For k = 1 To 10
                        ' Window width for k equal slices of the trace, e.g. 100 points with k = 3
                        ' gives j = 33 and windows starting at 0, 33 and 66. NumPoints > 10 keeps
                        ' j at least 1 for k up to 10, because Step 0 would never end.
                        j = CInt(Int(.NumPoints / k))
                        ' Each window covers ifrom to ifrom + j inclusive, so neighbouring windows
                        ' share their end point.
                        For ifrom As Integer = 0 To .NumPoints - j Step j
                            'GET MIN VALUE
                            smnull = mynull(.Values, ifrom, ifrom + j)
                            ' A minimum on a window edge may just be a slope running out of the
                            ' window, so only inner points count.
                            If Not smnull = ifrom And Not smnull = ifrom + j Then
                                ' The dip must lie more than 3 dB below or above the window mean
                                ' to be marked.
                                If Math.Abs(.Values(smnull).DL - myavg(.Values, ifrom, ifrom + j)) > 3 Then
                                    ' A -1 from Setmarker stops the search for this trace.
                                    If Setmarker(smnull, i) = -1 Then strflag = True
                                End If
                            End If
                            If strflag Then Exit For
                        Next ifrom
                        If strflag Then Exit For
                    Next k
                End If
            End With
        Next i
        updatemarkers()
        sweeper.CROScreen.Refresh()
    End Sub

    Private Function myavg(ByRef myarray As DataPoint(), ByVal ifrom As Integer, ByVal ito As Integer) As Double
        'Calculate mean value in array between points ifrom and ito
        Dim j As Integer
        Dim avg As Double = 0

        ' Both ends are included, so the count is ito - ifrom + 1.
        For j = ifrom To ito
            avg += myarray(j).DL
        Next j

        myavg = avg / (ito - ifrom + 1)

    End Function

    Private Function mynull(ByRef myarray As DataPoint(), ByVal ifrom As Integer, ByVal ito As Integer) As Integer
        'Find lowest value in array between points ifrom and ito
        Dim j As Integer
        Dim minvalue As Double = 1000.0
        Dim minptr As Integer

        For j = ifrom To ito
            ' A strict compare keeps the earliest index when values tie.
            If myarray(j).DL < minvalue Then
                minvalue = myarray(j).DL
                minptr = j
            End If
        Next j

        mynull = minptr

    End Function

    Private Function mypeak(ByRef myarray As DataPoint(), ByVal ifrom As Integer, ByVal ito As Integer) As Integer
        'Find maximum value in array between points ifrom and ito

        Dim j As Integer
        Dim maxvalue As Double = -1000.0
        Dim maxptr As Integer

        For j = ifrom To ito
            If myarray(j).DL > maxvalue Then
                maxvalue = myarray(j).DL
                maxptr = j
            End If
        Next j

        mypeak = maxptr

    End Function

    Private Sub Markers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Keep on top and set minimum size to that when first opened
        Me.TopMost = True
        ' The size at first load becomes the smallest size for later resizing.
        minsize = Me.Size
    End Sub

    Private Sub Markers_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        'Redraw when form resized
        Me.Refresh()
    End Sub

    Private Sub MarkPeaks()
        'Find all peaks and mark them
        Dim smpeak As Integer
        Dim strflag As Boolean = False
        Dim j, k, i As Integer

        sweeper.stopsweep()
        sweeper.clearallmarkers()

        For i = 0 To 2
            With CurrentCurve(i)
                If .MeActive And MarkersOn(i) And .NumPoints > 10 Then
                    strflag = False
                    For k = 1 To 10
                        ' Same slicing as MarkTrough: k goes from 1 to 10 windows, and a trace
                        ' needs more than 10 points.
                        j = CInt(Int(.NumPoints / k))
                        For ifrom As Integer = 0 To .NumPoints - j Step j
                            'GET MAX VALUE
                            smpeak = mypeak(.Values, ifrom, ifrom + j)
                            ' An edge maximum may just be a slope, so only inner points are
                            ' marked.
                            If Not smpeak = ifrom And Not smpeak = ifrom + j Then
                                If Math.Abs(.Values(smpeak).DL - myavg(.Values, ifrom, ifrom + j)) > 3 Then
                                    If Setmarker(smpeak, i) = -1 Then strflag = True
                                End If
                            End If
                            If strflag Then Exit For
                        Next ifrom
                        If strflag Then Exit For
                    Next k
                End If
            End With
        Next i
        updatemarkers()
        sweeper.CROScreen.Refresh()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'Zoom in button clicked
        Zoomin()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'Mark peaks button clicked
        MarkPeaks()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        'Mark trough button clicked
        MarkTrough()
    End Sub

    Private Sub MarkList_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MarkList.MouseClick

    End Sub

    Private Sub MarkList_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MarkList.MouseDoubleClick
        'If a marker in marker list is double clicked then remove that marker from the screen
        Dim cno, pno, idx As Integer
        If Not MarkList.SelectedIndex = -1 Then
            ' Item text holds the trace number at character 0 and the 1-based marker number at
            ' character 2. A single digit is read, so only markers 1 to 9 can be picked.
            cno = CInt(MarkList.Items(MarkList.SelectedIndex).substring(0, 1))
            idx = CInt(MarkList.Items(MarkList.SelectedIndex).substring(2, 1)) - 1
            pno = CurrentCurve(cno).Markers(idx)

            SetResetmarker(pno, cno)
            updatemarkers()
            sweeper.CROScreen.Refresh()


        End If

    End Sub

End Class
