''' <summary>
''' Draws a three-dimensional chart in a picture by projecting points onto two screen vectors.
''' uvaxis turns a view direction into basis vectors u and v. axisDistribution then draws the x, y
''' and z axes, a 14-by-14 grid on the z = 0 plane, and labels. DrawTotal adds one red stick per
''' column total of ComProb. A point maps to screen x = xo + (point·u) times a scale and y = Boxh -
''' (yo + (point·v) times a scale), using Module2's layout fields. uvaxis must run first, and
''' axisDistribution must run before DrawTotal because it sets Dx and Dy.
''' </summary>
Module Module3
    ' -------------------
    Public cx, cy, cz As Double ' !axis unit vector
    Public ux, uy, uz As Double ' !picture coordinate ste
    Public vx, vy, vz As Double
    ''' <summary>
    ''' Grid spacing in pixels per world unit; axisDistribution sets it and DrawTotal reuses it.
    ''' </summary>
    Public Dx, Dy As Double
    Public Ncase As Integer
    Public CasePos As Integer
    Public Nbase As Integer
    Public Uscale, Vscale As Double
    ''' <summary>
    ''' Multiplies TotalProb into a z height in DrawTotal.
    ''' </summary>
    Public ScaleCoef As Double

    Public BaseProb(5) As Double
    ''' <summary>
    ''' DrawTotal sums ComProb(J, I) over J = 0 to 30 into TotalProb(I) for I = 0 to 15.
    ''' </summary>
    Public ComProb(30, 30) As Double
    Public TotalProb(30) As Double
    Public Prb(5) As Double

    Public Lambda, myu, Sig2 As Double
    Public Nprb As Integer = 4
    ' --------------------------------------------------------------------------
    Public Nstep As Integer = 0 ' i.e start at zeroth step
    Public Nchild, Nparent As Integer
    ' --------------------------------------------------------------------------
    Public dXold As Integer
    Public Children(300) As Integer

    ''' <summary>
    ''' The parameters shadow the module's cx, cy and cz, so those fields stay unchanged. v is the z
    ''' axis minus its part along c, normalized, which makes it the screen's up direction. c must
    ''' not be parallel to z, or dd is zero.
    ''' </summary>
    Sub uvaxis(ByVal cx As Double, ByVal cy As Double, ByVal cz As Double)
        Dim zmat(3, 3) As Double ' define 2x2 matrix
        Dim aa, bb, cc, dd As Double
        aa = -cx * cz
        bb = -cy * cz
        cc = 1.0 - cz * cz
        dd = Math.Sqrt(aa * aa + bb * bb + cc * cc)
        vx = aa / dd
        vy = bb / dd
        vz = cc / dd

        zmat(1, 1) = cx
        zmat(1, 2) = cy
        zmat(2, 1) = vy * cz - cy * vz
        zmat(2, 2) = -(vx * cz - cx * vz)

        ' These reduce to u = (-cy, cx, 0) / det, so after normalizing, u is horizontal and
        ' perpendicular to c, with det's sign choosing its direction. For c = (0.6, 0, 0.8): v =
        ' (-0.8, 0, 0.6), det = 0.6 and u = (0, 1, 0).
        ux = -zmat(1, 2) / (zmat(1, 1) * zmat(2, 2) - zmat(1, 2) * zmat(2, 1))
        uy = zmat(1, 1) / (zmat(1, 1) * zmat(2, 2) - zmat(1, 2) * zmat(2, 1))
        uz = 0.0

        dd = Math.Sqrt(ux * ux + uy * uy + uz * uz)

        ux = ux / dd
        uy = uy / dd
        uz = uz / dd

    End Sub

    '------------------------------------------

    Sub axisDistribution(ByVal g As Drawing.Graphics)
        Dim pn As New Pen(Color.Black, 2)
        Dim fnt As New Font("MS UI Gothic", 14.0)
        Dim br As New SolidBrush(Color.Blue)

        '------x axis
        Dim vcx, vcy As Double
        Dim vcu, vcv, vcz As Double
        Dim AxsO, AxsAa As Point
        Dim cap As String
        Dim WX, WY As Integer

        ' --------------------------
        '-----x軸
        vcx = 1.0 : vcy = 0.0 : vcz = 0.0
        ' Dot products with u and v give each axis tip's screen offsets. The x axis is drawn with
        ' length Xl, the y axis with Yl and the z axis with Zl.
        vcu = vcx * ux + vcy * uy + vcz * uz
        vcv = vcx * vx + vcy * vy + vcz * vz

        Dim scaleX = vcu * Xl
        Dim scaleY = vcv * Xl

        AxsO = New Point(xo, Boxh - yo)
        AxsAa = New Point(scaleX + xo, Boxh - (scaleY + yo))
        g.DrawLine(pn, AxsO, AxsAa)

        ' Caption positions are fixed pixel offsets from each axis tip.
        WX = scaleX + xo - 40
        WY = Boxh - (yo + scaleY - 20)
        cap = "N"
        g.DrawString(cap, fnt, br, WX, WY)

        ' ---------------------------
        '------y 軸
        vcx = 0.0 : vcy = 1.0 : vcz = 0.0
        vcu = vcx * ux + vcy * uy + vcz * uz
        vcv = vcx * vx + vcy * vy + vcz * vz

        scaleX = vcu * Yl : scaleY = vcv * Yl
        AxsO = New Point(xo, Boxh - yo)
        AxsAa = New Point(scaleX + xo, Boxh - (scaleY + yo))
        g.DrawLine(pn, AxsO, AxsAa)

        WX = scaleX + xo - 150
        WY = Boxh - (yo + scaleY + 30)
        cap = "購買数"
        g.DrawString(cap, fnt, br, WX, WY)
        '--------------------------------

        ' --------------------------
        '-----z軸
        vcx = 0.0 : vcy = 0.0 : vcz = 1.0
        vcu = vcx * ux + vcy * uy + vcz * uz
        vcv = vcx * vx + vcy * vy + vcz * vz

        scaleX = vcu * Zl : scaleY = vcv * Zl
        AxsO = New Point(xo, Boxh - yo)
        AxsAa = New Point(scaleX + xo, Boxh - (scaleY + yo))
        g.DrawLine(pn, AxsO, AxsAa)

        WX = scaleX + xo - 50
        WY = Boxh - (yo + scaleY + 20)
        cap = "確率　P(x)"
        g.DrawString(cap, fnt, br, WX, WY)
        '--------------------------------

        Ncase = 14
        ' Ncase = 14 divides the x axis into grid cells, so one world unit is Xl / 14 pixels in
        ' both plane directions.
        Dx = Xl / Ncase
        Dy = Dx
        pn.Dispose()
        pn = New Pen(Color.FromArgb(255, 150, 150, 150), 2)
        pn.DashStyle = Drawing2D.DashStyle.Dash

        Dim I As Integer
        Dim uu, vv As Double

        '------day grid
        For I = 1 To Ncase
            ' Lines from (I, 0, 0) to (I, Ncase, 0) run parallel to the y axis across the base
            ' plane.
            vcx = I : vcy = 0 : vcz = 0
            vcu = vcx * ux + vcy * uy + vcz * uz
            vcv = vcx * vx + vcy * vy + vcz * vz
            uu = vcu * Dx : vv = vcv * Dy
            AxsO = New Point(xo + uu, Boxh - (yo + vv))
            vcx = I : vcy = Ncase : vcz = 0
            vcu = vcx * ux + vcy * uy + vcz * uz
            vcv = vcx * vx + vcy * vy + vcz * vz
            uu = vcu * Dx : vv = vcv * Dy
            AxsAa = New Point(xo + uu, Boxh - (yo + vv))
            g.DrawLine(pn, AxsO, AxsAa)
        Next I

        '------CAPTION 1
        For I = 0 To Ncase
            vcx = I : vcy = 0 : vcz = 0
            vcu = vcx * ux + vcy * uy + vcz * uz
            vcv = vcx * vx + vcy * vy + vcz * vz
            uu = vcu * Dx : vv = vcv * Dy
            WX = xo + uu - 15 : WY = (Boxh - (yo + vv)) + 5
            ' Assigning an Integer to a String converts it to its digits.
            cap = I
            g.DrawString(cap, fnt, br, WX, WY)
        Next I

        ' Draws the y-direction captions and the lines from (0, I, 0) to (Ncase, I, 0) that
        ' complete the grid.
        For I = 1 To Ncase
            vcx = 0 : vcy = I : vcz = 0
            vcu = vcx * ux + vcy * uy + vcz * uz
            vcv = vcx * vx + vcy * vy + vcz * vz
            uu = vcu * Dx : vv = vcv * Dy
            WX = xo + uu : WY = (Boxh - (yo + vv)) - 30
            cap = I
            g.DrawString(cap, fnt, br, WX, WY)
            AxsO = New Point(xo + uu, Boxh - (yo + vv))
            vcx = Ncase : vcy = I : vcz = 0
            vcu = vcx * ux + vcy * uy + vcz * uz
            vcv = vcx * vx + vcy * vy + vcz * vz
            uu = vcu * Dx : vv = vcv * Dy
            AxsAa = New Point(xo + uu, Boxh - (yo + vv))
            g.DrawLine(pn, AxsO, AxsAa)
        Next I
        pn.Dispose() : fnt.Dispose() : br.Dispose()

    End Sub
    Sub DrawTotal(ByVal g As Drawing.Graphics)
        Dim fnt As New Font("MS UI Gothic", 10.0)
        Dim br As New SolidBrush(Color.Blue)
        Dim I, J As Integer
        Dim vcx, vcy, vcz As Double
        Dim vcu, vcv As Double
        Dim uu, vv As Double
        Dim AxsO, AxsAa As Point
        Dim pn As Pen
        ' ------------------Total Prob
        For I = 0 To 15
            ' Resetting each entry first keeps totals from piling up over repeated redraws.
            TotalProb(I) = 0
            For J = 0 To 30
                TotalProb(I) = TotalProb(I) + ComProb(J, I)
            Next J
        Next I
        pn = New Pen(Color.Red, 5)

        For I = 0 To 15
            '---
            vcx = 0 : vcy = I : vcz = 0
            vcu = vcx * ux + vcy * uy + vcz * uz
            vcv = vcx * vx + vcy * vy + vcz * vz
            uu = vcu * Dx : vv = vcv * Dy
            AxsO = New Point(xo + uu, Boxh - (yo + vv))
            '---
            vcx = 0 : vcy = I : vcz = TotalProb(I) * ScaleCoef * 0.6
            vcu = vcx * ux + vcy * uy + vcz * uz
            vcv = vcx * vx + vcy * vy + vcz * vz
            uu = vcu * Dx : vv = vcv * Dy
            AxsAa = New Point(xo + uu, Boxh - (yo + vv))
            '---
            g.DrawLine(pn, AxsO, AxsAa)
        Next I
        pn.Dispose() : fnt.Dispose() : br.Dispose()

    End Sub

End Module
