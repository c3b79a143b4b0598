' Stand-in for the outside programs that Wsems runs and that can't be had here: the solvers wsf.exe,
' wsr.exe and wsb.exe, the structure preview ems.exe and the AFM converter afm.exe. It is not a
' solver. This one program is copied under the five names and takes its job from its own file name.
' It reads the input that Wsems wrote into its folder (wsf.dat / wsr.dat / wsb.dat, ems: wsems.dat
' and sub.dat, afm: afm.dat) and writes .out grids in Wscnt's format (header "nx ny wx wy am tmin",
' ny rows of nx integers, value = (C + tmin) * 10^am, frames stacked, last line "c"), computed by a
' plain model: material numbers from the layers (B rows, thickness tk) and their shapes (F rows,
' restricted by L rows, sub.dat blocks), and a standing-wave intensity of a plane wave of
' wavelength Lam sent up the z axis through each column (Fresnel steps between indices, decay by the
' extinction coefficient). The solvers end by starting wscnt.exe with the mode arguments they got.
Imports System.IO
Imports System.Text
Imports System.Globalization

Module Solver
    Dim dir As String, enc As Encoding = Encoding.GetEncoding("shift_jis")
    Dim ci As CultureInfo = CultureInfo.InvariantCulture
    Dim wdx, wdy, dxy, dz, lam, stx, sty, csx, csy, sumR, sumA, sumT As Double
    Dim mats As New Dictionary(Of Integer, Double()) 'km -> n, k (0 = vacuum)
    Dim fRows As New Dictionary(Of Integer, String), lRows As New Dictionary(Of Integer, String)
    Dim bRows As New List(Of String), blocks As New Dictionary(Of Integer, List(Of Double()))
    Dim nx, ny, nz As Integer, zb As New List(Of Double), zc As New List(Of Double), th As New List(Of Double)
    Dim cm As New List(Of Integer) 'middle cell of each layer

    Function Main(args() As String) As Integer
        Dim t0 = DateTime.Now
        Dim exe = Reflection.Assembly.GetEntryAssembly().Location
        dir = Path.GetDirectoryName(exe)
        Dim name = Path.GetFileNameWithoutExtension(exe).ToLower()
        If name = "afm" Then
            Afm()
        Else
            Run(name)
            ' The results open in Wscnt's mode for this solver: <mode> <frame 0> <step> <kuse>.
            If name <> "ems" And args.Length > 0 And File.Exists(Path.Combine(dir, "wscnt.exe")) Then
                Dim ps As New ProcessStartInfo(Path.Combine(dir, "wscnt.exe"), args(0) & " 0 " & String.Join(" ", args.Skip(1)))
                ps.UseShellExecute = False : ps.WorkingDirectory = dir
                Process.Start(ps)
            End If
        End If
        ' Wsems looks the process up by its id right after Shell, so stay up for 1.5 s.
        Dim rest = 1500 - (DateTime.Now - t0).TotalMilliseconds
        If rest > 0 Then Threading.Thread.Sleep(CInt(rest))
        Return 0
    End Function

    Function Nums(s As String) As Double()
        Return s.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(w) Val(w)).ToArray()
    End Function

    Function Fd(r As String, st As Integer, ln As Integer) As Double 'field at 0-based column st
        Return If(r.Length > st, Val(Mid(r, st + 1, ln)), 0)
    End Function

    ' Reads the parameter lines (after their "*" headers) and the M/L/F/B blocks of a .dat file.
    Sub Load(fn As String)
        Dim sec = "", blk = -1 'blk: the M, L, F, B blocks follow the stx line in this order
        For Each s In File.ReadAllLines(Path.Combine(dir, fn), enc)
            If s.StartsWith("*") Then
                If blk >= 0 Or sec.Contains("stx(um)") Then blk += 1
                sec = s : Continue For
            End If
            If s.Trim() = "" Or s.StartsWith("c") Then Continue For
            Dim v = Nums(s)
            If sec.Contains("wdx(um)") Then
                wdx = v(0) : wdy = v(1) : dxy = v(2) : dz = v(3)
            ElseIf sec.Contains("Lam(um)") Then
                lam = v(0)
            ElseIf sec.Contains("stx(um)") Then
                stx = v(0) : sty = v(1) : csx = v(2) : csy = v(3)
            ElseIf blk = 0 Then
                mats(CInt(Fd(s, 0, 4))) = {If(Fd(s, 20, 10) > 0, Fd(s, 20, 10), 1.0), Fd(s, 40, 10)}
            ElseIf blk = 1 Then
                lRows(CInt(Fd(s, 0, 4))) = s
            ElseIf blk = 2 Then
                fRows(CInt(Fd(s, 0, 4))) = s
            ElseIf blk = 3 Then
                bRows.Add(s)
            End If
        Next
        ' sub.dat blocks: a header row has a label in columns 0-4 ("P 007", "A   7"), rows after it
        ' start with five spaces. P rows are four corners x1 y1 .. x4 y4; an A block (afm.exe) has
        ' nx ny dx dy dz in its header and rows of heights.
        Dim sf = Path.Combine(dir, "sub.dat"), cur As List(Of Double()) = Nothing
        If File.Exists(sf) Then
            For Each s In File.ReadAllLines(sf, enc)
                If s.Trim() = "" Then Continue For
                If Left(s, 5) <> "     " Then cur = New List(Of Double()) : blocks(CInt(Fd(s, 1, 4)) * If(s.StartsWith("A"), -1, 1)) = cur
                If cur IsNot Nothing Then cur.Add(Nums(Mid(s, 6)))
            Next
        End If
        If wdx <= 0 Then wdx = wdy
        If wdy <= 0 Then wdy = wdx
        If dxy <= 0 Then dxy = Math.Max(wdx, wdy) / 50
        nx = Math.Max(2, CInt(wdx / dxy)) : ny = Math.Max(2, CInt(wdy / dxy))
        Dim z = 0.0
        For Each b In bRows 'layers from -z to +z, cells of about dz
            Dim tk = Fd(b, 16, 9), n = Math.Max(1, If(dz > 0, CInt(tk / dz), 1))
            zb.Add(z) : cm.Add(zc.Count + n \ 2)
            For k = 0 To n - 1
                zc.Add(z + (k + 0.5) * tk / n) : th.Add(tk / n)
            Next
            z += tk
        Next
        zb.Add(z) : nz = zc.Count
    End Sub

    ' Is (x, y), at height zr in its layer, inside the shape of an F or L row (kd 14-16, kt 17-21,
    ' ps 22-29, then px py wx wy sx sy xp xq in 10-wide fields)? kt < 0 or kd < 0 reverse it.
    Function Inside(r As String, x As Double, y As Double, zr As Double, none As Boolean) As Boolean
        Dim kd = CInt(Fd(r, 14, 3)), kt = CInt(Fd(r, 17, 5)), a = Fd(r, 22, 8) * Math.PI / 180
        Dim f(7) As Double
        For i = 0 To 7 : f(i) = Fd(r, 30 + 10 * i, 10) : Next
        If kt = 0 Then Return none
        Dim u = x * Math.Cos(a) + y * Math.Sin(a) - f(4), v = -x * Math.Sin(a) + y * Math.Cos(a) - f(5)
        If f(0) > 0 Then u -= f(0) * Math.Round(u / f(0))
        If f(1) > 0 Then v -= f(1) * Math.Round(v / f(1))
        Dim t = Math.Abs(kt), hit As Boolean, s As Double
        If kd <> 0 Then
            hit = InBlock(t, u, v, zr)
        ElseIf t = 1 Then
            hit = Math.Abs(u) <= f(2) / 2 And Math.Abs(v) <= f(3) / 2
        ElseIf t < 10 Then 'the other outlines are taken as ellipses of width wx, wy
            hit = (2 * u / f(2)) ^ 2 + (2 * v / f(3)) ^ 2 <= 1
        Else 'lattices: period wx (angle wy for kt=10), duty xp, offset xq
            s = If(t = 10, (u * Math.Cos(f(3) * Math.PI / 180) + v * Math.Sin(f(3) * Math.PI / 180)) / f(2), Math.Sqrt((u / f(2)) ^ 2 + (v / f(3)) ^ 2))
            hit = s - f(7) - Math.Floor(s - f(7)) < f(6)
        End If
        Return hit Xor (kt < 0 Or kd < 0)
    End Function

    Function InBlock(t As Integer, u As Double, v As Double, zr As Double) As Boolean
        If blocks.ContainsKey(-t) Then
            Dim b = blocks(-t), h = b(0)
            Dim i = CInt(u / h(2) + (h(0) - 1) / 2), j = CInt((h(1) - 1) / 2 - v / h(3)) 'first row at +y
            Return i >= 0 And j >= 0 And j < b.Count - 1 AndAlso i < b(j + 1).Length AndAlso zr < b(j + 1)(i)
        End If
        If Not blocks.ContainsKey(t) Then Return False
        For Each p In blocks(t) 'even-odd test of the row's polygon
            Dim c = False, m = p.Length \ 2
            For k = 0 To m - 1
                Dim l = (k + m - 1) Mod m
                If (p(2 * k + 1) > v) <> (p(2 * l + 1) > v) AndAlso u < (p(2 * l) - p(2 * k)) * (v - p(2 * k + 1)) / (p(2 * l + 1) - p(2 * k + 1)) + p(2 * k) Then c = Not c
            Next
            If c Then Return True
        Next
        Return False
    End Function

    ' Material number at (x, y, z): the layer's km, replaced by the km of each of its F rows (kf from
    ' column 25) whose shape holds the point inside its L restriction (kr).
    Function Mat(x As Double, y As Double, z As Double) As Integer
        x -= stx : y -= sty
        Dim i = 0
        Do While i < bRows.Count - 1 AndAlso z >= zb(i + 1) : i += 1 : Loop
        Dim b = bRows(i), m = CInt(Fd(b, 8, 4)), c = 25
        Do While Fd(b, c, 5) > 0
            Dim kf = CInt(Fd(b, c, 5)) : c += 5
            If Not fRows.ContainsKey(kf) Then Continue Do
            Dim r = fRows(kf), kr = CInt(Fd(r, 9, 5))
            If Inside(r, x, y, z - zb(i), False) AndAlso (Not lRows.ContainsKey(kr) OrElse Inside(lRows(kr), x, y, z - zb(i), True)) Then m = CInt(Fd(r, 5, 4))
        Loop
        Return m
    End Function

    ' One column at (x, y): per cell 0 km, 1 n, 2 intensity n|E|^2, 3 absorption, 4/5 Re/Im E, 6 k.
    Function Col(x As Double, y As Double) As Double(,)
        Dim c(nz - 1, 6) As Double, amp(nz - 1), ph(nz - 1) As Double, P = 1.0, phi = 0.0, r As Double
        For k = 0 To nz - 1
            Dim m = Mat(x, y, zc(k))
            c(k, 0) = m : c(k, 1) = 1 : c(k, 6) = 0
            If mats.ContainsKey(m) Then c(k, 1) = mats(m)(0) : c(k, 6) = mats(m)(1)
            If lam <= 0 Then Continue For
            If k > 0 Then r = (c(k - 1, 1) - c(k, 1)) / (c(k - 1, 1) + c(k, 1)) : sumR += P * r * r : P *= 1 - r * r
            Dim g = Math.Exp(-4 * Math.PI * c(k, 6) * th(k) / lam)
            amp(k) = Math.Sqrt(P * Math.Sqrt(g)) : ph(k) = phi + Math.PI * c(k, 1) * th(k) / lam
            sumA += P * (1 - g) : P *= g : phi += 2 * Math.PI * c(k, 1) * th(k) / lam
        Next
        If lam <= 0 Or nz = 0 Then Return c
        r = (c(nz - 1, 1) - 1) / (c(nz - 1, 1) + 1) : sumR += P * r * r : sumT += P * (1 - r * r)
        Dim pu = phi
        For k = nz - 1 To 0 Step -1 'the wave reflected at the next index step above meets the incident one
            If k < nz - 1 AndAlso c(k + 1, 1) <> c(k, 1) Then r = (c(k, 1) - c(k + 1, 1)) / (c(k, 1) + c(k + 1, 1)) : pu = ph(k) + Math.PI * c(k, 1) * th(k) / lam
            c(k, 4) = amp(k) * (Math.Cos(ph(k)) + r * Math.Cos(2 * pu - ph(k)))
            c(k, 5) = amp(k) * (Math.Sin(ph(k)) + r * Math.Sin(2 * pu - ph(k)))
            c(k, 2) = c(k, 1) * (c(k, 4) ^ 2 + c(k, 5) ^ 2) : c(k, 3) = c(k, 2) * 4 * Math.PI * c(k, 6) / lam
        Next
        Return c
    End Function

    Sub Run(name As String)
        Load(If(name = "ems", "wsems.dat", name & ".dat"))
        Dim q = If(name = "ems", {"m", "n", "k"}, {"m", "i", "a"}), qc = If(name = "ems", {0, 1, 6}, {0, 2, 3})
        Dim nt = If(name = "wsf", 8, 0), pl = {"_xy", "_xz", "_yz"}, out As New Dictionary(Of String, List(Of Double(,)))
        For Each a In q
            For Each p In pl : out(a & p) = New List(Of Double(,)) : Next
        Next
        For Each a In q 'xy: one frame per layer, at its middle cell
            For L = 0 To bRows.Count - 1 : out(a & "_xy").Add(New Double(nx - 1, ny - 1) {}) : Next
            out(a & "_xz").Add(New Double(nx - 1, nz - 1) {}) : out(a & "_yz").Add(New Double(ny - 1, nz - 1) {})
        Next
        Dim afm(nx - 1, ny - 1) As Double, t(1) As List(Of Double(,))
        For i = 0 To 1 : t(i) = New List(Of Double(,)) : Next
        For f = 1 To nt 'wsf: i_xz_t / i_yz_t, instantaneous intensity over half a period (its own period)
            t(0).Add(New Double(nx - 1, nz - 1) {}) : t(1).Add(New Double(ny - 1, nz - 1) {})
        Next
        For i = 0 To nx - 1
            For j = 0 To ny - 1
                Dim c = Col(-wdx / 2 + (i + 0.5) * wdx / nx, -wdy / 2 + (j + 0.5) * wdy / ny)
                For a = 0 To q.Length - 1
                    For L = 0 To bRows.Count - 1 : out(q(a) & "_xy")(L)(i, j) = c(cm(L), qc(a)) : Next
                Next
                For k = 0 To nz - 1 : afm(i, j) += If(c(k, 0) <> 0, th(k), 0) : Next
            Next
        Next
        Dim sR = sumR, sA = sumA, sT = sumT
        For d = 0 To 1 'xz at y = csy, yz at x = csx
            For i = 0 To If(d = 0, nx, ny) - 1
                Dim c = If(d = 0, Col(-wdx / 2 + (i + 0.5) * wdx / nx, csy), Col(csx, -wdy / 2 + (i + 0.5) * wdy / ny))
                For k = 0 To nz - 1
                    For a = 0 To q.Length - 1 : out(q(a) & pl(d + 1))(0)(i, k) = c(k, qc(a)) : Next
                    For f = 0 To nt - 1
                        Dim w = Math.PI * f / nt
                        t(d)(f)(i, k) = 2 * c(k, 1) * (c(k, 4) * Math.Cos(w) + c(k, 5) * Math.Sin(w)) ^ 2
                    Next
                Next
            Next
        Next
        For Each a In q
            Save(a & "_xy.out", out(a & "_xy"), wdx, wdy)
            Save(a & "_xz.out", out(a & "_xz"), wdx, zb(bRows.Count))
            Save(a & "_yz.out", out(a & "_yz"), wdy, zb(bRows.Count))
        Next
        If name = "ems" Then Save("afm_xy.out", New List(Of Double(,)) From {afm}, wdx, wdy) : Return
        If nt > 0 Then Save("i_xz_t.out", t(0), wdx, zb(bRows.Count)) : Save("i_yz_t.out", t(1), wdy, zb(bRows.Count))
        Dim n = nx * ny, s = String.Format(ci, "Transmitted Reflected Absorbed Total{0}{1:0.0000} {2:0.0000} {3:0.0000} {4:0.0000}{0}", vbCrLf, sT / n, sR / n, sA / n, (sT + sR + sA) / n)
        File.WriteAllText(Path.Combine(dir, name & ".out"), s, enc)
        File.WriteAllText(Path.Combine(dir, name & "1.out"), s, enc)
    End Sub

    ' Writes frames (columns, rows from -y / -z) with one power of ten am for all, top row (+y / +z)
    ' first, as Wscnt draws the first row at the top.
    Sub Save(fn As String, fr As List(Of Double(,)), w1 As Double, w2 As Double)
        Dim mx = 0.0, sb As New StringBuilder()
        For Each f In fr
            For Each v In f : mx = Math.Max(mx, Math.Abs(v)) : Next
        Next
        Dim am = If(mx > 0, CInt(Math.Floor(Math.Log10(mx))) - 3, 0)
        For Each f In fr
            sb.AppendLine(String.Format(ci, "{0} {1} {2:0.0###} {3:0.0###} {4} 0", f.GetLength(0), f.GetLength(1), w1, w2, am))
            For j = f.GetLength(1) - 1 To 0 Step -1
                Dim row(f.GetLength(0) - 1) As String
                For i = 0 To row.Length - 1 : row(i) = Math.Round(f(i, j) / 10.0 ^ am).ToString(ci) : Next
                sb.AppendLine(String.Join(" ", row))
            Next
        Next
        sb.AppendLine("c")
        File.WriteAllText(Path.Combine(dir, fn), sb.ToString(), enc)
    End Sub

    ' afm.exe: afm.dat holds an F row (kt = sub.dat block number), a B row (tk = dz) and, after
    ' "** AFM data" and its header, "nx ny dx dy amp ..." and ny rows of nx heights. afm.out: a title
    ' line, then the block header (Wsems puts "A" into its first column) "nx ny dx dy dz", then the
    ' heights above the lowest one, times amp and rounded to steps of dz, in rows that start with
    ' five spaces.
    Sub Afm()
        Dim ln = File.ReadAllLines(Path.Combine(dir, "afm.dat"), enc)
        Dim blk = CInt(Fd(ln(2), 17, 5)), dzA = Fd(ln(4), 16, 9)
        Dim k = Array.FindIndex(ln, Function(s) s.StartsWith("** AFM")) + 2, p = Nums(ln(k))
        Dim h = ln.Skip(k + 1).Take(CInt(p(1))).Select(Function(s) Nums(s)).ToList()
        Dim lo = h.Min(Function(r) If(r.Length > 0, r.Min(), 0))
        Dim sb As New StringBuilder("** afm.out" & vbCrLf & " " & blk.ToString().PadLeft(4))
        For Each v In {p(0), p(1), p(2), p(3), dzA} : sb.Append(v.ToString("0.0###", ci).PadLeft(10)) : Next
        For Each r In h
            sb.Append(vbCrLf & "     ")
            For Each v In r
                Dim z = (v - lo) * p(4)
                If dzA > 0 Then z = Math.Round(z / dzA) * dzA
                sb.Append(z.ToString("0.0###", ci).PadLeft(10))
            Next
        Next
        File.WriteAllText(Path.Combine(dir, "afm.out"), sb.ToString() & vbCrLf, enc)
    End Sub
End Module
