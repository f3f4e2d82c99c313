' Stand-in for the parts of the chart control that src/ sets: each keeps what it is given and
' gives it back. C1Chart reads them when it draws.

Public Class Title
    Public Property Text As String = ""
    Public Property Visible As Boolean
End Class

Public Class Legend
    Public Property Text As String = ""
    Public Property Visible As Boolean = True
End Class

Public Class Area
    Public Property Inverted As Boolean
    Public ReadOnly AxisX As New Axis, AxisY As New Axis
    ''' <summary>0 is the X axis, 1 the Y axis.</summary>
    Public ReadOnly Axes() As Axis = {AxisX, AxisY}
    Public ReadOnly PlotArea As New PlotArea
End Class

Public Class Axis
    Public Property Text As String = ""
    ''' <summary>NaN until set: the range then comes from the data.</summary>
    Public Property Min As Double = Double.NaN
    Public Property Max As Double = Double.NaN
    Public Property AnnoMethod As AnnotationMethodEnum
    Public ReadOnly ValueLabels As New ValueLabelsCollection
    Public Property AnnotationRotation As Integer
End Class

Public Class ValueLabelsCollection
    Inherits List(Of KeyValuePair(Of Double, String))
    Public Overloads Sub Add(value As Double, text As String)
        Add(New KeyValuePair(Of Double, String)(value, text))
    End Sub
End Class

Public Class PlotArea
    Public ReadOnly View3D As New View3D
End Class

''' <summary>Kept only: the stand-in draws flat.</summary>
Public Class View3D
    Public Property Depth As Integer
    Public Property Elevation As Integer
    Public Property Rotation As Integer
    Public Property Shading As ShadingEnum
End Class

Public Class ChartGroups
    Public ReadOnly Group0, Group1 As ChartGroup
    Private ReadOnly Groups() As ChartGroup

    Friend Sub New(chart As C1Chart)
        Group0 = New ChartGroup(chart, 0) With {.Visible = True}
        Group1 = New ChartGroup(chart, 1)
        Groups = {Group0, Group1}
    End Sub

    Default Public ReadOnly Property Item(i As Integer) As ChartGroup
        Get
            Return Groups(i)
        End Get
    End Property
End Class

Public Class ChartGroup
    Private ReadOnly Chart As C1Chart
    Private ReadOnly Index As Integer
    Public Property ChartType As Chart2DTypeEnum
    Public Property Stacked As Boolean
    ''' <summary>Kept only: the stand-in draws flat.</summary>
    Public Property Use3D As Boolean
    Public Property ShowOutline As Boolean
    Public Property Visible As Boolean
    Public ReadOnly ChartData As New ChartData

    Friend Sub New(chart As C1Chart, index As Integer)
        Me.Chart = chart : Me.Index = index
    End Sub

    ''' <summary>True with the series and point of the pie slice under (x, y), as drawn.</summary>
    Public Function CoordToDataIndex(x As Integer, y As Integer, focus As CoordinateFocusEnum, ByRef series As Integer, ByRef point As Integer, ByRef distance As Integer) As Boolean
        For Each slice In Enumerable.Reverse(Chart.Slices())
            If slice.Group = Index AndAlso slice.Path.IsVisible(x, y) Then
                series = slice.Series : point = slice.Point : distance = 0
                Return True
            End If
        Next
        Return False
    End Function
End Class

Public Class ChartData
    Public ReadOnly SeriesList As New SeriesList
End Class

Public Class SeriesList
    Inherits List(Of ChartDataSeries)
    Public Function AddNewSeries() As ChartDataSeries
        AddNewSeries = New ChartDataSeries
        Add(AddNewSeries)
    End Function
End Class

Public Class ChartDataSeries
    Public Property Label As String = ""
    Public Property LegendEntry As Boolean = True
    Public ReadOnly X As New List(Of Object), Y As New List(Of Object)
    ''' <summary>How far, in pixels, a pie slice of this series is pulled out from the centre.</summary>
    Public Property Offset As Integer
    Public Property Display As SeriesDisplayEnum
End Class

Public Class ChartLabels
    Public ReadOnly LabelsCollection As New LabelsCollection
    Public ReadOnly DefaultLabelStyle As New LabelStyle

    Public ReadOnly Property Item(i As Integer) As Label
        Get
            Return LabelsCollection(i)
        End Get
    End Property
End Class

Public Class LabelsCollection
    Inherits List(Of Label)
    Public Overloads Sub RemoveAll()
        Clear()
    End Sub
    Public Function AddNewLabel() As Label
        AddNewLabel = New Label
        Add(AddNewLabel)
    End Function
End Class

Public Class LabelStyle
    Public Property BackColor As Color = Color.White
    Public Property Opaque As Boolean
    Public ReadOnly Border As New LabelBorder
End Class

Public Class LabelBorder
    Public Property BorderStyle As BorderStyleEnum
End Class

Public Class Label
    Public Property Text As String = ""
    Public Property Compass As LabelCompassEnum
    ''' <summary>Distance in pixels from the point to the box, toward Compass.</summary>
    Public Property Offset As Integer
    Public Property Connected As Boolean
    Public Property AttachMethod As AttachMethodEnum
    Public ReadOnly AttachMethodData As New AttachMethodData
    Public Property Visible As Boolean = True
End Class

Public Class AttachMethodData
    Public Property GroupIndex As Integer
    Public Property SeriesIndex As Integer
    Public Property PointIndex As Integer
End Class
