' Draws an X–Y chart onto GDI+ surfaces: a grid with labelled tick lines, segments joining
' successive data points, a crosshair cursor, numbered pick-up markers and a filled trigger band.
' sDrawGraphScale has to run first, because it computes and stores in tg the pixels-per-unit
' ratios, scale origins and axis directions that the other drawing methods read to turn data
' values into pixel positions. Positions are measured from a shared origin with Y negated, so
' larger values appear higher, and the point, cursor, pick-up and trigger methods assume g already
' carries that origin translation. Grid steps, units, formats and line attributes come from
' BaseVariable.lVal settings, and intMode 1 narrows lines to a tenth and shifts labels.
Option Strict On
Public Class clsGraph
#Region "グラフを描く"

    ''' <summary>
    ''' PictureBoxに何もないときにGraphicsの作成
    ''' </summary>
    ''' <param name="picGraph">PictureBox</param>
    ''' <returns>返り値</returns>
    ''' <remarks></remarks>
    Public Function fAutoGraphicsGraph(ByVal picGraph As PictureBox) As Graphics

        ' A bitmap is only built when none is attached; an image already present is reused
        ' whatever its size, so a resized control keeps its old bitmap.
        If picGraph.Image Is Nothing Then
            Dim r As Rectangle = picGraph.ClientRectangle
            ' The new bitmap matches the client area and is also kept in bmpGraph; the returned
            ' Graphics draws into whatever image the PictureBox holds and, being IDisposable, is
            ' the caller's to dispose.
            bmpGraph = New Bitmap(r.Width, picGraph.ClientRectangle.Height)
            picGraph.Image = bmpGraph
        End If

        Return Graphics.FromImage(picGraph.Image)
    End Function

    ''' <summary>
    ''' PictureBoxに何もないときにGraphicsの作成
    ''' </summary>
    ''' <param name="picGraph">PictureBox</param>
    ''' <returns>返り値</returns>
    ''' <remarks></remarks>
    Public Function fAutoGraphicsCursor(ByVal picGraph As PictureBox) As Graphics

        ' Same as fAutoGraphicsGraph except that a newly created bitmap is stored in bmpCursor
        ' rather than bmpGraph.
        If picGraph.Image Is Nothing Then
            Dim r As Rectangle = picGraph.ClientRectangle
            bmpCursor = New Bitmap(r.Width, picGraph.ClientRectangle.Height)
            picGraph.Image = bmpCursor
        End If

        Return Graphics.FromImage(picGraph.Image)
    End Function

    ''' <summary>
    ''' グラフスケールと原点の作表
    ''' </summary>
    ''' <param name="g">Graphics g </param>
    ''' <param name="sngMinX">デバイスによって大きさの異なるピクチャボックスに、</param>
    ''' <param name="sngMaxX">それぞれの値に合ったグラフスケールを描くためのもの。</param>
    ''' <param name="sngMinY">現在はボールねじのみ。</param>
    ''' <param name="sngMaxY">リニアは未実装</param>
    ''' <param name="intMode"></param>
    ''' <param name="bolDraw">’bolDraw= True：再描画OK</param>
    ''' <remarks></remarks>
    Public Sub sDrawGraphScale(ByVal g As Graphics, ByVal sngMinX As Single, ByVal sngMaxX As Single, ByVal sngMinY As Single, ByVal sngMaxY As Single, ByVal intMode As Integer, ByVal bolDraw As Boolean)

        Const FONT As String = "MS UI Gothic"
        Const FONT_SIZE As Integer = 9

        Dim br As Brush = Brushes.Black
        ' ScaleTransform(1, 1) leaves scaling unchanged, while TranslateTransform adds to g's
        ' existing transform, so calling this twice on one Graphics shifts the origin twice. After
        ' it the grid occupies x from 0 to intScaleWidth and y from 0 to -intScaleHeight.
        g.ScaleTransform(1, 1)
        g.TranslateTransform(tg.intXOrigin, -tg.intYOrigin) '原点の位置へg.原点を移動

        '外部変数
        Dim dblScaleWidth As Decimal, dblScaleHeight As Decimal

        '内部変数

        Dim dblWorkStep As Decimal
        Dim dblWorkDispY_Main As Decimal, dblWorkDispY_Sub As Decimal
        Dim dblWorkX As Decimal, dblWorkY As Decimal
        Dim dblWorkDispX_Main As Decimal, dblWorkDispX_Sub As Decimal
        Dim dblWorkOrginX As Decimal, dblWorkOrginY As Decimal
        Dim sngGradStep As Single, dblWorkDispY_OrginY As Decimal ' 原点
        Dim intWork As Integer
        Dim intULX As Integer    'グラフスケールの書式位置
        Dim intULY As Integer    'グラフスケールの書式位置


        intULX = 0 : intULY = 0

        '画質用補正
        Dim dblLineWidth As Decimal = 1
        ' In a single-line If every colon-separated statement is conditional, so intMode 1 gives
        ' lines a tenth of a unit wide and shifts every label 20 right and 3 down; any other mode
        ' keeps 1-unit lines and no shift.
        If intMode = 1 Then dblLineWidth /= 10 : intULX = 20 : intULY = 3 'intModeで高画質に設定
        ' pn_S draws solid silver main grid lines, pn_S2 dotted silver sub-grid lines, and pn_S3
        ' the solid blue zero line used when the range crosses zero.
        Dim pn_S As New Pen(Color.Silver, CSng(dblLineWidth))  '高画質
        Dim pn_S2 As New Pen(Color.Silver, CSng(dblLineWidth)) 'グラフスケール
        Dim pn_S3 As New Pen(Color.Blue, CSng(dblLineWidth)) '
        Dim pn_S4 As New Pen(Color.Black, CSng(dblLineWidth))  '黒色高画質

        Dim fnt As New Font(FONT, CSng(FONT_SIZE))
        pn_S.DashStyle = Drawing2D.DashStyle.Solid
        pn_S2.DashStyle = Drawing2D.DashStyle.Dot
        pn_S3.DashStyle = Drawing2D.DashStyle.Solid

        dblScaleWidth = CDec(tg.intScaleWidth) : dblScaleHeight = CDec(tg.intScaleHeight)

        '■グラフスケールと原点の作表

        '初期化
        dblWorkOrginX = 0

        'X軸
        Dim sngWork As Single
        Dim sngX As Single
        sngX = Math.Abs(sngMaxX - sngMinX)
        ' Pixels per data unit across the width. Example: min -50, max 150 and width 400 give a
        ' span of 200 units and 2 pixels per unit. Equal min and max make this ratio infinite.
        tg.sngXPixel = CSng(tg.intScaleWidth / sngX) '１ドット当たりの数値
        '原点
        If sngMinX < 0 AndAlso sngMaxX > 0 Then '正負の両方の場合
            intWork = CInt(IIf(sngMinX < 0 AndAlso sngMaxX > 0, 1, 0))
        Else
            intWork = CInt(IIf(sngMinX > 0 AndAlso sngMaxX < 0, 1, CInt(0)))
        End If

        ' intWork is 1 exactly when the range crosses zero (min < 0 < max) or runs reversed across
        ' it (min > 0 > max); those ranges put zero inside the grid and draw outward from it, and
        ' every other range is anchored at one edge.
        If CBool(intWork) Then
            If sngMinX < 0 AndAlso sngMaxX > 0 Then
                tg.intXScaleDir = 1
            ElseIf sngMinX > 0 AndAlso sngMaxX < 0 Then
                tg.intXScaleDir = -1
            End If
            ' Arithmetically this is sngMinX, the data value that maps to x = 0; the point-drawing
            ' methods subtract it before scaling.
            tg.sngXScaleOrg = sngMaxX + sngMinX - sngMaxX
            'グラフスケール
            sngGradStep = BaseVariable.lVal.GraphS.XAGraph(BaseVariable.lVal.GraphS.XAIndex).GradSub '軸と直角な目盛りの間隔（実数）
            Dim intN As Integer = 1
            ' Distance in data units from the left edge to zero. For min -50, max 150 this is 50,
            ' i.e. pixel 100 at 2 pixels per unit.
            sngWork = sngX - Math.Abs(sngMaxX)

            ' Walks outward from zero in both directions at once, n steps to the right (dblWorkX)
            ' and n steps to the left (dblWorkY), drawing only positions strictly inside the grid.
            ' The loop ends only when both have passed the edges, so the step must be positive.
            Do
                dblWorkX = CDec((sngWork + (sngGradStep * intN)) * tg.sngXPixel)
                If bolDraw AndAlso dblWorkX > 0 AndAlso dblWorkX < dblScaleWidth Then
                    g.DrawLine(pn_S2, CSng(dblWorkX), 0, CSng(dblWorkX), CSng(-dblScaleHeight)) 'サブグラフスケール（踏みとび）
                End If
                dblWorkY = CDec((sngWork - (sngGradStep * intN)) * tg.sngXPixel)
                If bolDraw AndAlso dblWorkY > 0 AndAlso dblWorkY < dblScaleWidth Then
                    g.DrawLine(pn_S2, CSng(dblWorkY), 0, CSng(dblWorkY), CSng(-dblScaleHeight)) 'サブグラフスケール（踏みとび）
                End If
                If dblWorkX > dblScaleWidth AndAlso dblWorkY < 0 Then Exit Do
                intN += 1
            Loop

            sngGradStep = BaseVariable.lVal.GraphS.XAGraph(BaseVariable.lVal.GraphS.XAIndex).GradMain '軸と直角な目盛りの間隔（実数）
            intN = 1
            ' Label counters restart at zero: Main grows by one step for each right-hand line
            ' drawn and Sub shrinks for each left-hand line, so labels read 0, ±step, ±2·step
            ' outward, multiplied by the axis direction.
            dblWorkDispX_Main = 0
            dblWorkDispX_Sub = 0
            sngWork = sngX - Math.Abs(sngMaxX)
            ' The blue zero line and its "0" label are drawn at the origin pixel before the
            ' main-grid walk.
            dblWorkOrginX = CDec(sngWork * tg.sngXPixel)
            If bolDraw Then
                g.DrawLine(pn_S3, CSng(dblWorkOrginX), 0, CSng(dblWorkOrginX), CSng(-dblScaleHeight))
                g.DrawString(Format(dblWorkDispX_Main, "0"), fnt, br, CSng(dblWorkOrginX - 10 + intULX), 0 + intULY)
            End If

            Do

                dblWorkX = CDec((sngWork + (sngGradStep * intN)) * tg.sngXPixel)
                ' Main lines use inclusive bounds, so a line exactly on 0 or intScaleWidth is
                ' still drawn and labelled. Example: min -50, max 150, step 50 at 2 px/unit gives
                ' right lines at 200, 300, 400 labelled 50, 100, 150 and a left line at 0 labelled
                ' -50.
                If bolDraw AndAlso dblWorkX >= 0 AndAlso dblWorkX <= dblScaleWidth Then
                    g.DrawLine(pn_S, CSng(dblWorkX), 0, CSng(dblWorkX), CSng(-dblScaleHeight)) 'マングラフスケール
                    dblWorkDispX_Main = CDec(CSng(dblWorkDispX_Main) + sngGradStep)
                    ' Labels use DisplItem(0).cFormat and sit 20 left of their line, plus the
                    ' intMode shift.
                    g.DrawString(Format(dblWorkDispX_Main * CDec(tg.intXScaleDir), BaseVariable.lVal.DisplItem(0).cFormat), fnt, br, CSng(dblWorkX - 20 + intULX), 0 + intULY)
                End If

                dblWorkY = CDec((sngWork - (sngGradStep * intN)) * tg.sngXPixel)
                If bolDraw AndAlso dblWorkY >= 0 AndAlso dblWorkY <= dblScaleWidth Then
                    g.DrawLine(pn_S, CSng(dblWorkY), 0, CSng(dblWorkY), CSng(-dblScaleHeight)) 'マングラフスケール
                    dblWorkDispX_Sub = CDec(CSng(dblWorkDispX_Sub) - sngGradStep)
                    g.DrawString(Format(dblWorkDispX_Sub * CDec(tg.intXScaleDir), BaseVariable.lVal.DisplItem(0).cFormat), fnt, br, CSng(dblWorkY - 20 + intULX), 0 + intULY)
                End If

                If dblWorkX > dblScaleWidth AndAlso dblWorkY < 0 Then Exit Do

                intN += 1

            Loop


        Else
            '	どちらも正か負の場合
            '正の時
            If Math.Abs(sngMinX) < Math.Abs(sngMaxX) Then
                ' Same-sign ranges: when |min| < |max| the grid is anchored at the left edge with
                ' min at x = 0. Direction is 1 for a non-negative range and -1 for one such as min
                ' -10, max -100, whose labels fall as x grows.
                If sngMinX >= 0 AndAlso sngMaxX >= 0 Then
                    tg.intXScaleDir = 1
                Else
                    tg.intXScaleDir = -1
                End If
                tg.sngXScaleOrg = sngMaxX + sngMinX - sngMaxX
                'グラフスケール
                sngGradStep = BaseVariable.lVal.GraphS.XAGraph(BaseVariable.lVal.GraphS.XAIndex).GradSub '軸と直角な目盛りの間隔（実数）
                Dim intN As Integer = 0
                Do
                    ' Sub lines start at the left edge (n = 0); the strict bounds skip the edge
                    ' lines themselves.
                    dblWorkX = CDec(sngGradStep * intN * tg.sngXPixel)
                    If bolDraw AndAlso dblWorkX > 0 AndAlso dblWorkX < dblScaleWidth Then
                        g.DrawLine(pn_S2, CSng(dblWorkX), 0, CSng(dblWorkX), CSng(-dblScaleHeight)) 'サブグラフスケール（踏みとび）
                    End If
                    If dblWorkX < 0 Or dblWorkX > dblScaleWidth Then Exit Do
                    intN += 1
                Loop
                sngGradStep = BaseVariable.lVal.GraphS.XAGraph(BaseVariable.lVal.GraphS.XAIndex).GradMain '軸と直角な目盛りの間隔（実数）

                intN = 0
                Do

                    dblWorkX = CDec(sngGradStep * intN * tg.sngXPixel) '（実数）
                    ' グラフ原点補正
                    If bolDraw AndAlso dblWorkX >= 0 AndAlso dblWorkX <= dblScaleWidth Then
                        g.DrawLine(pn_S, CSng(dblWorkX), 0, CSng(dblWorkX), CSng(-dblScaleHeight)) 'マングラフスケール
                        ' Example: min 0, max 100, width 400, main step 25 gives 4 px/unit, lines
                        ' at 0, 100 … 400 labelled 0, 25 … 100. An exact Decimal zero is printed
                        ' with "0" instead of the display format.
                        dblWorkOrginX = CDec(sngMinX + (sngGradStep * intN * tg.intXScaleDir))
                        If dblWorkOrginX <> 0 Then
                            g.DrawString(Format(dblWorkOrginX, BaseVariable.lVal.DisplItem(0).cFormat), fnt, br, CSng(dblWorkX - 20 + intULX), 0 + intULY)
                        Else
                            g.DrawString(Format(dblWorkOrginX, "0"), fnt, br, CSng(dblWorkX - 20 + intULX), 0 + intULY)
                        End If
                    End If

                    ' Exits once the position passes the right edge, which a positive step always
                    ' reaches.
                    If dblWorkX < 0 Or dblWorkX > dblScaleWidth Then Exit Do
                    intN += 1
                Loop

            Else

                '負の時
                If sngMinX <= 0 AndAlso sngMaxX <= 0 Then
                    tg.intXScaleDir = 1
                Else
                    tg.intXScaleDir = -1
                End If
                ' Right-anchored layout for |min| >= |max|: max sits at x = intScaleWidth and
                ' direction is 1 for a non-positive range and -1 for, say, min 100, max 50.
                tg.sngXScaleOrg = sngMaxX + sngMinX - sngMaxX

                'グラフスケール
                Dim intN As Integer
                sngGradStep = BaseVariable.lVal.GraphS.XAGraph(BaseVariable.lVal.GraphS.XAIndex).GradSub '軸と直角な目盛りの間隔（実数）

                intN = 0
                Do

                    ' Lines are counted back from the right edge: x = width − n·step·pixels.
                    dblWorkY = CDec(CSng(dblScaleWidth) - ((sngGradStep * intN) * tg.sngXPixel))
                    If bolDraw AndAlso dblWorkY > 0 AndAlso dblWorkY < dblScaleWidth Then
                        g.DrawLine(pn_S2, CSng(dblWorkY), 0, CSng(dblWorkY), CSng(-dblScaleHeight)) 'サブグラフスケール（踏みとび）
                    End If
                    If dblWorkY < 0 Or dblWorkY > dblScaleWidth Then Exit Do

                    intN += 1
                Loop

                sngGradStep = BaseVariable.lVal.GraphS.XAGraph(BaseVariable.lVal.GraphS.XAIndex).GradMain '軸と直角な目盛りの間隔（実数）

                intN = 0

                Do

                    dblWorkY = CDec(CSng(dblScaleWidth) - ((sngGradStep * intN) * tg.sngXPixel)) '（実数）
                    ' グラフ原点補正

                    If bolDraw AndAlso dblWorkY >= 0 AndAlso dblWorkY <= dblScaleWidth Then
                        g.DrawLine(pn_S, CSng(dblWorkY), 0, CSng(dblWorkY), CSng(-dblScaleHeight)) 'マングラフスケール
                        ' Example: min -100, max 0, width 400, step 25 gives lines at 400, 300 … 0
                        ' labelled 0, -25 … -100.
                        dblWorkOrginX = CDec(sngMaxX - (sngGradStep * intN * tg.intXScaleDir))
                        If dblWorkOrginX <> 0 Then
                            g.DrawString(Format(dblWorkOrginX, BaseVariable.lVal.DisplItem(0).cFormat), fnt, br, CSng(dblWorkY - 20 + intULX), 0 + intULY)
                        Else
                            g.DrawString(Format(dblWorkOrginX, "0"), fnt, br, CSng(dblWorkY - 20 + intULX), 0 + intULY)
                        End If
                    End If

                    If dblWorkY < 0 Or dblWorkY > dblScaleWidth Then Exit Do
                    intN += 1
                Loop

            End If

        End If

        'Y
        dblWorkDispY_OrginY = 0

        Dim sngY As Single
        sngY = Math.Abs(sngMaxY - sngMinY)

        ' Pixels per data unit over the height, computed like the X ratio; equal min and max make
        ' it infinite.
        tg.sngYPixel = CSng(tg.intScaleHeight / sngY) '１ドット当たりの数値
        If sngMinY < 0 AndAlso sngMaxY > 0 Then
            intWork = CInt(IIf(sngMinY < 0 AndAlso sngMaxY > 0, 1, 0))
        Else
            intWork = CInt(IIf(sngMinY > 0 AndAlso sngMaxY < 0, 1, 0))
        End If
        If CBool(intWork) Then
            If sngMinY < 0 AndAlso sngMaxY > 0 Then
                tg.intYScaleDir = 1
            ElseIf sngMinY > 0 AndAlso sngMaxY < 0 Then
                tg.intYScaleDir = -1
            End If
            tg.sngYScaleOrg = sngMaxY + sngMinY - sngMaxY
            'グラフスケール
            sngGradStep = BaseVariable.lVal.GraphS.YAGraph(BaseVariable.lVal.GraphS.YAIndex).GradSub '（実数）
            Dim intN As Integer = 1
            sngWork = sngY - Math.Abs(sngMaxY)
            Do
                ' Same outward walk as the X axis, upward (dblWorkStep) and downward (dblWorkY)
                ' from zero; lines are horizontal and drawn at negative Y.
                dblWorkStep = CDec(Format((sngWork + (sngGradStep * intN)) * tg.sngYPixel, "0.0000"))

                If bolDraw AndAlso dblWorkStep > 0 AndAlso dblWorkStep < dblScaleHeight Then
                    g.DrawLine(pn_S2, 0, CSng(-dblWorkStep), CSng(dblScaleWidth), CSng(-dblWorkStep)) 'サブグラフスケール（踏みとび）

                End If

                dblWorkY = CDec((sngWork - (sngGradStep * intN)) * tg.sngYPixel)
                If bolDraw AndAlso dblWorkY > 0 AndAlso dblWorkY < dblScaleHeight Then
                    g.DrawLine(pn_S2, 0, CSng(-dblWorkY), CSng(dblScaleWidth), CSng(-dblWorkY)) 'サブグラフスケール（踏みとび）

                End If

                If dblWorkStep > dblScaleHeight AndAlso dblWorkY < 0 Then Exit Do
                intN += 1
            Loop

            'Y軸を正
            sngGradStep = BaseVariable.lVal.GraphS.YAGraph(BaseVariable.lVal.GraphS.YAIndex).GradMain '軸と直角な目盛りの間隔（実数）

            intN = 1
            dblWorkDispY_Main = 0 : dblWorkDispY_Sub = 0
            sngWork = sngY - Math.Abs(sngMaxY)
            ' Height in pixels of zero above the grid's bottom; the blue line and the "0" label,
            ' 25 left and 10 up, go there.
            dblWorkDispY_OrginY = CDec(sngWork * tg.sngYPixel) 'phisical point
            If bolDraw Then
                g.DrawLine(pn_S3, 0, CSng(-dblWorkDispY_OrginY), CSng(dblScaleWidth), CSng(-dblWorkDispY_OrginY)) 'Main Scale Origin

                g.DrawString(Format(dblWorkDispY_Main, "0"), fnt, br, CSng(0 - 25 + intULX), CSng(-(dblWorkDispY_OrginY + 10) + intULY))
            End If

            Do

                ' Rounding to four decimals through Format before the range test lets a position a
                ' hair over the top edge from single-precision error still compare equal to the
                ' edge.
                dblWorkStep = CDec(Format((sngWork + (sngGradStep * intN)) * tg.sngYPixel, "0.0000"))


                If bolDraw AndAlso dblWorkStep >= 0 AndAlso dblWorkStep <= dblScaleHeight Then
                    g.DrawLine(pn_S, 0, CSng(-dblWorkStep), CSng(dblScaleWidth), CSng(-dblWorkStep)) 'マングラフスケール
                    dblWorkDispY_Main = CDec(CSng(dblWorkDispY_Main) + sngGradStep)
                    ' Y labels use ForceItem(0).cFormat and sit 40 left of the grid and 7 above
                    ' their line.
                    g.DrawString(Format(dblWorkDispY_Main * CDec(tg.intYScaleDir), BaseVariable.lVal.ForceItem(0).cFormat), fnt, br, CSng(0 - 40 + intULX), CSng(-(dblWorkStep + 7) + intULY))
                End If
                dblWorkY = CDec((sngWork - (sngGradStep * intN)) * tg.sngYPixel)

                '１ドット当たりの数値
                If bolDraw AndAlso dblWorkY >= 0 AndAlso dblWorkY <= dblScaleHeight Then
                    g.DrawLine(pn_S, 0, CSng(-dblWorkY), CSng(dblScaleWidth), CSng(-dblWorkY)) 'マングラフスケール
                    dblWorkDispY_Sub = CDec(CSng(dblWorkDispY_Sub) - sngGradStep)
                    g.DrawString(Format(dblWorkDispY_Sub * CDec(tg.intYScaleDir), BaseVariable.lVal.ForceItem(0).cFormat), fnt, br, CSng(0 - 40 + intULX), CSng(-(dblWorkY + 7) + intULY))
                End If
                If dblWorkStep > dblScaleHeight AndAlso dblWorkY < 0 Then Exit Do
                intN += 1
            Loop

        ElseIf Math.Abs(sngMinY) < Math.Abs(sngMaxY) Then

            '正の時
            If sngMinY >= 0 AndAlso sngMaxY >= 0 Then
                ' Bottom-anchored layout for |min| < |max|, with min at y = 0; other same-sign
                ' ranges fall to the top-anchored branch below.
                tg.intYScaleDir = 1
            Else
                tg.intYScaleDir = -1
            End If

            tg.sngYScaleOrg = sngMaxY + sngMinY - sngMaxY

            'グラフスケール
            sngGradStep = BaseVariable.lVal.GraphS.YAGraph(BaseVariable.lVal.GraphS.YAIndex).GradSub '軸と直角な目盛りの間隔（実数）
            Dim intN As Integer = 0

            Do

                dblWorkStep = CDec(Format((sngGradStep * intN) * tg.sngYPixel, "0.0000"))
                If bolDraw AndAlso dblWorkStep > 0 AndAlso dblWorkStep < dblScaleHeight Then
                    g.DrawLine(pn_S2, 0, CSng(-dblWorkStep), CSng(dblScaleWidth), CSng(-dblWorkStep)) 'サブグラフスケール（踏みとび）
                End If
                If dblWorkStep < 0 Or dblWorkStep > dblScaleHeight Then Exit Do
                intN += 1

            Loop

            sngGradStep = BaseVariable.lVal.GraphS.YAGraph(BaseVariable.lVal.GraphS.YAIndex).GradMain '軸と直角な目盛りの間隔（実数）

            intN = 0
            Do
                dblWorkStep = CDec(Format((sngGradStep * intN) * (tg.sngYPixel), "0.0000"))
                If bolDraw AndAlso dblWorkStep >= 0 AndAlso dblWorkStep <= dblScaleHeight Then
                    '１ドット当たりの数値
                    g.DrawLine(pn_S, 0, CSng(-dblWorkStep), CSng(dblScaleWidth), CSng(-dblWorkStep)) 'マングラフスケール
                    ' Example: min 0, max 10, height 200, step 2 gives 20 px/unit, lines at 0, 40
                    ' … 200 labelled 0, 2 … 10; the zero label is drawn 15 further right (-25
                    ' instead of -40).
                    dblWorkOrginY = CDec(sngMinY + (sngGradStep * intN * tg.intYScaleDir))
                    If dblWorkOrginY <> 0 Then
                        g.DrawString(Format(dblWorkOrginY, BaseVariable.lVal.ForceItem(0).cFormat), fnt, br, CSng(0 - 40 + intULX), CSng(-(dblWorkStep + 7) + intULY))
                    Else
                        g.DrawString(Format(dblWorkOrginY, "0"), fnt, br, CSng(0 - 25 + intULX), CSng(-(dblWorkStep + 7) + intULY))
                    End If
                End If

                If dblWorkStep < 0 Or dblWorkStep > dblScaleHeight Then Exit Do
                intN += 1
            Loop
        Else

            'y軸を負
            If sngMinY <= 0 AndAlso sngMaxY <= 0 Then
                tg.intYScaleDir = 1
            Else
                tg.intYScaleDir = -1
            End If

            tg.sngYScaleOrg = sngMaxY + sngMinY - sngMaxY

            'グラフスケール
            sngGradStep = BaseVariable.lVal.GraphS.YAGraph(BaseVariable.lVal.GraphS.YAIndex).GradSub '軸と直角な目盛りの間隔（実数）
            Dim intN As Integer = 0
            Do

                ' Top-anchored: positions are counted down from the top, y = height −
                ' n·step·pixels, and labelled max − n·step·direction.
                dblWorkY = CDec(Format(CSng(dblScaleHeight) - ((sngGradStep * intN) * tg.sngYPixel), "0.0000"))
                If bolDraw AndAlso dblWorkY > 0 AndAlso dblWorkY < dblScaleHeight Then
                    g.DrawLine(pn_S2, 0, CSng(-dblWorkY), CSng(dblScaleWidth), CSng(-dblWorkY)) 'サブグラフスケール（踏みとび）
                End If
                If dblWorkY < 0 Or dblWorkY > dblScaleHeight Then Exit Do
                intN += 1
            Loop
            sngGradStep = BaseVariable.lVal.GraphS.YAGraph(BaseVariable.lVal.GraphS.YAIndex).GradMain '軸と直角な目盛りの間隔（実数）

            intN = 0

            Do

                dblWorkY = CDec(Format(CSng(dblScaleHeight) - ((sngGradStep * intN) * tg.sngYPixel), "0.0000"))
                If bolDraw AndAlso dblWorkY >= 0 AndAlso dblWorkY <= dblScaleHeight Then
                    '１ミクロン当たりの数値
                    g.DrawLine(pn_S, 0, CSng(-dblWorkY), CSng(dblScaleWidth), CSng(-dblWorkY)) 'マングラフスケール
                    dblWorkOrginY = CDec(sngMaxY - (sngGradStep * intN * tg.intYScaleDir))
                    If dblWorkOrginY <> 0 Then
                        g.DrawString(Format(dblWorkOrginY, BaseVariable.lVal.ForceItem(0).cFormat), fnt, br, CSng(0 - 40 + intULX), CSng(-(dblWorkY + 7) + intULY))
                    Else
                        g.DrawString(Format(dblWorkOrginY, "0"), fnt, br, CSng(0 - 25 + intULX), CSng(-(dblWorkY + 7) + intULY))
                    End If
                End If
                If dblWorkY < 0 Or dblWorkY > dblScaleHeight Then Exit Do
                intN += 1
            Loop
        End If


        '単位記入
        If bolDraw Then
            ' Unit captions in brackets: the Y unit above the top-left corner and the X unit
            ' beyond the bottom-right corner; modes other than 0 use tighter offsets.
            If intMode = 0 Then
                g.DrawString("[" & BaseVariable.lVal.GraphS.YAGraph(BaseVariable.lVal.GraphS.YAIndex).DispUnit & "]", fnt, br, CSng(0 - 40 + intULX), CSng(-(tg.intScaleHeight + 20) + intULY))
                g.DrawString("[" & BaseVariable.lVal.GraphS.XAGraph(BaseVariable.lVal.GraphS.XAIndex).DispUnit & "]", fnt, br, CSng(tg.intScaleWidth + intULX), CSng(0 - 15 + intULY))
            Else
                g.DrawString("[" & BaseVariable.lVal.GraphS.YAGraph(BaseVariable.lVal.GraphS.YAIndex).DispUnit & "]", fnt, br, CSng(0 - 20 + intULX), CSng(-(tg.intScaleHeight + 10) + intULY))
                g.DrawString("[" & BaseVariable.lVal.GraphS.XAGraph(BaseVariable.lVal.GraphS.XAIndex).DispUnit & "]", fnt, br, CSng(tg.intScaleWidth - 18 + intULX), CSng(0 - 8 + intULY))
            End If
        End If


        '50610 追加 最近太線がpn_Sで引かれる
        'pn_S dispose
        pn_S4.Dispose()
        ' The pens and font made here are disposed; the black brush is a shared stock brush and is
        ' left alone.
        pn_S3.Dispose()
        pn_S2.Dispose()
        pn_S.Dispose()
        fnt.Dispose()

    End Sub


    ''' <summary>
    ''' グラフの軌跡
    ''' </summary>
    ''' <param name="g">Graphics オブジェクト</param>
    ''' <param name="sngYBack">直前の座標</param>
    ''' <param name="sngXBack"></param>
    ''' <param name="sngYNow">最新の座標</param>
    ''' <param name="sngXNow"></param>
    ''' <param name="intMode">線属性</param>
    ''' <param name="bolCheck">エラーチェック</param>
    ''' <param name="intColor">線色</param>
    ''' <remarks></remarks>
    Public Sub sDrawGraph(ByVal g As Graphics, ByVal sngYBack As Single, ByVal sngXBack As Single, ByVal sngYNow As Single, ByVal sngXNow As Single, ByVal intMode As Integer, ByVal bolCheck As Boolean, ByVal intColor As Integer)
        '(g --グラフィックスオブジェクト,sngYBack=<上X座標>,sngXBack,sngYNow,sngXNow,'
        '(sngXBack,sngYBack)<======>(sngXNow,sngYNow) 二点を結ぶ

        '外部共有変数
        '内部変数
        Dim dblLineWidth As Decimal
        ' CInt rounds the configured width to a whole number before intMode 1 divides it by ten,
        ' e.g. 3 becomes 0.3.
        dblLineWidth = CDec(CInt(BaseVariable.lVal.GraphS.LineAttr(0).Width)) '50610 追加 この行挿入
        If intMode = 1 Then dblLineWidth /= 10 '高画質
        Dim pn_P As Pen
        ' intColor is a Win32 colour value (0x00BBGGRR) converted by FromWin32; the dash style is
        ' the numeric DashStyle taken from the first line attribute.
        pn_P = New Pen(ColorTranslator.FromWin32(intColor), CSng(dblLineWidth))
        pn_P.DashStyle = CType(BaseVariable.lVal.GraphS.LineAttr(0).Style, Drawing2D.DashStyle)
        Try
            '
            'y=mx+b y=(x座標からの距離)*(１あたりの数値)+(原点の位置)
            '上
            Dim sngYb As Single
            ' Data to pixels: (value − scale origin) × pixels per unit × direction, all from
            ' sDrawGraphScale. Example: origin -50, 2 px/unit, direction 1 maps 25 to 150. Y is
            ' negated when drawn.
            sngYb = (sngYBack - tg.sngYScaleOrg) * tg.sngYPixel * tg.intYScaleDir
            ' With bolCheck, any endpoint outside the grid skips the whole segment rather than
            ' clipping it; without it, segments may run past the grid.
            If bolCheck Then
                If sngYb < 0 Or sngYb > tg.intScaleHeight Then
                    GoTo mit
                End If
            End If
            '左 

            Dim sngXb As Single
            sngXb = (sngXBack - tg.sngXScaleOrg) * tg.sngXPixel * tg.intXScaleDir
            If bolCheck Then
                If sngXb < 0 Or sngXb > tg.intScaleWidth Then
                    GoTo mit
                End If
            End If
            '下 
            Dim sngY As Single
            sngY = (sngYNow - tg.sngYScaleOrg) * tg.sngYPixel * tg.intYScaleDir
            If bolCheck Then
                If sngY < 0 Or sngY > tg.intScaleHeight Then
                    GoTo mit
                End If
            End If
            '右
            Dim sngX As Single
            sngX = (sngXNow - tg.sngXScaleOrg) * tg.sngXPixel * tg.intXScaleDir
            If bolCheck Then
                If sngX < 0 Or sngX > tg.intScaleWidth Then
                    GoTo mit
                End If
            End If
            g.DrawLine(pn_P, sngXb, -sngYb, sngX, -sngY)

        Catch ex As Exception
        End Try
' Early exits and normal completion both arrive here, and any exception inside the Try is
' discarded, so the pen is disposed on each of these paths.
mit:
        'pn_P dispose
        pn_P.Dispose()
    End Sub
#End Region

#Region "カーソルを描く"
    ''' <summary>
    ''' カーソル描作
    ''' </summary>
    ''' <param name="g"></param>
    ''' <param name="sngYCursor"></param>
    ''' <param name="sngXcursor"></param>
    ''' <remarks></remarks>
    Public Sub sDrawCursor(ByVal g As Graphics, ByVal sngYCursor As Single, ByVal sngXcursor As Single)
        'sngYCursor,sngXCursor
        Dim pn_C As New Pen(Color.Magenta, 1)
        Dim sngXb As Single
        Dim sngYb As Single

        '上
        sngYb = (sngYCursor - tg.sngYScaleOrg) * tg.sngYPixel * tg.intYScaleDir
        ' The cursor is always range-checked; a value outside either axis draws nothing.
        If sngYb < 0 Or sngYb > tg.intScaleHeight Then GoTo mit
        '左 '
        sngXb = (sngXcursor - tg.sngXScaleOrg) * tg.sngXPixel * tg.intXScaleDir
        If sngXb < 0 Or sngXb > tg.intScaleWidth Then GoTo mit

        ' A full-height vertical and a full-width horizontal line cross at the cursor point.
        g.DrawLine(pn_C, sngXb, 0, sngXb, CSng(-tg.intScaleHeight))
        g.DrawLine(pn_C, 0, -sngYb, CSng(tg.intScaleWidth), -sngYb)

mit:
        pn_C.Dispose() '追加 50602

    End Sub

#End Region

#Region "ピックアップ点を描く"
    ''' <summary>
    ''' ピックアップ点を描く
    ''' </summary>
    ''' <param name="g">GDI+</param>
    ''' <param name="intNumber">0からの連番で書き込まれる</param>
    ''' <param name="sngYPickup">y座標</param>
    ''' <param name="sngXPickup">x座標</param>
    ''' <param name="intMode"></param>
    ''' <remarks></remarks>
    Public Sub sDrawPickupPoint(ByVal g As Graphics, ByVal intNumber As Integer, ByVal sngYPickup As Single, ByVal sngXPickup As Single, ByVal intMode As Integer)
        '(intNumber=ピックアップ点の番号（０からの連番で書き込まれる）,sngYPickup=ｙ座標,sngXPickup =x座標,'
        '外部共有変数
        '内部変数

        Dim b As Brush = Brushes.Red
        Dim f As Font = New Font("MS UI Gothic", 9)

        '画質用補正
        Dim dblLineWidth As Decimal = 1
        If intMode = 1 Then dblLineWidth /= 10 '高画質
        ' &HFF as a Win32 colour is pure red.
        Dim pn_P As New Pen(ColorTranslator.FromWin32(&HFF), CSng(dblLineWidth)) 'Red

        Dim sngXb, sngYb As Single
        '上
        sngYb = (sngYPickup - tg.sngYScaleOrg) * tg.sngYPixel * tg.intYScaleDir
        If sngYb < 0 Or sngYb > tg.intScaleHeight Then GoTo mit
        '左 
        sngXb = (sngXPickup - tg.sngXScaleOrg) * tg.sngXPixel * tg.intXScaleDir
        If sngXb < 0 Or sngXb > tg.intScaleWidth Then GoTo mit

        ' Same mapping and range checks as the cursor; the marker is an X of two diagonals 10
        ' pixels across centred on the point, with its number formatted to three digits (7 becomes
        ' "007") and placed with its top-left at the point.
        g.DrawLine(pn_P, CSng(sngXb - 5), CSng(-sngYb - 5), CSng(sngXb + 5), CSng(-sngYb + 5))
        g.DrawLine(pn_P, CSng(sngXb - 5), CSng(-sngYb + 5), CSng(sngXb + 5), CSng(-sngYb - 5))

        '番号記入
        g.DrawString(Format(intNumber, "000"), f, b, CSng(sngXb), CSng(-sngYb)) ',f Font object 

mit:
        'pn_P Dispose
        pn_P.Dispose()
        f.Dispose()
    End Sub
#End Region

#Region "トリガーを描く"
    ''' <summary>
    ''' グラフ上のトリガー位置を記入
    ''' </summary>
    ''' <param name="g"></param>
    ''' <param name="sngTrigger"></param>
    ''' <param name="intMode"></param>
    ''' <param name="bolCheck"></param>
    ''' <param name="intColor"></param>
    ''' <remarks></remarks>
    Public Sub sDrawTrigger(ByVal g As Graphics, ByVal sngTrigger As Single, ByVal intMode As Integer, ByVal bolCheck As Boolean, ByVal intColor As Integer)
        '(g --グラフィックスオブジェクト,sngYBack=<上X座標>,sngXBack,sngYNow,sngXNow,'

        '外部共有変数
        '内部変数

        '線の属性を取得
        Dim dblLineWidth As Decimal
        dblLineWidth = CDec(CInt(BaseVariable.lVal.GraphS.LineAttr(0).Width)) '50610 追加 この行挿入
        '取得線の属性セット
        Dim pn_P As Pen

        '画質用補正
        If intMode = 1 Then dblLineWidth /= 10 '高画質
        pn_P = New Pen(ColorTranslator.FromWin32(intColor), CSng(dblLineWidth))
        ' The band is filled with intColor through this brush.
        Dim slb As New SolidBrush(ColorTranslator.FromWin32(intColor))
        pn_P.DashStyle = CType(BaseVariable.lVal.GraphS.LineAttr(0).Style, Drawing2D.DashStyle)
        Dim dblWorkY As Single

        Try
            ' Only the Y value is mapped; the band always spans the whole grid width.
            dblWorkY = (sngTrigger - tg.sngYScaleOrg) * tg.sngYPixel * tg.intYScaleDir

            If bolCheck = True Then
                If dblWorkY < 0 Or dblWorkY > tg.intScaleHeight Then
                    GoTo mit
                End If
            End If

            ' The rectangle runs from the trigger level down to the baseline, e.g. a level mapping
            ' to 120 px fills y -120 to 0. Without bolCheck a negative position makes the top
            ' positive, so the band is drawn below the baseline with the absolute height.
            g.FillRectangle(slb, New Rectangle(0, CInt(-dblWorkY), tg.intScaleWidth, CInt(Math.Abs(-dblWorkY))))

        Catch ex As Exception
        End Try
mit:
        pn_P.Dispose()
        slb.Dispose()
    End Sub

#End Region

End Class
