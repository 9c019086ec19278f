''' <summary>
''' Dialog for editing contour-graph settings stored in mocComParameter: the graph title, the axis
''' titles, the axis label offsets, and the contour-label bar's width and offsets. Load copies the
''' stored values into the controls, and the OK button writes them back. gForm_OkCancelFlag becomes
''' True only after every write succeeds, so it shows whether the values were saved.
''' </summary>
Public Class frm_SetupGraph

    Private Sub frm_SetupGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "  [等高線グラフ設定]"
        Me.WindowState = FormWindowState.Normal

        Me.txtGraphTitle1.Text = mocComParameter.gGraph_Title1.Trim()
        Me.txtXAxisTitle.Text = mocComParameter.gGraph_XAxisTitle.Trim()
        Me.txtYAxisTitle.Text = mocComParameter.gGraph_YAxisTitle.Trim()
        'ラベル、軸タイトル文字位置のオフセット値
        Me.XOffsetX.Value = CInt(mocComParameter.gGraphXAxis_LabelOffset)
        Me.YOffsetY.Value = CInt(mocComParameter.gGraphYAxis_LabelOffset)
        'Bar(等高線ラベル)幅
        Me.numLabelWidth.Value = mocComParameter.gGraph_BarWidth
        Me.LevelOffsetX.Value = CInt(mocComParameter.gGraph_BarOffSetX)  'Bar(等高線ラベル)の位置変更：横
        Me.LevelOffsetY.Value = CInt(mocComParameter.gGraph_BarOffSetY)  'Bar(等高線ラベル)の位置変更：縦

        ' Start as cancelled, so closing with the window's X button counts as cancel.
        mocComParameter.gForm_OkCancelFlag = False
    End Sub

    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
        ' Cancel leaves every stored parameter unchanged.
        mocComParameter.gForm_OkCancelFlag = False
        Me.Close()
    End Sub

    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        Try
            mocComParameter.gGraph_Title1 = Me.txtGraphTitle1.Text.Trim()
            mocComParameter.gGraph_XAxisTitle = Me.txtXAxisTitle.Text.Trim()
            mocComParameter.gGraph_YAxisTitle = Me.txtYAxisTitle.Text.Trim()
            'ラベル、軸タイトル文字位置のオフセット値
            mocComParameter.gGraphXAxis_LabelOffset = Convert.ToInt32(Me.XOffsetX.Value)
            mocComParameter.gGraphYAxis_LabelOffset = Convert.ToInt32(Me.YOffsetY.Value)
            'Bar(等高線ラベル)幅
            mocComParameter.gGraph_BarWidth = Convert.ToInt32(Me.numLabelWidth.Value)
            mocComParameter.gGraph_BarOffSetX = Convert.ToInt32(Me.LevelOffsetX.Value)  'Bar(等高線ラベル)の位置変更：横
            mocComParameter.gGraph_BarOffSetY = Convert.ToInt32(Me.LevelOffsetY.Value)  'Bar(等高線ラベル)の位置変更：縦

        Catch ex As Exception
            ' Values assigned before the failure stay written, but the flag stays False and the
            ' form stays open.
            Return
        End Try
        mocComParameter.gForm_OkCancelFlag = True
        Me.Close()
    End Sub
End Class
