' Stand-in for the chart control's enumerations: only the members that src/ names, and the
' numbers that src/ casts.

Public Enum Chart2DTypeEnum
    XYPlot = 0
    Bar
    Pie
    [Step]
End Enum

Public Enum ShadingEnum
    ColorLight
    ColorDark
End Enum

Public Enum AnnotationMethodEnum
    Values = 0
    ValueLabels = 1
End Enum

Public Enum LabelCompassEnum
    North
    NorthWest
End Enum

Public Enum AttachMethodEnum
    DataIndex
End Enum

Public Enum CoordinateFocusEnum
    YCoord
End Enum

Public Enum SeriesDisplayEnum
    Show
    Hide
End Enum

Public Enum BorderStyleEnum
    Solid = 3
End Enum

Public Enum PrintScaleEnum
    ScaleToFit = 1
End Enum

''' <summary>Palette number: 0 to 21, each its own palette, computed from the number.</summary>
Public Enum ColorGeneration
    First = 0
    Last = 21
End Enum
