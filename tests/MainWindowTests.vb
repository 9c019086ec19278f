Public Class MainWindowTests

    <Fact>
    Public Sub OpensWithItsTitle()
        Using frm As New frm_main
            frm.Show()
            Assert.Equal("等高線作成ソフトウェア Ver.1.20 [デモ版]", frm.Text)
        End Using
    End Sub

End Class
