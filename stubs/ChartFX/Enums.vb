' Stand-in for ChartFX.WinForms (not the real library): the enumerations the program names.
' Values are this stand-in's own. HitType: the chart reports PlotArea for a click on the plot off
' the data and Point for a click on a data point; the other names share those values where the
' program's Select Case lists treat them alike (see Chart.HitTest).
Namespace ChartFX.WinForms

    Public Enum Gallery
        Lines = 1
        Scatter = 2
        Bar = 3
        Pie = 4
        Doughnut = 5
    End Enum

    Public Enum MarkerShape
        None = 0
        Auto = 1
        Circle = 2
        Cross = 3
        Diamond = 4
        LeftTriangle = 5
        RightTriangle = 6
        Marble = 7
        VerticalLine = 8
    End Enum

    Public Enum HitType
        Background = 0
        ' A click on the plot area off the data.
        PlotArea = 2
        MainArea = 2
        SubArea = 2
        Area = 2
        Axis = 2
        AxisLine = 2
        LineAxis = 2
        AxisValue = 2
        Grid = 2
        Gridline = 2
        MajorGridLineX = 2
        MajorGridLineY = 2
        MinorGridLineX = 2
        MinorGridLineY = 2
        Between = 2
        Beyond = 2
        Span = 2
        Bar = 2
        Access = 2
        ' A click on a data point (or on the line between two points).
        Point = 3
        DataPoint = 3
        NearestPoint = 3
        Series = 3
        Data = 3
        Line = 3
        MultiBar = 3
        DataCallout = 3
        Series0Point = 3
        Series1Point = 3
        Series2Point = 3
        Series3Point = 3
        CustomGridLine = 4
        CustomGridLineText = 4
        Section = 5
        AxisSectionLabel = 5
        AxisLabel = 8
        AxisTitle = 8
        GridlineLabel = 8
        LegendBox = 10
        LegendBoxItem = 10
        Legend = 10
        AreaLegend = 10
        Title = 11
    End Enum

    Public Enum DockArea
        Top = 0
        Bottom = 1
        Left = 2
        Right = 3
        LeftFloat = 4
    End Enum

    Public Enum DockBorder
        None = 0
        [Default] = 1
        Sunken = 2
        Top = 3
        Bottom = 4
    End Enum

    Public Enum FileFormat
        Binary = 0
        CFX = 1
        NativeBinary = 2
    End Enum

    Public Enum AxisFormat
        Number = 0
        [Decimal] = 1
    End Enum

    Public Enum HighlightSpeed
        Slow = 0
        Quick = 1
        Fast = 2
        UltraFast = 3
    End Enum

    Public Enum RandomDataStyles
        Drift = 0
        LinearPositive = 1
        Mesh = 2
        Movement = 3
        RandomChecked = 4
        Range = 5
        Sinus = 6
        Sinusoidal = 7
        Smooth = 8
        [Step] = 9
        Trend = 10
        WaterFall = 11
    End Enum

    Public Enum PaintStyles
        None = 0
        [Default] = 1
        Screen = 2
        PaintEverything = 3
    End Enum

    Public Enum Shadow
        None = 0
        No = 1
        Light = 2
    End Enum

    Public Enum PageOrientation
        Portrait = 0
        Landscape = 1
    End Enum

    Public Enum CommandId
        MainMenu = -1
    End Enum

    Public Enum CommandStyles
        Button = 0
    End Enum

    Public Enum FillMode
        SolidColor = 0
    End Enum

    Public Enum BarShape
        Rectangle = 0
    End Enum

End Namespace

Namespace ChartFX.WinForms.Galleries
    Public Enum ExplodingMode
        None = 0
        All = 1
    End Enum
End Namespace

Namespace ChartFX.WinForms.Adornments
    Public Enum ImageBorderType
        [Default] = 0
        Button = 1
        Color = 2
        Etched = 3
        Outer = 4
        SingleLine = 5
        Solid = 6
        TopLeftCorner = 7
    End Enum
End Namespace

' Namespaces the program imports but takes nothing from.
Namespace ChartFX.WinForms.Statistics
    Friend Module Placeholder
    End Module
End Namespace
Namespace ChartFX.WinForms.Markers
    Friend Module Placeholder
    End Module
End Namespace
Namespace ChartFX.WinForms.Functions
    Friend Module Placeholder
    End Module
End Namespace
