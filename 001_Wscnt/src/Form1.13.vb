' Renders a gridded scalar field held in out(i, j) onto a GDI+ Graphics surface in one of three
' ways: per-cell contour lines at a chosen level, flat colour patches, or a tilted pseudo-3D
' surface. A separate routine draws the vertical colour-scale legend beside the map. All routines
' share the form's grid geometry (deltax, deltay, sfx, sfy, nx, ny), the fill transparency alpha,
' and the check boxes and radio buttons that choose interpolation and colour map. Each cell
' routine draws only cell (i, j), so it reads out(i + 1, j + 1) and needs i and j to be at least
' one below the grid's last index.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Threading.Thread
Imports System.Drawing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Variáveis globais de cálculo e de gráficos"

    ' dados para mapas a partir de arquivo
#End Region

#Region "Gráficos"
    ''' <summary>
    ''' Draws the pieces of the iso-line fvalue that cross cell (i, j). The cell is split into four
    ''' triangles that share its centre, and each triangle is checked on its own, like a
    ''' triangle-based marching squares.
    ''' </summary>
    Private Sub Cnt_line(ByVal g As Graphics, ByVal pen As Pen, ByVal i As Integer, ByVal j As Integer, ByVal fvalue As Double)
        Dim count, cs1, cs2, cs3 As Integer
        Dim x1, y1, x2, y2, xc, yc As Double
        Dim cx1, cy1, cx2, cy2 As Double
        Dim lx1, ly1 As Double
        Dim ci1, ci2, ci3 As Double
        ' Index 0 is unused. Indices 1 to 4 are the corners in order (i,j), (i+1,j), (i+1,j+1),
        ' (i,j+1). Index 5 repeats corner 1 so that k + 1 wraps the last edge back to the start.
        ' Index 6 is the cell centre.
        Dim vx(6) As Double, vy(6) As Double, vf(6) As Double
        Dim k As Integer

        ' Grid indices are turned into screen pixels by scaling with the cell size and shifting by
        ' the map origin sfx, sfy.
        x1 = i * deltax + sfx
        y1 = j * deltay + sfy
        x2 = (i + 1) * deltax + sfx
        y2 = (j + 1) * deltay + sfy

        xc = (x1 + x2) / 2
        yc = (y1 + y2) / 2

        vx(1) = x1 : vy(1) = y1
        vx(2) = x2 : vy(2) = y1
        vx(3) = x2 : vy(3) = y2
        vx(4) = x1 : vy(4) = y2
        vx(5) = x1 : vy(5) = y1

        ' The centre takes the mean of the four corner values. This splits saddle cells into
        ' triangles, so the contour there has a single, defined shape.
        vx(6) = xc : vy(6) = yc

        vf(1) = out(i, j)
        vf(2) = out(i + 1, j)
        vf(3) = out(i + 1, j + 1)
        vf(4) = out(i, j + 1)
        vf(5) = out(i, j)
        vf(6) = (vf(1) + vf(2) + vf(3) + vf(4)) / 4

        ' A flat cell holds no crossing. Leaving early also means the centre can never be the only
        ' vertex that differs.
        If (vf(1) = vf(2) And vf(2) = vf(3) And vf(3) = vf(4)) Then Exit Sub

        ' Triangle k has corner k, corner k + 1 and the centre. cs1, cs2 and cs3 flag crossings on
        ' the edges k+1→k, k→centre and centre→k+1.
        For k = 1 To 4
            count = 0 : cs2 = 0 : cs1 = 0 : cs3 = 0

            If (vf(k + 1) <> vf(k)) Then
                ' This is the linear fraction from corner k+1 towards corner k where the value
                ' equals fvalue. Example: vf(k)=0, vf(k+1)=1, fvalue=0.25 gives ci1=0.75, so the
                ' point lies a quarter of the way along from corner k.
                ci1 = (fvalue - vf(k + 1)) / (vf(k) - vf(k + 1))

                ' A fraction outside 0 to 1 means fvalue is not between the two end values, so
                ' that edge has no crossing. Equal end values were already skipped above, which
                ' prevents division by zero.
                If ci1 >= 0 And ci1 <= 1 Then
                    cx1 = (1 - ci1) * vx(k + 1) + ci1 * vx(k)
                    cy1 = (1 - ci1) * vy(k + 1) + ci1 * vy(k)
                    count = count + 1
                    cs1 = 1
                End If
            End If

            ' The same interpolation is done along the edge from corner k to the centre. ci2=0
            ' lands on the corner and ci2=1 lands on the centre.
            If (vf(k) <> vf(6)) Then
                ci2 = (fvalue - vf(k)) / (vf(6) - vf(k))

                If ci2 >= 0 And ci2 <= 1 Then
                    cx2 = (1 - ci2) * vx(k) + ci2 * vx(6)
                    cy2 = (1 - ci2) * vy(k) + ci2 * vy(6)
                    count = count + 1
                    cs2 = 1
                End If
            End If

            ' A contour that enters a triangle must also leave it, so the third edge is only
            ' checked once one of the first two has been crossed.
            If count <> 0 Then
                ' If both the outer edge and the corner-to-centre edge are crossed, this single
                ' segment is the triangle's whole contour piece.
                If cs1 = 1 And cs2 = 1 Then g.DrawLine(pen, CInt(cx2), CInt(cy2), CInt(cx1), CInt(cy1))

                If (vf(6) <> vf(k + 1)) Then
                    ci3 = (fvalue - vf(6)) / (vf(k + 1) - vf(6))

                    If ci3 >= 0 And ci3 <= 1 Then
                        lx1 = (1 - ci3) * vx(6) + ci3 * vx(k + 1)
                        ly1 = (1 - ci3) * vy(6) + ci3 * vy(k + 1)
                        cs3 = 1
                    End If
                End If

                ' These pair the centre→k+1 crossing with whichever other edge was crossed. When
                ' fvalue hits a vertex exactly, two or three flags can be set together, and short
                ' or repeated segments may be drawn.
                If cs3 = 1 And cs2 = 1 Then g.DrawLine(pen, CInt(lx1), CInt(ly1), CInt(cx2), CInt(cy2))
                If cs3 = 1 And cs1 = 1 Then g.DrawLine(pen, CInt(cx1), CInt(cy1), CInt(lx1), CInt(ly1))

                ' When both ends of a triangle edge sit exactly on fvalue, the interpolation
                ' branches skip that edge, so the whole edge is drawn as contour here instead.
                If vf(k) = vf(k + 1) And vf(k) = fvalue Then g.DrawLine(pen, CInt(vx(k)), CInt(vy(k)), CInt(vx(k + 1)), CInt(vy(k + 1)))
                If vf(k + 1) = vf(6) And vf(6) = fvalue Then g.DrawLine(pen, CInt(vx(6)), CInt(vy(6)), CInt(vx(k + 1)), CInt(vy(k + 1)))
                If vf(6) = vf(k) And vf(6) = fvalue Then g.DrawLine(pen, CInt(vx(k)), CInt(vy(k)), CInt(vx(6)), CInt(vy(6)))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills one sub-rectangle (i1, j1) of cell (i, j) with the colour-map colour of the field at
    ''' that point. The cell is divided into i1max × j1max sub-cells of size dsx × dsy. The fvalue
    ''' argument is ignored and recomputed here.
    ''' </summary>
    Private Sub Cnt_color(ByVal g As Graphics, ByVal i As Integer, ByVal j As Integer, ByVal i1 As Integer, ByVal j1 As Integer, ByVal fvalue As Double)
        Dim cx, cy As Single
        Dim hx, hy As Single
        Dim s, t As Double
        Dim Red, Blue, Green As Integer

        ' s and t are the sub-cell centre's fractional position inside the cell, from 0 to 1.
        ' Example: i1=0, i1max=4 gives s=0.125.
        t = (j1 + 0.5) / j1max
        cy = j * deltay + j1 * dsy + sfy
        s = (i1 + 0.5) / i1max
        cx = i * deltax + i1 * dsx + sfx

        ' The patch is nc sub-cells wide, but it is clipped so it does not run past the right edge
        ' of the map area at sfx + wx. The height below is clipped against sfy + wy in the same
        ' way.
        If cx + dsx * nc <= sfx + wx Then
            hx = dsx * nc
        Else
            hx = sfx + wx - cx
        End If
        If cy + dsy * nc <= sfy + wy Then
            hy = dsy * nc
        Else
            hy = sfy + wy - cy
        End If

        ' When this option is on, the value is interpolated bilinearly from the four corners at
        ' (s, t). Otherwise the whole patch takes the value of corner (i, j).
        If CheckBox1e.Checked Then
            fvalue = out(i, j) * (1 - s) * (1 - t) + out(i + 1, j) * s * (1 - t) + out(i, j + 1) * (1 - s) * t + out(i + 1, j + 1) * s * t
        Else
            fvalue = out(i, j)
        End If

        ' Each colour map treats values below 0 or above 1 as white. Those maps therefore expect
        ' out() to hold values already scaled to the range 0 to 1.
        If RadioButton6.Checked = True Then
            If fvalue < 0 Or fvalue > 1 Then
                Red = 255 : Green = 255 : Blue = 255
            ElseIf fvalue < 0.2 Then
                ' In the rainbow maps each 0.2-wide band ramps one channel over 0 to 255, because
                ' 0.2 × 1275 = 255. Example with RadioButton1 and fvalue=0.3:
                ' Red=Int(0.1×1275)=127, Green=255, Blue=0.
                Red = 255 : Green = 255 : Blue = 255 - Int(fvalue * 1275)
            ElseIf fvalue < 0.4 Then
                Red = Int((0.4 - fvalue) * 1275) : Green = 255 : Blue = 0
            ElseIf fvalue < 0.6 Then
                Red = 0 : Green = 255 : Blue = Int((fvalue - 0.4) * 1275)
            ElseIf fvalue < 0.8 Then
                Red = Int((fvalue - 0.6) * 1275) : Green = Int((0.8 - fvalue) * 1275) : Blue = 255
            Else
                Red = Int((1 - fvalue) * 1275) : Green = 0 : Blue = 255
            End If

        ElseIf RadioButton1.Checked = True Then
            If fvalue < 0 Or fvalue > 1 Then
                Red = 255 : Green = 255 : Blue = 255

            ElseIf fvalue < 0.2 Then
                Red = 255 : Green = Int(fvalue * 1275) : Blue = 0

            ElseIf fvalue < 0.4 Then
                Red = Int((0.4 - fvalue) * 1275) : Green = 255 : Blue = 0

            ElseIf fvalue < 0.6 Then
                Red = 0 : Green = 255 : Blue = Int((fvalue - 0.4) * 1275)

            ElseIf fvalue < 0.8 Then
                Red = Int((fvalue - 0.6) * 1275) : Green = Int((0.8 - fvalue) * 1275) : Blue = 255

            Else
                Red = Int((1 - fvalue) * 1275) : Green = 0 : Blue = 255
            End If

        ElseIf RadioButton2.Checked = True Then
            ' The single-hue maps fade linearly from white at 0 to full hue at 1. CInt rounds to
            ' the nearest integer, while the rainbow maps use Int, which truncates.
            If fvalue < 0 Or fvalue > 1 Then
                Red = 255 : Green = 255 : Blue = 255
            Else
                Red = CInt((1 - fvalue) * 255)
                Green = CInt((1 - fvalue) * 255)
                Blue = 255
            End If

        ElseIf RadioButton3.Checked = True Then
            If fvalue < 0 Or fvalue > 1 Then
                Red = 255 : Green = 255 : Blue = 255
            Else
                Red = CInt((1 - fvalue) * 255)
                Green = 255
                Blue = CInt((1 - fvalue) * 255)
            End If

        ElseIf RadioButton4.Checked = True Then
            If fvalue < 0 Or fvalue > 1 Then
                Red = 255 : Green = 255 : Blue = 255
            Else
                Red = 255
                Green = CInt((1 - fvalue) * 255)
                Blue = CInt((1 - fvalue) * 255)
            End If

        ElseIf RadioButton5.Checked = True Then
            If fvalue < 0 Or fvalue > 1 Then
                Red = 255 : Green = 255 : Blue = 255
            Else
                Red = CInt((1 - fvalue) * 255)
                Green = CInt((1 - fvalue) * 255)
                Blue = CInt((1 - fvalue) * 255)
            End If

        ElseIf RadioButton7.Checked = True Then
            If fvalue < 0 Or fvalue > 1 Then
                Red = 255 : Green = 255 : Blue = 255
            Else
                Red = 0
                Green = 0
                Blue = 0
            End If
        End If

        ' Color.FromArgb takes its arguments as alpha, red, green, blue. The values named Blue,
        ' Green and Red therefore fill the red, green and blue channels in that order. In the
        ' rainbow example above, low values appear blue on screen and high values appear red.
        Dim myBrush As New SolidBrush(Color.FromArgb(alpha, Blue, Green, Red))
        g.FillRectangle(myBrush, cx, cy, hx, hy)

        myBrush.Dispose()

    End Sub

    ''' <summary>
    ''' Draws the legend bar to the right of the map. If enabled, it is filled with 101 colour
    ''' strips. It also gets an outline, tick marks, and marker lines for fmax1 and fmin1 placed
    ''' against the range fmin2 to fmax2. The fvalue argument is overwritten for each strip.
    ''' </summary>
    Private Sub H_meter(ByVal g As Graphics, ByVal fvalue As Double)
        Dim z As Integer
        Dim ym As Long
        Dim pla, ply As Single
        Dim red As Integer
        Dim green As Integer
        Dim blue As Integer
        Dim hpx As Single = 20
        ' The bar is as tall as the map (ny - 1 cells) plus 50 pixels. It starts 15 pixels above
        ' the map's top edge.
        Dim hpy As Single = (ny - 1) * deltay + 50

        If CheckBox2.Checked = True Then
            'mapa de cores
            For z = 0 To 100
                'Pra colorir: mesma lógica do cnt_color
                pla = sfx + (nx - 1) * deltax + 40
                ' Strip z sits (100 - z)/101 of the bar height down from the top. This puts value
                ' 1 at the top, value 0 at the bottom, and the 101 strips of height hpy/101
                ' exactly fill the bar.
                ply = sfy - 15 + (100 - z) * CDbl(hpy) / 101
                fvalue = z / 100
                ' This inversion and the log option change only the legend colours. Cnt_color and
                ' B_color do not apply them to the map cells.
                If CheckBox1f.Checked Then fvalue = 1 - fvalue    'saturacao invertida
                ' Each pass maps f to log10(9f + 1), which keeps 0→0 and 1→1 but lifts small
                ' values. Example: 0.1 becomes log10(1.9) ≈ 0.279 after one pass. The pass count
                ' comes from NumericUpDown9.
                If CheckBox7.Checked Then 'mapa log
                    For ym = 1 To NumericUpDown9.Value
                        fvalue = Math.Log10(9 * fvalue + 1)
                    Next ym
                End If
                If RadioButton6.Checked = True Then  'Rainbow com branco
                    If fvalue < 0 Or fvalue > 1 Then
                        red = 255 : green = 255 : blue = 255
                    ElseIf fvalue < 0.2 Then
                        red = 255 : green = 255 : blue = 255 - VB.Int(fvalue * 1275)
                    ElseIf fvalue < 0.4 Then
                        red = VB.Int((0.4 - fvalue) * 1275) : green = 255 : blue = 0
                    ElseIf fvalue < 0.6 Then
                        red = 0 : green = 255 : blue = VB.Int((fvalue - 0.4) * 1275)
                    ElseIf fvalue < 0.8 Then
                        red = VB.Int((fvalue - 0.6) * 1275) : green = VB.Int((0.8 - fvalue) * 1275) : blue = 255
                    Else
                        red = VB.Int((1 - fvalue) * 1275) : green = 0 : blue = 255
                    End If

                ElseIf RadioButton1.Checked = True Then ' rainbow
                    If fvalue < 0 Or fvalue > 1 Then
                        red = 255 : green = 255 : blue = 255
                    ElseIf fvalue < 0.2 Then
                        red = 255 : green = VB.Int(fvalue * 1275) : blue = 0
                    ElseIf fvalue < 0.4 Then
                        red = VB.Int((0.4 - fvalue) * 1275) : green = 255 : blue = 0
                    ElseIf fvalue < 0.6 Then
                        red = 0 : green = 255 : blue = VB.Int((fvalue - 0.4) * 1275)
                    ElseIf fvalue < 0.8 Then
                        red = VB.Int((fvalue - 0.6) * 1275) : green = VB.Int((0.8 - fvalue) * 1275) : blue = 255
                    Else
                        red = VB.Int((1 - fvalue) * 1275) : green = 0 : blue = 255
                    End If

                ElseIf RadioButton2.Checked = True Then
                    If fvalue < 0 Or fvalue > 1 Then
                        red = 255 : green = 255 : blue = 255
                    Else
                        red = CInt((1 - fvalue) * 255)
                        green = CInt((1 - fvalue) * 255)
                        blue = 255
                    End If

                ElseIf RadioButton3.Checked = True Then
                    If fvalue < 0 Or fvalue > 1 Then
                        red = 255 : green = 255 : blue = 255
                    Else
                        red = CInt((1 - fvalue) * 255)
                        green = 255
                        blue = CInt((1 - fvalue) * 255)
                    End If

                ElseIf RadioButton4.Checked = True Then
                    If fvalue < 0 Or fvalue > 1 Then

                        red = 255 : green = 255 : blue = 255
                    Else

                        red = 255
                        green = CInt((1 - fvalue) * 255)
                        blue = CInt((1 - fvalue) * 255)
                    End If

                ElseIf RadioButton5.Checked = True Then

                    If fvalue < 0 Or fvalue > 1 Then

                        red = 255 : green = 255 : blue = 255
                    Else

                        red = CInt((1 - fvalue) * 255)
                        green = CInt((1 - fvalue) * 255)
                        blue = CInt((1 - fvalue) * 255)
                    End If
                ElseIf RadioButton7.Checked = True Then
                    If fvalue < 0 Or fvalue > 1 Then
                        red = 255 : green = 255 : blue = 255
                    Else
                        red = 0
                        green = 0
                        blue = 0
                    End If
                End If
                ' The same swapped channel order as in Cnt_color is used, so the legend colours
                ' match the map patches.
                Dim myBrush As New SolidBrush(Color.FromArgb(alpha, blue, green, red))
                g.FillRectangle(myBrush, pla, ply, hpx, hpy / 101)

                myBrush.Dispose()
            Next
        End If


        'figura
        Dim callpen As New Pen(Color.Black, 1)

        'retangulo
        pla = sfx + (nx - 1) * deltax + 40
        ply = sfy - 15
        g.DrawRectangle(callpen, pla, ply, hpx, hpy)

        'traços
        Dim dp As Decimal
        Dim dp1 As Decimal

        ' NumericUpDown2 sets the number of equal divisions. N divisions give N - 1 inner ticks,
        ' each 6 pixels long, on the bar's right side. Example: N=5 puts ticks at 20%, 40%, 60%
        ' and 80% of the height from the top.
        dp = NumericUpDown2.Value - 1
        For dp1 = 1 To dp
            g.DrawLine(callpen, pla + hpx, ply + CSng(dp1 / NumericUpDown2.Value) * hpy,
                       pla + hpx + 6, ply + CSng(dp1 / NumericUpDown2.Value) * (hpy))
        Next

        're-escalando fmax1 para 0 a 100
        If fmax2 = fmin2 Then
            ply = ply + 0
        Else
            ' fmax1's position on the bar is its fraction of the fmin2 to fmax2 range, measured up
            ' from the bottom. Example: range 0 to 10, fmax1=8, hpy=200 gives ply = top + 40.
            ply = ply + (hpy - (fmax1 - fmin2) / (fmax2 - fmin2) * hpy)
        End If

        ' The marker is drawn only if the value lies within the legend range. The ply shift above
        ' is still applied either way, because the fmin1 position below is measured from it.
        If fmax1 <= fmax2 And fmax1 >= fmin2 Then g.DrawLine(callpen, pla, ply, pla + hpx, ply)

        'Traço/valor de fmin
        If fmax2 = fmin2 Then
            ply = ply + 0
        Else
            ' This steps down from the fmax1 position by the scaled gap between the two values.
            ' Continuing the example with fmin1=2: 40 + 6/10×200 = top + 160, which is the same as
            ' 200×(1 - 2/10) measured from the top. A zero range leaves both markers at the top
            ' edge.
            ply = ply + (fmax1 - fmin1) / (fmax2 - fmin2) * hpy
        End If

        If fmin1 <= fmax2 And fmin1 >= fmin2 Then g.DrawLine(callpen, pla, ply, pla + hpx, ply)
        callpen.Dispose()

    End Sub
#End Region

#Region "Mapas a partir de arquivo"
    ''' <summary>
    ''' Draws cell (i, j) as a quadrilateral in an oblique projection from origin (x0, y0), with
    ''' each corner lifted by its field value. It can draw a coloured solid surface or a
    ''' white-filled wireframe. The fvalue argument is ignored and recomputed here.
    ''' </summary>
    Private Sub B_color(ByVal g As Graphics, ByVal i As Integer, ByVal j As Integer,
                        ByVal x0 As Single, ByVal y0 As Single, ByVal fvalue As Double)
        Dim sx As Single        'screen x
        Dim sy As Single        'screen y
        Dim sx_1 As Single      'screen x
        Dim sy_1 As Single      'screen y
        Dim sx_2 As Single      'screen x
        Dim sy_2 As Single      'screen y
        Dim sx_3 As Single      'screen x
        Dim sy_3 As Single      'screen y
        Dim red As Integer      'Variável para cor
        Dim green As Integer    'Variável para cor
        Dim blue As Integer     'Variável para cor
        Dim DifEscala As Single 'Acerta diferenças de grandeza de x/y
        Dim SobraEscala As Single 'Acerta mapas maiores que pictureBox

        ' NumericUpDown8 gives the view angle in degrees. Both grid axes are scaled by cos on x.
        ' On y, i goes down and j goes up by sin, which gives a diamond-shaped view of the grid.
        Dim costeta As Double = Math.Cos(NumericUpDown8.Value * Math.PI / 180)
        Dim senteta As Double = Math.Sin(NumericUpDown8.Value * Math.PI / 180)
        ' DifEscala is the pixel lift per unit of field value. SobraEscala simplifies
        ' algebraically to wz1 × HScrollBar1b.Value / 100. It is a vertical shift applied only to
        ' the filled face.
        DifEscala = wz1 * (HScrollBar1a.Value - HScrollBar1b.Value) / 100
        SobraEscala = wz1 - DifEscala + wz1 * (HScrollBar1a.Value / 100 - 1)

        ' Each corner's screen y is raised by out × DifEscala, so larger values are drawn higher.
        sx = x0 + i * deltax * costeta + j * deltay * costeta
        sy = y0 + i * deltax * senteta - j * deltay * senteta - out(i, j) * DifEscala
        sx_1 = x0 + i * deltax * costeta + (j + 1) * deltay * costeta
        sy_1 = y0 + i * deltax * senteta - (j + 1) * deltay * senteta - out(i, j + 1) * DifEscala
        sx_2 = x0 + (i + 1) * deltax * costeta + j * deltay * costeta
        sy_2 = y0 + (i + 1) * deltax * senteta - j * deltay * senteta - out(i + 1, j) * DifEscala
        sx_3 = x0 + (i + 1) * deltax * costeta + (j + 1) * deltay * costeta
        sy_3 = y0 + (i + 1) * deltax * senteta - (j + 1) * deltay * senteta - out(i + 1, j + 1) * DifEscala

        ' This colour value uses the plain average of the four corners, not the bilinear form used
        ' in Cnt_color, because a whole face gets a single colour.
        If CheckBox1e.Checked Then
            fvalue = (out(i, j) + out(i + 1, j) + out(i, j + 1) + out(i + 1, j + 1)) / 4
        Else
            fvalue = out(i, j)
        End If

        ' Corners are ordered (i,j), (i,j+1), (i+1,j+1), (i+1,j). This traces round the cell
        ' rather than across it, so the polygon does not cross over itself.
        Dim Quadrado(3) As Point
        Quadrado(0) = New Point(CInt(sx), CInt(sy - SobraEscala))
        Quadrado(1) = New Point(CInt(sx_1), CInt(sy_1 - SobraEscala))
        Quadrado(2) = New Point(CInt(sx_3), CInt(sy_3 - SobraEscala))
        Quadrado(3) = New Point(CInt(sx_2), CInt(sy_2 - SobraEscala))

        ' Leste, Oeste, Norte and Sul each repeat their two end points, so drawing them gives a
        ' single edge of the cell. They omit the SobraEscala shift and so follow the unshifted
        ' corner heights.
        Dim Leste(3) As Point
        Leste(0) = New Point(CInt(sx), CInt(sy))
        Leste(1) = New Point(CInt(sx_1), CInt(sy_1))
        Leste(2) = New Point(CInt(sx_1), CInt(sy_1))
        Leste(3) = New Point(CInt(sx), CInt(sy))

        Dim Oeste(3) As Point
        Oeste(0) = New Point(CInt(sx_2), CInt(sy_2))
        Oeste(1) = New Point(CInt(sx_3), CInt(sy_3))
        Oeste(2) = New Point(CInt(sx_3), CInt(sy_3))
        Oeste(3) = New Point(CInt(sx_2), CInt(sy_2))

        Dim Norte(3) As Point
        Norte(0) = New Point(CInt(sx), CInt(sy))
        Norte(1) = New Point(CInt(sx_2), CInt(sy_2))
        Norte(2) = New Point(CInt(sx_2), CInt(sy_2))
        Norte(3) = New Point(CInt(sx), CInt(sy))

        Dim Sul(3) As Point
        Sul(0) = New Point(CInt(sx_1), CInt(sy_1))
        Sul(1) = New Point(CInt(sx_3), CInt(sy_3))
        Sul(2) = New Point(CInt(sx_3), CInt(sy_3))
        Sul(3) = New Point(CInt(sx_1), CInt(sy_1))

        If (RadioButton6.Checked = True) Then

            If fvalue < 0 Or fvalue > 1 Then
                red = 255 : green = 255 : blue = 255
            ElseIf fvalue < 0.2 Then
                red = 255 : green = 255 : blue = 255 - Int(fvalue * 1275)
            ElseIf fvalue < 0.4 Then
                red = Int((0.4 - fvalue) * 1275) : green = 255 : blue = 0
            ElseIf fvalue < 0.6 Then
                red = 0 : green = 255 : blue = Int((fvalue - 0.4) * 1275)
            ElseIf fvalue < 0.8 Then
                red = Int((fvalue - 0.6) * 1275) : green = Int((0.8 - fvalue) * 1275) : blue = 255
            Else
                red = Int((1 - fvalue) * 1275) : green = 0 : blue = 255
            End If

        ElseIf (RadioButton1.Checked = True) Then ' rainbow
            If fvalue < 0 Or fvalue > 1 Then
                red = 255 : green = 255 : blue = 255

            ElseIf fvalue < 0.2 Then
                red = 255 : green = Int(fvalue * 1275) : blue = 0

            ElseIf fvalue < 0.4 Then
                red = Int((0.4 - fvalue) * 1275) : green = 255 : blue = 0

            ElseIf fvalue < 0.6 Then
                red = 0 : green = 255 : blue = Int((fvalue - 0.4) * 1275)

            ElseIf fvalue < 0.8 Then
                red = Int((fvalue - 0.6) * 1275) : green = Int((0.8 - fvalue) * 1275) : blue = 255

            Else
                red = Int((1 - fvalue) * 1275) : green = 0 : blue = 255
            End If

        ElseIf RadioButton2.Checked = True Then
            If fvalue < 0 Or fvalue > 1 Then
                red = 255 : green = 255 : blue = 255
            Else
                red = CInt((1 - fvalue) * 255)
                green = CInt((1 - fvalue) * 255)
                blue = 255
            End If

        ElseIf RadioButton3.Checked = True Then
            If fvalue < 0 Or fvalue > 1 Then
                red = 255 : green = 255 : blue = 255
            Else
                red = CInt((1 - fvalue) * 255)
                green = 255
                blue = CInt((1 - fvalue) * 255)
            End If

        ElseIf RadioButton4.Checked = True Then
            If fvalue < 0 Or fvalue > 1 Then
                red = 255 : green = 255 : blue = 255
            Else
                red = 255
                green = CInt((1 - fvalue) * 255)
                blue = CInt((1 - fvalue) * 255)
            End If

        ElseIf RadioButton5.Checked = True Then
            If fvalue < 0 Or fvalue > 1 Then
                red = 255 : green = 255 : blue = 255
            Else
                red = CInt((1 - fvalue) * 255)
                green = CInt((1 - fvalue) * 255)
                blue = CInt((1 - fvalue) * 255)
            End If

        ElseIf RadioButton7.Checked = True Then
            If fvalue < 0 Or fvalue > 1 Then
                red = 255 : green = 255 : blue = 255
            Else
                red = 0
                green = 0
                blue = 0
            End If
        End If
        Dim p As Pen

        ' With the colour bar unchecked, the face is filled white and outlined in the map colour.
        ' Drawing faces back to front with white fills hides wires behind them.
        If CheckBox2.Checked = False Then
            p = New Pen(Color.FromArgb(alpha, blue, green, red), 1)
            g.FillPolygon(Brushes.White, Quadrado)
            g.DrawPolygon(p, Quadrado)
            p.Dispose()

        Else
            Dim p_b As New Pen(Color.Black, 1)
            Dim myBrush As New SolidBrush(Color.FromArgb(alpha, blue, green, red))
            g.FillPolygon(myBrush, Quadrado)
            If CheckBox3.Checked = True Then g.DrawPolygon(p_b, Quadrado)  'contorno de retangulo
            ' Black border lines are drawn only on cells at the grid's edges. Cells run from 0 to
            ' nx - 2 and from 0 to ny - 2, so these tests pick the first and last column and row.
            If i = 0 Then g.DrawPolygon(p_b, Leste)
            If nx - 2 - i = 0 Then g.DrawPolygon(p_b, Oeste)
            If j = 0 Then g.DrawPolygon(p_b, Norte)
            If ny - 2 - j = 0 Then g.DrawPolygon(p_b, Sul)

            p_b.Dispose()
            myBrush.Dispose()
        End If

    End Sub
#End Region

End Class
