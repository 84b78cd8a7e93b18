''' <summary>
''' Lets the user fill up to twelve small charts with randomly chosen discrete distributions and
''' then plot the distribution of their sum on PictureBox1. Panel1_Paint must run first: it builds
''' the boxes Pic(1..12) that Button1 draws into. Each Button1 click advances PicNo and stores one
''' distribution in row PicNo of P. Button3 normalises rows 1..PicNo and convolves them one after
''' another into a histogram of the total. Button2 wipes every chart and resets PicNo, so the next
''' Button1 click starts again at chart 1.
''' </summary>
Public Class Form3

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        frm1.BringToFront()
        frm1.Show()
    End Sub

    ''' <summary>
    ''' Builds the grid of twelve charts on the panel's first paint; later paints keep the boxes and
    ''' their charts. Odd indices fill the top row and even ones the bottom row, so index 2*no-1 sits
    ''' above 2*no. Each new box is brought to the front, so Pic(1..12) hold the boxes that are seen.
    ''' </summary>
    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        ' Pic(1) is only added to the panel by the loop below, so the boxes are built once and
        ' later repaints leave them and their drawings in place.
        If Panel1.Controls.Contains(Pic(1)) Then Exit Sub

        'パネル寸法
        Dim PnlHgt As Integer = Panel1.Height
        Dim Wid As Integer = Panel1.Width

        'ピクチャーボックスの数->NoWid & NoHgt
        NoHgt = 2
        NoWid = 6

        'ピクチャーボックスの外寸法 —> wd&hgt
        Dim wd As Integer = Wid * 0.9 / NoWid
        Dim hgt As Integer = PnlHgt * 0.9 / NoHgt

        Dim xo As Integer = 0.05 * Wid, yo As Integer = 0.05 * PnlHgt


        'ピクチャーボックス本体の寸法 -> width & height
        Dim width As Integer = wd * 0.9
        Dim height As Integer = hgt * 0.9


        For no = 1 To NoWid
            Pic(2 * no - 1) = New PictureBox
            Pic(2 * no - 1).BackColor = Color.Pink
            Pic(2 * no - 1).Size = New Size(width, height)
            Pic(2 * no - 1).Location = New Point(xo + (no - 1) * wd, yo)
            Pic(2 * no - 1).Tag = 2 * no - 1
            Panel1.Controls.Add(Pic(2 * no - 1))
            Pic(2 * no - 1).BringToFront()


            Pic(2 * no) = New PictureBox
            Pic(2 * no).BackColor = Color.Pink
            Pic(2 * no).Size = New Size(width, height)
            Pic(2 * no).Location = New Point(xo + (no - 1) * wd, yo + hgt)
            Pic(2 * no).Tag = 2 * no
            Panel1.Controls.Add(Pic(2 * no))
            Pic(2 * no).BringToFront()

        Next no

        ' Set only after the boxes exist, so the first Button1 click fills Pic(1).
        PicNo = 0

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        Dim g As Graphics
        Randomize()


        'パラメータセット
        Dim MyFreq(10) As Double
        Dim npoi As Integer = 100
        NofVariable = 10

        ' PicNo is advanced before use, so the first click fills chart 1, which is the chart
        ' Button3 starts from. Once all twelve charts are filled, the click does nothing.
        If PicNo >= NoHgt * NoWid Then Exit Sub
        PicNo = PicNo + 1

        ' Rnd() lies in [0,1), so Int(Rnd()*6)+1 is an integer from 1 to 6, and each of the six
        ' generators below is equally likely.
        Dim no As Integer = Int(Rnd() * 6) + 1

        If no = 1 Then
            GenDis01(npoi, MyFreq, NofVariable)
        ElseIf no = 2 Then
            GenDis02(npoi, MyFreq, NofVariable)
        ElseIf no = 3 Then
            GenDis03(npoi, MyFreq, NofVariable)
        ElseIf no = 4 Then
            GenDis04(npoi, MyFreq, NofVariable)
        ElseIf no = 5 Then
            GenDis05(npoi, MyFreq, NofVariable)
        Else
            GenDis06(npoi, MyFreq, NofVariable)
        End If

        g = Pic(PicNo).creategraphics


        ' MyFreq is 0-based; P is stored 1-based so that value k lands at index k.
        For i = 0 To NofVariable - 1
            P(PicNo, i + 1) = MyFreq(i)
        Next i

        DrawFreq(PicNo, MyFreq, NofVariable, g, Pic(PicNo))
        g.Dispose()


    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim g As Graphics
        Dim myp As Pen
        g = PictureBox1.creategraphics
        myp = New Pen(Color.Black, 1)
        g.Clear(PictureBox1.backcolor)

        Dim Y As Double
        Dim HistoSum(200) As Double
        Dim NextProb(200) As Double

        Dim x1, x2, y1, y2 As Integer

        Dim Prob(12, 15) As Double
        Dim sum As Double


        If PicNo = 0 Then g.Dispose() : myp.Dispose() : Exit Sub

        Boxh = PictureBox1.height
        Boxw = PictureBox1.width


        ' The plot area has a 10% left margin, a 20% bottom margin, 80% of the width and 60% of
        ' the height. Screen y grows downward, so heights are subtracted from Boxh.
        xo = Boxw * 0.1
        yo = Boxh * 0.2


        Xl = Boxw * 0.8
        Yl = Boxh * 0.6

        ' X軸オブジェクトの表示
        Dim AxsO, AxsAa As Point
        AxsO = New Point(xo, Boxh - yo)
        AxsAa = New Point(xo + Xl, Boxh - yo)
        g.DrawLine(myp, AxsO, AxsAa)

        ' Y軸オブジェクトの表示
        AxsO = New Point(xo, Boxh - yo)
        AxsAa = New Point(xo, Boxh - (yo + Yl))
        g.DrawLine(myp, AxsO, AxsAa)

        ' Copies into a local array so that normalising below leaves the stored values in P
        ' unchanged. Prob's bounds (12,15) cover twelve charts of up to fifteen values.
        For no = 1 To NoHgt * NoWid
            For i = 1 To NofVariable
                Prob(no, i) = P(no, i)
            Next i
        Next no

        ' Each filled chart is scaled to sum to 1, so the convolution gives probabilities. Rows
        ' above PicNo are copied but never used.
        For no = 1 To PicNo
            sum = 0
            For i = 1 To NofVariable
                sum = sum + Prob(no, i)
            Next i


            For i = 1 To NofVariable
                Prob(no, i) = Prob(no, i) / sum
            Next i
        Next no

        Dim j As Integer
        Dim PrevSum(200) As Double


        For no = 0 To 200
            PrevSum(no) = 0
        Next no

        If PicNo = 1 Then
            For i = 1 To NofVariable
                HistoSum(i) = Prob(1, i)
            Next i
        Else
            For i = 1 To NofVariable
                PrevSum(i) = Prob(1, i)
                NextProb(i) = Prob(2, i)
            Next i

            ' This is the discrete convolution of charts 1 and 2. A sum of two values from 1..10
            ' lies in 2..20. For example, HistoSum(3) = PrevSum(1)*NextProb(2) +
            ' PrevSum(2)*NextProb(1).
            For no = 2 To 2 * NofVariable
                HistoSum(no) = 0
                For i = 1 To NofVariable
                    j = no - i
                    If j > 0 And j <= NofVariable Then
                        HistoSum(no) = HistoSum(no) + PrevSum(i) * NextProb(j)
                    End If
                Next i
            Next no

            If PicNo > 2 Then

                For total = 3 To PicNo
                    ' PrevSum is zeroed so that the previous sum, which reads from it, contains no
                    ' leftover values.
                    For no = 1 To total * NofVariable
                        PrevSum(no) = 0
                    Next no



                    ' After total-1 charts, the running sum can only take values from total-1 to
                    ' (total-1)*NofVariable. With total = 3 that is 2..20, and the new sum covers
                    ' 3..30. Copying into PrevSum lets HistoSum be overwritten below without
                    ' altering the inputs it reads.
                    For no = total - 1 To (total - 1) * NofVariable
                        PrevSum(no) = HistoSum(no)
                    Next no

                    For no = 1 To NofVariable
                        NextProb(no) = Prob(total, no)
                    Next no


                    For no = total To total * NofVariable
                        HistoSum(no) = 0
                        For i = total - 1 To (total - 1) * NofVariable
                            j = no - i
                            If (j > 0 And j <= NofVariable) Then
                                HistoSum(no) = HistoSum(no) + PrevSum(i) * NextProb(j)
                            End If
                        Next i
                    Next no
                Next total
            End If


        End If

        ' Finds the tallest bar over the sum's range so that it is drawn at the full plot height
        ' Yl.
        Y = -999
        For no = PicNo To PicNo * NofVariable
            If HistoSum(no) > Y Then
                Y = HistoSum(no)
            End If
        Next no


        UnitY = Yl / Y

        ' The x scale is fixed for the largest possible sum, 12*10 = 120, so bars keep their
        ' positions as charts are added. With Boxw = 500, Xl = 400 and UnitX = 400*0.9/120 = 3
        ' pixels.
        UnitX = Xl * 0.9 / (NofVariable * NoHgt * NoWid)


        ' Bar no occupies the slot from no-1 to no units. Subtracting 1 from x2 leaves a one-pixel
        ' gap between neighbouring bars.
        For no = PicNo To PicNo * NofVariable
            x1 = xo + (no - 1) * UnitX
            y1 = Boxh - yo
            x2 = xo + (no) * UnitX - 1
            y2 = Boxh - (yo + HistoSum(no) * UnitY)
            StickGraph(g, x1, y1, x2, y2, Color.Red)
        Next no

        g.dispose()
        myp.Dispose()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim g As Graphics
        Dim no As Integer

        ' Only the drawings are cleared; P keeps its values, and Button1 overwrites the rows from
        ' 1 again once PicNo is reset.
        For no = 1 To NoHgt * NoWid
            g = Pic(no).CreateGraphics
            g.Clear(Pic(no).BackColor)
            g.Dispose()
        Next no


        g = PictureBox1.creategraphics
        g.Clear(PictureBox1.BackColor)
        g.Dispose()
        PicNo = 0
    End Sub

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Label2 shows the operating steps: generate distributions, press the superposition
        ' button, then keep adding distributions to watch the sum approach a normal distribution.
        Dim Message As String = " " & vbLf & " 操作：" & vbLf & " " & vbLf & " １．分布発生ボタンを押し、" & vbLf & " 　　分布発生（複数個）" & vbLf & " 　　" & vbLf & " ２．重ね合わせボタンを押す" & vbLf & " 　　重ね合わせ分布表示" & vbLf & " " & vbLf & _
" ３．分布を付け加え、" & vbLf & " 　　重ね合わせを続ける。" & vbLf & " 　　正規分布に近づく。" & vbLf & " " & vbLf & " " & vbLf & " " & vbLf & " "
        Label2.Text = Message
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub
End Class
