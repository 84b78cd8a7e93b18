<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Opens the screens from the menu as the program does, and reads back what they show.
Friend Module Screen

    Friend Function ShowMenu() As Form1
        Dim menu As New Form1
        menu.Show()
        Pump()
        Return menu
    End Function

    Friend Function OpenForm2() As Form2
        ShowMenu().Button1.PerformClick()
        Pump()
        Return frm2
    End Function

    Friend Function OpenForm3() As Form3
        ShowMenu().Button2.PerformClick()
        Pump()
        Return frm3
    End Function

    Friend Sub Pump()
        For i = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(30)
        Next
    End Sub

    ' The pixels of the control as they are seen on the screen.
    Friend Function Shot(c As Control) As Bitmap
        Pump()
        Dim r = c.RectangleToScreen(c.ClientRectangle)
        Dim b As New Bitmap(r.Width, r.Height)
        Using g = Graphics.FromImage(b)
            g.CopyFromScreen(r.Location, Point.Empty, r.Size)
        End Using
        Return b
    End Function

    Friend Function Count(b As Bitmap, c As Color) As Integer
        Dim n = 0
        For x = 0 To b.Width - 1
            For y = 0 To b.Height - 1
                If b.GetPixel(x, y).ToArgb() = c.ToArgb() Then n += 1
            Next
        Next
        Return n
    End Function
End Module

' Closes every window that a test left open.
Public MustInherit Class ScreenTest
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub
End Class
