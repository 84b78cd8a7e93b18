''' <summary>
''' Drives Form2 through its buttons and checks its list boxes against a copy of Form2_Load's table,
''' taking rows by pType(1) and pType(2). Each setting button must list and chart one row, and the
''' third button must list the sum of both values.
''' </summary>
Public Class Form2Tests
    Inherits ScreenTest

    ' Form2_Load's table: row t holds the probabilities of the values 1, 2, ...
    Private Shared ReadOnly Table As Double()() = {
        New Double() {0.3, 0.5, 0.2}, New Double() {0.2, 0.4, 0.4},
        New Double() {0.2, 0.4, 0.3, 0.1}, New Double() {0.4, 0.3, 0.2, 0.1},
        New Double() {0.1, 0.2, 0.3, 0.2, 0.2}, New Double() {0.3, 0.2, 0.3, 0.1, 0.1},
        New Double() {0.1, 0.1, 0.2, 0.3, 0.2, 0.1}}

    ''' <summary>
    ''' The list holds a header and then one line per value, so a row such as {0.4, 0.3, 0.2, 0.1}
    ''' gives five items, the second being "1       0.4".
    ''' </summary>
    Private Shared Sub AssertListsChosenRow(button As Button, list As ListBox, chart As PictureBox, side As Integer, bar As Color)
        button.PerformClick()
        Dim row = Table(pType(side))
        Assert.Equal(row.Length + 1, list.Items.Count)
        Assert.Equal("変数　確率", list.Items(0))
        For i = 1 To row.Length
            Assert.Equal(i & "       " & row(i - 1), list.Items(i))
        Next
        ' Shot reads screen pixels, so the chart must be uncovered.
        Assert.True(Count(Shot(chart), bar) > 0)
    End Sub

    <Fact>
    Public Sub EachSettingButtonListsAndDrawsTheRowItsRandomTypeChose()
        Dim f = OpenForm2()
        AssertListsChosenRow(f.Button1, f.ListBox1, f.PictureBox1, 1, Color.Red)
        AssertListsChosenRow(f.Button2, f.ListBox2, f.PictureBox2, 2, Color.Blue)
    End Sub

    <Fact>
    Public Sub ConvolutionListsEachSumWithItsPairsAndTotal()
        Dim f = OpenForm2()
        f.Button1.PerformClick()
        f.Button2.PerformClick()
        ' Both sides are set first, since the sums use both rows.
        f.Button3.PerformClick()
        Dim a = Table(pType(1)), b = Table(pType(2))
        Dim items = f.ListBox3.Items.Cast(Of String)().ToList()
        Dim at = 1, all = 0.0
        ' Sums run from 1 + 1 up to both lengths added, so rows of 3 and 4 give k = 2 to 7.
        For k = 2 To a.Length + b.Length
            Assert.Equal(CStr(k), items(at))
            at += 1
            Dim total = 0.0
            For i = 1 To a.Length
                Dim j = k - i
                ' Only pairs inside both rows are listed, so k = 2 has just 1 + 1.
                If j >= 1 AndAlso j <= b.Length Then
                    Assert.StartsWith("          " & i & " + " & j & " ", items(at))
                    total += a(i - 1) * b(j - 1)
                    at += 1
                End If
            Next
            Dim listed = CDbl(items(at).Replace("確率", ""))
            Assert.Equal(total, listed, 10)
            all += listed
            at += 1
        Next
        Assert.Equal(items.Count, at)
        ' Every table row sums to 1, so all pair products together sum to 1 too.
        Assert.Equal(1.0, all, 10)
    End Sub
End Class
