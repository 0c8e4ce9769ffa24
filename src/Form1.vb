' Builds a dimensioned drawing of a bolt with a conical head from values typed into the form, then
' saves it as a bitmap beside the executable and opens it with the shell. Button1_Click draws the
' frame and title block and calls mtrl for the material texts and angmsd for the head angles. It
' then writes a part code and rereads the first bolt CSV, drawing views and dimensions for each
' row whose first column is "M" plus TextBox1, and calls nejiil there for thread data. Each helper
' reopens its Shift-JIS CSV and keeps its last matching row. Drawing ends and the Graphics is
' disposed before savepic runs, and openpic opens the file that savepic writes.
Imports System.IO
Imports System.Text
Imports System.Drawing.Drawing2D
Public Class Form1
    ''' <summary>
    ''' Fixed title-block texts: COMPANY_NAME is drawn at 69,278 mm in the cell under the
    ''' surface-treatment row, and ARTICLE_NAME at 135,277 mm in the item-name row.
    ''' </summary>
    Const COMPANY_NAME = "サンプル工業所"
    Const ARTICLE_NAME = "皿ボルト"
    ''' <summary>
    ''' All three CSV files and the bitmap are resolved against Application.StartupPath, so they
    ''' must sit beside the executable. FILE1_NAME is opened twice per click, once by angmsd and
    ''' once by the drawing loop.
    ''' </summary>
    Const FILE1_NAME = "Dish bolt1.csv"
    Const FILE2_NAME = "Dish bolt2.csv"
    Const FILE3_NAME = "material.csv"
    Const BMP_NAME = "zumenn.bmp"
    ''' <summary>
    ''' Part-code prefixes chosen in Button1_Click: SMF_NAME when the PCD column of the matched row
    ''' is 8 or less, FH_NAME otherwise.
    ''' </summary>
    Const SMF_NAME = "SMFM"
    Const FH_NAME = "FHM"

    ''' <summary>
    ''' Sheet pixels per millimetre. It also places the part axis at 130 × 4 = 520 px and is the
    ''' divisor of the printed scale, dusizePCD / 4.
    ''' </summary>
    Const PIX_SIZE = 4D

    ''' <summary>
    ''' KeyPreview lets Form1_KeyPress see keys before the focused control does; without it, Enter
    ''' would not move focus between fields.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        '---キー設定---
        '① フォームのプロパティウィンドウからKeyPreviewをTrueに設定する
        Me.KeyPreview = True
    End Sub


    ''' <summary>
    ''' Enter (character 13) moves focus forward in tab order, considering only tab-stop controls,
    ''' descending into containers and wrapping from the last control to the first.
    ''' </summary>
    Private Sub Form1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(13) Then
            '次のコントロールにフォーカスを設定
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ' Marking the key handled keeps the focused control from also processing the Enter
            ' key.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Every dimension is read from the text boxes through implicit conversion, so blank or
    ''' non-numeric text in TextBox2 or TextBox6 to TextBox9 throws before the bitmap is created and
    ''' ends in the message box of the Catch block.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim g As Graphics = Nothing
        Dim sr As StreamReader = Nothing
        Try

            ' Millimetre height of the part's horizontal axis on the sheet; it becomes 130 × 4 =
            ' 520 px from the top.
            Dim headlen As Decimal = 130
            Dim startpoint As Decimal
            Dim namet As String
            Dim size As Decimal
            Dim size_str As String
            Dim dusizePCD As Decimal
            Dim linelen As Decimal
            Dim linewid As Decimal
            Dim magn As Integer
            Dim pixcell As Decimal

            namet = TextBox1.Text

            ' size is the bolt length in mm. It is zero-padded into the part code, printed as a
            ' dimension and, together with hole_size, bounds the unthreaded length.
            size = TextBox2.Text

            linelen = TextBox6.Text

            linewid = TextBox7.Text
            ' dusizePCD is the part scale in pixels per mm. Every CSV dimension, as well as
            ' linelen, linewid and startpoint, is multiplied by it, so only the title block
            ' ignores it.
            dusizePCD = TextBox8.Text

            startpoint = TextBox9.Text
            magn = PIX_SIZE
            pixcell = PIX_SIZE


            ' The sheet is 210 × 297 mm at magn = PIX_SIZE = 4 px per mm, i.e. 840 × 1188 px.
            ' pixcell, the frame and the axis position below take the same PIX_SIZE.
            If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
            ' A fresh bitmap is made on each click. The previous image is disposed first, before
            ' its reference is replaced.
            PictureBox1.Image = New Bitmap(210 * magn, 297 * magn)

            '-------------

            g = Graphics.FromImage(PictureBox1.Image)

            ' P2 gets arrow caps partway through the part drawing, so whether a line has arrows
            ' depends on where it sits relative to those assignments. The pens are created anew
            ' per click, so caps do not carry into the next drawing.
            Dim P1 As New Pen(Color.Black, 1)

            Dim P2 As New Pen(Color.Black, 2)

            Dim P3 As New Pen(Color.Black, 3)


            Dim T20 As Decimal = 20
            Dim T16 As Decimal = 16

            Dim T12 As Decimal = 12
            Dim T9 As Decimal = 9

            ' Border inset 12 mm on every side: 12 + 186 = 198 mm and 12 + 273 = 285 mm, inside
            ' the 210 × 297 mm sheet.
            g.DrawRectangle(P3, 12 * pixcell, 12 * pixcell, 186 * pixcell, 273 * pixcell)

            ' Top of the title block at 243 mm. The right part (x 68 to 198 mm) is split into rows
            ' at 254, 265 and 275 mm, and the left tolerance table into rows every 6 mm from 249
            ' to 279 mm.
            g.DrawLine(P3, 12 * pixcell, 243 * pixcell, 198 * pixcell, 243 * pixcell)

            g.DrawLine(P2, 68 * pixcell, 254 * pixcell, 198 * pixcell, 254 * pixcell)

            g.DrawLine(P2, 68 * pixcell, 265 * pixcell, 198 * pixcell, 265 * pixcell)

            g.DrawLine(P2, 68 * pixcell, 275 * pixcell, 198 * pixcell, 275 * pixcell)

            g.DrawLine(P2, 12 * pixcell, 249 * pixcell, 68 * pixcell, 249 * pixcell)

            g.DrawLine(P2, 12 * pixcell, 255 * pixcell, 68 * pixcell, 255 * pixcell)

            g.DrawLine(P2, 12 * pixcell, 261 * pixcell, 68 * pixcell, 261 * pixcell)

            g.DrawLine(P2, 12 * pixcell, 267 * pixcell, 68 * pixcell, 267 * pixcell)

            g.DrawLine(P2, 12 * pixcell, 273 * pixcell, 68 * pixcell, 273 * pixcell)

            g.DrawLine(P2, 12 * pixcell, 279 * pixcell, 68 * pixcell, 279 * pixcell)

            ' Column dividers. 54 mm separates size range from tolerance, and the heavier 68 mm
            ' line starts the material cells. 126 and 162 mm split the right side; the 162 mm
            ' divider stops at 265 mm, so the two lowest rows span from 126 to 198 mm.
            g.DrawLine(P2, 162 * pixcell, 243 * pixcell, 162 * pixcell, 265 * pixcell)

            g.DrawLine(P2, 126 * pixcell, 243 * pixcell, 126 * pixcell, 285 * pixcell)

            g.DrawLine(P3, 68 * pixcell, 243 * pixcell, 68 * pixcell, 285 * pixcell)

            g.DrawLine(P2, 54 * pixcell, 243 * pixcell, 54 * pixcell, 285 * pixcell)

            '---

            Dim f1s As New Font("ＭＳ 明朝", 50, FontStyle.Regular)

            ' Surface-finish mark, drawn in a large font in the upper right of the frame.
            g.DrawString("▽", f1s, Brushes.Black, 160 * pixcell, 25 * pixcell)

            Dim f16 As New Font("ＭＳ Ｐゴシック", T16, FontStyle.Bold)

            Dim f20 As New Font("ＭＳ Ｐゴシック", T20, FontStyle.Bold)

            Dim f12 As New Font("ＭＳ Ｐゴシック", T12, FontStyle.Bold)

            Dim f9 As New Font("ＭＳ Ｐゴシック", T9, FontStyle.Bold)


            '---
            g.DrawString("寸法区分", f12, Brushes.Black, 23 * pixcell, 244 * pixcell)

            ' Each size-range text sits 1 mm below its row line (250 under 249, 256 under 255, and
            ' so on). The tolerance texts at x 55 mm share the same y values, so each range lines
            ' up with its tolerance.
            g.DrawString("   　0.5以上　  　 6以下", f12, Brushes.Black, 11.5 * pixcell, 250 * pixcell)

            g.DrawString("     6を超え    　30以下", f12, Brushes.Black, 11.5 * pixcell, 256 * pixcell)

            g.DrawString("   30を超え     120以下", f12, Brushes.Black, 11.5 * pixcell, 262 * pixcell)

            g.DrawString(" 120を超え　   315以下", f12, Brushes.Black, 11.5 * pixcell, 268 * pixcell)

            g.DrawString(" 315を超え　 1000以下", f12, Brushes.Black, 11.5 * pixcell, 274 * pixcell)

            g.DrawString("1000を超え   2000以下", f12, Brushes.Black, 11.5 * pixcell, 280 * pixcell)

            g.DrawString("許容差", f12, Brushes.Black, 54 * pixcell, 244 * pixcell)

            g.DrawString("±0.1", f12, Brushes.Black, 55 * pixcell, 250 * pixcell)

            g.DrawString("±0.2", f12, Brushes.Black, 55 * pixcell, 256 * pixcell)

            g.DrawString("±0.3", f12, Brushes.Black, 55 * pixcell, 262 * pixcell)

            g.DrawString("±0.5", f12, Brushes.Black, 55 * pixcell, 268 * pixcell)

            g.DrawString("±0.8", f12, Brushes.Black, 55 * pixcell, 274 * pixcell)

            g.DrawString("±1.2", f12, Brushes.Black, 55 * pixcell, 280 * pixcell)

            g.DrawString("材質", f12, Brushes.Black, 69 * pixcell, 244 * pixcell)

            g.DrawString("熱処理　硬度", f12, Brushes.Black, 69 * pixcell, 255 * pixcell)

            g.DrawString("表面処理", f12, Brushes.Black, 69 * pixcell, 265 * pixcell)


            g.DrawString("図法", f12, Brushes.Black, 127 * pixcell, 244 * pixcell)

            g.DrawString("承認", f12, Brushes.Black, 127 * pixcell, 255 * pixcell)

            g.DrawString("図番", f12, Brushes.Black, 127 * pixcell, 265 * pixcell)

            g.DrawString("品名", f12, Brushes.Black, 127 * pixcell, 275 * pixcell)

            g.DrawString("尺度", f12, Brushes.Black, 162 * pixcell, 244 * pixcell)

            g.DrawString("製図", f12, Brushes.Black, 162 * pixcell, 255 * pixcell)
            '---
            g.DrawString(COMPANY_NAME, f16, Brushes.Black, 69 * pixcell, 278 * pixcell)

            g.DrawString("三角法", f20, Brushes.Black, 135 * pixcell, 246 * pixcell)
            g.DrawString(ARTICLE_NAME, f20, Brushes.Black, 135 * pixcell, 277 * pixcell)

            ' mtrl returns the name and group for the upper-cased material code in TextBox3. Both
            ' are echoed into TextBox4 and TextBox5 and drawn in the material and heat-treatment
            ' cells. With no matching row both are Nothing, and the text boxes end up empty.
            Dim mtrl_group As Tuple(Of String, String) = mtrl()
            TextBox4.Text = mtrl_group.Item1
            TextBox5.Text = mtrl_group.Item2

            g.DrawString(mtrl_group.Item1, f20, Brushes.Black, 80 * pixcell, 246 * pixcell)

            g.DrawString(mtrl_group.Item2, f12, Brushes.Black, 71 * pixcell, 260 * pixcell)

            ' The printed scale is part pixels per mm over sheet pixels per mm: dusizePCD 8 gives
            ' 8 / 4 = 2, printed as "2/1".
            Dim MI As Decimal = dusizePCD / PIX_SIZE

            g.DrawString(CStr(MI) & "/1", f20, Brushes.Black, 175 * pixcell, 246 * pixcell)


            ' From the last matching row of the first CSV: Item1 is the angle at which the head
            ' circle meets the chords at ±line3/2, Item2 the half-sweep of the inner arcs, and
            ' Item3 the PCD column. With no match all three are 0.
            Dim angmsd_group As Tuple(Of Decimal, Decimal, Decimal) = angmsd()
            '----------------
            Dim mt As String = TextBox3.Text

            Dim mtr As String = UCase(mt)
            ' Lengths under 100 get one leading zero: 25 becomes "025", while 120 stays "120".
            If 100 > size Then
                size_str = "0" & CStr(size)
            ElseIf size >= 100 Then
                size_str = CStr(size)
            End If

            ' Select Case 8 with Case Is >= X tests 8 >= X. With TextBox1 "6", length 25, material
            ' "ss" and Item3 6, the code is "SMFM06X025SS"; with Item3 10 it is "FHM6X025SS". If
            ' no row matched, Item3 is 0 and the SMFM form is used.
            Select Case 8
                Case Is >= angmsd_group.Item3
                    g.DrawString(SMF_NAME & "0" & namet & "X" & size_str & mtr, f20, Brushes.Black, 136 * pixcell, 267 * pixcell)
                Case Is < angmsd_group.Item3
                    g.DrawString(FH_NAME & namet & "X" & size_str & mtr, f20, Brushes.Black, 136 * pixcell, 267 * pixcell)
            End Select

            ' Each line is split on every comma and stripped of double quotes. A row with fewer
            ' than 18 fields throws IndexOutOfRangeException, which stops the drawing in the Catch
            ' block without saving.
            sr = New StreamReader(Path.Combine(Application.StartupPath, FILE1_NAME),
                                                      System.Text.Encoding.GetEncoding("shift-jis"))

            Dim line As String
            line = sr.ReadLine()
            ' 1行ずつ読み込む 
            While Not IsNothing(line)
                Dim strs() As String = line.Split(",")
                Dim size1 As String = strs(0)
                Dim angle As String = strs(1)
                Dim PCD As String = strs(2)
                Dim hole_shu As String = strs(3)
                Dim Hole_PCD As String = strs(4)
                Dim Hole_pita As String = strs(5)
                Dim column1 As String = strs(6)
                Dim blank As String = strs(7)
                Dim hole_size As String = strs(8)
                Dim hole_size_t As String = strs(9)
                Dim size_add As String = strs(10)
                Dim outline As String = strs(11)
                Dim outlsemi As String = strs(12)
                Dim line3 As String = strs(13)
                Dim column3 As String = strs(14)
                Dim column4 As String = strs(15)
                Dim column5 As String = strs(16)
                Dim radiusist As String = strs(17)

                size1 = size1.Replace("""", "")
                angle = angle.Replace("""", "")
                PCD = PCD.Replace("""", "")
                hole_shu = hole_shu.Replace("""", "")
                Hole_PCD = Hole_PCD.Replace("""", "")
                Hole_pita = Hole_pita.Replace("""", "")
                column1 = column1.Replace("""", "")
                blank = blank.Replace("""", "")
                hole_size = hole_size.Replace("""", "")
                hole_size_t = hole_size_t.Replace("""", "")
                size_add = size_add.Replace("""", "")
                outline = outline.Replace("""", "")
                outlsemi = outlsemi.Replace("""", "")
                line3 = line3.Replace("""", "")
                column3 = column3.Replace("""", "")
                column4 = column4.Replace("""", "")
                column5 = column5.Replace("""", "")
                radiusist = radiusist.Replace("""", "")


                ' Only rows whose first column equals "M" plus TextBox1 are drawn, so "8" matches
                ' "M8". If several rows match, each is drawn over the same bitmap.
                If "M" & namet = size1 Then

                    ' centlinelen is the pixel x-centre of the circular end view, and s_linewid
                    ' the pixel x of the left face of the side view.
                    Dim centlinelen As Decimal = linelen * dusizePCD

                    Dim s_linewid As Decimal = linewid * dusizePCD

                    Dim s_centreline As Decimal = headlen * PIX_SIZE

                    ' count_side is a fixed 4 px unit for offsets of extension lines, arrows and
                    ' labels, independent of the part scale: 30 units are always 120 px.
                    Dim count_side As Decimal = 4

                    ' remain_size is the head diameter (Hole_pita column) and remain_sizet the
                    ' shank diameter (PCD column). old_line3 is the distance between the chords
                    ' and smallwid the x-depth of the rectangle between them in the side view, all
                    ' in pixels.
                    Dim remain_size As Decimal = CDec(Hole_pita) * dusizePCD

                    Dim old_line3 As Decimal = CDec(line3) * dusizePCD

                    Dim smallwid As Decimal = CDec(column5) * dusizePCD

                    Dim s_hole_size_t As Decimal = CDec(hole_size_t) * dusizePCD

                    Dim remain_sizet As Decimal = CDec(PCD) * dusizePCD

                    Dim s_angle As Decimal = CDec(angle) * dusizePCD

                    Dim s_namet As Decimal = CDec(namet) * dusizePCD

                    Dim s_startpoint As Decimal = startpoint * dusizePCD


                    Dim genten As Decimal

                    ' genten is half the chord length at ±line3/2, since sin(Item1) · r = line3/2.
                    ' Example: Hole_pita 10, line3 6, dusizePCD 8 give r = 40 px, Item1 =
                    ' asin(0.6) = 36.87°, genten = 40 · 0.8 = 32 px, and chords at y = 520 ± 24.
                    genten = remain_size / 2 * Math.Cos(angmsd_group.Item1 / 180 * Math.PI)

                    g.DrawLine(P2, centlinelen - genten, s_centreline - old_line3 / 2, centlinelen + genten, s_centreline - old_line3 / 2) 'Line

                    g.DrawLine(P2, centlinelen - genten, s_centreline + old_line3 / 2, centlinelen + genten, s_centreline + old_line3 / 2)

                    ' GDI+ measures arc angles clockwise from +x with y pointing down. The arc
                    ' from 180 + Item1 covers the upper part of the circle between the chord ends,
                    ' and the one from Item1 the lower part; with Item1 = 36.87° each sweeps
                    ' 106.26°.
                    g.DrawArc(P2, centlinelen - remain_size / 2, s_centreline - remain_size / 2, remain_size, remain_size, 180 + angmsd_group.Item1, 180 - angmsd_group.Item1 * 2)

                    g.DrawArc(P2, centlinelen - remain_size / 2, s_centreline - remain_size / 2, remain_size, remain_size, angmsd_group.Item1, 180 - angmsd_group.Item1 * 2)

                    ' Inner circle, smaller than the head by smallwid in diameter. Only arcs of
                    ' ±Item2 around 0° and 180° are drawn, at the two open ends of the space
                    ' between the chords.
                    g.DrawArc(P2, centlinelen - remain_size / 2 + smallwid / 2, s_centreline - remain_size / 2 + smallwid / 2, remain_size - smallwid, remain_size - smallwid, 360 - angmsd_group.Item2, angmsd_group.Item2 * 2)

                    g.DrawArc(P2, centlinelen - remain_size / 2 + smallwid / 2, s_centreline - remain_size / 2 + smallwid / 2, remain_size - smallwid, remain_size - smallwid, 180 - angmsd_group.Item2, angmsd_group.Item2 * 2)

                    ' The side view of the head starts here. The head face spans ±remain_size/2,
                    ' the chord gap ±old_line3/2 is closed by a rectangle of depth smallwid, and
                    ' the cylindrical part of the head runs s_hole_size_t along the axis.
                    g.DrawLine(P2, s_linewid, s_centreline - remain_size / 2, s_linewid, s_centreline - old_line3 / 2)

                    g.DrawLine(P2, s_linewid, s_centreline + remain_size / 2, s_linewid, s_centreline + old_line3 / 2)

                    g.DrawLine(P2, s_linewid + smallwid, s_centreline - old_line3 / 2, s_linewid + smallwid, s_centreline + old_line3 / 2)

                    'line_point
                    g.DrawLine(P1, s_linewid + s_hole_size_t, s_centreline - remain_size / 2, s_linewid + s_hole_size_t, s_centreline - old_line3 / 2)

                    g.DrawLine(P1, s_linewid + s_hole_size_t, s_centreline + remain_size / 2, s_linewid + s_hole_size_t, s_centreline + old_line3 / 2)

                    g.DrawLine(P2, s_linewid, s_centreline - old_line3 / 2, s_linewid + smallwid, s_centreline - old_line3 / 2)

                    g.DrawLine(P2, s_linewid, s_centreline + old_line3 / 2, s_linewid + smallwid, s_centreline + old_line3 / 2)

                    g.DrawLine(P2, s_linewid, s_centreline - remain_size / 2, s_linewid + s_hole_size_t, s_centreline - remain_size / 2)

                    g.DrawLine(P2, s_linewid, s_centreline + remain_size / 2, s_linewid + s_hole_size_t, s_centreline + remain_size / 2)

                    Dim trunk_add As Decimal

                    ' trunk_add is the axial length of the cone from head diameter to shank
                    ' diameter. For a 90° size_add, tan 45° = 1, so with r 40 px and shank radius
                    ' 24 px it is 16 px.
                    trunk_add = (remain_size / 2 - remain_sizet / 2) * Math.Tan(size_add / 2 / 180 * Math.PI)

                    g.DrawLine(P2, s_linewid + s_hole_size_t, s_centreline - remain_size / 2, s_linewid + s_hole_size_t + trunk_add, s_centreline - remain_sizet / 2)

                    g.DrawLine(P2, s_linewid + s_hole_size_t, s_centreline + remain_size / 2, s_linewid + s_hole_size_t + trunk_add, s_centreline + remain_sizet / 2)

                    ' Item1 is the thread length as text; Item2 and Item3 are the tolerance texts
                    ' chosen by length range, or Nothing when no range applies.
                    Dim tap_size_group As Tuple(Of String, String, String) = nejiil()


                    Dim d_h_shu As String

                    Dim add_size As Decimal = CDec(tap_size_group.Item1) * dusizePCD

                    ' Unthreaded length in mm: length 25, hole_size 5, thread 15 and angle column
                    ' 1 give 25 − 5 − 15 − 2 = 3. d_h_shu is a String, so the number is stored as
                    ' text and turned back by CDec wherever it is compared.
                    d_h_shu = size - hole_size - tap_size_group.Item1 - 2 * angle

                    Dim uncenterline_len As Decimal

                    uncenterline_len = CDec(d_h_shu) * dusizePCD
                    ' When thread plus both chamfers reach size − hole_size, no unthreaded part is
                    ' drawn. Example: thread 15 and angle 1 give 17 ≥ 20 − 5, so the length is 0.
                    Select Case tap_size_group.Item1 + angle * 2
                        Case Is >= size - hole_size
                            uncenterline_len = 0
                    End Select

                    ' From length 100 on, the shank is drawn shortened to a fixed 65 mm for the
                    ' unthreaded part, thread and both chamfers, while the printed length still
                    ' shows size. Example: dusizePCD 8, thread 30 and angle 1 give 520 − 240 − 16
                    ' = 264 px.
                    Select Case size
                        Case Is >= 100
                            uncenterline_len = 65 * dusizePCD - add_size - (s_angle * 2)
                    End Select


                    ' Shank outline starting where the cone ends. s_angle is used as equal x and y
                    ' offset, so the chamfers at the start of the thread and at the tip are at
                    ' 45°, and the inner pair of lines, inset by s_angle, spans the thread.
                    g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add, s_centreline - remain_sizet / 2, s_linewid + s_hole_size_t + trunk_add + add_size + uncenterline_len, s_centreline - remain_sizet / 2)

                    g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add, s_centreline + remain_sizet / 2, s_linewid + s_hole_size_t + trunk_add + add_size + uncenterline_len, s_centreline + remain_sizet / 2)

                    g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add + s_angle + uncenterline_len, s_centreline - remain_sizet / 2 + s_angle, s_linewid + s_hole_size_t + trunk_add + s_angle + add_size + uncenterline_len, s_centreline - remain_sizet / 2 + s_angle)

                    g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add + s_angle + uncenterline_len, s_centreline + remain_sizet / 2 - s_angle, s_linewid + s_hole_size_t + trunk_add + s_angle + add_size + uncenterline_len, s_centreline + remain_sizet / 2 - s_angle)

                    g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add + uncenterline_len, s_centreline - remain_sizet / 2, s_linewid + s_hole_size_t + trunk_add + s_angle + uncenterline_len, s_centreline - remain_sizet / 2 + s_angle)

                    g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add + uncenterline_len, s_centreline + remain_sizet / 2, s_linewid + s_hole_size_t + trunk_add + s_angle + uncenterline_len, s_centreline + remain_sizet / 2 - s_angle)

                    g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add + add_size + uncenterline_len, s_centreline - remain_sizet / 2, s_linewid + s_hole_size_t + trunk_add + s_angle + add_size + uncenterline_len, s_centreline - remain_sizet / 2 + s_angle)

                    g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add + add_size + uncenterline_len, s_centreline + remain_sizet / 2, s_linewid + s_hole_size_t + trunk_add + s_angle + add_size + uncenterline_len, s_centreline + remain_sizet / 2 - s_angle)

                    g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add, s_centreline - remain_sizet / 2, s_linewid + s_hole_size_t + trunk_add, s_centreline + remain_sizet / 2)

                    g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add + s_angle + uncenterline_len, s_centreline - remain_sizet / 2 + s_angle, s_linewid + s_hole_size_t + trunk_add + s_angle + uncenterline_len, s_centreline + remain_sizet / 2 - s_angle)

                    g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add + add_size + uncenterline_len, s_centreline - remain_sizet / 2, s_linewid + s_hole_size_t + trunk_add + add_size + uncenterline_len, s_centreline + remain_sizet / 2)

                    g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add + s_angle + add_size + uncenterline_len, s_centreline - remain_sizet / 2 + s_angle, s_linewid + s_hole_size_t + trunk_add + s_angle + add_size + uncenterline_len, s_centreline + remain_sizet / 2 - s_angle)


                    Select Case size
                        Case Is >= 100
                            ' Break mark: two parallel slanted lines across the shank at the
                            ' middle of the shortened unthreaded part, the second shifted back by
                            ' s_angle.
                            g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add + (uncenterline_len / 2), s_centreline - remain_sizet / 2,
                                       s_linewid + s_hole_size_t + trunk_add + (uncenterline_len / 2) - s_angle,
                                       s_centreline + remain_sizet / 2)

                            g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add + (uncenterline_len / 2) - s_angle, s_centreline - remain_sizet / 2,
                                      s_linewid + s_hole_size_t + trunk_add + (uncenterline_len / 2) - (s_angle * 2),
                                      s_centreline + remain_sizet / 2)
                    End Select


                    ' Extension lines rise 30 units above the head top in both views. The arrowed
                    ' dimension lines drawn later at 28 units run between them.
                    g.DrawLine(P2, centlinelen - remain_size / 2, s_centreline, centlinelen - remain_size / 2,
                               s_centreline - remain_size / 2 - 30 * count_side)

                    g.DrawLine(P2, centlinelen + remain_size / 2, s_centreline, centlinelen + remain_size / 2,
                               s_centreline - remain_size / 2 - 30 * count_side)

                    g.DrawLine(P1, s_linewid, s_centreline - remain_size / 2, s_linewid,
                            s_centreline - remain_size / 2 - 30 * count_side)

                    g.DrawLine(P1, s_linewid + s_hole_size_t, s_centreline - remain_size / 2,
                               s_linewid + s_hole_size_t, s_centreline - remain_size / 2 - 20 * count_side)


                    g.DrawLine(P2,
                               s_linewid + s_hole_size_t + trunk_add + add_size + uncenterline_len + s_angle,
                               s_centreline - remain_sizet / 2 + s_angle,
                               s_linewid + s_hole_size_t + trunk_add + add_size + uncenterline_len + s_angle,
                               s_centreline - remain_size / 2 - 30 * count_side)

                    ' Extension lines below the head bound the recess depth smallwid; the bar at
                    ' 28 units below joins them.
                    g.DrawLine(P2, s_linewid, s_centreline + remain_size / 2, s_linewid,
                               s_centreline + remain_size / 2 + 30 * count_side)

                    g.DrawLine(P2, s_linewid + smallwid, s_centreline + old_line3 / 2, s_linewid + smallwid,
                               s_centreline + remain_size / 2 + 30 * count_side)


                    g.DrawLine(P2, s_linewid, s_centreline + remain_size / 2 + 28 * count_side, s_linewid + smallwid, s_centreline + remain_size / 2 + 28 * count_side)


                    g.DrawLine(P1, s_linewid, s_centreline - remain_size / 2 - 18 * count_side, s_linewid + s_hole_size_t, s_centreline - remain_size / 2 - 18 * count_side)

                    g.DrawLine(P2, s_linewid, s_centreline - old_line3 / 2, s_linewid - (10 * count_side), s_centreline - old_line3 / 2)

                    g.DrawLine(P2, s_linewid, s_centreline + old_line3 / 2, s_linewid - (10 * count_side), s_centreline + old_line3 / 2)

                    g.DrawLine(P2, s_linewid - (8 * count_side), s_centreline - old_line3 / 2, s_linewid - (8 * count_side), s_centreline + old_line3 / 2)

                    g.DrawLine(P2, s_linewid, s_centreline - remain_size / 2, s_linewid - (20 * count_side), s_centreline - remain_size / 2)


                    Dim add_trunk_add As Decimal

                    ' add_trunk_add = 100 px · tan(size_add / 2). The next line ends 25 units to
                    ' the left of and add_trunk_add above its start, so a 90° head gives 100 px
                    ' both ways.
                    add_trunk_add = 25 * count_side * Math.Tan(size_add / 2 / 180 * Math.PI)

                    g.DrawLine(P2, s_linewid + s_hole_size_t, s_centreline - remain_size / 2,
                               s_linewid - (25 * count_side) + s_hole_size_t, s_centreline - remain_size / 2 - add_trunk_add)

                    ' The shank diameter is dimensioned only when the unthreaded length in mm
                    ' exceeds the angle column (3 > 1 in the earlier example). The same test
                    ' guards the arrowed diameter line and the rotated Φ label further down.
                    Select Case CDec(d_h_shu)
                        Case Is > CDec(angle)
                            g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add + (uncenterline_len / 2), s_centreline + remain_sizet / 2,
                                        s_linewid + s_hole_size_t + trunk_add + (uncenterline_len / 2), s_centreline + remain_sizet / 2 + (23 * count_side))

                    End Select


                    ' From here, lines drawn with P2 carry arrowheads at both ends. The first two
                    ' are the overall-length dimension and the head-diameter dimension, 28 units
                    ' above the head.
                    P2.CustomStartCap = New AdjustableArrowCap(4, 8)

                    P2.CustomEndCap = New AdjustableArrowCap(4, 8)

                    g.DrawLine(P2, s_linewid, s_centreline - remain_size / 2 - 28 * count_side, s_linewid + s_hole_size_t + trunk_add + s_angle + add_size + uncenterline_len, s_centreline - remain_size / 2 - 28 * count_side)

                    g.DrawLine(P2, centlinelen - remain_size / 2, s_centreline - remain_size / 2 - 28 * count_side, centlinelen + remain_size / 2, s_centreline - remain_size / 2 - 28 * count_side)

                    ' Smaller arrows for the 40 px-radius arc centred on the head face's top
                    ' corner. It starts pointing left and sweeps half of size_add.
                    P2.CustomStartCap = New AdjustableArrowCap(3, 5)

                    P2.CustomEndCap = New AdjustableArrowCap(3, 5)

                    g.DrawArc(P2, s_linewid - (10 * count_side), s_centreline - remain_size / 2 - (10 * count_side), 20 * count_side, 20 * count_side, 180, CDec(size_add) / 2)

                    ' Smallest arrows, used for the shank diameter line across the middle of the
                    ' unthreaded part.
                    P2.CustomStartCap = New AdjustableArrowCap(3, 3)

                    P2.CustomEndCap = New AdjustableArrowCap(3, 3)

                    Select Case CDec(d_h_shu)
                        Case Is > CDec(angle)
                            g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add + (uncenterline_len / 2), s_centreline - remain_sizet / 2,
                                       s_linewid + s_hole_size_t + trunk_add + (uncenterline_len / 2), s_centreline + remain_sizet / 2)
                    End Select


                    ' radiust = r · tan(90 − size_add/2) is the axial distance from the cone start
                    ' to its apex. For 90° it equals r, and the arc that follows is centred at
                    ' that apex with radius 120 px + r. It starts at 135° and sweeps size_add/2 +
                    ' 45, so 90° gives 135° to 225°, symmetric about the leftward axis.
                    Dim angle_r As Decimal = 90 - CDec(size_add) / 2

                    Dim radiust As Decimal


                    radiust = remain_size / 2 * Math.Tan(angle_r / 180 * Math.PI)

                    P2.CustomEndCap = New AdjustableArrowCap(4, 8)
                    ' P2 now gets a flat start and an arrow end, so the leaders that follow point
                    ' only at their end.
                    P2.StartCap = LineCap.Flat

                    g.DrawArc(P2, s_linewid - (30 * count_side) - (remain_size / 2) + s_hole_size_t + radiust,
                              s_centreline - remain_size / 2 - 30 * count_side, (60 * count_side) + remain_size, (60 * count_side) + remain_size, 135,
                              CDec(size_add) / 2 + 45)

                    ' Arrowed leaders dimensioning the head's cylindrical length from outside: one
                    ' comes in from 10 units left of the face, the other from 6 units right of the
                    ' cone start.
                    g.DrawLine(P2, s_linewid - (10 * count_side), s_centreline - remain_size / 2 - 18 * count_side, s_linewid, s_centreline - remain_size / 2 - 18 * count_side)

                    g.DrawLine(P2, s_linewid + s_hole_size_t + (6 * count_side), s_centreline - remain_size / 2 - 18 * count_side, s_linewid + s_hole_size_t, s_centreline - remain_size / 2 - 18 * count_side)

                    g.DrawLine(P2, s_linewid - (8 * count_side), s_centreline + remain_size / 2 + 28 * count_side, s_linewid, s_centreline + remain_size / 2 + 28 * count_side)

                    g.DrawLine(P2, s_linewid + smallwid + (10 * count_side), s_centreline + remain_size / 2 + 28 * count_side, s_linewid + smallwid, s_centreline + remain_size / 2 + 28 * count_side)

                    ' Leader from the thread label, startpoint to the right of the tip and 18
                    ' units below the shank, to the lower outer line at mid-thread.
                    g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add + s_angle + add_size + uncenterline_len + s_startpoint, s_centreline + remain_sizet / 2 + 18 * count_side, s_linewid + s_hole_size_t + trunk_add + s_angle + add_size / 2 + uncenterline_len, s_centreline + remain_sizet / 2)

                    P2.CustomEndCap = New AdjustableArrowCap(3, 6)
                    ' Arrows pointing inward at the chord gap from 3 units plus s_angle beyond
                    ' each chord.
                    g.DrawLine(P2, s_linewid - (8 * count_side), s_centreline - old_line3 / 2 - (3 * count_side) - s_angle, s_linewid - (8 * count_side), s_centreline - old_line3 / 2)
                    g.DrawLine(P2, s_linewid - (8 * count_side), s_centreline + old_line3 / 2 + (3 * count_side) + s_angle, s_linewid - (8 * count_side), s_centreline + old_line3 / 2)

                    ' P2 is set to a flat end for the remaining strokes: the underline of the
                    ' thread label and the shelf under the chord-width label.
                    P2.EndCap = LineCap.Flat

                    g.DrawLine(P2, s_linewid + s_hole_size_t + trunk_add + s_angle + add_size + uncenterline_len + s_startpoint, s_centreline + remain_sizet / 2 + (18 * count_side), s_linewid + s_hole_size_t + trunk_add + s_angle + add_size + uncenterline_len + s_startpoint + (10 * count_side), s_centreline + remain_sizet / 2 + (18 * count_side))


                    g.DrawLine(P2, s_linewid - (8 * count_side), s_centreline + old_line3 / 2 + (3 * count_side) + s_angle, s_linewid - (18 * count_side), s_centreline + old_line3 / 2 + (3 * count_side) + s_angle)


                    ' Head-diameter label "Φ" plus Hole_pita above the end view, with the column1
                    ' and blank texts stacked in small type to its right.
                    g.DrawString("Φ" & Hole_pita, f16, Brushes.Black, centlinelen - (11 * count_side), s_centreline - remain_size / 2 - 34 * count_side)

                    g.DrawString(column1, f9, Brushes.Black, centlinelen + (4 * count_side), s_centreline - remain_size / 2 - 35 * count_side)

                    g.DrawString(blank, f9, Brushes.Black, centlinelen + 2 * count_side, s_centreline - remain_size / 2 - 32 * count_side)


                    ' Labels for length and tolerances are centred over the unthreaded part plus
                    ' half the thread, or over the thread alone when that length is 0. A negative
                    ' length, which the 65 mm rule can produce for long threads, draws none of
                    ' these three labels.
                    Select Case uncenterline_len
                        Case Is > 0


                            g.DrawString(CStr(size), f16, Brushes.Black, _
                                         s_linewid + (s_hole_size_t / 2) + (trunk_add / 2) + _
                                         (add_size / 2) + _
                                         (uncenterline_len / 2) - 4 * count_side _
                                         , s_centreline - remain_size / 2 - 34 * count_side)

                            g.DrawString(tap_size_group.Item2, f9, Brushes.Black, _
                                         s_linewid + (s_hole_size_t / 2) + (trunk_add / 2) + _
                                         (add_size / 2) + _
                                         (uncenterline_len / 2) + 5 * count_side _
                                         , s_centreline - remain_size / 2 - 35 * count_side)

                            g.DrawString(tap_size_group.Item3, f9, Brushes.Black, _
                                         s_linewid + (s_hole_size_t / 2) + (trunk_add / 2) + _
                                         (add_size / 2) + _
                                         (uncenterline_len / 2) + 3 * count_side _
                                         , s_centreline - remain_size / 2 - 32 * count_side)

                        Case Is = 0
                            g.DrawString(CStr(size), f16, Brushes.Black, _
                                         s_linewid + (s_hole_size_t / 2) + (trunk_add / 2) + _
                                         (add_size / 2) - 4 * count_side _
                                         , s_centreline - remain_size / 2 - 34 * count_side)

                            g.DrawString(tap_size_group.Item2, f9, Brushes.Black, _
                                         s_linewid + (s_hole_size_t / 2) + (trunk_add / 2) + _
                                         (add_size / 2) + _
                                         5 * count_side _
                                         , s_centreline - remain_size / 2 - 35 * count_side)

                            g.DrawString(tap_size_group.Item3, f9, Brushes.Black, _
                                             s_linewid + (s_hole_size_t / 2) + (trunk_add / 2) + _
                                             (add_size / 2) + _
                                             3 * count_side _
                                             , s_centreline - remain_size / 2 - 32 * count_side)

                    End Select


                    ' Head cylindrical-length label above the head, left of the face.
                    g.DrawString(hole_size_t, f16, Brushes.Black, s_linewid - (11 * count_side), _
                             s_centreline - remain_size / 2 - 24 * count_side)

                    ' Chord-width value with the column3 and column4 texts, beside the leader at
                    ' the lower chord.
                    g.DrawString(line3, f16, Brushes.Black, s_linewid - (27 * count_side), s_centreline + old_line3 / 2 - (3 * count_side) + s_angle)

                    g.DrawString(column3, f9, Brushes.Black, s_linewid - (20 * count_side), s_centreline + old_line3 / 2 - (4 * count_side) + s_angle)

                    g.DrawString(column4, f9, Brushes.Black, s_linewid - (17 * count_side), s_centreline + old_line3 / 2 - (1 * count_side) + s_angle)


                    ' The half-angle label adds 0.5 to half of size_add, so 90 prints "45.5°". The
                    ' full size_add is printed further left, level with the axis, with the outline
                    ' texts beneath it.
                    g.DrawString(size_add / 2 + 0.5 & "°", f16, Brushes.Black, s_linewid - _
                                 (22 * count_side), s_centreline - remain_size / 2 - _
                                 8 * count_side)

                    g.DrawString(size_add & "°", f16, Brushes.Black, s_linewid - _
                                 (45 * count_side), s_centreline - _
                                 3 * count_side)

                    g.DrawString(outline, f9, Brushes.Black, s_linewid - (37 * count_side), s_centreline - 4 * count_side)

                    g.DrawString(outlsemi, f9, Brushes.Black, s_linewid - (34 * count_side), s_centreline - (1 * count_side))

                    ' Recess-depth value and the radiusist text, right of the bar below the head.
                    g.DrawString(column5, f16, Brushes.Black, s_linewid + _
                                 smallwid + 4 * count_side, s_centreline + remain_size / 2 + 22 * count_side)

                    g.DrawString(radiusist, f9, Brushes.Black, s_linewid + _
                                  smallwid + 12 * count_side, s_centreline + remain_size / 2 + _
                                 23 * count_side)
                    ' Thread designation from the CSV (for example "M8"), placed above the leader
                    ' start at the tip.
                    g.DrawString(size1, f16, Brushes.Black, s_linewid + s_hole_size_t + _
                         trunk_add + s_angle + add_size + uncenterline_len + _
                         s_startpoint, s_centreline + remain_sizet / 2 + _
                          12 * count_side)

                    Select Case CDec(d_h_shu)
                        Case Is > CDec(angle)

                            Dim code_adjust As Decimal

                            ' A two-character PCD value shifts the small texts 3 units (12 px)
                            ' further along, and a one-character value leaves them unshifted.
                            Select Case PCD.Length

                                Case 1

                                    code_adjust = 0
                                Case 2
                                    code_adjust = 3 * count_side

                            End Select

                            ' The origin moves just below the shank at mid unthreaded length, and
                            ' the 270° rotation makes the Φ label and its tolerance texts read
                            ' bottom to top. The transform stays on g for anything drawn
                            ' afterwards with it.
                            g.TranslateTransform(s_linewid + s_hole_size_t + trunk_add + (uncenterline_len / 2) + 2 * count_side, _
                                                 s_centreline + remain_sizet / 2 _
                                                 + (24 * count_side))

                            g.RotateTransform(270)

                            g.DrawString("Φ" & PCD, f16, Brushes.Black, 0, 0)

                            g.DrawString(Hole_PCD, f9, Brushes.Black, 9 * count_side + code_adjust, 2 * count_side)

                            g.DrawString(hole_shu, f9, Brushes.Black, (11 * count_side) + code_adjust, -1 * count_side)

                    End Select


                End If

                line = sr.ReadLine()
            End While

            ' The reader is closed and the Graphics disposed before saving. The Finally block
            ' releases both again on every path, including after an exception.
            sr.Close()

            g.Dispose()

            savepic()

            openpic()

        Catch ex As Exception
            ' Any conversion, file or indexing failure is only shown as its message; the bitmap is
            ' then neither saved nor opened.
            MsgBox(ex.Message)

        Finally
            If sr IsNot Nothing Then sr.Close()
            If g IsNot Nothing Then g.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Scans all of the first CSV for the TextBox1 row and returns three angles and sizes; a later
    ''' matching row overwrites earlier ones. Missing file or short rows throw into the caller's
    ''' Catch.
    ''' </summary>
    Private Function angmsd() As Tuple(Of Decimal, Decimal, Decimal)
        Dim angle_msd As Decimal
        Dim rad As Decimal
        Dim temp_ao As Decimal
        Dim sr As StreamReader = New StreamReader(Path.Combine(Application.StartupPath, FILE1_NAME),
                                                      System.Text.Encoding.GetEncoding("shift-jis"))

        Dim line As String
        Dim namest As String = TextBox1.Text
        line = sr.ReadLine()
        ' 1行ずつ読み込む 
        While Not IsNothing(line)
            Dim strs() As String = line.Split(",")
            Dim size1 As String = strs(0)
            Dim PCD As String = strs(2)
            Dim Hole_pita As String = strs(5)
            Dim line3 As String = strs(13)
            Dim column5 As String = strs(16)

            size1 = size1.Replace("""", "")
            PCD = PCD.Replace("""", "")
            Hole_pita = Hole_pita.Replace("""", "")
            line3 = line3.Replace("""", "")
            column5 = column5.Replace("""", "")

            If "M" & namest = size1 Then
                ' This is asin(line3 / Hole_pita). A line3 larger than Hole_pita makes Asin return
                ' NaN, and assigning that to a Decimal throws.
                angle_msd = Math.Asin(line3 / 2 / (Hole_pita / 2)) * (180 / Math.PI)


                ' rad = atan((line3/2) / ((Hole_pita − column5)/2)) in degrees. Example: line3 6,
                ' Hole_pita 10, column5 2 give atan(3/4) = 36.87°.
                rad = Math.Atan(line3 / 2 / (Hole_pita / 2 - column5 / 2)) * (180 / Math.PI)


                ' PCD column, returned as Item3 and used for the SMFM or FHM part-code choice.
                temp_ao = PCD
            End If
            line = sr.ReadLine()
        End While
        sr.Close()
        Return Tuple.Create(Of Decimal, Decimal, Decimal)(angle_msd, rad, temp_ao)
    End Function


    ''' <summary>
    ''' Looks up thread data in the second CSV by "M" plus TextBox1. Item1 is always the
    ''' thread-length column of the last matching row, while Item2 and Item3 come from the row whose
    ''' length range contains TextBox2.
    ''' </summary>
    Private Function nejiil() As Tuple(Of String, String, String)
        Dim shuu1 As String
        Dim shuu2 As String
        Dim shuu3 As String

        Dim sr As StreamReader = New StreamReader(Path.Combine(Application.StartupPath, FILE2_NAME),
                                                          System.Text.Encoding.GetEncoding("shift-jis"))

        Dim line As String
        Dim tapname As String = TextBox1.Text
        Dim tapsize As Decimal = TextBox2.Text
        line = sr.ReadLine()
        ' 1行ずつ読み込む 
        While Not IsNothing(line)
            Dim strs() As String = line.Split(",")
            Dim im As String = strs(0)
            Dim size1 As String = strs(1)
            Dim pcd As String = strs(2)
            Dim ku As String = strs(3)
            Dim hk As String = strs(4)
            Dim sem As String = strs(5)

            im = im.Replace("""", "")
            size1 = size1.Replace("""", "")
            pcd = pcd.Replace("""", "")
            ku = ku.Replace("""", "")
            hk = hk.Replace("""", "")
            sem = sem.Replace("""", "")

            ' Every matching row refreshes the thread length, so the last row in the file wins.
            If im = "M" & tapname Then
                shuu1 = size1

                ' Select Case 8 with Case Is >= x admits nominal sizes of 8 or less; for larger
                ' sizes the tolerance texts stay Nothing.
                Select Case 8
                    Case Is >= CDec(tapname)

                        ' Length range test pcd < length ≤ ku: a row with pcd 10 and ku 20 is
                        ' chosen for length 16 and for 20, but not for 10.
                        If CDec(ku) >= tapsize AndAlso tapsize > CDec(pcd) Then
                            shuu2 = hk
                            shuu3 = sem
                        End If
                End Select
            End If

            line = sr.ReadLine()
        End While
        sr.Close()
        Return Tuple.Create(Of String, String, String)(shuu1, shuu2, shuu3)

    End Function

    ''' <summary>
    ''' Returns the name and group columns of the third CSV row whose code equals TextBox3. The
    ''' input is upper-cased before the comparison, and the last matching row wins.
    ''' </summary>
    Private Function mtrl() As Tuple(Of String, String)
        Dim mn As String
        Dim se As String

        Dim sr As StreamReader = New StreamReader(Path.Combine(Application.StartupPath, FILE3_NAME),
                                              System.Text.Encoding.GetEncoding("shift-jis"))
        Dim line As String

        Dim namea As String = TextBox3.Text
        Dim name As String = UCase(namea)

        line = sr.ReadLine()
        ' 1行ずつ読み込む 
        While Not IsNothing(line)
            Dim strs() As String = line.Split(",")
            Dim material As String = strs(0)
            Dim mname As String = strs(1)
            Dim group As String = strs(2)

            material = material.Replace("""", "")
            mname = mname.Replace("""", "")
            group = group.Replace("""", "")

            If material = name Then
                mn = mname
                se = group

            End If
            line = sr.ReadLine()
        End While
        sr.Close()

        Return Tuple.Create(Of String, String)(mn, se)
    End Function


    ''' <summary>
    ''' Writes the current image beside the executable, replacing any file of that name.
    ''' </summary>
    Private Sub savepic()
        If PictureBox1.Image IsNot Nothing Then
            PictureBox1.Image.Save(Path.Combine(Application.StartupPath, BMP_NAME))
        End If
    End Sub

    ''' <summary>
    ''' Process.Start with a file path opens the bitmap in whichever program the shell associates
    ''' with it.
    ''' </summary>
    Private Sub openpic()
        Process.Start(Path.Combine(Application.StartupPath, BMP_NAME))
    End Sub

    ''' <summary>
    ''' Shows the product name and version from the assembly attributes.
    ''' </summary>
    Private Sub バージョンToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョンToolStripMenuItem.Click
        MsgBox(Application.ProductName & vbNewLine & _
        "バージョン " & Application.ProductVersion)
    End Sub

    ''' <summary>
    ''' Shows a fixed credit text in a message box.
    ''' </summary>
    Private Sub 制作ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 制作ToolStripMenuItem.Click
        MsgBox("佐藤　花子")
    End Sub

End Class
