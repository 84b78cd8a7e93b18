Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frm1 = Me
    End Sub

    ' Form2 and Form3 name the default instances, which are made anew once a screen is closed.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frm2 = Form2
        frm2.BringToFront()
        frm2.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        frm3 = Form3
        frm3.BringToFront()
        frm3.Show()
    End Sub
End Class
