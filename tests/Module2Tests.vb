Public Class Module2Tests

    Private Delegate Sub Generator(N As Integer, ByRef P() As Double, NoV As Integer)

    <Fact>
    Public Sub EachGeneratorPlacesItsDrawsInZeroToNoVMinusOne()
        For Each generate As Generator In {New Generator(AddressOf GenDis01), New Generator(AddressOf GenDis02),
                                           New Generator(AddressOf GenDis03), New Generator(AddressOf GenDis04),
                                           New Generator(AddressOf GenDis05), New Generator(AddressOf GenDis06)}
            Dim p = Enumerable.Repeat(7.0, 11).ToArray()
            generate(100, p, 10)
            Assert.Equal(100.0, p.Take(10).Sum())
            Assert.Equal(0.0, p(10))
        Next
    End Sub
End Class
