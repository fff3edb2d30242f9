' Stands in for the missing native layered-elastic routine WES5FRONT of EVERSERS.DLL. Written from the
' caller's contract (MechanisticDesign.LayeredElasticRun.vb, WesleaCalcRLC; shared/wes5front.md), not from the
' original: multilayer linear-elastic response of fully bonded layers on a half-space under uniform
' circular loads, superposed at the evaluation point.
'
' Method. For one load the problem is axisymmetric. A surface traction sz = -J0(m r) gives, in every
' layer, displacements u_r = U(z) J1(m r), u_z = W(z) J0(m r) whose amplitudes solve the Navier equations
' with the four exponentials exp(-m z), m z exp(-m z), exp(m z), m z exp(m z). The decaying pair is
' referred to the top of its layer and the growing pair to the bottom, so every factor stays <= 1 and
' thick layers or large m cannot overflow. Traction-free shear and unit pressure at the surface plus
' continuity of sz, trz, u_r, u_z at every bonded interface give 4 nl - 2 equations per m. A uniform
' pressure p on radius a is p a J1(m a) / m in Hankel space, so each response is
'     Q(r, z) = p a Integral(0..inf) q(m, z) J1(m a) Jk(m r) dm
' which is summed by Gauss-Legendre over subintervals of m (one m grid shared by all loads). Cylindrical
' results of each load are turned to global x, y and superposed. US customary units: psi, inches; output
' displacements in mils, strains in microstrain, tension positive, uz positive downward.

Public Module Eversers

    Private Const NGauss As Integer = 10        ' Gauss-Legendre points per subinterval
    Private Const MaxIntervals As Integer = 4000 ' bound for points at (or very near) the surface
    Private Const DecayLimit As Double = 30.0   ' integrate until exp(-m z) has fallen to exp(-30)
    Private ReadOnly GaussX(NGauss - 1) As Double
    Private ReadOnly GaussW(NGauss - 1) As Double

    Sub New()
        ' Legendre nodes and weights on [-1, 1] by Newton iteration on P_n.
        For i As Integer = 0 To NGauss - 1
            Dim x As Double = Math.Cos(Math.PI * (i + 0.75) / (NGauss + 0.5))
            Dim dp As Double = 0
            For iter As Integer = 1 To 100
                Dim p0 As Double = 1, p1 As Double = x
                For k As Integer = 2 To NGauss
                    Dim p2 As Double = ((2 * k - 1) * x * p1 - (k - 1) * p0) / k
                    p0 = p1 : p1 = p2
                Next
                dp = NGauss * (x * p1 - p0) / (x * x - 1)
                Dim dx As Double = p1 / dp
                x -= dx
                If Math.Abs(dx) < 1.0E-15 Then Exit For
            Next
            GaussX(i) = x
            GaussW(i) = 2 / ((1 - x * x) * dp * dp)
        Next
    End Sub

    ''' <summary>
    ''' Layered elastic response at ne points (the program passes one). Arrays are read from index 1 as
    ''' the caller fills them; only re(j, 1..18) is written. intUnit is ignored: input is always psi/inch.
    ''' re(j, ·): sxx syy szz tyz txz txy | s1 s2 s3 | e1 e2 e3 | ux uy uz | exx eyy ezz.
    ''' </summary>
    Public Sub WES5FRONT(ByRef intUnit As Integer, ByRef nl As Integer, el() As Single, vl() As Single,
                         hl() As Single, ByRef np As Integer, xp() As Single, yp() As Single,
                         rp() As Single, pp() As Single, ByRef ne As Integer, le() As Single,
                         xe() As Single, ye() As Single, ze() As Single, re(,) As Single)
        Dim n As Integer = nl
        For j As Integer = 1 To Math.Min(ne, re.GetUpperBound(0))
            Dim res(17) As Double
            If n >= 1 Then res = PointResponse(n, el, vl, hl, np, xp, yp, rp, pp,
                                               CInt(le(j)), xe(j), ye(j), ze(j))
            For k As Integer = 0 To 17
                re(j, k + 1) = CSng(res(k))
            Next
        Next
    End Sub

    ' Response at one point; layer (1-based, clamped to 1..n) picks the layer whose solution is used.
    Private Function PointResponse(n As Integer, el() As Single, vl() As Single, hl() As Single,
                                   np As Integer, xp() As Single, yp() As Single, rp() As Single,
                                   pp() As Single, layer As Integer, px As Double, py As Double,
                                   pz As Double) As Double()
        Dim res(17) As Double
        ' Layer data, 0-based; top/bottom depths, the last layer is the half-space below top(n-1).
        Dim E(n - 1), nu(n - 1), top(n - 1), bot(n - 1) As Double
        Dim depth As Double = 0
        For i As Integer = 0 To n - 1
            E(i) = el(i + 1)
            If Not (E(i) > 0) Then Return res
            nu(i) = Math.Max(-0.99, Math.Min(0.5, CDbl(vl(i + 1)))) ' nu = 0.5 is exact in this form
            top(i) = depth
            If i < n - 1 Then depth += Math.Max(0.0, CDbl(hl(i + 1)))
            bot(i) = depth
        Next
        Dim L As Integer = Math.Max(0, Math.Min(n - 1, layer - 1))
        Dim Gpt As Double = E(L) / (2 * (1 + nu(L)))

        ' Loads relative to the point: distance and direction cosines of the radial axis.
        Dim r(np), c(np), s(np), fac(np), rad(np) As Double
        Dim aMax As Double = 0, rMax As Double = 0
        For k As Integer = 1 To np
            Dim dx As Double = px - xp(k), dy As Double = py - yp(k)
            r(k) = Math.Sqrt(dx * dx + dy * dy)
            If r(k) > 1.0E-9 Then c(k) = dx / r(k) : s(k) = dy / r(k) Else c(k) = 1 : s(k) = 0
            rad(k) = rp(k)
            fac(k) = If(rad(k) > 0, CDbl(pp(k)) * rad(k), 0)
            If fac(k) <> 0 Then aMax = Math.Max(aMax, rad(k)) : rMax = Math.Max(rMax, r(k))
        Next
        If aMax = 0 Then Return res

        ' m grid: at most one period of the fastest oscillation J1(m a) J(m r) per subinterval, finer where
        ' exp(-m z) decays. Towards m = 0 the widths shrink geometrically (m/3) down to mStart, well below
        ' 1/ell, ell = depth scale stretched by the stiffness contrast (a stiff plate on a soft half-space
        ' spreads the load over about h (E1/En)^(1/3)); [0, mStart] is the first subinterval.
        Dim z As Double = Math.Max(pz, 0)
        Dim hOsc As Double = 2 * Math.PI / (aMax + rMax)
        Dim hDecay As Double = If(z > 0, 4 / z, Double.MaxValue)
        Dim eMax As Double = 0
        For i As Integer = 0 To n - 1
            eMax = Math.Max(eMax, E(i))
        Next
        Dim ell As Double = Math.Max(Math.Max(top(n - 1), z), aMax) *
                            Math.Max(1, Math.Pow(eMax / E(n - 1), 1 / 3.0))
        Dim mStart As Double = Math.Min(0.05 / ell, hOsc)

        Dim acc(np, 5) As Double   ' per load: szz, srr, stt, trz, uz, ur
        Dim ker(5) As Double       ' kernel at the point: Ur, Wz, Sz, T, R0, Lt
        Dim work As New KernelWork(n)
        Dim m0 As Double = 0
        For it As Integer = 1 To MaxIntervals
            Dim h As Double = If(m0 = 0, mStart, Math.Min(Math.Min(hOsc, hDecay), m0 / 3))
            For g As Integer = 0 To NGauss - 1
                Dim m As Double = m0 + 0.5 * h * (1 + GaussX(g))
                Dim wt As Double = 0.5 * h * GaussW(g)
                Kernel(m, n, nu, E, top, bot, L, pz, work, ker)
                Dim dsp As Double = 1 / (2 * Gpt * m)
                For k As Integer = 1 To np
                    If fac(k) = 0 Then Continue For
                    Dim f As Double = wt * fac(k) * BesselJ1(m * rad(k))
                    Dim x As Double = m * r(k)
                    Dim j0 As Double = BesselJ0(x), j1 As Double = BesselJ1(x)
                    Dim j1x As Double = If(x < 1.0E-6, 0.5, j1 / x)
                    acc(k, 0) += f * ker(2) * j0
                    acc(k, 1) += f * (ker(4) * j0 - ker(0) * j1x)
                    acc(k, 2) += f * (ker(5) * j0 + ker(0) * j1x)
                    acc(k, 3) += f * ker(3) * j1
                    acc(k, 4) += f * ker(1) * dsp * j0
                    acc(k, 5) += f * ker(0) * dsp * j1
                Next
            Next
            m0 += h
            If m0 * z >= DecayLimit Then Exit For
        Next

        ' Superpose in global axes: sxx = srr cos^2 + stt sin^2 etc.
        Dim sxx, syy, szz, tyz, txz, txy, ux, uy, uz As Double
        For k As Integer = 1 To np
            Dim cc As Double = c(k) * c(k), ss As Double = s(k) * s(k), cs As Double = c(k) * s(k)
            szz += acc(k, 0)
            sxx += acc(k, 1) * cc + acc(k, 2) * ss
            syy += acc(k, 1) * ss + acc(k, 2) * cc
            txy += (acc(k, 1) - acc(k, 2)) * cs
            txz += acc(k, 3) * c(k)
            tyz += acc(k, 3) * s(k)
            uz += acc(k, 4)
            ux += acc(k, 5) * c(k)
            uy += acc(k, 5) * s(k)
        Next

        ' Strains by Hooke's law in layer L; principal strains share the principal stress axes.
        Dim Ept As Double = E(L), v As Double = nu(L)
        Dim pr() As Double = Principal(sxx, syy, szz, tyz, txz, txy)
        Dim I1 As Double = sxx + syy + szz
        res(0) = sxx : res(1) = syy : res(2) = szz : res(3) = tyz : res(4) = txz : res(5) = txy
        For i As Integer = 0 To 2
            res(6 + i) = pr(i)
            res(9 + i) = 1000000.0 * ((1 + v) * pr(i) - v * I1) / Ept  ' same order as the stresses
        Next
        res(12) = 1000 * ux : res(13) = 1000 * uy : res(14) = 1000 * uz
        res(15) = 1000000.0 * (sxx - v * (syy + szz)) / Ept
        res(16) = 1000000.0 * (syy - v * (sxx + szz)) / Ept
        res(17) = 1000000.0 * (szz - v * (sxx + syy)) / Ept
        Return res
    End Function

    ' Scratch space for one m: system matrix, right-hand side and basis states.
    Private NotInheritable Class KernelWork
        Public ReadOnly A(,) As Double
        Public ReadOnly X() As Double
        Public ReadOnly S1(5, 3) As Double
        Public ReadOnly S2(5, 3) As Double
        Public ReadOnly Size As Integer
        Public Sub New(n As Integer)
            Size = 4 * (n - 1) + 2
            ReDim A(Size - 1, Size)
            ReDim X(Size - 1)
        End Sub
    End Class

    ' Basis states of one layer at a point, with zeta = m (z - top) and eta = m (z - bottom).
    ' Columns: A, B (decaying from the top), C, D (decaying from the bottom). Rows, per unit amplitude:
    '   0 Ur = 2 G m u_r / J1     1 Wz = 2 G m u_z / J0     2 Sz = szz / J0     3 T = trz / J1
    '   4 R0, 5 Lt: srr = R0 J0 - Ur J1(mr)/(mr), stt = Lt J0 + Ur J1(mr)/(mr)
    ' From u_r = (A + B zeta) e^-zeta + (C + D eta) e^eta and u_z = ((3-4nu) B + A + B zeta) e^-zeta
    ' + ((3-4nu) D - C - D eta) e^eta (times 1/(2 G m)), the solutions of the Navier equations.
    ' lambda * div u = 2 nu (D e^eta - B e^-zeta) is finite at nu = 0.5.
    Private Sub Basis(v As Double, zeta As Double, eta As Double, S(,) As Double)
        Dim e1 As Double = Math.Exp(-Math.Max(zeta, -700))
        Dim e2 As Double = Math.Exp(Math.Min(eta, 700))
        Dim k34 As Double = 3 - 4 * v
        S(0, 0) = e1 : S(1, 0) = e1 : S(2, 0) = -e1 : S(3, 0) = -e1 : S(4, 0) = e1 : S(5, 0) = 0
        S(0, 1) = zeta * e1 : S(1, 1) = (k34 + zeta) * e1 : S(2, 1) = -(2 - 2 * v + zeta) * e1
        S(3, 1) = -(1 - 2 * v + zeta) * e1 : S(4, 1) = (zeta - 2 * v) * e1 : S(5, 1) = -2 * v * e1
        S(0, 2) = e2 : S(1, 2) = -e2 : S(2, 2) = -e2 : S(3, 2) = e2 : S(4, 2) = e2 : S(5, 2) = 0
        S(0, 3) = eta * e2 : S(1, 3) = (k34 - eta) * e2 : S(2, 3) = (2 - 2 * v - eta) * e2
        S(3, 3) = (eta - (1 - 2 * v)) * e2 : S(4, 3) = (eta + 2 * v) * e2 : S(5, 3) = 2 * v * e2
    End Sub

    ' Solves the layer system for wave number m and returns, in ker, the six kernel values of layer L
    ' at depth z (Ur, Wz, Sz, T, R0, Lt; see Basis) for a surface traction szz = -J0(m r).
    Private Sub Kernel(m As Double, n As Integer, nu() As Double, E() As Double, top() As Double,
                       bot() As Double, L As Integer, z As Double, w As KernelWork, ker() As Double)
        Dim A(,) As Double = w.A, N_ As Integer = w.Size
        Array.Clear(A, 0, A.Length)
        ' Surface: szz = -1, trz = 0.
        Basis(nu(0), 0, -m * (bot(0) - top(0)), w.S1)
        Dim nf As Integer = If(n > 1, 4, 2)
        For f As Integer = 0 To nf - 1
            A(0, f) = w.S1(2, f) : A(1, f) = w.S1(3, f)
        Next
        A(0, N_) = -1
        ' Bonded interfaces: szz, trz, u_r, u_z continuous; displacement rows scaled by g = sqrt(Gi/Gj).
        For i As Integer = 0 To n - 2
            Dim row As Integer = 2 + 4 * i, ci As Integer = 4 * i, cj As Integer = 4 * i + 4
            Basis(nu(i), m * (bot(i) - top(i)), 0, w.S1)
            Basis(nu(i + 1), 0, -m * (bot(i + 1) - top(i + 1)), w.S2)
            Dim g As Double = Math.Sqrt(E(i) * (1 + nu(i + 1)) / (E(i + 1) * (1 + nu(i))))
            Dim nj As Integer = If(i + 1 < n - 1, 4, 2)
            For f As Integer = 0 To 3
                A(row, ci + f) = w.S1(2, f) : A(row + 1, ci + f) = w.S1(3, f)
                A(row + 2, ci + f) = w.S1(0, f) / g : A(row + 3, ci + f) = w.S1(1, f) / g
            Next
            For f As Integer = 0 To nj - 1
                A(row, cj + f) = -w.S2(2, f) : A(row + 1, cj + f) = -w.S2(3, f)
                A(row + 2, cj + f) = -w.S2(0, f) * g : A(row + 3, cj + f) = -w.S2(1, f) * g
            Next
        Next
        ' Gaussian elimination with partial pivoting.
        For col As Integer = 0 To N_ - 1
            Dim piv As Integer = col
            For rr As Integer = col + 1 To N_ - 1
                If Math.Abs(A(rr, col)) > Math.Abs(A(piv, col)) Then piv = rr
            Next
            If piv <> col Then
                For cc As Integer = col To N_
                    Dim t As Double = A(col, cc) : A(col, cc) = A(piv, cc) : A(piv, cc) = t
                Next
            End If
            Dim d As Double = A(col, col)
            If d = 0 Then Continue For
            For rr As Integer = col + 1 To N_ - 1
                Dim q As Double = A(rr, col) / d
                If q = 0 Then Continue For
                For cc As Integer = col + 1 To N_
                    A(rr, cc) -= q * A(col, cc)
                Next
            Next
        Next
        Dim X() As Double = w.X
        For rr As Integer = N_ - 1 To 0 Step -1
            Dim sum As Double = A(rr, N_)
            For cc As Integer = rr + 1 To N_ - 1
                sum -= A(rr, cc) * X(cc)
            Next
            X(rr) = If(A(rr, rr) = 0, 0, sum / A(rr, rr))
        Next
        ' Kernel values of layer L at the point.
        Dim hasUp As Boolean = L < n - 1
        Basis(nu(L), m * (z - top(L)), If(hasUp, m * (z - bot(L)), 0), w.S1)
        For q As Integer = 0 To 5
            Dim sum As Double = 0
            For f As Integer = 0 To If(hasUp, 3, 1)
                sum += w.S1(q, f) * X(4 * L + f)
            Next
            ker(q) = sum
        Next
    End Sub

    ' Principal values of the symmetric stress tensor, s1 >= s2 >= s3 (trigonometric cubic solution).
    Private Function Principal(sxx As Double, syy As Double, szz As Double, tyz As Double,
                               txz As Double, txy As Double) As Double()
        Dim q As Double = (sxx + syy + szz) / 3
        Dim off As Double = txy * txy + txz * txz + tyz * tyz
        Dim p2 As Double = (sxx - q) ^ 2 + (syy - q) ^ 2 + (szz - q) ^ 2 + 2 * off
        Dim p As Double = Math.Sqrt(p2 / 6)
        If p < 1.0E-12 * (Math.Abs(q) + 1.0E-30) OrElse p = 0 Then Return New Double() {q, q, q}
        Dim a As Double = (sxx - q) / p, b As Double = (syy - q) / p, cz As Double = (szz - q) / p
        Dim d As Double = txy / p, e As Double = txz / p, f As Double = tyz / p
        Dim det As Double = a * (b * cz - f * f) - d * (d * cz - f * e) + e * (d * f - b * e)
        Dim phi As Double = Math.Acos(Math.Max(-1, Math.Min(1, det / 2))) / 3
        Dim s1 As Double = q + 2 * p * Math.Cos(phi)
        Dim s3 As Double = q + 2 * p * Math.Cos(phi + 2 * Math.PI / 3)
        Return New Double() {s1, 3 * q - s1 - s3, s3}
    End Function

    ' Bessel functions J0, J1 for x >= 0: polynomial fits for x <= 3 and amplitude/phase fits beyond
    ' (Abramowitz & Stegun 9.4.1-9.4.6, absolute error below 1e-7).
    Private Function BesselJ0(x As Double) As Double
        If x <= 3 Then
            Dim y As Double = (x / 3) * (x / 3)
            Return 1 + y * (-2.2499997 + y * (1.2656208 + y * (-0.3163866 + y * (0.0444479 +
                   y * (-0.0039444 + y * 0.00021)))))
        End If
        Dim t As Double = 3 / x
        Dim f0 As Double = 0.79788456 + t * (-0.00000077 + t * (-0.0055274 + t * (-0.00009512 +
                           t * (0.00137237 + t * (-0.00072805 + t * 0.00014476)))))
        Dim th As Double = x - 0.78539816 + t * (-0.04166397 + t * (-0.00003954 + t * (0.00262573 +
                           t * (-0.00054125 + t * (-0.00029333 + t * 0.00013558)))))
        Return f0 * Math.Cos(th) / Math.Sqrt(x)
    End Function

    Private Function BesselJ1(x As Double) As Double
        If x <= 3 Then
            Dim y As Double = (x / 3) * (x / 3)
            Return x * (0.5 + y * (-0.56249985 + y * (0.21093573 + y * (-0.03954289 + y * (0.00443319 +
                   y * (-0.00031761 + y * 0.00001109))))))
        End If
        Dim t As Double = 3 / x
        Dim f1 As Double = 0.79788456 + t * (0.00000156 + t * (0.01659667 + t * (0.00017105 +
                           t * (-0.00249511 + t * (0.00113653 - t * 0.00020033)))))
        Dim th As Double = x - 2.35619449 + t * (0.12499612 + t * (0.0000565 + t * (-0.00637879 +
                           t * (0.00074348 + t * (0.00079824 - t * 0.00029166)))))
        Return f1 * Math.Cos(th) / Math.Sqrt(x)
    End Function

End Module
