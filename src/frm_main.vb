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

        'サンプルデータの読込
        gINPUT_DirPath = gAppPath & gINPUT_DirPath
        If ComParam.Chk_File_True(gINPUT_DirPath) = "1" Then
            OpenDataFile(gINPUT_DirPath)
        End If
    End Sub

    Private Sub btnReadData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadData.Click
        Dim path As String = gINPUT_DirPath
        If ComParam.CallFileOpenDialog(path) = 0 Then
            OpenDataFile(path)
        End If
    End Sub

    Private Sub btnSaveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveImage.Click
        If picGraph.Image Is Nothing Then Exit Sub

        Dim folder As String = gAppPath & DEF_GRAPH_IMAGEFILE
        ComParam.SelectFolderBrowserDialog(Me, folder)
        ' キャンセル
        If folder = "" Then Exit Sub
        SaveGraph(folder)
    End Sub

    ''' <summary>
    ''' Writes the graph as a PNG named after the data file into aFolder, unless the user keeps an
    ''' existing file of that name.
    ''' </summary>
    Public Sub SaveGraph(ByVal aFolder As String)
        Dim fname As String = aFolder & ComParam.Get_File_Name(ComParam.Change_Name(gINPUT_DirPath, "png"))
        If ComParam.SearchSameFileName(fname) < 0 Then Exit Sub

        ' Image.Save(パス) は Mono では MONO_IOMAP を通らないので、FileStream に書く
        Using fs As New IO.FileStream(fname, IO.FileMode.Create)
            picGraph.Image.Save(fs, Imaging.ImageFormat.Png)
        End Using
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
        ' OK で閉じた時だけ描き直す
        If gForm_OkCancelFlag Then
            DrawGraph()
        End If
    End Sub

    '' データファイルを読込んで描く。グリッドでなければ、データもグラフもそのまま
    Private Sub OpenDataFile(ByVal aPath As String)
        If ReadDataFile(aPath) < 0 Then
            MessageBox.Show("データファイル(" & ComParam.Get_File_Name(aPath) & ")は「x,y,値」の格子データではありません。", "読込エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        gINPUT_DirPath = aPath
        DrawGraph()
    End Sub

    ''' <summary>
    ''' Reads one grid point a line, "x,y,value", x varying fastest, into gDATA_*. Returns 0, or -1
    ''' with gDATA_* left as they were when the file is not a grid of at least 2 x 2 points.
    ''' </summary>
    Public Function ReadDataFile(ByVal aPath As String) As Integer
        Dim X As New List(Of Double), Y As New List(Of Double), D As New List(Of Double)
        Dim v(2) As Double

        For Each sLine As String In IO.File.ReadAllLines(aPath)
            If sLine.Trim() = "" Then Continue For
            Dim f() As String = sLine.Split(","c)
            If f.Length <> 3 Then Return -1
            For i As Integer = 0 To 2
                If Not Double.TryParse(f(i), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, v(i)) Then Return -1
            Next
            X.Add(v(0)) : Y.Add(v(1)) : D.Add(v(2))
        Next

        ' 1行目(同じy)の点数
        Dim npX As Integer = 0
        Do While npX < Y.Count AndAlso Y(npX) = Y(0)
            npX += 1
        Loop
        If npX < 2 OrElse Y.Count Mod npX <> 0 OrElse Y.Count \ npX < 2 Then Return -1

        gDATA_MaxCnt = Y.Count
        gDATA_NpX = npX
        gDATA_NpY = Y.Count \ npX
        gDATA_X = X.ToArray()
        gDATA_Y = Y.ToArray()
        gDATA_D = D.ToArray()
        Return 0
    End Function

    ''' <summary>
    ''' The CONTOUR_Nc levels L(k) = Dmin + (Dmax - Dmin) * (k + 0.5) / CONTOUR_Nc, lowest first.
    ''' </summary>
    Public Function ContourLevels() As Double()
        Dim dMin As Double = gDATA_D.Min(), dMax As Double = gDATA_D.Max()
        Dim levels(CONTOUR_Nc - 1) As Double
        For k As Integer = 0 To CONTOUR_Nc - 1
            levels(k) = dMin + (dMax - dMin) * (k + 0.5) / CONTOUR_Nc
        Next
        Return levels
    End Function

    ''' <summary>
    ''' The segments, in data coordinates, where aLevel crosses the grid cells (marching squares):
    ''' each cell edge whose ends lie on either side of aLevel is cut where linear interpolation
    ''' puts it, and the cuts of a cell are joined two by two.
    ''' </summary>
    Public Function ContourSegments(ByVal aLevel As Double) As List(Of PointF())
        Dim segs As New List(Of PointF())
        For j As Integer = 0 To gDATA_NpY - 2
            For i As Integer = 0 To gDATA_NpX - 2
                ' セルの4隅を辺の順に：左下、右下、右上、左上
                Dim c() As Integer = {j * gDATA_NpX + i, j * gDATA_NpX + i + 1, (j + 1) * gDATA_NpX + i + 1, (j + 1) * gDATA_NpX + i}
                Dim pts As New List(Of PointF)
                For n As Integer = 0 To 3
                    Dim a As Integer = c(n), b As Integer = c((n + 1) Mod 4)
                    If (gDATA_D(a) < aLevel) <> (gDATA_D(b) < aLevel) Then
                        Dim t As Double = (aLevel - gDATA_D(a)) / (gDATA_D(b) - gDATA_D(a))
                        pts.Add(New PointF(CSng(gDATA_X(a) + t * (gDATA_X(b) - gDATA_X(a))), CSng(gDATA_Y(a) + t * (gDATA_Y(b) - gDATA_Y(a)))))
                    End If
                Next
                For n As Integer = 0 To pts.Count - 2 Step 2
                    segs.Add(New PointF() {pts(n), pts(n + 1)})
                Next
            Next
        Next
        Return segs
    End Function

    '' レベル k の色：青(最低)から赤(最高)まで
    Private Function LevelColor(ByVal k As Integer) As Color
        Dim r As Integer = CInt(255 * k / (CONTOUR_Nc - 1))
        Return Color.FromArgb(r, 0, 255 - r)
    End Function

    ''' <summary>
    ''' The plot area within the graph; the title sits above it, the axis titles below and left,
    ''' the colour bar right of it.
    ''' </summary>
    Public Function PlotArea() As Rectangle
        Return New Rectangle(100, 40, picGraph.Width - 100 - 150, picGraph.Height - 40 - 80)
    End Function

    '' グラフを描いてグラフ領域に表示する
    Private Sub DrawGraph()
        If gDATA_MaxCnt = 0 Then Exit Sub

        Dim bmp As New Bitmap(picGraph.Width, picGraph.Height)
        Dim plot As Rectangle = PlotArea()
        Dim xMin As Double = gDATA_X.Min(), xMax As Double = gDATA_X.Max()
        Dim yMin As Double = gDATA_Y.Min(), yMax As Double = gDATA_Y.Max()
        Dim levels() As Double = ContourLevels()
        ' データ座標から画素へ(yは下から上)
        Dim toPixel = Function(p As PointF) New PointF(CSng(plot.Left + (p.X - xMin) / (xMax - xMin) * plot.Width),
                                                       CSng(plot.Bottom - (p.Y - yMin) / (yMax - yMin) * plot.Height))
        Dim center As New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
        Dim right As New StringFormat() With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}
        Dim left As New StringFormat() With {.LineAlignment = StringAlignment.Center}

        Using g As Graphics = Graphics.FromImage(bmp), titleFont As New Font(Me.Font.FontFamily, 12, FontStyle.Bold)
            g.Clear(Color.White)
            g.DrawString(gGraph_Title1, titleFont, Brushes.Black, bmp.Width / 2.0F, 20, center)

            '枠と軸の両端の値
            g.DrawRectangle(Pens.Black, plot)
            g.DrawString(xMin.ToString(), Me.Font, Brushes.Black, plot.Left, plot.Bottom + 10, center)
            g.DrawString(xMax.ToString(), Me.Font, Brushes.Black, plot.Right, plot.Bottom + 10, center)
            g.DrawString(yMin.ToString(), Me.Font, Brushes.Black, plot.Left - 4, plot.Bottom, right)
            g.DrawString(yMax.ToString(), Me.Font, Brushes.Black, plot.Left - 4, plot.Top, right)

            '軸タイトル(オフセット分だけ外へ)
            g.DrawString(gGraph_XAxisTitle, Me.Font, Brushes.Black, plot.Left + plot.Width / 2.0F, plot.Bottom + 30 + gGraphXAxis_LabelOffset, center)
            g.TranslateTransform(plot.Left - 40 - gGraphYAxis_LabelOffset, plot.Top + plot.Height / 2.0F)
            g.RotateTransform(-90)
            g.DrawString(gGraph_YAxisTitle, Me.Font, Brushes.Black, 0, 0, center)
            g.ResetTransform()

            '等高線とカラーバー(最高レベルが上)
            Dim boxH As Single = plot.Height / CSng(CONTOUR_Nc)
            Dim barX As Single = plot.Right + 20 + gGraph_BarOffSetX
            For k As Integer = 0 To CONTOUR_Nc - 1
                Dim boxY As Single = plot.Top + gGraph_BarOffSetY + (CONTOUR_Nc - 1 - k) * boxH
                Dim col As Color = LevelColor(k)
                Using pen As New Pen(col), brush As New SolidBrush(col)
                    For Each s As PointF() In ContourSegments(levels(k))
                        g.DrawLine(pen, toPixel(s(0)), toPixel(s(1)))
                    Next
                    g.FillRectangle(brush, barX, boxY, gGraph_BarWidth, boxH)
                End Using
                g.DrawRectangle(Pens.Black, barX, boxY, gGraph_BarWidth, boxH)
                g.DrawString(Format(levels(k), gGraph_BarFORMAT), Me.Font, Brushes.Black, barX + gGraph_BarWidth + 4, boxY + boxH / 2, left)
            Next
        End Using

        Dim old As Image = picGraph.Image
        picGraph.Image = bmp
        If old IsNot Nothing Then old.Dispose()
    End Sub

End Class
