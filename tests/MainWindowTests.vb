''' <summary>
''' Drives the real main window. ShowMain resets gINPUT_DirPath to the sample's relative path, then
''' Show raises Load, which puts the application path in front of it, reads the sample and draws it.
''' Graph fetches the drawn bitmap from picGraph, so the tests can check its pixels and size.
''' </summary>
Public Class MainWindowTests

    ' Load puts gAppPath before gINPUT_DirPath, as at the program's start.
    Private Shared Function ShowMain() As frm_main
        ' The reset is needed because Load puts gAppPath in front of whatever gINPUT_DirPath
        ' holds, and OpenDataFile then stores the full path; without it the next test would prefix
        ' an already full path.
        gINPUT_DirPath = "\SAMPLE\sample_1.CSV"
        Dim frm As New frm_main
        frm.Show()
        Return frm
    End Function

    Friend Shared Function Graph(ByVal frm As frm_main) As Bitmap
        Return CType(SetupDialogTests.Find(Of PictureBox)(frm, "picGraph").Image, Bitmap)
    End Function

    <Fact>
    Public Sub OpensWithItsTitle()
        Using frm As frm_main = ShowMain()
            Assert.Equal("等高線作成ソフトウェア Ver.1.20 [デモ版]", frm.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadsTheSampleAndDrawsItsContours()
        ' Set before the window is shown, because Load draws at once with CONTOUR_Nc levels.
        CONTOUR_Nc = 15
        Using frm As frm_main = ShowMain()
            Assert.Equal({20, 20, 400}, {gDATA_NpX, gDATA_NpY, gDATA_MaxCnt})
            Dim bmp As Bitmap = Graph(frm)
            Dim plot As Rectangle = frm.PlotArea()
            Dim seen As New List(Of Integer)
            ' Only the inside of the frame is scanned. With 15 levels, LevelColor(0) is pure blue
            ' (r = 0) and LevelColor(14) is pure red (r = 255), so the lowest and highest contours
            ' must both show.
            For x As Integer = plot.Left + 1 To plot.Right - 1
                For y As Integer = plot.Top + 1 To plot.Bottom - 1
                    seen.Add(bmp.GetPixel(x, y).ToArgb())
                Next
            Next
            Assert.Contains(Color.FromArgb(0, 0, 255).ToArgb(), seen)
            Assert.Contains(Color.FromArgb(255, 0, 0).ToArgb(), seen)
        End Using
    End Sub

    <Fact>
    Public Sub SavesTheGraphAsAPng()
        ' SaveGraph joins the folder and the file name with no separator, hence the trailing "/".
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & "/"
        Directory.CreateDirectory(folder)
        Try
            Using frm As frm_main = ShowMain()
                frm.SaveGraph(folder)
                Using fs As New FileStream(folder & "sample_1.png", FileMode.Open), img As Image = Image.FromStream(fs)
                    Assert.Equal(Imaging.ImageFormat.Png, img.RawFormat)
                    ' The saved file must keep the displayed bitmap's size.
                    Assert.Equal(Graph(frm).Size, img.Size)
                End Using
            End Using
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

End Class
