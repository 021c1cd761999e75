' Stand-in for the Office Web Components 11 ChartSpace control (there is no COM here): it keeps
' the chart model that the forms set and draws nothing. Only the members the forms call are here,
' and GetData, so that a test can read a series back.

Namespace AxMicrosoft.Office.Interop.Owc11
    Public Class AxChartSpace
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Property DataSource As Object
        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public ReadOnly Property Charts As New Microsoft.Office.Interop.Owc11.ChCollection(Of Microsoft.Office.Interop.Owc11.ChChart)
        Public ReadOnly Property Constants As Object = New Microsoft.Office.Interop.Owc11.ChartConstants

        Public Sub Clear()
            Charts.Clear()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace Microsoft.Office.Interop.Owc11
    Public Enum ChartChartTypeEnum
        chChartTypeColumnStacked = 1
        chChartTypeColumnStacked3D = 48
    End Enum

    Public Class ChartConstants
        Public ReadOnly Property chDimCategories As Integer = 1
        Public ReadOnly Property chDimValues As Integer = 2
        Public ReadOnly Property chDataLiteral As Integer = -1
        Public ReadOnly Property chAxisPositionBottom As Integer = -2
    End Class

    ' Charts and SeriesCollection: Add() appends a new item, and an index past the end fails as a list does.
    Public Class ChCollection(Of T As New)
        Inherits System.Collections.Generic.List(Of T)

        Public Overloads Sub Add()
            MyBase.Add(New T)
        End Sub
    End Class

    Public Class ChChart
        Private ReadOnly axisList() As ChAxis = {New ChAxis, New ChAxis}

        ' A new chart is a clustered column chart, type 0.
        Public Property Type As ChartChartTypeEnum
        Public Property HasLegend As Boolean
        Public ReadOnly Property PlotArea As New ChPlotArea
        Public ReadOnly Property SeriesCollection As New ChCollection(Of ChSeries)

        ' Axes(0) is the category axis at the bottom and Axes(1) the value axis; a position such
        ' as chAxisPositionBottom (-2) names the bottom axis.
        Public ReadOnly Property Axes(ByVal index As Integer) As ChAxis
            Get
                Return axisList(If(index = -2, 0, index))
            End Get
        End Property
    End Class

    Public Class ChPlotArea
        Public ReadOnly Property Interior As New ChInterior
    End Class

    Public Class ChInterior
        Public Property Color As Object
    End Class

    Public Class ChSeries
        Private ReadOnly kept As New System.Collections.Generic.Dictionary(Of Integer, Object)

        Public Property Caption As String
        Public ReadOnly Property Interior As New ChInterior

        ' The forms pass literal arrays and refill one array for every series, so a copy is kept.
        Public Sub SetData(ByVal dimension As Integer, ByVal dataSourceIndex As Integer, ByVal data As Object)
            kept(dimension) = CType(data, System.Array).Clone()
        End Sub

        Public Function GetData(ByVal dimension As Integer) As Object
            Return kept(dimension)
        End Function
    End Class

    Public Class ChAxis
        Public Property MajorUnit As Double
        Public Property MajorTickMarks As Integer
        Public Property HasTitle As Boolean
        Public ReadOnly Property Scaling As New ChScaling
        Public ReadOnly Property Title As New ChTitle
    End Class

    Public Class ChScaling
        Public Property Maximum As Double
        Public Property Minimum As Double
    End Class

    Public Class ChTitle
        Public Property Caption As String
        Public ReadOnly Property Font As New ChFont
    End Class

    Public Class ChFont
        Public Property Name As String
        Public Property Size As Double
    End Class
End Namespace
