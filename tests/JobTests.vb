' Each test clicks its way through a shown main window, as a user does, and reads the chart back
' through the chart control's stand-in.
Public Class JobTests
    Implements IDisposable

    Private Shared ReadOnly Doubling As Double()() = {
        New Double() {1002, 2004, 4008, 8016}, New Double() {668, 1336, 2672, 5344},
        New Double() {501, 1002, 2004, 4008}, New Double() {401, 802, 1604, 3208},
        New Double() {334, 668, 1336, 2672}}
    Private Shared ReadOnly Sites As String() = {
        "Code Project Members", "Second Site Members", "Third Site Members", "Fourth Site Members", "Fifth Site Members"}
    Private Shared ReadOnly Colours As String() = {"DarkOrange", "Cyan", "Yellow", "Red", "Black"}

    Private ReadOnly main As New frmMain

    Public Sub New()
        main.Show()
    End Sub

    ''' <summary>
    ''' Snapshots the open forms with ToArray first, because closing a form removes it from
    ''' Application.OpenForms and changing that collection while iterating it would fail.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToArray()
            f.Close()
        Next
    End Sub

    Private Shared Sub Click(ByVal owner As Form, ByVal name As String)
        ' Searches all nested child controls, and Single throws if the name matches no control or
        ' more than one.
        CType(owner.Controls.Find(name, True).Single(), Button).PerformClick()
    End Sub

    Private Function Open(Of T As Form)(ByVal button As String) As T
        Click(main, button)
        ' Single fails unless the click leaves exactly one form of type T open, so each chart
        ' button must open one window.
        Return Application.OpenForms.OfType(Of T).Single()
    End Function

    Private Shared Sub ChooseType(ByVal f As Form, ByVal index As Integer)
        CType(f.Controls.Find("cboChartType", True).Single(), ComboBox).SelectedIndex = index
    End Sub

    Private Shared Function ChartOf(ByVal f As Form) As Microsoft.Office.Interop.Owc11.ChChart
        ' Single on Charts also fails if a form added a second chart instead of replacing the
        ' first, so reading the chart again after a type change checks that the redraw rebuilt it.
        Dim space = CType(f.Controls.Find("AxChartSpace1", True).Single(), AxMicrosoft.Office.Interop.Owc11.AxChartSpace)
        Return space.Charts.Single()
    End Function

    ' The grid holds the expected rows, and the chart one series per row with that row's values.
    Private Shared Function AssertCharted(ByVal f As Form, ByVal rows As Double()()) As Microsoft.Office.Interop.Owc11.ChChart
        Dim grid = CType(f.Controls.Find("DataGridView1", True).Single(), DataGridView)
        ' Skips the grid's blank new row and compares only cells 1 to 4 of each row, read as
        ' Double, with the expected values.
        Assert.Equal(rows, grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(
            Function(r) Enumerable.Range(1, 4).Select(Function(c) CDbl(r.Cells(c).Value)).ToArray()))
        Dim chart = ChartOf(f)
        Assert.Equal(5, chart.SeriesCollection.Count)
        For i = 0 To 4
            Dim series = chart.SeriesCollection(i)
            Assert.Equal(Sites(i), series.Caption)
            ' Dimension 1 is chDimCategories, which holds the four years as strings, and dimension
            ' 2 is chDimValues, which holds that row's numbers.
            Assert.Equal(New Object() {"2004", "2005", "2006", "2007"}, series.GetData(1))
            Assert.Equal(rows(i), CType(series.GetData(2), Object()).Select(Function(v) CDbl(v)))
            Assert.Equal(Colours(i), series.Interior.Color)
        Next
        Assert.Equal("Time Range", chart.Axes(0).Title.Caption)
        Assert.Equal("Number of Members", chart.Axes(1).Title.Caption)
        Return chart
    End Function

    <Fact>
    Public Sub StartMakesFrmMainTheMainWindow()
        ' Builds the application object through its entry point's non-public constructor and calls
        ' OnCreateMainForm directly, so no message loop is started.
        Dim appType = GetType(frmMain).Assembly.EntryPoint.DeclaringType
        Dim app = Activator.CreateInstance(appType, True)
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        appType.GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Assert.IsType(Of frmMain)(appType.GetProperty("MainForm", flags).GetValue(app))
    End Sub

    <Fact>
    Public Sub ColumnChartsTheLargestValueAndSwitchesTo3D()
        Dim f = Open(Of frmSimpleColumn)("cmdSimpleColumn")
        Dim chart = AssertCharted(f, Doubling)
        ' The axis maximum is the largest single value, 8016, and the major unit is a quarter of
        ' it, 8016 / 4 = 2004.
        Assert.Equal(8016, chart.Axes(1).Scaling.Maximum)
        Assert.Equal(2004, chart.Axes(1).MajorUnit)
        Assert.Equal(0, chart.Axes(1).Scaling.Minimum)
        ChooseType(f, 1)
        ' Choosing combo index 1 gives chart type 46, and choosing index 0 goes back to 0, the
        ' clustered column type.
        Assert.Equal(46, ChartOf(f).Type)
        ChooseType(f, 0)
        Assert.Equal(0, ChartOf(f).Type)
    End Sub

    <Fact>
    Public Sub StackedColumnScalesToTheTallestStackAndRedraws()
        Dim f = Open(Of frmStackedColumn)("cmdStackedColumn")
        ' Clicks the chart form's own redraw button before checking anything, so the counts below
        ' also show that redrawing did not add series or charts.
        Click(f, "cmdStackedColumn")
        Dim chart = AssertCharted(f, Doubling)
        ' The maximum is the tallest stack, the 2007 column: 8016 + 5344 + 4008 + 3208 + 2672 =
        ' 23248. The major unit is 23248 / 4 = 5812.
        Assert.Equal(23248, chart.Axes(1).Scaling.Maximum)
        Assert.Equal(5812, chart.Axes(1).MajorUnit)
        Assert.Equal(3, chart.Axes(0).MajorTickMarks)
        Assert.Equal(1, chart.Type)
        ChooseType(f, 1)
        Assert.Equal(48, ChartOf(f).Type)
    End Sub

    <Fact>
    Public Sub HundredPercentStackedColumnUsesItsOwnMultipliers()
        Dim f = Open(Of frm100PercentStackedColumn)("cmd100PercentStackedColumn")
        ' These rows differ from Doubling. Row 1 quadruples each year, row 2 triples after its
        ' first step, and row 4 stays at 401.
        Dim chart = AssertCharted(f, {
            New Double() {1002, 4008, 16032, 64128}, New Double() {668, 2004, 6012, 18036},
            New Double() {501, 1002, 2004, 4008}, New Double() {401, 401, 401, 401},
            New Double() {334, 668, 1336, 2672}})
        Assert.Equal(2, chart.Type)
        Assert.Equal(3, chart.Axes(0).MajorTickMarks)
        ChooseType(f, 1)
        Assert.Equal(49, ChartOf(f).Type)
    End Sub

    <Theory>
    <InlineData("cmdSimpleColumn")>
    <InlineData("cmdStackedColumn")>
    <InlineData("cmd100PercentStackedColumn")>
    Public Sub ChartWindowCloseClosesItAndTheButtonOpensOneFreshWindow(ByVal button As String)
        Click(main, button)
        ' Index 0 is the main window, so index 1 is the chart window just opened.
        Dim first = Application.OpenForms(1)
        Click(first, "cmdClose")
        Assert.Same(main, Application.OpenForms.Cast(Of Form).Single())
        Click(main, button)
        ' A second click while a window is open must not add another, so the count stays at 2 and
        ' the window is a new one.
        Click(main, button)
        Assert.Equal(2, Application.OpenForms.Count)
        Assert.NotSame(first, Application.OpenForms(1))
    End Sub

    <Fact>
    Public Sub MainWindowCloseClosesEveryWindow()
        Open(Of frmSimpleColumn)("cmdSimpleColumn")
        Open(Of frmStackedColumn)("cmdStackedColumn")
        Open(Of frm100PercentStackedColumn)("cmd100PercentStackedColumn")
        Click(main, "cmdClose")
        Assert.Empty(Application.OpenForms)
    End Sub
End Class
