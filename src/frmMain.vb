''' <summary>
''' Serves as a menu form whose buttons open the column-chart forms through their default instances
''' or end the application.
''' </summary>
Public Class frmMain
    Private Sub cmdSimpleColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSimpleColumn.Click
        ' Show is modeless, so this menu stays usable while the chart form is open.
        frmSimpleColumn.Show()
    End Sub

    Private Sub cmdStackedColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStackedColumn.Click
        frmStackedColumn.Show()
    End Sub

    Private Sub cmd100PercentStackedColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd100PercentStackedColumn.Click
        frm100PercentStackedColumn.Show()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Application.Exit closes every open form, including any chart windows, not only this
        ' menu.
        Application.Exit()
    End Sub
End Class
