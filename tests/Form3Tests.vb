''' <summary>
''' Opens Form3 from the menu and checks its charts through PicNo, P and Pic. Button1 fills and
''' draws the next of twelve chart boxes, Button2 clears them, and Button3 draws the sum into
''' PictureBox1.
''' </summary>
Public Class Form3Tests
    Inherits ScreenTest

    <Fact>
    Public Sub EachChartBoxIsTheOneSeenAtItsPlace()
        Dim f = OpenForm3()
        For n = 1 To 12
            Dim centre = Pic(n).Location + New Size(Pic(n).Width \ 2, Pic(n).Height \ 2)
            ' Location is in Panel1's coordinates, and GetChildAtPoint gives the topmost child, so
            ' an overlapping box fails here.
            Assert.Same(Pic(n), f.Panel1.GetChildAtPoint(centre))
        Next
    End Sub

    <Fact>
    Public Sub GenerateButtonFillsAndDrawsTheNextChart()
        Dim f = OpenForm3()
        f.Button1.PerformClick()
        Assert.Equal(1, PicNo)
        ' The chart's ten bins hold all 100 draws.
        Assert.Equal(100.0, Enumerable.Range(1, 10).Sum(Function(i) P(1, i)))
        Assert.True(Count(Shot(Pic(1)), Color.Blue) > 0)
    End Sub

    <Fact>
    Public Sub ChartsOutlastARepaintAndAThirteenthGenerateDoesNothing()
        Dim f = OpenForm3()
        f.Button1.PerformClick()
        ' A forced repaint must not wipe the chart.
        f.Panel1.Refresh()
        Assert.Equal(1, PicNo)
        Assert.Equal(12, f.Panel1.Controls.Count)
        ' Eleven clicks fill charts 2 to 12, and the twelfth finds no box left and leaves PicNo at
        ' 12.
        For n = 2 To 13
            f.Button1.PerformClick()
        Next
        Assert.Equal(12, PicNo)
    End Sub

    <Fact>
    Public Sub OverlayDrawsTheSumOnlyOnceChartsAreGenerated()
        Dim f = OpenForm3()
        f.Button3.PerformClick()
        Dim blank = Shot(f.PictureBox1)
        ' Before any chart exists, the whole box stays white.
        Assert.Equal(blank.Width * blank.Height, Count(blank, Color.White))
        f.Button1.PerformClick()
        f.Button1.PerformClick()
        f.Button3.PerformClick()
        Assert.True(Count(Shot(f.PictureBox1), Color.Red) > 0)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheChartsAndStartsAgainAtChartOne()
        Dim f = OpenForm3()
        f.Button1.PerformClick()
        f.Button1.PerformClick()
        f.Button2.PerformClick()
        Assert.Equal(0, PicNo)
        ' After clearing, neither filled box shows a blue pixel.
        Assert.Equal(0, Count(Shot(Pic(1)), Color.Blue) + Count(Shot(Pic(2)), Color.Blue))
        f.Button1.PerformClick()
        Assert.Equal(1, PicNo)
        Assert.True(Count(Shot(Pic(1)), Color.Blue) > 0)
    End Sub

    <Fact>
    Public Sub LoadPutsTheInstructionsIntoLabel2()
        Assert.Contains("分布発生ボタンを押し", OpenForm3().Label2.Text)
    End Sub
End Class
