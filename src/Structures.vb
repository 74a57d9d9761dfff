''' <summary>
''' Declares plain value structures: two groups of doubles, and curve, which pairs DataPoint and
''' Point arrays with separate counts, marker indices and display settings.
''' </summary>
Public Structure DataPoint
    Dim RL As Double
    Dim RF As Double
    Dim DL As Double
    Dim DF As Double
End Structure
Public Structure TriDouble
    Dim D0 As Double
    Dim D1 As Double
    Dim D2 As Double
End Structure
Public Structure curve
    ''' <summary>
    ''' Array fields are references, so copying a curve value still shares these arrays with the
    ''' original.
    ''' </summary>
    Dim Values As DataPoint()
    Dim Ps As Point()
    Dim NumPoints As Integer
    Dim Markers() As Integer
    Dim NumMarkers As Integer
    Dim MeActive As Boolean
    Dim MeColor As Drawing.Color
    Dim MeName As String
    Dim MeOFF As Double
    Dim MeLevel As Boolean
End Structure
