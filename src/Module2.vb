''' <summary>
''' Generates random histograms and draws them as bar charts. Each GenDis routine clears P and fills
''' it with N counts by rejection sampling against its own curve, so the histogram's shape follows
''' that curve. DrawFreq scales P to a control's size and draws one bar per entry through
''' StickGraph. The layout DrawFreq computes is kept in module fields that Module3's projection
''' drawing also reads.
''' </summary>
Module Module2
    ''' <summary>
    ''' Layout in pixels: xo and yo are 20% margins, and Xl and Yl are the 60% plot width and
    ''' height. Boxh is needed to flip y, because screen y grows downward.
    ''' </summary>
    Public Boxh, Boxw, xo, yo, Xl, Yl, Zl As Double
    Public UnitX, UnitY, UnitZ, UNit As Double
    Public PicNo As Integer


    Public Pic(12) As PictureBox
    Public P(12, 15) As Double
    Public NofProbType As Integer
    Public NofVar(10) As Integer
    Public Pr(10, 8) As Double
    Public Sg(20) As Double
    Public Mx(20) As Double
    Public pType(20) As Integer


    Public NofVariable As Integer   '---着目している行動主体の変数の個数
    '----上を入力するコントロール
    Public LblBx(15) As Label
    Public TxtBx(15) As Label

    Public NoHgt, NoWid As Integer


    Public iTemNo As Integer    '--選ばれたアイテムの番号

    '--------------------------------------------------
    '---------------
    Sub GenDis01(ByVal N As Integer, ByRef P() As Double, ByVal NoV As Integer)
        Dim I, J, K, M As Integer
        Dim X, Y, YY As Double
        For I = 0 To NoV
            P(I) = 0.0
        Next I
        J = 1
        M = 7
        Do While J <= N
            ' X is uniform over [0, NoV) and is kept with probability Y / M. For X = 4.3, Y =
            ' 4.15, so the draw is kept when YY <= 4.15 (chance 4.15 / 7) and counts into P(4).
            ' Where Y reaches M, every draw is kept.
            X = NoV * Rnd()
            Y = 2.0 + 0.5 * X
            YY = M * Rnd()
            If YY <= Y Then
                K = Int(X)
                P(K) = P(K) + 1
                ' J advances only on acceptance, so the loop ends after exactly N counts. Part of
                ' the curve must be positive within [0, NoV), or the loop cannot finish.
                J = J + 1
            End If
        Loop
    End Sub
    '----------3頂点の分布 plραin7 KOK.BAS　より

    Sub GenDis02(ByVal N As Integer, ByRef P() As Double, ByVal NoV As Integer)
        Dim I, J, K, M As Integer
        Dim X, Y, YY As Double
        For I = 0 To NoV
            P(I) = 0.0
        Next I
        J = 1
        M = 7
        Do While J <= N
            X = NoV * Rnd()
            ' Falling line: Y = M = 7 at X = 0, and it reaches 0 at X = 14.
            Y = 7.0 - 0.5 * X
            YY = M * Rnd()
            If YY <= Y Then
                K = Int(X)
                P(K) = P(K) + 1
                J = J + 1
            End If
        Loop
    End Sub
    '----------2頂点の分布
    Sub GenDis03(ByVal N As Integer, ByRef P() As Double, ByVal NoV As Integer)
        Dim I, J, K, M As Integer
        Dim X, Y, YY As Double
        For I = 0 To NoV
            P(I) = 0.0
        Next I
        J = 1
        M = 8
        Do While J <= N
            X = NoV * Rnd()
            ' Lowest at X = 5 (Y = 5 of M = 8), so middle values are drawn least often.
            Y = 5 + (X - 5) * (X - 5) / 10
            YY = M * Rnd()
            If YY <= Y Then
                K = Int(X)
                P(K) = P(K) + 1
                J = J + 1
            End If
        Loop
    End Sub
    '----------------------------------1頂点の分布
    Sub GenDis04(ByVal N As Integer, ByRef P() As Double, ByVal NoV As Integer)
        Dim I, J, K, M As Integer
        Dim X, Y, YY As Double
        For I = 0 To NoV
            P(I) = 0.0
        Next I
        J = 1
        M = 4
        Do While J <= N
            X = NoV * Rnd()
            ' Peaks at 4 = M at X = 5 and reaches 0 near X = 0.1 and 9.9, so only that range can
            ' be drawn.
            Y = 4 - (X - 5) * (X - 5) / 6
            YY = M * Rnd()
            If YY <= Y Then
                K = Int(X)
                P(K) = P(K) + 1
                J = J + 1
            End If
        Loop
    End Sub
    '--------------中央ピークの分布
    Sub GenDis05(ByVal N As Integer, ByRef P() As Double, ByVal NoV As Integer)
        Dim I, J, K, M As Integer
        Dim X, Y, YY As Double
        For I = 0 To NoV
            P(I) = 0.0
        Next I
        J = 1
        M = 5
        Do While J <= N
            X = NoV * Rnd()
            ' Lowest at X = 7, where Y is 3 of M = 5.
            Y = 3 + (X - 7) * (X - 7) / 20
            YY = M * Rnd()
            If YY <= Y Then
                K = Int(X)
                P(K) = P(K) + 1
                J = J + 1
            End If
        Loop
    End Sub
    '--------------------------端のピークの分布
    Sub GenDis06(ByVal N As Integer, ByRef P() As Double, ByVal NoV As Integer)
        Dim I, J, K, M As Integer
        Dim X, Y, YY As Double
        For I = 0 To NoV
            P(I) = 0.0
        Next I
        J = 1
        M = 8
        Do While J <= N
            X = NoV * Rnd()
            ' Peak 8 = M at X = 3, falling to 0 at X = 11.
            Y = 8 - (X - 3) * (X - 3) / 8
            YY = M * Rnd()
            If YY <= Y Then
                K = Int(X)
                P(K) = P(K) + 1
                J = J + 1
            End If
        Loop
    End Sub
    '------------真ん中に傾いた３点分布
    Public Sub DrawFreq(ByVal NofSel As Integer, ByVal P() As Double, ByVal NofVar As Integer, ByVal g As Drawing.Graphics, ByVal Obj As Object)
        Dim pn As New Pen(Color.Black, 1)
        '---------------------------------------------------
        Boxh = Obj.height
        Boxw = Obj.width
        xo = Boxw * 0.2
        yo = Boxh * 0.2
        Xl = Boxw * 0.6
        Yl = Boxh * 0.6
        '----軸の描画
        Dim AxsO, AxsAa As Point
        AxsO = New Point(xo, Boxh - yo)
        AxsAa = New Point(xo + Xl, Boxh - yo)
        g.DrawLine(pn, AxsO, AxsAa)
        Dim I, J, K As Integer
        Dim X, Y As Double
        '-------y方向のUnitを決定
        Y = -999
        For I = 1 To NofVar
            If P(I - 1) > Y Then Y = P(I - 1)
        Next I
        UnitY = Yl / Y
        ' Bars take 90% of the plot width. For Boxw = 500 and NofVar = 10: xo = 100, Xl = 300 and
        ' UnitX = 27, so bar 1 runs from x = 100 to 125 and bar 2 starts at 127.
        UnitX = Xl * 0.9 / NofVar

        For I = 1 To NofVar
            J = xo + (I - 1) * UnitX
            K = Boxh - yo
            X = xo + I * UnitX - 2
            ' P is 0-based, so bar I shows P(I - 1). Screen y grows downward, so bar heights are
            ' subtracted from Boxh.
            Y = Boxh - (yo + P(I - 1) * UnitY)
            StickGraph(g, J, K, X, Y, Color.Blue)
        Next I
        pn.Dispose()

    End Sub
    '----------------------------------------------------------
    Sub StickGraph(ByVal g As Drawing.Graphics, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal cl As Color)
        ' Any two opposite corners are accepted. They are reordered into a top-left point and a
        ' nonnegative width and height, as FillRectangle expects.
        Dim XA, YA, XB, YB As Integer
        Dim bs As Brush
        bs = New SolidBrush(cl)
        If x1 < x2 Then
            XA = x1
            XB = x2 - x1
        Else
            XA = x2
            XB = x1 - x2
        End If
        If y1 < y2 Then
            YA = y1
            YB = y2 - y1
        Else
            YA = y2
            YB = y1 - y2
        End If
        g.FillRectangle(bs, XA, YA, XB, YB)
        bs.Dispose()
    End Sub
End Module
