' Keyboard and focus handling for the standard force and displacement text boxes, the redraw
' checkbox, and the overdraw list grid and its popup menu. Each Enter handler hands its box to
' clsTextC.TextValSaveSelect. Each KeyPress handler filters the key through clsTextC.TextKeyCheck
' and moves focus when Enter is pressed. The Enter-key chain alternates force and displacement
' boxes and wraps from Displ6 back to Force1. The popup items reuse the main form's menu commands,
' so both share the same actions.
Option Strict Off
Option Explicit On
Partial Friend Class frmGraphSetting
    Inherits System.Windows.Forms.Form

#Region "Windows Form デザイナで生成されたコード "
#End Region 

    Private Sub TxtStandardForce6_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtStandardForce6.KeyPress
        ' KeyAscii is passed to TextKeyCheck, which may change it. The result is written back to
        ' the event, and 0 suppresses the key.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call clsTextC.TextKeyCheck(TxtStandardForce6, 0, KeyAscii, 0)
        ' Force6 is followed by Displ6, the end of the force/displacement chain.
        If KeyAscii = 13 Then TxtStandardDispl6.Focus()
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub TxtStandardDispl1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtStandardDispl1.Enter
        Call clsTextC.TextValSaveSelect(TxtStandardDispl1)
    End Sub

    Private Sub TxtStandardDispl1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtStandardDispl1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call clsTextC.TextKeyCheck(TxtStandardDispl1, 0, KeyAscii, 0)
        If KeyAscii = 13 Then TxtStandardForce2.Focus()
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub TxtStandardDispl2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtStandardDispl2.Enter
        Call clsTextC.TextValSaveSelect(TxtStandardDispl2)
    End Sub

    Private Sub TxtStandardDispl2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtStandardDispl2.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call clsTextC.TextKeyCheck(TxtStandardDispl2, 0, KeyAscii, 0)
        If KeyAscii = 13 Then TxtStandardForce3.Focus()
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub TxtStandardDispl3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtStandardDispl3.Enter
        Call clsTextC.TextValSaveSelect(TxtStandardDispl3)
    End Sub

    Private Sub TxtStandardDispl3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtStandardDispl3.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call clsTextC.TextKeyCheck(TxtStandardDispl3, 0, KeyAscii, 0)
        If KeyAscii = 13 Then TxtStandardForce4.Focus()
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub TxtStandardDispl4_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtStandardDispl4.Enter
        Call clsTextC.TextValSaveSelect(TxtStandardDispl4)
    End Sub

    Private Sub TxtStandardDispl4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtStandardDispl4.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call clsTextC.TextKeyCheck(TxtStandardDispl4, 0, KeyAscii, 0)
        If KeyAscii = 13 Then TxtStandardForce5.Focus()
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub TxtStandardDispl5_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtStandardDispl5.Enter
        Call clsTextC.TextValSaveSelect(TxtStandardDispl5)
    End Sub

    Private Sub TxtStandardDispl5_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtStandardDispl5.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call clsTextC.TextKeyCheck(TxtStandardDispl5, 0, KeyAscii, 0)
        If KeyAscii = 13 Then TxtStandardForce6.Focus()
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub TxtStandardDispl6_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtStandardDispl6.Enter
        Call clsTextC.TextValSaveSelect(TxtStandardDispl6)
    End Sub

    Private Sub TxtStandardDispl6_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtStandardDispl6.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call clsTextC.TextKeyCheck(TxtStandardDispl6, 0, KeyAscii, 0)
        ' The last box in the chain wraps focus back to Force1.
        If KeyAscii = 13 Then TxtStandardForce1.Focus()
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub ChkReDrawGraph_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkReDrawGraph.CheckStateChanged
        If gFlg.FullVersion = 0 Then Exit Sub 'デモンストレーションバージョンについては、元へ戻す動作を無効とする
        ' Re-checking the box raises this event again; the state is then Checked, so the handler
        ' does not loop. Message 3 tells the user the box cannot be cleared.
        If ChkReDrawGraph.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ChkReDrawGraph.CheckState = System.Windows.Forms.CheckState.Checked
            SetDefMessage(3, "")
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 with the save button enabled when at least one overdraw entry exists, otherwise -1
    ''' with it disabled.
    ''' </summary>
    Private Function DrawListCheck() As Short
        If gOverDrawNo > 0 Then
            CmdSaveOverDraw.Enabled = True
            DrawListCheck = 0
        Else
            CmdSaveOverDraw.Enabled = False
            DrawListCheck = -1
        End If
    End Function

    Private Sub ReDispOverDrawList()
        Dim i As Short

        With MSFlexGrid1
            ' Renumbers column 0 from 1, starting below the fixed header rows. With FixedRows = 1
            ' and three entries, rows 1 to 3 get "1" to "3". With no entries, nothing changes.
            For i = 0 To gOverDrawNo - 1
                .Row = i + MSFlexGrid1.FixedRows
                .Col = 0
                .Text = CStr(i + 1)
            Next i 

        End With
    End Sub

    Public Sub ChangeDrawColor()
        Dim TmpColor As Integer

        ' The color left in TmpColor is an OLE color value. Only Col is set, so column 3 of the
        ' grid's current row is painted.
        Call ColorSet(TmpColor)
        With MSFlexGrid1
            .Col = 3
            .CellBackColor = System.Drawing.ColorTranslator.FromOle(TmpColor)
        End With
    End Sub

    Private Sub PopChangeColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PopChangeColor.Click
        ' PerformClick runs the main menu's handler, so the popup and the menu bar stay identical.
        Call frmAppMain.MnuChangeColor.PerformClick()
    End Sub

    Private Sub PopDeleteLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PopDeleteLine.Click
        Call frmAppMain.MnuDeleteLine.PerformClick()
    End Sub

    Private Sub PopAllDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PopAllDelete.Click
        Call frmAppMain.MnuAllDelete.PerformClick()
    End Sub
End Class
