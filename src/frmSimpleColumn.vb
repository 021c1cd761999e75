''' <summary>
''' Fills a grid with five rows of member counts and draws them as a column chart in an Office Web
''' Components chart space, one series per row. The button handler rebuilds everything. It clears
''' and refills the grid, reads the grid back into literal category and value arrays, then adds and
''' formats the chart. Changing the chart-type combo box reruns that handler, and the form's load
''' sets the combo's index so the chart is first drawn without a click. The grid is the only state
''' shared between filling and charting, so the chart reflects the rows just written.
''' </summary>
Public Class frmSimpleColumn

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSimpleColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSimpleColumn.Click

        ' Clearing first means repeated clicks or combo changes start from an empty grid instead
        ' of appending more rows.
        Me.DataGridView1.Rows.Clear()
        Me.DataGridView1.Rows.Add()
        ' Count - 2 addresses the row just added, which holds when the grid keeps a trailing
        ' new-row entry after the data rows; with that entry the first added row is index 0.
        Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(0).Value = "Code Project Members"
        ' The first value is the number parsed from column 1's header divided by the current row
        ' count, rounded by CInt. If that header parsed to 2000, the first row gets 2000 / 2 =
        ' 1000 and the second gets 2000 / 3, rounded to 667. Val yields 0 for a header with no
        ' leading number, which makes every value zero.
        Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(1).Value = CInt(Val(Me.DataGridView1.Columns(1).HeaderText) / Val(Me.DataGridView1.Rows.Count))
        ' Each later column doubles the one before it, so a row starting at 1000 reads 1000, 2000,
        ' 4000, 8000.
        For i = 2 To 4
            Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(i).Value = Val(Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(i - 1).Value) * 2
        Next
        Me.DataGridView1.Rows.Add()
        Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(0).Value = "Second Site Members"
        Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(1).Value = CInt(Val(Me.DataGridView1.Columns(1).HeaderText) / Val(Me.DataGridView1.Rows.Count))
        For i = 2 To 4
            Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(i).Value = Val(Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(i - 1).Value) * 2
        Next
        Me.DataGridView1.Rows.Add()
        Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(0).Value = "Third Site Members"
        Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(1).Value = CInt(Val(Me.DataGridView1.Columns(1).HeaderText) / Val(Me.DataGridView1.Rows.Count))
        For i = 2 To 4
            Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(i).Value = Val(Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(i - 1).Value) * 2
        Next
        Me.DataGridView1.Rows.Add()
        Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(0).Value = "Fourth Site Members"
        Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(1).Value = CInt(Val(Me.DataGridView1.Columns(1).HeaderText) / Val(Me.DataGridView1.Rows.Count))
        For i = 2 To 4
            Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(i).Value = Val(Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(i - 1).Value) * 2
        Next
        Me.DataGridView1.Rows.Add()
        Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(0).Value = "Fifth Site Members"
        Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(1).Value = CInt(Val(Me.DataGridView1.Columns(1).HeaderText) / Val(Me.DataGridView1.Rows.Count))
        For i = 2 To 4
            Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(i).Value = Val(Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 2).Cells(i - 1).Value) * 2
        Next


        ' Category labels are the headers of columns 1 through 4, and every series uses the same
        ' labels.
        Dim strCategoryName(3) As Object
        For i = 0 To 3
            strCategoryName(i) = Me.DataGridView1.Columns(i + 1).HeaderText
        Next

        ' Refilled for each row and sized for four value columns, so the grid must have no more
        ' than five columns or the inner loop overruns it.
        Dim strCategoryValue(3) As Object
        ' Clearing drops any chart from a previous run so that Charts(0) below is the one just
        ' added.
        Me.AxChartSpace1.Clear()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '    Standard Steps for Generating Charts with Office Web Component
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''        
        '1.    Insert a chart
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With Me.AxChartSpace1
            .Charts.Add()

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '2.    Define a constant variable referring to OWC constants
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Dim con As Object
            ' The constants object supplies the dimension and data-source values passed to
            ' SetData.
            con = .Constants


            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '3.    Adding one or more data series
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            .Charts(0).SeriesCollection.Add()
            .Charts(0).SeriesCollection.Add()
            .Charts(0).SeriesCollection.Add()
            .Charts(0).SeriesCollection.Add()
            ' Five series, one per grid row; the colour lines below index all five.
            .Charts(0).SeriesCollection.Add()

            Dim lngMaxCount As Integer
            ' Tracks the largest plotted value across all rows to set the value axis range.
            lngMaxCount = 0

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '4.    Bind Data
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '5.    Format the chart (optional)
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            .Charts(0).PlotArea.Interior.Color = "White"
            ' The upper bound Count - 2 skips the trailing new-row entry, so with five data rows i
            ' runs from 0 to 4, matching the five series.
            For i = 0 To Me.DataGridView1.Rows.Count - 2
                .Charts(0).SeriesCollection(i).SetData(con.chDimCategories, con.chDataLiteral, strCategoryName)
                ' Columns 1 onward hold the values; column 0 holds the row's label.
                For j = 1 To Me.DataGridView1.Columns.Count - 1
                    strCategoryValue(j - 1) = Val(Me.DataGridView1.Rows(i).Cells(j).Value)
                    If strCategoryValue(j - 1) > lngMaxCount Then
                        lngMaxCount = strCategoryValue(j - 1)
                    End If
                Next
                ' Values are passed as a literal array in the same order as the header categories.
                .Charts(0).SeriesCollection(i).SetData(con.chDimValues, con.chDataLiteral, strCategoryValue)

                ' The row label becomes the legend text for its series.
                .Charts(0).SeriesCollection(i).Caption = Me.DataGridView1.Rows(i).Cells(0).Value

            Next
            .Charts(0).SeriesCollection(0).Interior.Color = "DarkOrange"
            .Charts(0).SeriesCollection(1).Interior.Color = "Cyan"
            .Charts(0).SeriesCollection(2).Interior.Color = "Yellow"
            .Charts(0).SeriesCollection(3).Interior.Color = "Red"
            .Charts(0).SeriesCollection(4).Interior.Color = "Black"
            ' Any other selection keeps the chart's default type.
            If Me.cboChartType.Text = "3D" Then
                .Charts(0).Type = 46
            End If
            .Charts(0).HasLegend = True
            ' The axis runs from 0 to the largest value with four major steps; a maximum of 8000
            ' gives a step of 2000.
            .Charts(0).Axes(1).Scaling.Maximum = lngMaxCount
            .Charts(0).Axes(1).MajorUnit = lngMaxCount / 4
            .Charts(0).Axes(1).Scaling.Minimum = 0

            .Charts(0).Axes(0).HasTitle = True
            .Charts(0).Axes(0).Title.Caption = "Time Range"
            .Charts(0).Axes(0).Title.Font.Name = "Arial"
            .Charts(0).Axes(0).Title.Font.Size = 9

            .Charts(0).Axes(1).HasTitle = True
            .Charts(0).Axes(1).Title.Caption = "Number of Members"
            .Charts(0).Axes(1).Title.Font.Name = "Arial"
            .Charts(0).Axes(1).Title.Font.Size = 9

        End With

    End Sub

    Private Sub cboChartType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboChartType.SelectedIndexChanged
        ' Rebuilds the whole grid and chart so the new type is applied; the handler ignores its
        ' arguments, so Nothing is passed.
        Call cmdSimpleColumn_Click(Nothing, Nothing)
    End Sub

    Private Sub frmSimpleColumn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Changing the index from its unset state raises SelectedIndexChanged, which draws the
        ' initial chart.
        Me.cboChartType.SelectedIndex = 0
    End Sub
End Class
