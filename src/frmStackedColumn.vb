''' <summary>
''' Fills a grid with five rows of generated member counts and draws them as a stacked column chart
''' in an Office Web Components chart space. The chart is rebuilt on each button click or chart-type
''' change. The grid is both data source and template: the headers of columns 1 to 4 become the
''' category labels, column 1's header text also seeds the numbers, and each filled row becomes one
''' stacked series. Loading the form selects the first chart type, which leads to the first draw
''' through the combo box handler.
''' </summary>
Public Class frmStackedColumn

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdStackedColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStackedColumn.Click
        ' Clearing leaves only the new-row placeholder, so after each Rows.Add the row just added
        ' sits at Rows.Count - 2.
        DataGridView1.Rows.Clear()

        DataGridView1.Rows.Add()
        'Category
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(0).Value = "Code Project Members"
        'Data
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(1).Value = CInt(Val(DataGridView1.Columns(1).HeaderText) / Val(DataGridView1.Rows.Count))

        ' Each later column doubles the one before it, e.g. 300, 600, 1200, 2400, so for a
        ' positive start column 4 holds the row's largest value.
        For i As Integer = 2 To 4
            DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i).Value = Val(DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i - 1).Value) * 2
        Next

        DataGridView1.Rows.Add()
        'Category
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(0).Value = "Second Site Members"
        'Data
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(1).Value = CInt(Val(DataGridView1.Columns(1).HeaderText) / Val(DataGridView1.Rows.Count))

        For i As Integer = 2 To 4
            DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i).Value = Val(DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i - 1).Value) * 2
        Next

        DataGridView1.Rows.Add()
        'Category
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(0).Value = "Third Site Members"
        'Data
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(1).Value = CInt(Val(DataGridView1.Columns(1).HeaderText) / Val(DataGridView1.Rows.Count))

        For i As Integer = 2 To 4
            DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i).Value = Val(DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i - 1).Value) * 2
        Next

        DataGridView1.Rows.Add()
        'Category
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(0).Value = "Fourth Site Members"
        'Data
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(1).Value = CInt(Val(DataGridView1.Columns(1).HeaderText) / Val(DataGridView1.Rows.Count))

        For i As Integer = 2 To 4
            DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i).Value = Val(DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i - 1).Value) * 2
        Next

        DataGridView1.Rows.Add()
        'Category
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(0).Value = "Fifth Site Members"
        'Data
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(1).Value = CInt(Val(DataGridView1.Columns(1).HeaderText) / Val(DataGridView1.Rows.Count))

        For i As Integer = 2 To 4
            DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i).Value = Val(DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i - 1).Value) * 2
        Next

        ' Category labels are the headers of the four value columns, in column order.
        Dim categoryNames(3) As Object
        For i As Integer = 0 To 3
            categoryNames(i) = DataGridView1.Columns(i + 1).HeaderText
        Next

        Dim categoryValues(3) As Object
        Dim chartConstants As Object

        ' Clearing removes the chart from any earlier draw, so repeated rebuilds do not pile up
        ' charts, and Charts(0) is then the fresh chart.
        AxChartSpace1.Clear()
        AxChartSpace1.Charts.Add()
        ' Constants is read late-bound through an Object so its chDim, chData and chAxis members
        ' can be passed to SetData and Axes.
        chartConstants = AxChartSpace1.Constants

        'Add series.
        AxChartSpace1.Charts(0).SeriesCollection.Add()
        AxChartSpace1.Charts(0).SeriesCollection.Add()
        AxChartSpace1.Charts(0).SeriesCollection.Add()
        AxChartSpace1.Charts(0).SeriesCollection.Add()
        AxChartSpace1.Charts(0).SeriesCollection.Add()

        'Initialize max. number of members
        Dim xMax As Integer = 0

        AxChartSpace1.Charts(0).PlotArea.Interior.Color = "White"

        ' Stops at Rows.Count - 2 to skip the blank new-row line. Row i fills series i, so there
        ' must be as many series added above as filled rows.
        For i As Integer = 0 To DataGridView1.Rows.Count - 2
            'Add data values to the series.
            AxChartSpace1.Charts(0).SeriesCollection(i).SetData(chartConstants.chDimCategories, chartConstants.chDataLiteral, categoryNames)

            ' categoryValues holds exactly four values, so another year column also needs larger arrays.
            For j As Integer = 1 To DataGridView1.Columns.Count - 1
                ' Val turns each cell into a number, so an empty or non-numeric cell becomes 0
                ' rather than raising an error.
                categoryValues(j - 1) = Val(DataGridView1.Rows(i).Cells(j).Value)
            Next

            AxChartSpace1.Charts(0).SeriesCollection(i).SetData(chartConstants.chDimValues, chartConstants.chDataLiteral, categoryValues)
            AxChartSpace1.Charts(0).SeriesCollection(i).Caption = DataGridView1.Rows(i).Cells(0).Value
            ' Summing column 4 across rows gives the height of the last category's stack, which
            ' becomes the value axis maximum.
            xMax = xMax + Val(DataGridView1.Rows(i).Cells(4).Value)

        Next

        ' Colors are assigned by series index, so they follow the grid rows from top to bottom.
        AxChartSpace1.Charts(0).SeriesCollection(0).Interior.Color = "DarkOrange"
        AxChartSpace1.Charts(0).SeriesCollection(1).Interior.Color = "Cyan"
        AxChartSpace1.Charts(0).SeriesCollection(2).Interior.Color = "Yellow"
        AxChartSpace1.Charts(0).SeriesCollection(3).Interior.Color = "Red"
        AxChartSpace1.Charts(0).SeriesCollection(4).Interior.Color = "Black"

        ' Any combo text other than "3D" gives the flat stacked chart.
        If cboChartType.Text = "3D" Then
            AxChartSpace1.Charts(0).Type = Microsoft.Office.Interop.Owc11.ChartChartTypeEnum.chChartTypeColumnStacked3D
        Else
            AxChartSpace1.Charts(0).Type = Microsoft.Office.Interop.Owc11.ChartChartTypeEnum.chChartTypeColumnStacked
        End If

        AxChartSpace1.Charts(0).HasLegend = True

        AxChartSpace1.Charts(0).Axes(1).Scaling.Maximum = xMax
        ' Dividing by four gives four major units on the value axis, e.g. a maximum of 4800 gives
        ' a major unit of 1200.
        AxChartSpace1.Charts(0).Axes(1).MajorUnit = xMax / 4
        AxChartSpace1.Charts(0).Axes(1).Scaling.Minimum = 0

        'Add major tick marks on the category axis.
        AxChartSpace1.Charts(0).Axes(chartConstants.chAxisPositionBottom).MajorTickMarks = 3 'Cross.

        'Add axis titles.
        AxChartSpace1.Charts(0).Axes(0).HasTitle = True
        ' Axes(0) is titled as the time categories, while Axes(1), scaled above, is titled as the
        ' member counts.
        AxChartSpace1.Charts(0).Axes(0).Title.Caption = "Time Range"
        AxChartSpace1.Charts(0).Axes(0).Title.Font.Name = "Arial"
        AxChartSpace1.Charts(0).Axes(0).Title.Font.Size = 9

        AxChartSpace1.Charts(0).Axes(1).HasTitle = True
        AxChartSpace1.Charts(0).Axes(1).Title.Caption = "Number of Members"
        AxChartSpace1.Charts(0).Axes(1).Title.Font.Name = "Arial"
        AxChartSpace1.Charts(0).Axes(1).Title.Font.Size = 9

    End Sub

    Private Sub cboChartType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboChartType.SelectedIndexChanged
        ' Reuses the button handler to redraw with the newly chosen chart type; that handler never
        ' reads its sender or event arguments, so Nothing is enough.
        cmdStackedColumn_Click(Nothing, Nothing)
    End Sub

    Private Sub frmStackedColumn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the index raises SelectedIndexChanged when it differs from the current one,
        ' which draws the chart as the form loads.
        cboChartType.SelectedIndex = 0
    End Sub
End Class
