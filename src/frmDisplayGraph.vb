' Draws a graph into PicGraphWindow through frmTestMain.SetGraphVal, with origin and scale written
' into the shared tg settings from the picture box size. The load handler saves tg into tgBK and
' the closing handler writes it back, so the layout set here does not outlive the form. Load and
' Resize run the same layout-and-redraw steps. Popup menu items open printer selection, print
' through frmTestMain, or copy the picture to the clipboard.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmDisplayGraph
	Inherits System.Windows.Forms.Form

	Dim cg As New clsGraph
	''' <summary>
	''' Copy of the shared tg, taken at load and written back on closing.
	''' </summary>
	Dim tgBK As BaseGraphJob.GRAPH_SETTING
	''' <summary>
	''' Offsets added to the mouse position when the picture box is dragged in debug mode.
	''' </summary>
	Dim XOff As Single
	Dim YOff As Single
	Dim ZoomRate As Short
	
	Private Sub frmDisplayGraph_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		tg = tgBK
	End Sub
	
	Private Sub FrmDisplayGraph_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		tgBK = tg
		
		Me.Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(frmAppMain.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2 + VB6.PixelsToTwipsX(frmAppMain.Left))
		Me.Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(frmAppMain.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2 + VB6.PixelsToTwipsY(frmAppMain.Top))
		
		PicGraphWindow.Enabled = False
		
		' For a 600 by 400 picture box this gives an X origin of 50, a Y origin of -350, a scale
		' width of 500 and a scale height of 325.
		tg.intXOrigin = 50
		tg.intYOrigin = 0 - (PicGraphWindow.Height - 50)
		tg.intScaleWidth = PicGraphWindow.Width - 100
		tg.intScaleHeight = PicGraphWindow.Height - 75
		
		' Drops the old image before fAutoGraphicsGraph returns a drawing surface, clears it to
		' the first line attribute's Win32 color, and disposes it once SetGraphVal has drawn.
		PicGraphWindow.Image = Nothing
		Dim gs As Graphics = cg.fAutoGraphicsGraph(PicGraphWindow)
		gs.Clear(System.Drawing.ColorTranslator.FromWin32(lVal.GraphS.LineAttr(0).BackColor))
		frmTestMain.SetGraphVal(gs, 0, -1, 1)
		gs.Dispose()
	End Sub
	
    Private Sub FrmDisplayGraph_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        ' Integer division maps .NET flags to VB6 values: Left &H100000 becomes 1 and Right
        ' &H200000 becomes 2; Shift &H10000 becomes 1.
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)

        If Button = VB6.MouseButtonConstants.RightButton Then
        ElseIf Button = VB6.MouseButtonConstants.LeftButton Then
            ' In debug mode a left drag moves the picture box; the zero width and height are
            ' ignored because only X and Y are specified.
            If GFlg.Debug Then
                X = X + XOff
                Y = Y + YOff
                PicGraphWindow.SetBounds(VB6.TwipsToPixelsX(X), VB6.TwipsToPixelsY(Y), 0, 0, System.Windows.Forms.BoundsSpecified.X Or System.Windows.Forms.BoundsSpecified.Y)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the layout from the current picture box size and redraws, so the graph follows
    ''' the window.
    ''' </summary>
    Private Sub frmDisplayGraph_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        tg.intXOrigin = 50
        tg.intYOrigin = 0 - (PicGraphWindow.Height - 50)
        tg.intScaleWidth = PicGraphWindow.Width - 100
        tg.intScaleHeight = PicGraphWindow.Height - 75

        PicGraphWindow.Image = Nothing
        Dim gs As Graphics = cg.fAutoGraphicsGraph(PicGraphWindow)
        gs.Clear(System.Drawing.ColorTranslator.FromWin32(lVal.GraphS.LineAttr(0).BackColor))
        frmTestMain.SetGraphVal(gs, 0, -1, 1)
        gs.Dispose()
    End Sub

    Private Sub PopPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopPrinter.Click
        VB6.ShowForm(frmPrinterSelect, 1, Me)
    End Sub

	Private Sub PopPrintOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopPrintOut.Click
		Call frmTestMain.DispGraphPrint()
	End Sub

	Private Sub PopGraphCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopGraphCopy.Click
		My.Computer.Clipboard.Clear()
		My.Computer.Clipboard.SetImage(PicGraphWindow.Image)
		
		Call SetDefMessage(DefMsgGraphCopy, "")
	End Sub
End Class
