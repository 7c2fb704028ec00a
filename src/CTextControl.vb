' Helpers for Windows Forms text boxes that are edited in place: they select text, cap its length,
' strip characters that cannot form a number, and pad strings to a fixed Shift_JIS byte width. The
' save methods copy a box's text into gTempVal when editing starts, and TextValReturn or Escape in
' TextKeyCheck puts it back, so a save must come before either restore.
Imports VB = Microsoft.VisualBasic

Friend Class CTextControl

    ''' <summary>
    ''' One slot per instance, so saving a second box overwrites the text saved from the first.
    ''' </summary>
    Dim gTempVal As String

    Public Sub New()
    End Sub


    Public Sub TextAllSelect(ByVal MyTextBox As System.Windows.Forms.TextBox)
        MyTextBox.SelectionStart = 0
        MyTextBox.SelectionLength = Len(MyTextBox.Text) 'テキストボックスを選択状態にする
    End Sub

    Public Function StrLenCheck(ByVal MyTextBox As System.Windows.Forms.TextBox, ByVal Slen As Short) As Boolean
        StrLenCheck = True
        If Len(MyTextBox.Text) > Slen Then
            StrLenCheck = False
            ' Only the last character is dropped, e.g. Slen 5 with "abcdefg" leaves "abcdef" and
            ' returns False.
            MyTextBox.Text = Left(MyTextBox.Text, Len(MyTextBox.Text) - 1)
        End If
    End Function


    Public Sub TextValSaveOnly(ByVal MyTextBox As System.Windows.Forms.TextBox)
        gTempVal = MyTextBox.Text
    End Sub

    Public Sub TextValSave(ByVal MyTextBox As System.Windows.Forms.TextBox)
        Call TextValSaveOnly(MyTextBox)
        If MyTextBox.ReadOnly = False Then
            MyTextBox.Text = ""
        End If

    End Sub

    Public Sub TextValSaveSelect(ByVal MyTextBox As System.Windows.Forms.TextBox)
        gTempVal = MyTextBox.Text
        If MyTextBox.ReadOnly = False Then
            Call TextAllSelect(MyTextBox)
        End If
    End Sub

    Public Sub TextValReturn(ByVal MyTextBox As System.Windows.Forms.TextBox)
        If MyTextBox.Text = "" Then
            MyTextBox.Text = gTempVal
        End If
    End Sub

    ''' <summary>
    ''' Escape (27) restores the saved text; Enter (13) advances Index and wraps past IndexMax, so
    ''' with IndexMax 2 an Index of 0 steps to 1, 2, then 0, and with the default IndexMax 0 Enter
    ''' always yields 0.
    ''' </summary>
    Public Sub TextKeyCheck(ByVal MyTextBox As System.Windows.Forms.TextBox, ByRef Index As Short, ByVal KeyAscii As Short, Optional ByVal IndexMax As Short = 0)

        If KeyAscii = 27 Then
            MyTextBox.Text = gTempVal
        End If
        If KeyAscii = 13 Then
            Index = Index + 1
            If Index > IndexMax Then
                Index = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True after removing the first rejected character and then stops, leaving any later
    ''' bad characters. By character order it keeps control characters below space, a minus only in
    ''' position 1, the period and the digits 0 to 9.
    ''' </summary>
    Public Function fTextBoxNumberCheck(ByVal MyTextBox As System.Windows.Forms.TextBox) As Boolean
        Dim lcnt As Integer
        Dim outbuf As String
        fTextBoxNumberCheck = False

        For lcnt = 1 To Len(MyTextBox.Text)
            If VB.Mid(MyTextBox.Text, lcnt, 1) = "-" And lcnt <> 1 Then
                fTextBoxNumberCheck = True
                MyTextBox.Text = VB.Mid(MyTextBox.Text, 1, lcnt - 1) & VB.Mid(MyTextBox.Text, lcnt + 1, Len(MyTextBox.Text) - lcnt)
                Beep()
                MyTextBox.SelectionStart = Len(MyTextBox.Text)
                MyTextBox.Focus()
                Exit For
            End If
            If (VB.Mid(MyTextBox.Text, lcnt, 1) >= " " And VB.Mid(MyTextBox.Text, lcnt, 1) < "-") Or _
            VB.Mid(MyTextBox.Text, lcnt, 1) > "9" Or _
            VB.Mid(MyTextBox.Text, lcnt, 1) = "/" Then
                fTextBoxNumberCheck = True
                MyTextBox.Text = VB.Mid(MyTextBox.Text, 1, lcnt - 1) & VB.Mid(MyTextBox.Text, lcnt + 1, Len(MyTextBox.Text) - lcnt)
                Beep()
                MyTextBox.SelectionStart = Len(MyTextBox.Text)
                MyTextBox.Focus()
                Exit For
            End If
        Next
    End Function

    Public Function MoldingStr(ByRef lstr As String, ByVal MaxStr As Short, Optional ByVal lflg As Short = 0) As Short
        Dim lAWork As Short

        MaxStr = MaxStr - 2 '[]分を減じる

        lAWork = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(lstr) '指定した文字列をバイト数に変換
        ' The padding is the byte width left after the brackets; a string already wider gets none,
        ' so the result can exceed MaxStr.
        lAWork = MaxStr - lAWork '表示禁止文字数を検出
        If lAWork < 0 Then '検出した文字列長がおかしたっら初期化
            lAWork = 0
        End If

        ' lflg 0 pads after the text and any other value pads before it, e.g. "AB" with MaxStr 8
        ' gives "[AB    ]" and returns 8.
        If lflg = 0 Then
            lstr = "[" & lstr & Space(lAWork) & "]"
        Else
            lstr = "[" & Space(lAWork) & lstr & "]"
        End If

        lAWork = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(lstr)

        MoldingStr = lAWork

    End Function

End Class
