''' <summary>
''' Checks that the two setup dialogs change the shared globals only on OK. Each dialog is shown
''' modelessly, and its controls are found by name and edited before a button is clicked. The
''' asserts then read CONTOUR_Nc, the graph settings and gForm_OkCancelFlag, which ShowSetupDialog
''' in frm_main uses to decide whether to redraw. MainWindowTests also uses Find to reach picGraph.
''' </summary>
Public Class SetupDialogTests

    Friend Shared Function Find(Of T As Control)(ByVal aForm As Form, ByVal aName As String) As T
        ' The search covers nested controls and takes the first match; when no control has the
        ' name, Find returns an empty array and indexing it throws.
        Return CType(aForm.Controls.Find(aName, True)(0), T)
    End Function

    <Fact>
    Public Sub BarLevelOkStoresTheLevelCount()
        ' Set before the dialog is shown, so the test can check that the dialog loads the current
        ' count.
        CONTOUR_Nc = 15
        Using frm As New frm_SetupBarLevel
            frm.Show()
            Assert.Equal(15D, Find(Of NumericUpDown)(frm, "txtBarLevel").Value)
            Find(Of NumericUpDown)(frm, "txtBarLevel").Text = "20"
            Find(Of Button)(frm, "button1").PerformClick()
        End Using
        Assert.Equal(20, CONTOUR_Nc)
        Assert.True(gForm_OkCancelFlag)
    End Sub

    ''' <summary>
    ''' The eight settings are gathered in a fixed order, so one Equal compares them all, types
    ''' included: the offsets are Single and the bar width is Integer.
    ''' </summary>
    Private Shared Function GraphSettings() As Object()
        Return New Object() {gGraph_Title1, gGraph_XAxisTitle, gGraph_YAxisTitle, gGraphXAxis_LabelOffset,
                             gGraphYAxis_LabelOffset, gGraph_BarWidth, gGraph_BarOffSetX, gGraph_BarOffSetY}
    End Function

    Private Shared Sub ChangeGraphDialog(ByVal frm As frm_SetupGraph, ByVal aButton As String)
        frm.Show()
        Assert.Equal(gGraph_Title1, Find(Of TextBox)(frm, "txtGraphTitle1").Text)
        Find(Of TextBox)(frm, "txtGraphTitle1").Text = "Title A"
        Find(Of TextBox)(frm, "txtXAxisTitle").Text = "X A"
        Find(Of TextBox)(frm, "txtYAxisTitle").Text = "Y A"
        ' The expected values tie XOffsetX and YOffsetY to the axis title offsets, numLabelWidth
        ' to gGraph_BarWidth, and LevelOffsetX and LevelOffsetY to the bar offsets.
        Find(Of NumericUpDown)(frm, "XOffsetX").Value = 11
        Find(Of NumericUpDown)(frm, "YOffsetY").Value = -12
        Find(Of NumericUpDown)(frm, "numLabelWidth").Value = 40
        Find(Of NumericUpDown)(frm, "LevelOffsetX").Value = 13
        Find(Of NumericUpDown)(frm, "LevelOffsetY").Value = -14
        Find(Of Button)(frm, aButton).PerformClick()
    End Sub

    <Fact>
    Public Sub GraphOkStoresEveryValue()
        Using frm As New frm_SetupGraph
            ChangeGraphDialog(frm, "button1")
        End Using
        Assert.True(gForm_OkCancelFlag)
        Assert.Equal(New Object() {"Title A", "X A", "Y A", 11.0F, -12.0F, 40, 13.0F, -14.0F}, GraphSettings())
    End Sub

    <Fact>
    Public Sub GraphCancelLeavesEveryValue()
        Dim before() As Object = GraphSettings()
        ' The flag starts True, so the assert shows that Cancel clears it rather than leaving an
        ' earlier value.
        gForm_OkCancelFlag = True
        Using frm As New frm_SetupGraph
            ChangeGraphDialog(frm, "button2")
        End Using
        Assert.False(gForm_OkCancelFlag)
        Assert.Equal(before, GraphSettings())
    End Sub

End Class
