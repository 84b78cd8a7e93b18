''' <summary>
''' Checks the six GenDis generators through one delegate type, and checks DrawFreq by counting blue
''' pixels in a drawn bitmap.
''' </summary>
Public Class Module2Tests

    Private Delegate Sub Generator(N As Integer, ByRef P() As Double, NoV As Integer)

    <Fact>
    Public Sub EachGeneratorPlacesItsDrawsInZeroToNoVMinusOne()
        For Each generate As Generator In {New Generator(AddressOf GenDis01), New Generator(AddressOf GenDis02),
                                           New Generator(AddressOf GenDis03), New Generator(AddressOf GenDis04),
                                           New Generator(AddressOf GenDis05), New Generator(AddressOf GenDis06)}
            ' All eleven slots start at 7, so leftover values or a draw into slot 10 breaks the
            ' checks.
            Dim p = Enumerable.Repeat(7.0, 11).ToArray()
            generate(100, p, 10)
            Assert.Equal(100.0, p.Take(10).Sum())
            Assert.Equal(0.0, p(10))
        Next
    End Sub

    <Fact>
    Public Sub DrawFreqDrawsBinsZeroToNineAlongTheWholeXAxis()
        Dim b As New Bitmap(400, 200)
        Using g = Graphics.FromImage(b)
            DrawFreq(1, {4.0, 2, 2, 2, 2, 2, 2, 2, 2, 2, 0}, 10, g, b)
        End Using
        ' The axis runs from x = 80 to 320, 10 bars of 21.6, and the tallest bar, bin 0, is 120 high.
        Dim bar = Function(x As Integer) Count(b.Clone(New Rectangle(x, 0, 1, b.Height), b.PixelFormat), Color.Blue)
        ' Bin 0 spans x = 80 to 101.6, bin 1 runs to 123.2, and bin 9 runs from 274.4 to 296. The
        ' bin-0 value of 4 gives 120, so each 2 gives 60.
        Assert.Equal({120, 60, 60}, {bar(90), bar(112), bar(285)})
    End Sub
End Class
