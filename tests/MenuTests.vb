''' <summary>
''' Checks that the menu buttons open Form2 and Form3 over the menu, that each screen's Button4
''' uncovers the menu again, and that a screen closed directly is replaced by a new one.
''' </summary>
Public Class MenuTests
    Inherits ScreenTest

    ' The menu's first button is seen yellow only while no screen covers it.
    Private Shared Function MenuSeen(menu As Form1) As Boolean
        Dim b = Shot(menu.Button1)
        ' More than half the pixels must be yellow, since Shot copies whatever lies on top.
        Return Count(b, Color.Yellow) > b.Width * b.Height \ 2
    End Function

    <Fact>
    Public Sub MenuOpensEachScreenAndItsEndButtonBringsTheMenuBack()
        Dim menu = ShowMenu()
        Assert.Same(menu, frm1)

        menu.Button1.PerformClick()
        Assert.IsType(Of Form2)(frm2)
        Assert.False(MenuSeen(menu))
        CType(frm2, Form2).Button4.PerformClick()
        Assert.True(MenuSeen(menu))

        menu.Button2.PerformClick()
        Assert.IsType(Of Form3)(frm3)
        Assert.False(MenuSeen(menu))
        CType(frm3, Form3).Button4.PerformClick()
        Assert.True(MenuSeen(menu))
    End Sub

    <Fact>
    Public Sub AScreenClosedWithItsCloseBoxOpensAgainFromTheMenu()
        Dim menu = ShowMenu()
        menu.Button1.PerformClick()
        Dim closed = frm2
        closed.Close()
        ' Pumping lets the close finish before the menu asks again.
        Pump()
        menu.Button1.PerformClick()
        Pump()
        Assert.NotSame(closed, frm2)
        Assert.True(frm2.Visible)
    End Sub
End Class
