''' <summary>
''' Dialog for editing the shared contour level count: loading shows the current value, and the
''' button parses it back, marks the dialog confirmed and closes.
''' </summary>
Public Class frm_SetupBarLevel

    Private Sub frm_SetupBarLevel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "  [等高線レベル設定]"

        Me.WindowState = FormWindowState.Normal

        Me.txtBarLevel.Text = mocComParameter.CONTOUR_Nc.ToString().Trim()

        ' Cleared on load so that closing by any other route leaves it reading as cancelled.
        mocComParameter.gForm_OkCancelFlag = False
    End Sub

    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        mocComParameter.CONTOUR_Nc = Integer.Parse(Me.txtBarLevel.Text)

        mocComParameter.gForm_OkCancelFlag = True

        Me.Close()
    End Sub

End Class
