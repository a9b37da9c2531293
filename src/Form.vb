''' <summary>
''' Runs a timer-driven WinForms simulation in which two streams of drops compete for a tub of N
''' units, and computes an admission threshold from a two-piece Gaussian model of tub occupancy. An
''' A drop takes one unit and a B drop takes two. On each tick, GenEvent draws a Poisson number of
''' arrivals and departures. UpdateQueue then moves the fixed-length queues one slot and applies the
''' threshold and capacity tests, and UpdateImg shows each queue slot as a visible or hidden
''' picture. All of these share the queues, the rate fields and the counters held in label texts.
''' CreateWater must run before ResetAll or UpdateImg, because both index the picture arrays.
''' </summary>
Public Class Form

#Region " Shared declarations for all functions "

    ''' <summary>
    ''' Slot counts for each belt. The B belts hold half as many slots because CreateWater draws
    ''' their pictures at twice the size of the A ones.
    ''' </summary>
    Const WaterComeAmax = 10
    Const WaterComeBmax = 5
    Const WaterInAmax = 12
    Const WaterInBmax = 6
    Const WaterOutAmax = 10
    Const WaterOutBmax = 5
    Const WaterDropAmax = 20
    Const WaterDropBmax = 10
    ''' <summary>
    ''' Each picture array has Max + 1 elements. Slot 0 stays Nothing because every loop over these
    ''' arrays, including the one in UpdateImg, stops at 1.
    ''' </summary>
    Dim WaterComeA(WaterComeAmax) As PictureBox
    Dim WaterComeB(WaterComeBmax) As PictureBox
    Dim WaterInA(WaterInAmax) As PictureBox
    Dim WaterInB(WaterInBmax) As PictureBox
    Dim WaterOutA(WaterOutAmax) As PictureBox
    Dim WaterOutB(WaterOutBmax) As PictureBox
    Dim WaterDropA(WaterDropAmax) As PictureBox
    Dim WaterDropB(WaterDropBmax) As PictureBox
    ''' <summary>
    ''' Declared As Object, so enqueue, dequeue and Count are resolved late. A value of 0 marks an
    ''' empty slot and 1 a drop. On the come queues, 2 marks a drop that still reaches the in queue
    ''' when blocked.
    ''' </summary>
    Dim qComeA As Object = New Queue
    Dim qComeB As Object = New Queue
    Dim qInA As Object = New Queue
    Dim qInB As Object = New Queue
    Dim qOutA As Object = New Queue
    Dim qOutB As Object = New Queue
    Dim qDropA As Object = New Queue
    Dim qDropB As Object = New Queue
    Dim AboutBox As New About

    Const B = 2.0
    ''' <summary>
    ''' Tub capacity in units; an A drop takes one unit and a B drop takes two.
    ''' </summary>
    Const N = 100.0
    ''' <summary>
    ''' Per-second rates read from the speed sliders. Lambda is an arrival rate, Mu_N is the service
    ''' rate per drop in the tub, and h is one 24th of the matching Lambda.
    ''' </summary>
    Dim Lambda1, Lambda2, h1, h2, Mu1_N, Mu2_N As Double
    Const pi = 3.141592653589793
    ''' <summary>
    ''' GenThreshold writes this model state for the candidate threshold in progress. U and P read
    ''' whatever the latest candidate left here.
    ''' </summary>
    Dim Tv, Td, D1_S, D1_B, D2_S, D2_B, Dbar_S, Dbar_B, D1new_S, D1new_B, D2new_S, D2new_B As Double
    Dim Lambda1_S, Lambda1_B, Lambda2_S, Lambda2_B, Mu1, Mu2, uSTAR_S, uSTAR_B, Delta_S, Delta_B As Double
    Dim C1, C2, Pv_drop, Pd_drop, Pv_block, Pd_block As Double
    ''' <summary>
    ''' Class-level counter used by the sums in GenThreshold; the other methods that loop declare
    ''' their own.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' A Double because candidate thresholds sit at quarter-unit offsets. It also indexes Pdrop in
    ''' the search after the loop.
    ''' </summary>
    Dim j As Double
    ''' <summary>
    ''' Timer ticks per second, set once in Form_Load.
    ''' </summary>
    Dim Interval As Integer

#End Region

    ''' <summary>
    ''' For each candidate threshold, builds a Gaussian occupancy model with an S piece below the
    ''' threshold and a B piece above it, normalises it, and stores two drop probabilities in Pdrop.
    ''' It then picks the highest candidate within both limits, applies a fixed table when a service
    ''' rate is low, adds one, and moves the slider and line to match.
    ''' </summary>
    Public Sub GenThreshold()
        ' Column k holds the candidate with Fix(Tv) = k + 50. Column 0 is never written and stays
        ' 0.
        Dim Pdrop(1, 49) As Double
        Dim gamma0, gamma1, gamma2 As Double
        Dim flag As Boolean
        Dim a, c, d, root1, E0, u0, u1 As Double

        ' j is raised before use, so the candidates are 51.25, 52.25 and so on up to 99.25. That
        ' makes 49 passes, filling columns 1 to 49. Tv always has a fractional part of 0.25 and Td
        ' one of 0.75.
        j = 50.25
        While j < 99
            j = j + 1
            Tv = j
            Td = Tv + 0.5
            C1 = 1
            C2 = 1
            Pv_drop = 0
            Pd_drop = 0
            Pv_block = 0
            Pd_block = 0
            ' Below the threshold, both the arrival rate and six times h enter; above it, only the
            ' 6h part remains. With the reset rates (Lambda1 = 2.5, h1 = 2.5 / 24), this gives
            ' 3.125 for S and 0.625 for B.
            Lambda1_S = h1 * 6 + Lambda1
            Lambda2_S = h2 * 6 + Lambda2
            Lambda1_B = h1 * 6
            Lambda2_B = h2 * 6
            Mu1 = Mu1_N
            Mu2 = Mu2_N
            D1_S = Lambda1_S / 10000
            D1_B = Lambda1_B / 10000
            D2_S = Lambda2_S / 10000
            D2_B = Lambda2_B / 10000
            Dbar_S = D1_S + 4 * D2_S
            Dbar_B = D1_B + 4 * D2_B
            ' uSTAR is the offered load as a fraction of N, with the second stream counted twice
            ' for its two units. The reset rates give 3.125 / 12.5 + 2 * 3.125 / 12.5 = 0.75 for S
            ' and 0.15 for B.
            uSTAR_S = Lambda1_S / (N * Mu1) + 2 * Lambda2_S / (N * Mu2)
            uSTAR_B = Lambda1_B / (N * Mu1) + 2 * Lambda2_B / (N * Mu2)
            ' Dbar is taken as the larger root of a x^2 + c x + d = 0, first for the S piece and
            ' then for the B piece. A negative discriminant makes Sqrt return NaN, which spreads
            ' to Pdrop. NaN fails both limit comparisons, so that candidate is never chosen.
            a = 4 * 10 ^ 8
            c = -2 * 10 ^ 4 * (2 * (Lambda1_S + 4 * Lambda2_S) + Mu1 * (Tv - N * uSTAR_S) + 2 * Mu2 * (Td - N * uSTAR_S))
            d = 4 * Lambda1_S * Mu2 * (Td - N * uSTAR_S) + 8 * Mu1 * Lambda2_S * (Tv - N * uSTAR_S) + 2 * Mu1 * Mu2 * (Tv - N * uSTAR_S) * (Td - N * uSTAR_S)
            Dbar_S = (-c + Math.Sqrt(c * c - 4 * a * d)) / (2 * a)
            root1 = (-c - Math.Sqrt(c * c - 4 * a * d)) / (2 * a)
            If Dbar_S < root1 Then
                Dbar_S = root1
            End If
            c = -2 * 10 ^ 4 * (2 * (Lambda1_B + 4 * Lambda2_B) + Mu1 * (Tv - N * uSTAR_B) + 2 * Mu2 * (Td - N * uSTAR_B))
            d = 4 * Lambda1_B * Mu2 * (Td - N * uSTAR_B) + 8 * Mu1 * Lambda2_B * (Tv - N * uSTAR_B) + 2 * Mu1 * Mu2 * (Tv - N * uSTAR_B) * (Td - N * uSTAR_B)
            Dbar_B = (-c + Math.Sqrt(c * c - 4 * a * d)) / (2 * a)
            root1 = (-c - Math.Sqrt(c * c - 4 * a * d)) / (2 * a)
            If Dbar_B < root1 Then
                Dbar_B = root1
            End If

            ' Adjusts the per-stream terms by how far Tv or Td lies from the mean load N * uSTAR,
            ' scaled by Mu over 2 Dbar N^2.
            D1new_S = D1_S * (1 + (Tv - N * uSTAR_S) * Mu1 / (2 * Dbar_S * N * N))
            D1new_B = D1_B * (1 + (Tv - N * uSTAR_B) * Mu1 / (2 * Dbar_B * N * N))
            D2new_S = D2_S * (1 + (Td - N * uSTAR_S) * Mu2 * 2 / (2 * Dbar_S * N * N))
            D2new_B = D2_B * (1 + (Td - N * uSTAR_B) * Mu2 * 2 / (2 * Dbar_B * N * N))

            ' Delta equals Dval / k2 in U, so U(x) = exp(-(x - uSTAR)^2 / (2 Delta)), a Gaussian
            ' with variance Delta.
            Delta_S = Dbar_S / (D1new_S / Dbar_S * Mu1 + 4 * D2new_S / Dbar_S * Mu2)
            Delta_B = Dbar_B / (D1new_B / Dbar_B * Mu1 + 4 * D2new_B / Dbar_B * Mu2)
            ' With fractions of 0.25 and 0.75, gamma1 = h1 + 0.25 Lambda1, gamma2 = h2 + 0.375
            ' Lambda2 and gamma0 = h2 + 0.875 Lambda2. The reset rates give gamma1 of about 0.729.
            gamma1 = h1 + (Tv - Fix(Tv)) * Lambda1
            gamma2 = h2 + 0.5 * (Td - Fix(Td)) * Lambda2
            gamma0 = h2 + 0.5 * (Td - Fix(Td) + 1) * Lambda2
            ' E0 is the ratio C1 / C2 between the two pieces. It is built from P at the four
            ' states Fix(Tv) - 1 to Fix(Tv) + 2 around the threshold.
            E0 = ((Lambda2_B + 2 * Mu2 * D2new_B / Dbar_B * (Fix(Tv) + 2 - uSTAR_B)) * P(Fix(Tv) + 2) + (Lambda1_B + Lambda2_B + Mu1 * D1new_B / Dbar_B * (Fix(Tv) + 1 - uSTAR_B) + 2 * Mu2 * D2new_B / Dbar_B * (Fix(Tv) + 1 - uSTAR_B)) * P(Fix(Tv) + 1)) / ((gamma1 + gamma0) * P(Fix(Tv)) + gamma2 * P(Fix(Tv) - 1))
            ' sqrt(2 pi Delta) H((u - t) / sqrt(Delta)) is the area of exp(-(x - u)^2 / (2 Delta))
            ' below t. So u0 is the S area below Fix(Tv) / N, and u1 is the B area between Fix(Tv)
            ' / N and 1.
            u0 = Math.Sqrt(2 * pi * Delta_S) * H((uSTAR_S - Fix(Tv) / N) / Math.Sqrt(Delta_S))
            u1 = Math.Sqrt(2 * pi * Delta_B) * (H((Fix(Tv) / N - uSTAR_B) / Math.Sqrt(Delta_B)) - H((1 - uSTAR_B) / Math.Sqrt(Delta_B)))
            ' Normalises so that C1 u0 + C2 u1 = E0 C2 u0 + C2 u1 = 1.
            C2 = 1 / (E0 * u0 + u1)
            C1 = E0 * C2
            ' Only occupancy N leaves no room for a one-unit drop, since UpdateQueue admits one
            ' when Tub + 1 <= N. Occupancies 99 and 100 both refuse a two-unit drop, which is what
            ' the loop below sums.
            Pv_drop = P(N) * C2
            For i = 99 To N
                If i <= Fix(Tv) Then
                    Pd_drop = Pd_drop + P(i) * C1
                Else
                    Pd_drop = Pd_drop + P(i) * C2
                End If
            Next i
            Pv_block = (1 - Tv + Fix(Tv)) * P(Fix(Tv)) * C1
            For i = Fix(Tv) + 1 To N Step 1
                If i <= Fix(Tv) Then
                    Pv_block = Pv_block + P(i) * C1
                Else
                    Pv_block = Pv_block + P(i) * C2
                End If
            Next i
            For i = Fix(Td) + 1 To N Step 1
                If i <= Fix(Tv) Then
                    Pd_block = Pd_block + P(i) * C1
                Else
                    Pd_block = Pd_block + P(i) * C2
                End If
            Next i
            Pd_block = Pd_block + P(Fix(Td - 1)) * C1 * (1 - Td + Fix(Td))
            Pd_block = Pd_block + P(Fix(Td)) * C1 * (1 - Td + Fix(Td))
            ' Fix(j) - 50 maps candidate 51.25 to column 1 and candidate 99.25 to column 49.
            Pdrop(0, Fix(j) - 50) = Pv_drop
            Pdrop(1, Fix(j) - 50) = Pd_drop
        End While

        ' Scans down from column 49 and stops at the first column within both limits, so the
        ' highest passing threshold wins. Column 0 holds zeros and always passes, which makes 50
        ' the lowest possible result.
        flag = False
        j = 49
        While j >= 0 And Not flag
            If Pdrop(0, j) <= 0.01 And Pdrop(1, j) <= 0.05 Then
                Threshold.Text = j + 50
                flag = True
            End If
            j = j - 1
        End While
        ' When either service rate is at or below 0.065, a table keyed on total arrival rate over
        ' a service rate replaces the search result. If no ratio exceeds 44, the search result
        ' stands. For example, arrivals summing to 5 with Mu1 = 0.05 give a ratio of 100, which is
        ' above 78, so the result is 91.
        If Mu1 <= 0.065 Or Mu2 <= 0.065 Then
            If (Lambda1 + Lambda2) / Mu1 > 146 Or (Lambda1 + Lambda2) / Mu2 > 146 Then
                Threshold.Text = 89
            ElseIf (Lambda1 + Lambda2) / Mu1 > 112 Or (Lambda1 + Lambda2) / Mu2 > 112 Then
                Threshold.Text = 90
            ElseIf (Lambda1 + Lambda2) / Mu1 > 78 Or (Lambda1 + Lambda2) / Mu2 > 78 Then
                Threshold.Text = 91
            ElseIf (Lambda1 + Lambda2) / Mu1 > 44 Or (Lambda1 + Lambda2) / Mu2 > 44 Then
                Threshold.Text = 92
            End If
        End If
        ' Every path adds one, so the example above ends at 92 and the slider is set to (100 - 92)
        ' * 10 = 80.
        Threshold.Text = CType(Threshold.Text, Double) + 1
        ThresholdControl.Value = (N - CType(Threshold.Text, Integer)) * 10
        Dim drawLocation As System.Drawing.Point
        drawLocation = ThresholdLine.Location
        ' Uses the same scale as TubGraphUpdate: 120 pixels for N units, measured up from y = 420.
        ' A threshold of 92 gives 309.6, which is rounded to 310.
        drawLocation.Y = 420 - 120 * Val(Threshold.Text) / N
        ThresholdLine.Location = drawLocation
    End Sub
    ''' <summary>
    ''' Unnormalised Gaussian shape at occupancy fraction x. It uses the S state at or below Fix(Tv)
    ''' / N and the B state above it, with the values GenThreshold set for the current candidate. At
    ''' x = uSTAR it returns 1.
    ''' </summary>
    Function U(ByVal x As Double) As Double
        Dim k1, k2, k3, m, m2, Dval, D1val, D2val, UStarVal As Double
        If x <= Fix(Tv) / N Then
            m = Lambda1_S
            m2 = Lambda2_S
            Dval = Dbar_S
            D1val = D1new_S
            D2val = D2new_S
            UStarVal = uSTAR_S
        Else
            m = Lambda1_B
            m2 = Lambda2_B
            Dval = Dbar_B
            D1val = D1new_B
            D2val = D2new_B
            UStarVal = uSTAR_B
        End If
        k1 = -1 / (2 * Dval)
        k2 = D1val / Dval * Mu1 + 4 * D2val / Dval * Mu2
        k3 = (x - UStarVal) * (x - UStarVal)
        Return Math.Exp(k1 * k2 * k3)
    End Function
    ''' <summary>
    ''' Takes an occupancy count rather than a fraction. P(91) evaluates U at 0.91 and divides by N,
    ''' the width of one unit on the fraction scale.
    ''' </summary>
    Function P(ByVal x As Double) As Double
        Return U(x / N) / N
    End Function
    ''' <summary>
    ''' Upper tail of the standard normal distribution: H(0) = 0.5, and H falls toward 0 as x grows.
    ''' </summary>
    Function H(ByVal x As Double) As Double
        Return 0.5 * (1 - erf(x / Math.Sqrt(2)))
    End Function
    ''' <summary>
    ''' Uniform draw strictly inside (0, 1). An Rnd result of exactly 0 or 1 is replaced by a value
    ''' just inside the range, so no factor in Randpoisson's product is zero.
    ''' </summary>
    Function alea()
        Randomize()
        alea = Rnd()
        If alea = 1 Then
            alea = 0.999999999999
        End If
        If alea = 0 Then
            alea = 9.999778782798785E-13
        End If
        Return alea
    End Function
    ''' <summary>
    ''' Poisson draw made by multiplying uniforms until the product falls to exp(-lambda) or below,
    ''' returning one less than the number of factors. With lambda = 1.1125 (exp about 0.329), draws
    ''' of 0.5 and then 0.4 give products 0.5 and 0.2, so n = 2 and the result is 1. A lambda of 0
    ''' returns 0 at once.
    ''' </summary>
    Function Randpoisson(ByVal lambda As Double) As Double
        Dim n As Integer
        Dim uu As Double
        uu = alea()
        n = 1
        While (uu > Math.Exp(-lambda))
            n = n + 1
            uu = uu * alea()
        End While
        Return n - 1
    End Function

    ''' <summary>
    ''' Error function computed through the normal CDF as erf(x) = 2 Gauss(sqrt(2) x) - 1. Negative
    ''' x is mirrored because erf is odd.
    ''' </summary>
    Function erf(ByVal X As Double) As Double

        If X < 0 Then
            erf = -1 * (2 * Gauss(Math.Sqrt(2) * Math.Abs(X)) - 1)
        Else
            erf = 2 * Gauss(Math.Sqrt(2) * X) - 1
        End If

    End Function

    ''' <summary>
    ''' Standard normal CDF from its power series: 0.5 + density(X) * (X + X^3/3 + X^5/15 + ...).
    ''' Each term is the previous one times X^2 / (2i + 3).
    ''' </summary>
    Function Gauss(ByVal X As Double) As Double
        ' The accuracy is given as 10^(-15)
        '------------------------------------------

        Dim Term, Sum, Fact, W As Double
        Dim i, k As Integer

        ' Above 37 the result is taken as exactly 1, without summing the series.
        If X <= 37 Then
            i = 0
            Term = X
            Fact = Term
            ' Terms are added five at a time, so up to four terms past the cutoff are included.
            ' Large X needs many batches before the growing divisor overtakes X^2.
            While (Math.Abs(Term) > 0.0000000000000005)
                Sum = 0
                For k = 1 To 5
                    W = (X ^ 2) / (2 * i + 3)
                    Term = Term * W
                    Sum = Sum + Term
                    i = i + 1
                Next
                Fact = Fact + Sum
            End While

            Dim R1, R2 As Double
            R2 = 0.39894228
            ' R1 is the standard normal density at X, which multiplies the series sum.
            R1 = R2 * Math.Exp((-1) * (X ^ 2) / 2)
            Gauss = 0.5 + R1 * Fact
        Else
            Gauss = 1
        End If
    End Function

    ''' <summary>
    ''' Maps the slider to both the line and the threshold: Y = 300 + 0.12 * Value, and threshold =
    ''' Int(100 + (300 - Y) / 1.2). Value 800 gives Y = 396 and a threshold of 20, matching
    ''' ResetAll. Y is an Integer, so it is rounded before the threshold is taken.
    ''' </summary>
    Private Sub ThresholdControl_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ThresholdControl.Scroll
        Dim currentPoint As System.Drawing.Point
        currentPoint.X = ThresholdLine.Location.X
        currentPoint.Y = 300 + 120 * ThresholdControl.Value / N / 10
        Threshold.Text = Int(N + (300 - currentPoint.Y) / 120 * N)
        ThresholdLine.Location = currentPoint
    End Sub
    ''' <summary>
    ''' Draws this tick's events: a Poisson count with mean Sum, each assigned by one uniform draw
    ''' to a cumulative band. The bands are, in order, A arrival, B arrival, 2-marked A, 2-marked B,
    ''' A departure and B departure. The reset values give 5 + 39 * 0.125 + 1.25 = 11.125 per
    ''' second, which is 1.1125 per tick when Interval is 10.
    ''' </summary>
    Public Sub GenEvent()
        Dim ComeNo As Integer
        Dim Prob, ProComeA, ProComeB, ProDropA, ProDropB, ProOutA, ProOutB As Double
        ' The In and Out labels count per tick, so they restart at 0 on each call.
        InA.Text = 0
        InB.Text = 0
        OutA.Text = 0
        OutB.Text = 0
        TotalEvent.Text = Val(TotalEvent.Text) + 1
        Dim Sum As Double = Lambda1 / Interval + Lambda2 / Interval + Val(TubA.Text) * Mu1_N / Interval + Val(TubB.Text) * Mu2_N / Interval + h1 * 6 / Interval + h2 * 6 / Interval
        ProComeA = Lambda1 / Interval / Sum
        ProComeB = Lambda2 / Interval / Sum
        ProDropA = h1 * 6 / Interval / Sum
        ProDropB = h2 * 6 / Interval / Sum
        ProOutA = Val(TubA.Text) * Mu1_N / Interval / Sum
        ProOutB = Val(TubB.Text) * Mu2_N / Interval / Sum
        Dim EventCount As Integer
        EventCount = Randpoisson(Sum)
        For ComeNo = 1 To EventCount
            Randomize()
            Prob = Rnd()
            If Prob <= ProComeA Then
                qComeA.enqueue(1)
            ElseIf (Prob > ProComeA And Prob <= ProComeA + ProComeB) Then
                qComeB.enqueue(1)
            ElseIf (Prob > ProComeA + ProComeB And Prob <= ProComeA + ProComeB + ProDropA) Then
                qComeA.enqueue(2)
            ElseIf (Prob > ProComeA + ProComeB + ProDropA And Prob <= ProComeA + ProComeB + ProDropA + ProDropB) Then
                qComeB.enqueue(2)
            ElseIf (Prob > ProComeA + ProComeB + ProDropA + ProDropB And Prob <= ProComeA + ProComeB + ProDropA + ProDropB + ProOutA) Then
                ' An A departure frees one unit. Tub is lowered before the graph is redrawn,
                ' because TubGraphUpdate reads only Tub and the drop counts.
                Tub.Text = Val(Tub.Text) - 1
                TubGraphUpdate()
                TubA.Text = Val(TubA.Text) - 1
                OutA.Text = Val(OutA.Text) + 1
                qOutA.enqueue(1)
            Else
                ' Anything above the first five bands is a B departure, which frees two units.
                Tub.Text = Val(Tub.Text) - 2
                TubGraphUpdate()
                TubB.Text = Val(TubB.Text) - 1
                OutB.Text = Val(OutB.Text) + 1
                qOutB.enqueue(1)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds every belt picture once, loading water.png from the working directory for each. Slot
    ''' positions step by fixed pixel offsets.
    ''' </summary>
    Public Sub CreateWater()
        Dim i As Integer
        For i = 1 To WaterDropAmax
            WaterDropA(i) = New PictureBox()
            Me.Controls.Add(WaterDropA(i))
            WaterDropA(i).Image = Image.FromFile("water.png")
            WaterDropA(i).Size = New System.Drawing.Size(8, 13)
            ' Heights are paired so the arc is symmetric: slots 1 and 20 both sit at y = 278, and
            ' slots 10 and 11 at 233. x steps left by 14 from 342.
            Select Case i
                Case 1, 20
                    WaterDropA(i).Location = New System.Drawing.Point(342 - (i - 1) * 14, 267 + 11)
                Case 2, 19
                    WaterDropA(i).Location = New System.Drawing.Point(342 - (i - 1) * 14, 258 + 11)
                Case 3, 18
                    WaterDropA(i).Location = New System.Drawing.Point(342 - (i - 1) * 14, 250 + 11)
                Case 4, 17
                    WaterDropA(i).Location = New System.Drawing.Point(342 - (i - 1) * 14, 243 + 11)
                Case 5, 16
                    WaterDropA(i).Location = New System.Drawing.Point(342 - (i - 1) * 14, 237 + 11)
                Case 6, 15
                    WaterDropA(i).Location = New System.Drawing.Point(342 - (i - 1) * 14, 232 + 11)
                Case 7, 14
                    WaterDropA(i).Location = New System.Drawing.Point(342 - (i - 1) * 14, 228 + 11)
                Case 8, 13
                    WaterDropA(i).Location = New System.Drawing.Point(342 - (i - 1) * 14, 225 + 11)
                Case 9, 12
                    WaterDropA(i).Location = New System.Drawing.Point(342 - (i - 1) * 14, 223 + 11)
                Case 10, 11
                    WaterDropA(i).Location = New System.Drawing.Point(342 - (i - 1) * 14, 222 + 11)
            End Select
            WaterDropA(i).SizeMode = PictureBoxSizeMode.StretchImage
            WaterDropA(i).Visible = True
        Next

        ' This loop also fills WaterOutA and WaterDropB, which relies on WaterOutAmax and
        ' WaterDropBmax both equalling WaterComeAmax (10).
        For i = 1 To WaterComeAmax
            WaterComeA(i) = New PictureBox()
            Me.Controls.Add(WaterComeA(i))
            WaterComeA(i).Image = Image.FromFile("water.png")
            WaterComeA(i).Size = New System.Drawing.Size(8, 13)
            WaterComeA(i).Location = New System.Drawing.Point(505 - (i - 1) * 10, 128 + 3)
            WaterComeA(i).SizeMode = PictureBoxSizeMode.StretchImage
            WaterComeA(i).Visible = True

            WaterOutA(i) = New PictureBox()
            Me.Controls.Add(WaterOutA(i))
            WaterOutA(i).Image = Image.FromFile("water.png")
            WaterOutA(i).Size = New System.Drawing.Size(8, 13)
            WaterOutA(i).Location = New System.Drawing.Point(342, 425 + (i - 1) * 14)
            WaterOutA(i).SizeMode = PictureBoxSizeMode.StretchImage
            WaterOutA(i).Visible = True

            WaterDropB(i) = New PictureBox()
            Me.Controls.Add(WaterDropB(i))
            WaterDropB(i).Image = Image.FromFile("water.png")
            WaterDropB(i).Size = New System.Drawing.Size(16, 26)
            Select Case i
                Case 1, 10
                    WaterDropB(i).Location = New System.Drawing.Point(260 - (i - 1) * 12, 267 + 4)
                Case 2, 9
                    WaterDropB(i).Location = New System.Drawing.Point(260 - (i - 1) * 12, 258 + 2)
                Case 3, 8
                    WaterDropB(i).Location = New System.Drawing.Point(260 - (i - 1) * 12, 250 + 2)
                Case 4, 7
                    WaterDropB(i).Location = New System.Drawing.Point(260 - (i - 1) * 12, 242 + 2)
                Case 5, 6
                    WaterDropB(i).Location = New System.Drawing.Point(260 - (i - 1) * 12, 239 + 2)
            End Select
            WaterDropB(i).SizeMode = PictureBoxSizeMode.StretchImage
            WaterDropB(i).Visible = True
        Next

        For i = 1 To WaterInAmax
            WaterInA(i) = New PictureBox()
            Me.Controls.Add(WaterInA(i))
            WaterInA(i).Image = Image.FromFile("water.png")
            WaterInA(i).Size = New System.Drawing.Size(8, 13)
            WaterInA(i).Location = New System.Drawing.Point(342, 142 + (i - 1) * 13)
            WaterInA(i).SizeMode = PictureBoxSizeMode.StretchImage
            WaterInA(i).Visible = True
        Next

        ' WaterOutB shares this loop, which relies on WaterOutBmax equalling WaterComeBmax (5).
        For i = 1 To WaterComeBmax
            WaterComeB(i) = New PictureBox()
            Me.Controls.Add(WaterComeB(i))
            WaterComeB(i).Image = Image.FromFile("water.png")
            WaterComeB(i).Size = New System.Drawing.Size(16, 26)
            WaterComeB(i).Location = New System.Drawing.Point(58 + (i - 1) * 21, 107 + 3)
            WaterComeB(i).SizeMode = PictureBoxSizeMode.StretchImage
            WaterComeB(i).Visible = True

            WaterOutB(i) = New PictureBox()
            Me.Controls.Add(WaterOutB(i))
            WaterOutB(i).Image = Image.FromFile("water.png")
            WaterOutB(i).Size = New System.Drawing.Size(16, 26)
            WaterOutB(i).Location = New System.Drawing.Point(260, 425 + (i - 1) * 28)
            WaterOutB(i).SizeMode = PictureBoxSizeMode.StretchImage
            WaterOutB(i).Visible = True
        Next

        For i = 1 To WaterInBmax
            WaterInB(i) = New PictureBox()
            Me.Controls.Add(WaterInB(i))
            WaterInB(i).Image = Image.FromFile("water.png")
            WaterInB(i).Size = New System.Drawing.Size(16, 26)
            WaterInB(i).Location = New System.Drawing.Point(260, 142 + (i - 1) * 26)
            WaterInB(i).SizeMode = PictureBoxSizeMode.StretchImage
            WaterInB(i).Visible = True
        Next
    End Sub

    ''' <summary>
    ''' For Each walks a queue from its oldest item to its newest while z counts down from Count.
    ''' The oldest item therefore lights the highest-numbered slot and the newest lights slot 1.
    ''' Come and in slots show any nonzero value. Out and drop slots change only for 0 or 1. Slots
    ''' above Count are left untouched.
    ''' </summary>
    Public Sub UpdateImg()
        Dim z As Integer
        Dim x As Object
        z = qInA.Count  ' update input A
        For Each x In qInA
            If x = 0 Then
                WaterInA(z).Visible = False
            Else
                WaterInA(z).Visible = True
            End If
            z = z - 1
        Next
        z = qInB.Count  ' update input B
        For Each x In qInB
            If x = 0 Then
                WaterInB(z).Visible = False
            Else
                WaterInB(z).Visible = True
            End If
            z = z - 1
        Next

        z = qOutA.Count  ' update output A
        For Each x In qOutA
            If x = 0 Then
                WaterOutA(z).Visible = False
            ElseIf x = 1 Then
                WaterOutA(z).Visible = True
            End If
            z = z - 1
        Next
        z = qOutB.Count  ' update output B
        For Each x In qOutB
            If x = 0 Then
                WaterOutB(z).Visible = False
            ElseIf x = 1 Then
                WaterOutB(z).Visible = True
            End If
            z = z - 1
        Next

        z = qDropA.Count  ' update drop A
        For Each x In qDropA
            If x = 0 Then
                WaterDropA(z).Visible = False
            ElseIf x = 1 Then
                WaterDropA(z).Visible = True
            End If
            z = z - 1
        Next
        z = qDropB.Count  ' update drop B
        For Each x In qDropB
            If x = 0 Then
                WaterDropB(z).Visible = False
            ElseIf x = 1 Then
                WaterDropB(z).Visible = True
            End If
            z = z - 1
        Next

        z = qComeA.Count  ' update come A
        For Each x In qComeA
            If x = 0 Then
                WaterComeA(z).Visible = False
            Else
                WaterComeA(z).Visible = True
            End If
            z = z - 1
        Next
        z = qComeB.Count  ' update come B
        For Each x In qComeB
            If x = 0 Then
                WaterComeB(z).Visible = False
            Else
                WaterComeB(z).Visible = True
            End If
            z = z - 1
        Next
    End Sub


    ''' <summary>
    ''' Advances every belt one step and applies the rules at each belt end. Come belts pass drops
    ''' on only while Threshold exceeds Tub, in belts admit drops when the tub has room, and drop
    ''' belts count what falls off. Timer_Tick calls it after GenEvent, which may add several items
    ''' to a belt in one tick.
    ''' </summary>
    Public Sub UpdateQueue()

        Dim i As Integer

        qComeA.enqueue(0)
        qComeB.enqueue(0)
        qOutA.enqueue(0)
        qOutB.enqueue(0)
        qDropA.enqueue(0)
        qDropB.enqueue(0)

        ' Every come, in, out and drop queue is a belt with a fixed number of slots. Each tick
        ' UpdateQueue pushes a 0 onto the belts, then dequeues whatever sits past the last slot,
        ' so an item moves one slot per tick. The For bound is read once, so exactly Count - Max
        ' items leave and the belt's Max remain.
        If qComeA.Count > WaterComeAmax Then
            ' For example, Threshold 92 with Tub 92 fails the test, so the drop is blocked.
            For i = WaterComeAmax + 1 To qComeA.count
                If Val(Threshold.Text) > Val(Tub.Text) Then
                    ' The value passes unchanged, so a 2 arrives as a 2; the admission test below
                    ' treats any value of 1 or more as a drop.
                    qInA.enqueue(qComeA.dequeue)
                Else
                    ' When blocked, a 0 keeps the in belt moving. A 1 is only counted in BlockA,
                    ' while a 2 still gets a 1 placed after the 0, so those drops bypass the
                    ' threshold.
                    qInA.enqueue(0)
                    Select Case CInt(qComeA.dequeue)
                        Case 1
                            BlockA.Text = Val(BlockA.Text) + 1
                        Case 2
                            qInA.enqueue(1)
                    End Select
                End If
            Next
        End If

        If qComeB.Count > WaterComeBmax Then
            For i = WaterComeBmax + 1 To qComeB.count
                If Val(Threshold.Text) > Val(Tub.Text) Then
                    qInB.enqueue(qComeB.dequeue)
                Else
                    qInB.enqueue(0)
                    Select Case CInt(qComeB.dequeue)
                        Case 1
                            BlockB.Text = Val(BlockB.Text) + 1
                        Case 2
                            qInB.enqueue(1)
                    End Select
                End If
            Next
        End If

        ' Only what passes the end of the in belt meets the capacity test. An A drop needs one
        ' free unit; when the tub is full, it goes to the drop belt instead.
        If qInA.count > WaterInAmax Then
            For i = WaterInAmax + 1 To qInA.count
                Select Case qInA.dequeue
                    Case Is >= 1
                        If (Val(Tub.Text) + 1 <= N) Then
                            Tub.Text = Val(Tub.Text) + 1
                            TubA.Text = Val(TubA.Text) + 1
                            AcceptedA.Text = Val(AcceptedA.Text) + 1
                            TubGraphUpdate()
                        Else
                            qDropA.enqueue(1)
                        End If

                    Case Else
                End Select
            Next
        End If

        If qInB.count > WaterInBmax Then
            For i = WaterInBmax + 1 To qInB.count
                Select Case qInB.dequeue
                    Case Is >= 1
                        ' A B drop needs two free units, so at Tub 99 it goes to the drop belt.
                        If (Val(Tub.Text) + 2 <= N) Then
                            Tub.Text = Val(Tub.Text) + 2
                            TubB.Text = Val(TubB.Text) + 1
                            AcceptedB.Text = Val(AcceptedB.Text) + 1
                            TubGraphUpdate()
                        Else
                            qDropB.enqueue(1)
                        End If
                    Case Else
                End Select
            Next
        End If

        ' The out belts are only animated; items leaving them are discarded.
        If qOutA.count > WaterOutAmax Then
            For i = WaterOutAmax + 1 To qOutA.count
                qOutA.dequeue()
            Next
        End If

        If qOutB.count > WaterOutBmax Then
            For i = WaterOutBmax + 1 To qOutB.count
                qOutB.dequeue()
            Next
        End If

        ' Drops are counted when they leave the end of the drop belt, not when they are refused.
        If qDropA.count > WaterDropAmax Then
            For i = WaterDropAmax + 1 To qDropA.count
                Select Case qDropA.dequeue
                    Case 1
                        DropA.Text = Val(DropA.Text) + 1
                End Select
            Next
        End If

        If qDropB.count > WaterDropBmax Then
            For i = WaterDropBmax + 1 To qDropB.count
                Select Case qDropB.dequeue
                    Case 1
                        DropB.Text = Val(DropB.Text) + 1
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' One simulation step: events, then belt movement, then pictures. In this order, each queue is
    ''' trimmed to its slot count before UpdateImg indexes the arrays with it.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        GenEvent()
        UpdateQueue()
        UpdateImg()
        Tub.Text = Tub.Text

        ' TotalEvent counts ticks, so this is elapsed simulated seconds.
        TimeCount.Text = Fix(Val(TotalEvent.Text) / Interval)

        ' The button shows Manual while the computed threshold is in use. In that state, every 2 *
        ' Interval ticks the rates are redrawn and GenThreshold reruns. Arrival sliders land
        ' between 1000 and 4500, giving rates from 0.501 to 4.001. Service sliders land between
        ' 1000 and 4000, giving 0.05005 to 0.20005, low enough to reach the table in GenThreshold.
        If AutoButton.Text = "Manual" Then
            If Val(TotalEvent.Text) Mod (Interval * 2) = 0 Then
                InASpeed.Value = Int(3501 * Rnd()) + 1000
                InBSpeed.Value = Int(3501 * Rnd()) + 1000
                OutASpeed.Value = Int(3001 * Rnd()) + 1000
                OutBSpeed.Value = Int(3001 * Rnd()) + 1000
                InASpeedDis.Text = (5001 - InASpeed.Value) / 1000
                InBSpeedDis.Text = (5001 - InBSpeed.Value) / 1000
                OutASpeedDis.Text = (5001 - OutASpeed.Value) / 20000
                OutBSpeedDis.Text = (5001 - OutBSpeed.Value) / 20000
                Lambda1 = Val(InASpeedDis.Text)
                Lambda2 = Val(InBSpeedDis.Text)
                h1 = Lambda1 / 24
                h2 = Lambda2 / 24
                Mu1_N = Val(OutASpeedDis.Text)
                Mu2_N = Val(OutBSpeedDis.Text)
                GenThreshold()
            End If
        End If
        ' The label text is compared numerically. Above 8 drops in either stream, the warning
        ' toggles on every tenth tick; above 17, the timer stops and the game ends.
        If DropA.Text > 8 Or DropB.Text > 8 Then
            If (Val(TotalEvent.Text) Mod 10 = 0) Then
                If (Danger.Visible = True) Then
                    Danger.Visible = False
                Else
                    Danger.Visible = True
                End If
            End If
        End If
        If DropA.Text > 17 Or DropB.Text > 17 Then
            Danger.Text = "! Game Over !"
            Danger.Visible = True
            Timer.Enabled = False
            StartButton.Text = "Start"
        End If
    End Sub
    ''' <summary>
    ''' Scales counts to bars that are 120 pixels tall at N and grow up from y = 420. Tub 52 gives a
    ''' height of 62.4, rounded to 62, with the top at 357.6, rounded to 358. The A and B bars show
    ''' drop counts on the same scale.
    ''' </summary>
    Public Sub TubGraphUpdate()
        TubGraph.Size = New System.Drawing.Size(136, 120 * Val(Tub.Text) / N)
        TubGraph.Location = New System.Drawing.Point(235, 420 - 120 * Val(Tub.Text) / N)
        TubAGraph.Size = New System.Drawing.Size(40, 120 * Val(DropA.Text) / N)
        TubAGraph.Location = New System.Drawing.Point(55, 420 - 120 * Val(DropA.Text) / N)
        TubBGraph.Size = New System.Drawing.Size(54, 120 * Val(DropB.Text) / N)
        TubBGraph.Location = New System.Drawing.Point(138, 420 - 120 * Val(DropB.Text) / N)
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ver As System.Version
        ver = New System.Version(Application.ProductVersion)
        Version.Text = "Version: " & ver.ToString()
        ' Ticks per second derived from the timer period; a 100 ms timer gives 10.
        Interval = 1000 / Timer.Interval
        Randomize()
        ' Must precede ResetAll, which hides the pictures created here.
        CreateWater()
        ResetAll()
        TubGraphUpdate()
    End Sub

    ''' <summary>
    ''' The button label is the only state: Start enables the timer and Pause disables it.
    ''' </summary>
    Private Sub StartButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButton.Click
        If StartButton.Text = "Start" Then
            Timer.Enabled = True
            StartButton.Text = "Pause"
        ElseIf StartButton.Text = "Pause" Then
            Timer.Enabled = False
            StartButton.Text = "Start"
        End If
    End Sub

    ''' <summary>
    ''' Returns to the opening state: the timer stops and the queues and counters are cleared. The
    ''' tub holds 26 A and 13 B drops (52 units), rates and sliders are reset, the label shows Auto
    ''' with the slider enabled, and every belt picture is hidden.
    ''' </summary>
    Public Sub ResetAll()
        Dim i As Integer
        Timer.Enabled = False
        StartButton.Text = "Start"
        ' Drops still on the belts belong to the old game.
        qComeA.Clear()
        qComeB.Clear()
        qInA.Clear()
        qInB.Clear()
        qOutA.Clear()
        qOutB.Clear()
        qDropA.Clear()
        qDropB.Clear()
        InA.Text = 0
        InB.Text = 0
        OutA.Text = 0
        OutB.Text = 0
        DropA.Text = 0
        DropB.Text = 0
        BlockA.Text = 0
        BlockB.Text = 0
        AcceptedA.Text = 0
        AcceptedB.Text = 0
        TotalEvent.Text = 0
        TimeCount.Text = 0
        TubA.Text = 26
        TubB.Text = 13
        Tub.Text = Val(TubA.Text) + Val(TubB.Text) * 2
        Threshold.Text = N

        InASpeedDis.Text = "2.50"
        InBSpeedDis.Text = "2.50"
        OutASpeedDis.Text = "0.125"
        OutBSpeedDis.Text = "0.125"
        ' Through the scroll formulas, value 2500 would map to 2.501 and 0.12505. The labels are
        ' set to rounded values directly, and the rates are read from the labels.
        InASpeed.Value = 2500
        InBSpeed.Value = 2500
        OutASpeed.Value = 2500
        OutBSpeed.Value = 2500
        Lambda1 = Val(InASpeedDis.Text)
        Lambda2 = Val(InBSpeedDis.Text)
        h1 = Lambda1 / 24
        h2 = Lambda2 / 24
        Mu1_N = Val(OutASpeedDis.Text)
        Mu2_N = Val(OutBSpeedDis.Text)

        AutoButton.Text = "Auto"
        ThresholdControl.Enabled = True

        Danger.Text = "! ! DANGER ! !"
        Danger.Visible = False

        ' These hiding loops follow CreateWater's grouping, including its shared loops for belts
        ' with equal slot counts.
        For i = 1 To WaterDropAmax
            WaterDropA(i).Visible = False
        Next

        For i = 1 To WaterComeAmax
            WaterComeA(i).Visible = False
            WaterOutA(i).Visible = False
            WaterDropB(i).Visible = False
        Next

        For i = 1 To WaterInAmax
            WaterInA(i).Visible = False
        Next

        For i = 1 To WaterComeBmax
            WaterComeB(i).Visible = False
            WaterOutB(i).Visible = False
        Next

        For i = 1 To WaterInBmax
            WaterInB(i).Visible = False
        Next

        TubGraph.Size = New System.Drawing.Size(136, 120 * Val(Tub.Text) / N)
        TubGraph.Location = New System.Drawing.Point(235, 420 - 120 * Val(Tub.Text) / N)
        TubAGraph.Size = New System.Drawing.Size(100, 0)
        TubBGraph.Size = New System.Drawing.Size(100, 0)

        ' Threshold 20 and slider value 800 agree with ThresholdControl_Scroll's mapping; the line
        ' goes to y = 420 - 24 = 396.
        Threshold.Text = 20
        ThresholdControl.Value = 800
        Dim drawLocation As System.Drawing.Point
        drawLocation = ThresholdLine.Location
        drawLocation.Y = 420 - 120 * Val(Threshold.Text) / N
        ThresholdLine.Location = drawLocation

    End Sub

    Private Sub ResetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        ResetAll()
    End Sub

    ''' <summary>
    ''' End stops the application at once, without the normal form closing sequence.
    ''' </summary>
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        End
    End Sub


    ''' <summary>
    ''' Slider value v maps to an arrival rate of (5001 - v) / 1000, so higher values mean slower
    ''' arrivals; 2500 gives 2.501. h1 follows as one 24th of the rate. GenThreshold is not rerun
    ''' here.
    ''' </summary>
    Private Sub InASpeed_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles InASpeed.Scroll
        InASpeedDis.Text = (5001 - InASpeed.Value) / 1000
        Lambda1 = Val(InASpeedDis.Text)
        h1 = Lambda1 / 24
    End Sub

    Private Sub InBSpeed_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles InBSpeed.Scroll
        InBSpeedDis.Text = (5001 - InBSpeed.Value) / 1000
        Lambda2 = Val(InBSpeedDis.Text)
        h2 = Lambda2 / 24
    End Sub

    ''' <summary>
    ''' The service rate is (5001 - v) / 20000, so 2500 gives 0.12505.
    ''' </summary>
    Private Sub OutASpeed_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles OutASpeed.Scroll
        OutASpeedDis.Text = (5001 - OutASpeed.Value) / 20000
        Mu1_N = Val(OutASpeedDis.Text)
    End Sub

    Private Sub OutBSpeed_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles OutBSpeed.Scroll
        OutBSpeedDis.Text = (5001 - OutBSpeed.Value) / 20000
        Mu2_N = Val(OutBSpeedDis.Text)
    End Sub

    Private Sub OBLELIN_Logo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OBLELIN_Logo.Click
        ' Closing the box with its title bar's close disposes it; Close hides it.
        If AboutBox.IsDisposed Then
            AboutBox = New About
        End If
        AboutBox.Show()
    End Sub

    ''' <summary>
    ''' The label Auto means the slider sets the threshold. Clicking switches to the computed
    ''' threshold, disables the slider and runs GenThreshold once, after which Timer_Tick keeps
    ''' recomputing it. Clicking again hands control back to the slider at the current threshold.
    ''' </summary>
    Private Sub AutoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoButton.Click
        If AutoButton.Text = "Auto" Then
            AutoButton.Text = "Manual"
            ThresholdControl.Enabled = False
            GenThreshold()
        ElseIf AutoButton.Text = "Manual" Then
            AutoButton.Text = "Auto"
            ThresholdControl.Enabled = True
        End If
    End Sub

End Class
