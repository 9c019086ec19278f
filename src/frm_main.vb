''' <summary>
''' Main window: the contour graph of the data file, and the buttons that read a data file, open
''' the two setup dialogs and save the graph as an image.
''' </summary>
Public Class frm_main

    Private Sub frm_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = gVersion_String

        gAppPath = ComParam.GetAppPath()
        gStdDir = gAppPath
        ' 多重起動判定：他に起動しているものを終了して、このまま続ける
        ComParam.MultiActivation()
    End Sub

    Private Sub btnSetupGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetupGraph.Click
        ShowSetupDialog(New frm_SetupGraph)
    End Sub

    Private Sub btnSetupBarLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetupBarLevel.Click
        ShowSetupDialog(New frm_SetupBarLevel)
    End Sub

    Private Sub ShowSetupDialog(ByVal aForm As Form)
        aForm.ShowDialog(Me)
        aForm.Dispose()
    End Sub

End Class
