' Draws a measurement graph, its overlay curves and its cursors from sample arrays, with every
' drawing call going through one shared clsGraph instance. SetGraphData turns one sample record
' into an X/Y pair from the axis indexes and reversal flags. DispGraph and DispOverDraw pass those
' pairs to cg.sDrawGraph as consecutive segments, and SettingDispJob adds the trigger line and
' pickup points. CursorMoveCheck wraps a requested sample number into range and stores it in
' gGraphDataNO. It then hands that number to CursorSetDisp, which redraws the cursor layer and the
' readout text boxes on frmTestMain.
Option Strict Off
Option Explicit On
Imports System.io
Imports Microsoft.VisualBasic.Compatibility
Module BaseGraphJob
    Public bmpGraph As Bitmap
    Public bmpCursor As Bitmap

    Const DefFontSize As Short = 10
    Const DefLineWidth As Short = 1
    Const DefYScaleSpace As Double = 0.1
    Const DefXScaleSpace As Double = 0.1

    ''' <summary>
    ''' Modes for CursorSetDisp: Hide clears the cursor layer, Set draws the cursor, and Move does
    ''' both in that order.
    ''' </summary>
    Public Const DefCursorHide As Short = 0
    Public Const DefCursorSet As Short = 1
    Public Const DefCursorMove As Short = 2

    Public Const DefMouseDown As Short = 1
    Public Const DefMouseMove As Short = 2
    Public Const DefMouseUp As Short = 3

    Const DefCurWidthXReat As Double = 0.01
    Const DefCurWidthYReat As Double = 0.02

    Public Const DefPickCurColor As Integer = 255
    Public Const DefPickCurWidth As Short = 1

    Private CursorFlgX As Boolean
    Private CursorFlgY As Boolean

    Public Const gDISP As Integer = 0
    Public Const gPRNT As Integer = 1
    Public Const gPILE As Integer = 2

    ''' <summary>
    ''' Shared by every routine in this module; all segment, trigger, scale, cursor and pickup
    ''' drawing goes through this one instance.
    ''' </summary>
    Private cg As New clsGraph

    Public Structure GRAPH_SETTING
        Public intXOrigin As Integer '原点X座標
        Public intYOrigin As Integer '原点Y座標
        Public intScaleWidth As Integer 'グラフ枠の横サイズ
        Public intScaleHeight As Integer 'グラフ枠の縦サイズ
        Public sngXPixel As Single 'X軸方向のピクセル数（break位置の間隔）
        Public sngYPixel As Single 'Y軸方向のピクセル数（break位置の間隔）
        Public intXScaleDir As Integer 'X軸方向スケール変化の向き（1：正方向、-1：負方向）
        Public intYScaleDir As Integer 'Y軸方向スケール変化の向き（1：正方向、-1：負方向）
        Public sngXScaleOrg As Single 'X軸方向スケール（原点）
        Public sngYScaleOrg As Single 'Y軸方向スケール（原点）
        Public decDispResolution As Decimal '表示分解能（X軸が時間の場合に使用、1/10秒単位）
        Public decSampResolution As Decimal 'サンプリング周期（X軸が時間の場合に使用、1/10秒単位）
        Public bolZoomGraph As Boolean 'スケール拡大表示フラグ
        Public sngXScaleLeft As Single '時間軸スケールの最小値
        Public sngXScaleRight As Single '時間軸スケールの最大値
        Public sngYScaleBottom As Single 'スケールの最小値
        Public sngYScaleTop As Single 'スケールの最大値
        Public sngXGraduationMain As Single 'X軸スケール目盛間隔（主目盛り）
        Public sngXGraduationSub As Single 'X軸スケール目盛間隔（副目盛り）
        Public sngYGraduationMain As Single 'Y軸スケール目盛間隔（主目盛り）
        Public sngYGraduationSub As Single 'Y軸スケール目盛間隔（副目盛り）
        ''' <summary>
        ''' Sets every field to zero except the two scale directions and the display resolution,
        ''' which start at 1.
        ''' </summary>
        Public Sub Inititalize()
            intXOrigin = 0 '原点X座標
            intYOrigin = 0 '原点Y座標
            intScaleWidth = 0 'グラフ枠の横サイズ
            intScaleHeight = 0 'グラフ枠の縦サイズ
            sngXPixel = 0 'X軸方向のピクセル数（break位置の間隔）
            sngYPixel = 0 'Y軸方向のピクセル数（break位置の間隔）
            intXScaleDir = 1 'X軸方向スケール変化の向き（1：正方向、-1：負方向）
            intYScaleDir = 1 'Y軸方向スケール変化の向き（1：正方向、-1：負方向）
            sngXScaleOrg = 0 'X軸方向スケール（原点）
            sngYScaleOrg = 0 'Y軸方向スケール（原点）
            decDispResolution = 1 '表示分解能（X軸が時間の場合に使用、1/10秒単位）
            decSampResolution = 0 'サンプリング周期（X軸が時間の場合に使用、1/10秒単位）
            bolZoomGraph = False 'スケール拡大表示フラグ
            sngXScaleLeft = 0 '時間軸スケールの最小値
            sngXScaleRight = 0 '時間軸スケールの最大値
            sngYScaleBottom = 0 'スケールの最小値
            sngYScaleTop = 0 'スケールの最大値
            sngXGraduationMain = 0 'X軸スケール目盛間隔（主目盛り）
            sngXGraduationSub = 0 'X軸スケール目盛間隔（副目盛り）
            sngYGraduationMain = 0 'Y軸スケール目盛間隔（主目盛り）
            sngYGraduationSub = 0 'Y軸スケール目盛間隔（副目盛り）
        End Sub
    End Structure

    ''' <summary>
    ''' Module-wide graph setting; until Inititalize is called on it, all fields hold the structure
    ''' defaults of zero, including both scale directions.
    ''' </summary>
    Public tg As GRAPH_SETTING

    ''' <summary>
    ''' Fills lxx and lyy from record lcnt of lData. X index 0 takes displacement and negates it
    ''' when lRFlgX is nonzero; X index 1 takes time, which is never negated. Y index 0 takes force
    ''' and Y index 1 takes displacement, and the Y reversal applies to either. Any other X index
    ''' leaves lxx as the caller passed it. Example: Displ = 2.5, Force = 40, lXindex = 0, lRFlgX =
    ''' 1, lYindex = 0, lRFlgY = 0 gives lxx = -2.5 and lyy = 40.
    ''' </summary>
    Public Sub SetGraphData(ByRef lData() As lDataForm, _
                               ByVal lXindex As Short, ByRef lxx As Single, _
                               ByVal lRFlgX As Short, _
                               ByVal lYindex As Short, ByRef lyy As Single, _
                               ByVal lRFlgY As Short, _
                               ByVal lcnt As Integer)

        With lData(lcnt)
            Select Case lXindex
                Case 0
                    lxx = .Displ
                    If lRFlgX <> 0 Then
                        lxx = -lxx
                    End If
                    If 0 And (gSpec.DispFlg = 1) Then
                        lxx = lxx - gSpec.DisplOffSet
                    End If
                Case 1
                    lxx = .Times


            End Select
            Select Case lYindex
                Case 0
                    lyy = .Force
                Case 1
                    lyy = .Displ

            End Select
            If lRFlgY <> 0 Then
                lyy = -lyy
            End If
        End With
    End Sub
    ''' <summary>
    ''' Draws the main curve from gGraph, joining each converted sample to the one before it. lCont
    ''' samples give lCont - 1 segments, so a count of 0 or 1 draws nothing. When OverDrawFlg is 1,
    ''' the overlay files are drawn afterwards on the same Graphics and so appear on top of the main
    ''' curve.
    ''' </summary>
    Public Sub DispGraph(ByVal g As Graphics, ByVal intMode As Integer, ByVal lObjFlg As Short, _
                          ByVal lDrawType As Short, _
                          ByVal lCont As Integer, _
                          ByVal lxmax As Single, ByVal lxmin As Single, ByVal lymax As Single, ByVal lymin As Single, _
                          ByVal lXindex As Short, ByVal lRFlgX As Short, ByVal lYindex As Short, ByVal lRFlgY As Short)

        Dim Xbp As Single '１サンプル前のＸ軸座標
        Dim Ybp As Single '１サンプル前のＹ軸座標
        Dim Xb As Single 'グラフ用Ｘ軸座標
        Dim Yb As Single 'グラフ用Ｙ軸座標
        Dim lRGBNo As Integer
        Dim TWIN32 As Integer
        Dim i As Integer

        ' sDrawGraph receives this stored colour in the same parameter that DispOverDraw fills
        ' with a value from ColorTranslator.ToWin32.
        lRGBNo = lVal.GraphS.LineAttr(0).Color
        TWIN32 = lRGBNo
        If lObjFlg = 0 Then

        End If

        Select Case lDrawType
            Case 0
                For i = 0 To lCont - 1 Step 1
                    SetGraphData(gGraph, lXindex, Xb, lRFlgX, lYindex, Yb, lRFlgY, i)

                    ' The first sample only seeds Xbp and Ybp; drawing starts with the second
                    ' sample, and Y is passed before X for both ends of the segment.
                    If i > 0 Then
                        Call cg.sDrawGraph(g, Ybp, Xbp, Yb, Xb, intMode, True, TWIN32)
                    End If
                    Ybp = Yb
                    Xbp = Xb
                Next i
            Case 1

            Case 2

        End Select

        If lVal.GraphS.OverDrawFlg = 1 Then
            Call DispOverDraw(g, intMode, lObjFlg, lDrawType, lXindex, lRFlgX, lYindex, lRFlgY)

        End If
    End Sub

    Public Sub DispOverDraw(ByVal g As Graphics, ByVal intMode As Integer, ByVal lObjFlg As Short, _
                          ByVal lDrawType As Short, _
                          ByVal lXindex As Short, ByVal lRFlgX As Short, ByVal lYindex As Short, ByVal lRFlgY As Short)

        Dim Xbp As Single '１サンプル前のＸ軸座標
        Dim Ybp As Single '１サンプル前のＹ軸座標
        Dim Xb As Single 'グラフ用Ｘ軸座標
        Dim Yb As Single 'グラフ用Ｙ軸座標
        Dim lCont As Integer
        Dim lDir As String
        Dim TWIN32 As Integer
        Dim i, k As Integer

        If lObjFlg = 0 Then

        End If
        ' Runs once for each overlay row of the frmGraphSetting grid, rows 1 to gOverDrawNo.
        ' Columns 1 and 2 are joined into the path given to frmTestMain.LoadOverData, and the
        ' background colour of column 3 becomes the line colour. The samples are then read from
        ' gOver with the same axis selection as the main curve.
        For i = 1 To gOverDrawNo
            With frmGraphSetting.MSFlexGrid1
                .Row = i
                .Col = 1
                ' Example: column 1 "D1" and column 2 "F1" give the path "D1\F1".
                lDir = .Text & "\"
                .Col = 2
                lDir = lDir & .Text
                Call frmTestMain.LoadOverData(lDir, lCont)
                .Col = 3
                TWIN32 = System.Drawing.ColorTranslator.ToWin32(.CellBackColor)
            End With
            k = 0
            Select Case lDrawType
                Case 0
                    For k = 0 To lCont - 1 Step 1
                        SetGraphData(gOver, lXindex, Xb, lRFlgX, lYindex, Yb, lRFlgY, k)

                        ' Xbp and Ybp are not reset between rows, so this guard is what keeps each
                        ' overlay's first sample from joining the previous overlay's last point.
                        If k > 0 Then
                            Call cg.sDrawGraph(g, Ybp, Xbp, Yb, Xb, intMode, True, TWIN32)
                        End If
                        Ybp = Yb
                        Xbp = Xb
                    Next k
                Case 1

                Case 2

            End Select


        Next i

    End Sub

    ''' <summary>
    ''' The trigger line is drawn only when the Y axis shows force and LANLALIN(12) is 1. Its level comes
    ''' from LANLALIN(13). The level is negated when Y is reversed so that it lines up with the reversed
    ''' curve. CDbl throws on non-numeric text, while Val returns 0.
    ''' </summary>
    Public Sub SettingDispJob(ByVal g As Graphics, ByVal intMode As Integer, _
                                ByVal lObjFlg As Short, _
                                 ByVal lxmax As Single, ByVal lxmin As Single, ByVal lymax As Single, ByVal lymin As Single, _
                                ByVal lXindex As Short, ByVal lRFlgX As Short, ByVal lYindex As Short, ByVal lRFlgY As Short)

        Dim gh As Single
        'Trigger
        If lVal.SetDisp.Trigger = 1 Then
            If lYindex = 0 Then
                If CDbl(lVal.LANLALIN(12).StrData) = 1 Then
                    gh = Val(lVal.LANLALIN(13).StrData)

                    If lVal.GraphS.YMarkRevFlg = 1 Then
                        gh = -gh
                    End If

                    Call cg.sDrawTrigger(g, gh, intMode, True, &HC0C0C0)
                End If
            End If
        End If
        ' Pickup points depend only on SetDisp.Cursor, not on the trigger setting, and the
        ' caller's axis limits decide which points are skipped as outside.
        If lVal.SetDisp.Cursor = 1 Then
            Call DrawCuror(g, intMode, lObjFlg, lXindex, lRFlgX, lYindex, lRFlgY, lxmin, lxmax, lymin, lymax)

        End If
    End Sub
    ''' <summary>
    ''' Wraps a requested sample number to the opposite end of the data and makes it current.
    ''' Example: with gGDatCount = 100, no = -1 becomes 99 and no = 100 becomes 0. Likewise no = -5
    ''' becomes 99, not 95, so this is not a modular wrap. With no data the call returns at once and
    ''' gGraphDataNO is unchanged.
    ''' </summary>
    Public Sub CursorMoveCheck(ByVal flg As Short, ByVal no As Integer)
        Dim gMax As Integer
        Dim gmin As Integer

        If gGDatCount <= 0 Then Exit Sub
        gmin = 0
        gMax = gGDatCount - 1

        If no < gmin Then
            no = gMax
        End If
        If no > gMax Then
            no = gmin
        End If

        gGraphDataNO = no
        Call CursorSetDisp(flg, gGraphDataNO)

    End Sub
    ''' <summary>
    ''' Updates the count and readout boxes and redraws the cursor layer of
    ''' frmTestMain.picCursorWindow. The scale range of each axis is the ScaleMin/ScaleMax entry
    ''' chosen by that axis's SelectFlg. Hide and Move clear the layer and redraw only the scale;
    ''' Set and Move then clear it again, redraw the scale and draw the cursor at sample DNPos.
    ''' bmpCursor is disposed before each redraw, so it must already hold a bitmap, and DNPos must
    ''' be a valid index into gGraph.
    ''' </summary>
    Sub CursorSetDisp(ByVal flg As Short, ByVal DNPos As Integer)

        Dim g As Graphics
        Dim Xb As Single
        Dim Yb As Single
        Dim Xmin As Single
        Dim Xmax As Single
        Dim Ymin As Single
        Dim Ymax As Single
        Static bp As Integer

        Xmin = lVal.GraphS.XAGraph(lVal.GraphS.XAIndex).ScaleMin(lVal.GraphS.XAGraph(lVal.GraphS.XAIndex).SelectFlg)
        Xmax = lVal.GraphS.XAGraph(lVal.GraphS.XAIndex).ScaleMax(lVal.GraphS.XAGraph(lVal.GraphS.XAIndex).SelectFlg)

        Ymin = lVal.GraphS.YAGraph(lVal.GraphS.YAIndex).ScaleMin(lVal.GraphS.YAGraph(lVal.GraphS.YAIndex).SelectFlg)
        Ymax = lVal.GraphS.YAGraph(lVal.GraphS.YAIndex).ScaleMax(lVal.GraphS.YAGraph(lVal.GraphS.YAIndex).SelectFlg)

        frmTestMain.TxtDataCount.Text = CStr(gGDatCount)
        ' Shown 1-based, so sample index 0 appears as 1.
        frmTestMain.TxtDataNowCount.Text = CStr(DNPos + 1)
        If flg = DefCursorHide Or flg = DefCursorMove Then
            frmTestMain.picCursorWindow.Image = Nothing
            bmpCursor.Dispose()
            g = cg.fAutoGraphicsCursor(frmTestMain.picCursorWindow)
            g.Clear(System.Drawing.Color.Transparent)
            Call cg.sDrawGraphScale(g, Xmin, Xmax, Ymin, Ymax, 0, False)
            g.Dispose()
        End If
        If flg = DefCursorSet Or flg = DefCursorMove Then
            ' The cursor uses the current axis indexes and reversal flags so that it lands on the
            ' drawn curve, while the readouts below format the raw displacement and force without
            ' reversal.
            Call SetGraphData(gGraph, lVal.GraphS.XAIndex, Xb, lVal.GraphS.XMarkRevFlg, lVal.GraphS.YAIndex, Yb, lVal.GraphS.YMarkRevFlg, DNPos)
            frmTestMain.TxtCursorDispl.Text = Format(gGraph(DNPos).Displ, lVal.DisplItem(0).cFormat)
            frmTestMain.TxtCursorForce.Text = Format(gGraph(DNPos).Force, lVal.ForceItem(0).cFormat)

            frmTestMain.picCursorWindow.Image = Nothing
            bmpCursor.Dispose()
            g = cg.fAutoGraphicsCursor(frmTestMain.picCursorWindow)
            g.Clear(System.Drawing.Color.Transparent)

            Call cg.sDrawGraphScale(g, Xmin, Xmax, Ymin, Ymax, 0, False)

            Call cg.sDrawCursor(g, Yb, Xb)
            g.Dispose()

            frmTestMain.TxtCursorTime.Text = VB6.Format(gGraph(DNPos).Times, lVal.TimeItem(0).cFormat)

            Call SetGraphData(gGraph, 1, Xb, lVal.GraphS.XMarkRevFlg, lVal.GraphS.YAIndex, Yb, lVal.GraphS.YMarkRevFlg, DNPos)


            bp = DNPos

        End If

    End Sub
    ''' <summary>
    ''' Clamps a point into both ranges and adds the two results: 1 when X was inside, plus 2 when Y
    ''' was inside. Only 3 means the point was fully inside and unchanged. Example: X = 5 in 0..10
    ''' and Y = 12 in 0..10 returns 1, with Y clamped to 10.
    ''' </summary>
    Public Function GraphDispCheckXY(ByRef XVal As Single, ByVal XMin As Single, ByVal XMax As Single, _
                                     ByRef Yval As Single, ByVal YMin As Single, ByVal YMax As Single) As Short
        Dim lFlg As Short
        Dim lRet As Short

        lFlg = 0
        lRet = GraphDispCheckX(XVal, XMin, XMax)
        If lRet = 1 Then
            lFlg = 1
        End If

        lRet = GraphDispCheckY(Yval, YMin, YMax)
        If lRet = 2 Then
            lFlg = lFlg + 2
        End If
        GraphDispCheckXY = lFlg
    End Function

    ''' <summary>
    ''' Returns 1 when XVal lies within the range, bounds included; otherwise it clamps XVal to the
    ''' nearer bound and returns 0. Reversed bounds are swapped first. Example: XMin = 10, XMax = 0,
    ''' XVal = 12 swaps to 0..10, sets XVal to 10 and returns 0.
    ''' </summary>
    Public Function GraphDispCheckX(ByRef XVal As Single, ByVal XMin As Single, ByVal XMax As Single) As Short

        GraphDispCheckX = 1
        '上下限の関係が合っていない場合
        If XMax < XMin Then
            Dim bpx As Single
            bpx = XMin
            XMin = XMax
            XMax = bpx
        End If

        If XVal < XMin Then
            XVal = XMin
            GraphDispCheckX = 0
        End If

        If XVal > XMax Then
            XVal = XMax
            GraphDispCheckX = 0
        End If

    End Function
    ''' <summary>
    ''' Follows the same rule as GraphDispCheckX, but reports success as 2 so that GraphDispCheckXY
    ''' can add the two results without ambiguity.
    ''' </summary>
    Public Function GraphDispCheckY(ByRef Yval As Single, ByVal YMin As Single, ByVal YMax As Single) As Short
        GraphDispCheckY = 2

        '上下限の関係が合っていない場合
        If YMax < YMin Then
            Dim bpx As Single
            bpx = YMin
            YMin = YMax
            YMax = bpx
        End If

        If Yval < YMin Then
            Yval = YMin
            GraphDispCheckY = 0
        End If

        If Yval > YMax Then
            Yval = YMax
            GraphDispCheckY = 0
        End If

    End Function

    ''' <summary>
    ''' Draws records 1 to gCursorSetNo of gCursor with the same axis selection as the curve,
    ''' reading X into gh and Y into xx. A point is drawn only when both coordinates were inside the
    ''' range, so a point that had to be clamped is skipped rather than drawn at the edge.
    ''' </summary>
    Private Sub DrawCuror(ByVal g As Graphics, ByVal intMode As Integer, ByVal lObjFlg As Short, _
                                ByVal lXindex As Short, ByVal lRFlgX As Short, ByVal lYindex As Short, ByVal lRFlgY As Short, _
                                    ByVal XMin As Single, ByVal XMax As Single, ByVal YMin As Single, ByVal YMax As Single)
        Dim lCnt As Short
        Dim lFlg As Short
        Dim gh As Single
        Dim xx As Single

        For lCnt = 1 To gCursorSetNo
            Call SetGraphData(gCursor, lXindex, gh, lRFlgX, lYindex, xx, lRFlgY, lCnt)
            lFlg = GraphDispCheckXY(gh, XMin, XMax, xx, YMin, YMax)

            If (lFlg = 1 + 2) Then
                cg.sDrawPickupPoint(g, lCnt, xx, gh, intMode)
            End If


        Next lCnt
    End Sub


End Module
