' Fills a grid with five rows of generated member counts and plots them as a stacked column chart
' on an Office Web Components chart space. The build button's handler does all the work. It
' rebuilds the grid, reads the column headers back as category names, and then feeds each grid row
' into one chart series. Changing the chart-type combo box and loading the form both go through
' that same handler, so every redraw regenerates the data from scratch.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Owc11

Public Class frm100PercentStackedColumn

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmd100PercentStackedColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd100PercentStackedColumn.Click
        Dim i As Integer
        Dim j As Integer
        Dim categoryNames() As Object
        Dim categoryValues() As Object


        ' Clearing first means repeated clicks replace the five rows instead of appending more.
        DataGridView1.Rows.Clear()
        DataGridView1.Rows.Add()
        ' Index Count - 2 reaches the row just added only while the grid keeps one extra trailing
        ' row below it; the series loop further down relies on the same layout.
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(0).Value = "Code Project Members"
        ' The first value is the second column's header text, read as a number, divided by the
        ' current row count. With a header of "60" and one trailing row, the five rows start at
        ' 30, 20, 15, 12 and 10.
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(1).Value = CInt(Val(DataGridView1.Columns(1).HeaderText) / Val(DataGridView1.Rows.Count))
        ' Val reads the previous cell back as a number, so each later column is the one before
        ' times this row's factor; the five rows use 4, 3, 2, 1 and 2.
        For i = 2 To 4
            DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i).Value = _
            Val(DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i - 1).Value) * 4
        Next i

        DataGridView1.Rows.Add()
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(0).Value = "Second Site Members"
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(1).Value = CInt(Val(DataGridView1.Columns(1).HeaderText) / Val(DataGridView1.Rows.Count))
        For i = 2 To 4
            DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i).Value = _
            Val(DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i - 1).Value) * 3
        Next i


        DataGridView1.Rows.Add()
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(0).Value = "Third Site Members"
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(1).Value = CInt(Val(DataGridView1.Columns(1).HeaderText) / Val(DataGridView1.Rows.Count))
        For i = 2 To 4
            DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i).Value = _
            Val(DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i - 1).Value) * 2
        Next i


        DataGridView1.Rows.Add()
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(0).Value = "Fourth Site Members"
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(1).Value = CInt(Val(DataGridView1.Columns(1).HeaderText) / Val(DataGridView1.Rows.Count))
        For i = 2 To 4
            DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i).Value = _
            Val(DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i - 1).Value) * 1
        Next i

        DataGridView1.Rows.Add()
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(0).Value = "Fifth Site Members"
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(1).Value = CInt(Val(DataGridView1.Columns(1).HeaderText) / Val(DataGridView1.Rows.Count))
        For i = 2 To 4
            DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i).Value = _
            Val(DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(i - 1).Value) * 2
        Next i
        ' Four category names come from header columns 1 to 4. categoryValues is sized to match,
        ' so the value loop below needs the grid to have no more than five columns.
        ReDim categoryNames(3)
        For i = 0 To 3
            categoryNames(i) = DataGridView1.Columns(i + 1).HeaderText
        Next i
        ReDim categoryValues(3)
        ' A fresh chart is built on each run so redraws do not pile up charts. The five series
        ' added next pair with the five grid rows and the five colours set below.
        AxChartSpace1.Clear()
        AxChartSpace1.Charts().Add()
        Dim chartConstants As Object = AxChartSpace1.Constants

        AxChartSpace1.Charts(0).SeriesCollection.Add()
        AxChartSpace1.Charts(0).SeriesCollection.Add()
        AxChartSpace1.Charts(0).SeriesCollection.Add()
        AxChartSpace1.Charts(0).SeriesCollection.Add()
        AxChartSpace1.Charts(0).SeriesCollection.Add()

        Dim max As Integer
        max = 0
        AxChartSpace1.Charts(0).PlotArea.Interior.Color = "White"
        ' Series j gets the shared category names and row j's four values, and its caption, shown
        ' in the legend, comes from the row's first cell.
        For j = 0 To DataGridView1.Rows.Count - 2
            AxChartSpace1.Charts(0).SeriesCollection(j).SetData(chartConstants.chDimCategories, _
                                                                    chartConstants.chDataLiteral, categoryNames)
            For i = 1 To DataGridView1.Columns.Count - 1
                categoryValues(i - 1) = Val(DataGridView1.Rows(j).Cells(i).Value)
                If categoryValues(i - 1) > max Then
                    max = categoryValues(i - 1)
                End If
            Next i
            AxChartSpace1.Charts(0).SeriesCollection(j).SetData(chartConstants.chDimValues, _
                                                                    chartConstants.chDataLiteral, categoryValues)
            AxChartSpace1.Charts(0).SeriesCollection(j).Caption = DataGridView1.Rows(j).Cells(0).Value
        Next j
        AxChartSpace1.Charts(0).SeriesCollection(0).Interior.Color = "DarkOrange"
        AxChartSpace1.Charts(0).SeriesCollection(1).Interior.Color = "Cyan"
        AxChartSpace1.Charts(0).SeriesCollection(2).Interior.Color = "Yellow"
        AxChartSpace1.Charts(0).SeriesCollection(3).Interior.Color = "Red"
        AxChartSpace1.Charts(0).SeriesCollection(4).Interior.Color = "Black"


        ' Only the exact text "3D" selects the first type value; any other combo text gets the
        ' second.
        If cboChartType.Text = "3D" Then
            AxChartSpace1.Charts(0).Type = 49 'Chart Stacked
        Else
            AxChartSpace1.Charts(0).Type = 2 'Chart Stacked
        End If
        AxChartSpace1.Charts(0).HasLegend = True

        AxChartSpace1.Charts(0).Axes(chartConstants.chAxisPositionBottom).MajorTickMarks = 3
        ' Axis 0 gets the time-range title and axis 1 the member-count title, both in 9-point
        ' Arial.
        AxChartSpace1.Charts(0).Axes(0).HasTitle = True
        AxChartSpace1.Charts(0).Axes(0).Title.Caption = "Time Range"
        AxChartSpace1.Charts(0).Axes(0).Title.Font.Name = "Arial"
        AxChartSpace1.Charts(0).Axes(0).Title.Font.Size = 9

        AxChartSpace1.Charts(0).Axes(1).HasTitle = True
        AxChartSpace1.Charts(0).Axes(1).Title.Caption = "Number of Members"
        AxChartSpace1.Charts(0).Axes(1).Title.Font.Name = "Arial"
        AxChartSpace1.Charts(0).Axes(1).Title.Font.Size = 9
    End Sub

    Private Sub cboChartType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboChartType.SelectedIndexChanged
        ' Re-runs the build handler, so changing the chart type regenerates the grid data as well
        ' as the chart.
        cmd100PercentStackedColumn_Click(Nothing, Nothing)
    End Sub

    Private Sub frm100PercentStackedColumn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the index raises SelectedIndexChanged when the index actually changes, which
        ' draws the chart as the form loads.
        cboChartType.SelectedIndex = 0
    End Sub
End Class
