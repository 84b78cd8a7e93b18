''' <summary>
''' Draws randomly chosen discrete probability distributions as bar charts and combines two of them
''' into the distribution of their sum. Form2_Load fills the shared tables NofVar and Pr. Button1
''' and Button2 each pick one table at random, record its index in Module2.pType(1) or
''' Module2.pType(2), and plot it in their picture box with a value listing in the matching list
''' box. Button3 reads those two recorded indexes, so it shows the sum for whichever pair the first
''' two buttons last chose. Each handler recomputes the shared layout variables (Boxh, xo, Xl, UnitX
''' and others) from its own picture box before drawing.
''' </summary>
Public Class Form2
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Local copy of the chosen distribution, indexed 1 to NofV. It shadows the shared Pr
        ' table, which is why the table is reached as Module2.Pr below.
        Dim Pr(20) As Double
        Dim AxsAa As Point
        Dim AxsO As Point
        Dim pn As Pen
        Dim Font As Font
        Dim br As SolidBrush
        Dim Graph As Graphics
        Dim pType As Integer, NofV As Integer
        Dim UnV As Double
        Dim i As Integer
        With PictureBox1
            Graph = .creategraphics
            pn = New Pen(Color.Black, 1)
            Font = New Font("MS UI Gothic", 14)
            br = New SolidBrush(Color.Blue)
            ' Wiping the box first stops bars from an earlier click from showing through the new
            ' chart.
            Graph.Clear(.backcolor)
            ListBox1.Items.Clear()
            Boxh = .Height : Boxw = .Width
            ' Plot frame: the origin is inset 20% from the left and bottom, and each axis spans
            ' 60% of the box. For a 300x200 box this gives xo=60, yo=40, Xl=180 and Yl=120.
            xo = 2 / 10 * Boxw : yo = 2 / 10 * Boxh : Xl = 6 / 10 * Boxw : Yl = 6 / 10 * Boxh
            Randomize()
            ' Rnd returns a value in [0,1), so with NofProbType set to 7 the index runs from 0 to
            ' 6, matching the tables filled in Form2_Load.
            pType = Int(Rnd() * NofProbType)
            ' Stores the pick in slot 1 for Button3. The module name is needed because the local
            ' pType hides the shared array.
            Module2.pType(1) = pType
            NofV = NofVar(pType)
            For i = 1 To NofV
                Pr(i) = Module2.Pr(pType, i)
            Next i
            ' Each value gets an equal slot across 80% of the x axis. With 4 values and Xl=180,
            ' each slot is 36 px.
            UnitX = Xl * 0.8 / NofV
            ' Starting below any probability lets the loop settle on the largest Pr(i).
            UnV = -999
            For i = 1 To NofV
                If Pr(i) > UnV Then UnV = Pr(i)
            Next i
            ' Scales the chart so the tallest bar reaches 80% of Yl. With a maximum of 0.4 and
            ' Yl=120, UnitY is 240 and that bar is 96 px tall.
            UnitY = Yl * 0.8 / UnV
            ' Screen y grows downward, so Boxh - yo places the x axis yo pixels above the bottom
            ' edge.
            AxsO = New Point(xo, Boxh - yo) : AxsAa = New Point(xo + Xl, Boxh - yo)
            Graph.DrawLine(pn, AxsO, AxsAa)
            Dim cap As String
            Dim WX, WY As Integer
            cap = "変数"
            WX = xo + Xl
            WY = Boxh - (yo - 5)
            Graph.DrawString(cap, Font, br, WX, WY)
            AxsO = New Point(xo, Boxh - yo) : AxsAa = New Point(xo, Boxh - (yo + Yl))
            Graph.DrawLine(pn, AxsO, AxsAa)
            cap = "確率"
            WX = xo - 10
            WY = Boxh - (yo + Yl + 15)
            Graph.DrawString(cap, Font, br, WX, WY)
            Dim x1, x2 As Integer, y1, y2 As Integer
            For i = 1 To NofV
                x1 = xo + (i - 1) * UnitX : y1 = Boxh - yo
                ' Each bar fills its slot minus an 8 px gap, rising from the axis by Pr(i)*UnitY.
                ' For i=1, xo=60 and UnitX=36, it spans x 60 to 88.
                x2 = xo + i * UnitX - 8 : y2 = Boxh - (yo + Pr(i) * UnitY)
                StickGraph(Graph, x1, y1, x2, y2, Color.Red)
                cap = i
                ' Places the value label 20% of the way into its slot, just below the axis.
                WX = xo + (i - 1 + 0.2) * UnitX
                WY = Boxh - (yo - 5)
                Graph.DrawString(cap, Font, br, WX, WY)
            Next i
            ListBox1.Items.Add("変数　確率")
            For i = 1 To NofV
                ' Rounded to two decimals only for the listing; the bars use the unrounded values.
                cap = i & "       " & Math.Round(Pr(i), 2)
                ListBox1.Items.Add(cap)
            Next i
            ' Releases the drawing surface, pen, font and brush created at the start of this
            ' handler.
            Graph.Dispose() : pn.Dispose() : Font.Dispose() : br.Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Each type t has NofVar(t) values, with Pr(t, v) the probability of value v. The plotting
    ''' code reads v from 1 upward.
    ''' </summary>
    Private Sub Form2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        NofProbType = 7
        NofVar(0) = 3
        Pr(0, 0) = 0.3 : Pr(0, 1) = 0.3 : Pr(0, 2) = 0.5 : Pr(0, 3) = 0.2
        NofVar(1) = 3
        Pr(1, 1) = 0.2 : Pr(1, 2) = 0.4 : Pr(1, 3) = 0.4
        NofVar(2) = 4
        Pr(2, 1) = 0.2 : Pr(2, 2) = 0.4 : Pr(2, 3) = 0.3 : Pr(2, 4) = 0.1
        NofVar(3) = 4
        Pr(3, 1) = 0.4 : Pr(3, 2) = 0.3 : Pr(3, 3) = 0.2 : Pr(3, 4) = 0.1
        NofVar(4) = 5
        Pr(4, 1) = 0.1 : Pr(4, 2) = 0.2 : Pr(4, 3) = 0.3 : Pr(4, 4) = 0.2 : Pr(4, 5) = 0.2
        NofVar(5) = 5
        Pr(5, 1) = 0.3 : Pr(5, 2) = 0.2 : Pr(5, 3) = 0.3 : Pr(5, 4) = 0.1 : Pr(5, 5) = 0.1
        NofVar(6) = 6
        Pr(6, 1) = 0.1 : Pr(6, 2) = 0.1 : Pr(6, 3) = 0.2 : Pr(6, 4) = 0.3 : Pr(6, 5) = 0.2 : Pr(6, 6) = 0.1
    End Sub

    ''' <summary>
    ''' Same steps as Button1_Click, but it uses PictureBox2 and ListBox2, records its pick in slot
    ''' 2 and draws blue bars.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim Pr(20) As Double
        Dim AxsAa As Point
        Dim AxsO As Point
        Dim pn As Pen
        Dim Font As Font
        Dim br As SolidBrush
        Dim Graph As Graphics
        Dim pType As Integer, NofV As Integer
        Dim UnV As Double
        Dim i As Integer
        With PictureBox2
            Graph = .creategraphics
            pn = New Pen(Color.Black, 1)
            Font = New Font("MS UI Gothic", 14)
            br = New SolidBrush(Color.Blue)
            Graph.Clear(.backcolor)
            ListBox2.Items.Clear()
            Boxh = .Height : Boxw = .Width
            xo = 2 / 10 * Boxw : yo = 2 / 10 * Boxh : Xl = 6 / 10 * Boxw : Yl = 6 / 10 * Boxh
            Randomize()
            pType = Int(Rnd() * NofProbType)
            Module2.pType(2) = pType
            NofV = NofVar(pType)
            For i = 1 To NofV
                Pr(i) = Module2.Pr(pType, i)
            Next i
            UnitX = Xl * 0.8 / NofV
            UnV = -999
            For i = 1 To NofV
                If Pr(i) > UnV Then UnV = Pr(i)
            Next i
            UnitY = Yl * 0.8 / UnV
            AxsO = New Point(xo, Boxh - yo) : AxsAa = New Point(xo + Xl, Boxh - yo)
            Graph.DrawLine(pn, AxsO, AxsAa)
            Dim cap As String
            Dim WX, WY As Integer
            cap = "変数"
            WX = xo + Xl
            WY = Boxh - (yo - 5)
            Graph.DrawString(cap, Font, br, WX, WY)
            AxsO = New Point(xo, Boxh - yo) : AxsAa = New Point(xo, Boxh - (yo + Yl))
            Graph.DrawLine(pn, AxsO, AxsAa)
            cap = "確率"
            WX = xo - 10
            WY = Boxh - (yo + Yl + 15)
            Graph.DrawString(cap, Font, br, WX, WY)
            Dim x1, x2 As Integer, y1, y2 As Integer
            For i = 1 To NofV
                x1 = xo + (i - 1) * UnitX : y1 = Boxh - yo
                x2 = xo + i * UnitX - 8 : y2 = Boxh - (yo + Pr(i) * UnitY)
                StickGraph(Graph, x1, y1, x2, y2, Color.Blue)
                cap = i
                WX = xo + (i - 1 + 0.2) * UnitX
                WY = Boxh - (yo - 5)
                Graph.DrawString(cap, Font, br, WX, WY)
            Next i
            ListBox2.Items.Add("変数　確率")
            For i = 1 To NofV
                cap = i & "       " & Math.Round(Pr(i), 2)
                ListBox2.Items.Add(cap)
            Next i
            Graph.Dispose() : pn.Dispose() : Font.Dispose() : br.Dispose()
        End With
    End Sub
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim AxsAa As Point
        Dim AxsO As Point
        Dim pn As Pen
        Dim Font As Font
        Dim br As SolidBrush
        Dim Graph As Graphics
        Dim x1 As Integer, x2 As Integer, y1 As Integer, y2 As Integer
        Dim cap As String, WX As Integer, WY As Integer
        With PictureBox3
            Graph = .creategraphics
            pn = New Pen(Color.Black, 1)
            Font = New Font("MS UI Gothic", 12, FontStyle.Bold)
            br = New SolidBrush(Color.Blue)
            Graph.Clear(.backcolor)
            Boxh = .Height : Boxw = .Width
            xo = 2 / 10 * Boxw : yo = 2 / 10 * Boxh : Xl = 6 / 10 * Boxw : Yl = 6 / 10 * Boxh
            ' These are the types last chosen by Button1 and Button2.
            Dim pType1 As Integer = pType(1)
            Dim pType2 As Integer = pType(2)
            Dim NofV1 As Integer
            NofV1 = NofVar(pType1)
            Dim NofV2 As Integer
            NofV2 = NofVar(pType2)
            Dim Pr1(100) As Double
            Dim i As Integer
            For i = 1 To NofV1
                Pr1(i) = Pr(pType1, i)
            Next i
            Dim Pr2(100) As Double
            For i = 1 To NofV2
                Pr2(i) = Pr(pType2, i)
            Next i
            Dim Pr3(100) As Double
            Dim j As Integer, NofV3 As Integer, k As Integer
            Dim st As String
            ListBox3.Items.Clear()
            ListBox3.Items.Add("変数　　　組合せ　　確率")
            ' Both variables start at 1, so their sum runs from 2 to NofV1 + NofV2.
            NofV3 = NofV1 + NofV2
            For k = 2 To NofV3
                Pr3(k) = 0.0#
                ListBox3.Items.Add(CStr(k))
                For i = 1 To NofV1
                    ' For a sum k, the partner value is j = k - i, and only pairs with 1 ≤ j ≤
                    ' NofV2 count. With NofV1=3 and NofV2=4, k=2 admits only 1+1, while k=5 admits
                    ' 1+4, 2+3 and 3+2.
                    j = k - i
                    If (j > 0 And j <= NofV2) Then
                        ' Multiplies the two probabilities, treating the variables as independent,
                        ' and adds each pair's share to the total for k.
                        Pr3(k) = Pr3(k) + Pr1(i) * Pr2(j)
                        st = "          " & i & " + " & j & "        " & Pr1(i) * Pr2(j)
                        ListBox3.Items.Add(st)
                    End If
                Next i
                ListBox3.Items.Add("               確率    " & Pr3(k))
            Next k
            ' Slots are counted over NofV3 values, but bar i is drawn at slot i-1 and plotting
            ' starts at 2, so the first slot stays empty.
            UnitX = Xl * 0.8 / NofV3
            Dim UnV As Double = -999
            ' Pr3(1) is never assigned, so it keeps the zero from array creation and does not
            ' affect the maximum.
            For i = 1 To NofV3
                If Pr3(i) > UnV Then
                    UnV = Pr3(i)
                End If
            Next i
            UnitY = Yl * 0.8 / UnV
            AxsO = New Point(xo, Boxh - yo) : AxsAa = New Point(xo + Xl, Boxh - yo)
            Graph.DrawLine(pn, AxsO, AxsAa)
            cap = "変数"
            WX = xo + Xl - 10
            WY = Boxh - (yo - 5)
            Graph.DrawString(cap, Font, br, WX, WY)
            AxsO = New Point(xo, Boxh - yo) : AxsAa = New Point(xo, Boxh - (yo + Yl))
            Graph.DrawLine(pn, AxsO, AxsAa)
            cap = "確率"
            WX = xo - 10
            WY = Boxh - (yo + Yl + 15)
            Graph.DrawString(cap, Font, br, WX, WY)
            For i = 2 To NofV3
                x1 = xo + (i - 1) * UnitX : y1 = Boxh - yo
                x2 = xo + i * UnitX - 8 : y2 = Boxh - (yo + Pr3(i) * UnitY)
                StickGraph(Graph, x1, y1, x2, y2, Color.Black)
                cap = i
                WX = xo + (i - 1 + 0.2) * UnitX
                WY = Boxh - (yo - 5)
                Graph.DrawString(cap, Font, br, WX, WY)
            Next i
            Graph.Dispose() : pn.Dispose() : Font.Dispose() : br.Dispose()
        End With
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        ' Brings frm1 to the front and shows it; this form stays open.
        frm1.BringToFront()
        frm1.Show()
    End Sub

    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click

    End Sub

    Private Sub ListBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub

    Private Sub ListBox3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox3.SelectedIndexChanged

    End Sub
End Class
