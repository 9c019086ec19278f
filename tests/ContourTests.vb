''' <summary>
''' Tests the data reading and contour maths of frm_main without showing the window. ReadText passes
''' text through a temporary file to ReadDataFile. SetCell writes one 2 x 2 cell straight into the
''' shared gDATA_* globals, so that ContourLevels and ContourSegments can be checked against values
''' worked out by hand. The tests share these globals, so each test sets what it reads before
''' reading it.
''' </summary>
Public Class ContourTests

    Private Shared Function ReadText(ByVal frm As frm_main, ByVal aText As String) As Integer
        Dim name As String = Path.GetTempFileName()
        File.WriteAllText(name, aText)
        ' The result is assigned to the function name, so it survives while the temporary file is
        ' deleted before returning.
        ReadText = frm.ReadDataFile(name)
        File.Delete(name)
    End Function

    ' One cell from (0, 0) to (1, 1) with the values aD at its corners, x varying fastest.
    Private Shared Sub SetCell(ByVal aD() As Double)
        ' The corners follow the order that ReadDataFile produces, with x varying fastest: indices
        ' 0 and 1 are the row at y = 0, and 2 and 3 the row at y = 1.
        gDATA_NpX = 2 : gDATA_NpY = 2 : gDATA_MaxCnt = 4
        gDATA_X = {0, 1, 0, 1} : gDATA_Y = {0, 0, 1, 1} : gDATA_D = aD
    End Sub

    <Fact>
    Public Sub ReadingAGridGivesItsCountsAndValues()
        Using frm As New frm_main
            ' Three points share y = 0, so npX is 3 and the six points make 2 rows; "6e1" checks
            ' that exponent notation is read through NumberStyles.Float.
            Assert.Equal(0, ReadText(frm, "0,0,1" & vbCrLf & "1.5,0,2" & vbCrLf & "3,0,3" & vbCrLf & "0,5,4" & vbCrLf & "1.5,5,-5" & vbCrLf & "3,5,6e1" & vbCrLf))
        End Using
        Assert.Equal({3, 2, 6}, {gDATA_NpX, gDATA_NpY, gDATA_MaxCnt})
        Assert.Equal({0, 1.5, 3, 0, 1.5, 3}, gDATA_X)
        Assert.Equal({0.0, 0, 0, 5, 5, 5}, gDATA_Y)
        Assert.Equal({1.0, 2, 3, 4, -5, 60}, gDATA_D)
    End Sub

    <Fact>
    Public Sub AFileThatIsNoGridLeavesTheDataAsTheyWere()
        ' Known data go in first, so the asserts can show that each rejected file leaves them
        ' untouched.
        SetCell({1, 2, 3, 4})
        Using frm As New frm_main
            ' A word for a number; a single row; five points in rows of two.
            For Each text As String In {"0,0,1" & vbLf & "1,0,two" & vbLf & "0,1,3" & vbLf & "1,1,4",
                                        "0,0,1" & vbLf & "1,0,2" & vbLf & "2,0,3",
                                        "0,0,1" & vbLf & "1,0,2" & vbLf & "0,1,3" & vbLf & "1,1,4" & vbLf & "0,2,5"}
                ' The single row gives npX = 3 but only 3 \ 3 = 1 row; the five points give 5 Mod
                ' 2 = 1; either case returns -1.
                Assert.Equal(-1, ReadText(frm, text))
            Next
        End Using
        Assert.Equal({2, 2, 4}, {gDATA_NpX, gDATA_NpY, gDATA_MaxCnt})
        Assert.Equal({1.0, 2, 3, 4}, gDATA_D)
    End Sub

    <Fact>
    Public Sub LevelsAndBarLabelsOfFifteenLevels()
        ' With values from 0 to 15 and 15 levels, level k is 0 + 15 * (k + 0.5) / 15 = k + 0.5, so
        ' the expected labels run from "0.500" to "14.500".
        SetCell({0, 5, 10, 15})
        CONTOUR_Nc = 15
        Using frm As New frm_main
            Assert.Equal(Enumerable.Range(0, 15).Select(Function(k) k & ".500"),
                         frm.ContourLevels().Select(Function(v) Format(v, gGraph_BarFORMAT)))
        End Using
    End Sub

    <Fact>
    Public Sub ACellCrossedByALevelGivesTheInterpolatedSegment()
        ' Bottom edge 0 to 4, top edge 8 to 0 from right to left: level 2 cuts them at x = 0.5 and x = 0.25.
        SetCell({0, 4, 0, 8})
        Using frm As New frm_main
            ' The right edge runs from 4 to 8 and the left edge from 0 to 0, both wholly on one
            ' side of 2, so only two cuts are found, in edge order bottom then top, and they make
            ' one segment.
            Dim segs As List(Of PointF()) = frm.ContourSegments(2)
            Assert.Single(segs)
            Assert.Equal({New PointF(0.5F, 0), New PointF(0.25F, 1)}, segs(0))
        End Using
    End Sub

End Class
