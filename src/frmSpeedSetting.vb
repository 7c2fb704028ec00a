' Speed picker dialog for one LANLALIN entry. The caller puts the entry index in Me.Tag. Each of
' the fourteen preset buttons, or the free-entry box, writes a speed formatted with
' lVal.SpeedItem.cFormat into lVal.LANLALIN(Tag).StrData, hands that index to
' frmCondSetting.SendOneLANLALINCondition, and closes the dialog. On activation the presets are
' re-enabled, and for indexes 0 and 1, when lVal.UnitFullScal exceeds 500 times
' lVal.UnitMultiplier, those above 125 are disabled. The free-entry box is range-checked on each
' edit for display and again on confirm, where the same upper limit applies.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmSpeedSetting
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Centres the dialog over frmAppMain. For example, a 1000-pixel-wide main window at Left 200
	''' and a 400-pixel dialog give Left = (1000 - 400) / 2 + 200 = 500. The twips conversions go
	''' out and back, so the result stays in pixels.
	''' </summary>
	Private Sub FrmSpeedSet_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Me.Left = VB6.TwipsToPixelsX(((VB6.PixelsToTwipsX(VELNOVEX.frmAppMain.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2) + VB6.PixelsToTwipsX(VELNOVEX.frmAppMain.Left))
        Me.Top = VB6.TwipsToPixelsY(((VB6.PixelsToTwipsY(VELNOVEX.frmAppMain.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2) + VB6.PixelsToTwipsY(VELNOVEX.frmAppMain.Top))
	End Sub
	
	''' <summary>
	''' Runs on every activation, not just the first show, so the box and the button states are
	''' rebuilt from the current lVal values each time the dialog gains focus.
	''' </summary>
	Private Sub FrmSpeedSet_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Shows the last accepted free speed, which the free-entry confirm stores after
        ' formatting.
        TxtFreeSpeed.Text = CStr(lVal.FreeSpeed)
		' Every preset is re-enabled first, because a button disabled under an earlier Tag or unit
		' range would otherwise stay disabled.
		CmdSpeedSelect1.Enabled = True
		CmdSpeedSelect2.Enabled = True
		CmdSpeedSelect3.Enabled = True
		CmdSpeedSelect4.Enabled = True
		CmdSpeedSelect5.Enabled = True
		CmdSpeedSelect6.Enabled = True
		CmdSpeedSelect7.Enabled = True
		CmdSpeedSelect8.Enabled = True
		CmdSpeedSelect9.Enabled = True
		CmdSpeedSelect10.Enabled = True
		CmdSpeedSelect11.Enabled = True
		CmdSpeedSelect12.Enabled = True
		CmdSpeedSelect13.Enabled = True
		CmdSpeedSelect14.Enabled = True
		
		
		Dim K As Short
		K = 0
		
        ' Me.Tag must hold the numeric LANLALIN item index before the form is shown, because it is
        ' converted here and used as the lVal.LANLALIN index in every click handler. The 125 limit only
        ' applies to items 0 and 1.
        If CDbl(Me.Tag) > 1 Then
            
        Else
            ' Example: with UnitMultiplier 1 and UnitFullScal 600, 600 > 500, so the limit
            ' applies. A button reading 150 is disabled, while one reading 100 stays usable. Val
            ' reads only the leading number of the caption, so any text after the number is
            ' ignored.
            If lVal.UnitFullScal > (500 * lVal.UnitMultiplier) Then
                If Val(CmdSpeedSelect1.Text) > 125 Then CmdSpeedSelect1.Enabled = False
                If Val(CmdSpeedSelect2.Text) > 125 Then CmdSpeedSelect2.Enabled = False
                If Val(CmdSpeedSelect3.Text) > 125 Then CmdSpeedSelect3.Enabled = False
                If Val(CmdSpeedSelect4.Text) > 125 Then CmdSpeedSelect4.Enabled = False
                If Val(CmdSpeedSelect5.Text) > 125 Then CmdSpeedSelect5.Enabled = False
                If Val(CmdSpeedSelect6.Text) > 125 Then CmdSpeedSelect6.Enabled = False
                If Val(CmdSpeedSelect7.Text) > 125 Then CmdSpeedSelect7.Enabled = False
                If Val(CmdSpeedSelect8.Text) > 125 Then CmdSpeedSelect8.Enabled = False
                If Val(CmdSpeedSelect9.Text) > 125 Then CmdSpeedSelect9.Enabled = False
                If Val(CmdSpeedSelect10.Text) > 125 Then CmdSpeedSelect10.Enabled = False
                If Val(CmdSpeedSelect11.Text) > 125 Then CmdSpeedSelect11.Enabled = False
                If Val(CmdSpeedSelect12.Text) > 125 Then CmdSpeedSelect12.Enabled = False
                If Val(CmdSpeedSelect13.Text) > 125 Then CmdSpeedSelect13.Enabled = False
                If Val(CmdSpeedSelect14.Text) > 125 Then CmdSpeedSelect14.Enabled = False
                
            End If
        End If
	End Sub
	
	''' <summary>
	''' Each preset handler follows the same order: store the formatted caption in the entry named
	''' by Tag, send that one entry through frmCondSetting, then close. The store comes first, so
	''' the index is handed over only once the entry holds the new text.
	''' </summary>
	Private Sub CmdSpeedSelect1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSpeedSelect1.Click
        lVal.LANLALIN(CInt(Me.Tag)).StrData = VB6.Format(Trim(CmdSpeedSelect1.Text), lVal.SpeedItem.cFormat)
        ' The extra parentheses pass Tag as an expression value, so a ByRef parameter cannot write
        ' back into Tag.
        frmCondSetting.SendOneLANLALINCondition((Me.Tag))
		Me.Close()
	End Sub
	
	Private Sub CmdSpeedSelect2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSpeedSelect2.Click
        lVal.LANLALIN(CInt(Me.Tag)).StrData = VB6.Format(Trim(CmdSpeedSelect2.Text), lVal.SpeedItem.cFormat)
        frmCondSetting.SendOneLANLALINCondition((Me.Tag))
		Me.Close()
	End Sub
	
	Private Sub CmdSpeedSelect3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSpeedSelect3.Click
        lVal.LANLALIN(CInt(Me.Tag)).StrData = VB6.Format(Trim(CmdSpeedSelect3.Text), lVal.SpeedItem.cFormat)
        frmCondSetting.SendOneLANLALINCondition((Me.Tag))
		Me.Close()
	End Sub
	
	Private Sub CmdSpeedSelect4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSpeedSelect4.Click
        lVal.LANLALIN(CInt(Me.Tag)).StrData = VB6.Format(Trim(CmdSpeedSelect4.Text), lVal.SpeedItem.cFormat)
        frmCondSetting.SendOneLANLALINCondition((Me.Tag))
		Me.Close()
	End Sub
	
	Private Sub CmdSpeedSelect5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSpeedSelect5.Click
        lVal.LANLALIN(CInt(Me.Tag)).StrData = VB6.Format(Trim(CmdSpeedSelect5.Text), lVal.SpeedItem.cFormat)
        frmCondSetting.SendOneLANLALINCondition((Me.Tag))
		Me.Close()
	End Sub
	
	Private Sub CmdSpeedSelect6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSpeedSelect6.Click
        lVal.LANLALIN(CInt(Me.Tag)).StrData = VB6.Format(Trim(CmdSpeedSelect6.Text), lVal.SpeedItem.cFormat)
        frmCondSetting.SendOneLANLALINCondition((Me.Tag))
		Me.Close()
	End Sub
	
	Private Sub CmdSpeedSelect7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSpeedSelect7.Click
        lVal.LANLALIN(CInt(Me.Tag)).StrData = VB6.Format(Trim(CmdSpeedSelect7.Text), lVal.SpeedItem.cFormat)
        frmCondSetting.SendOneLANLALINCondition((Me.Tag))
		Me.Close()
	End Sub
	
	Private Sub CmdSpeedSelect8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSpeedSelect8.Click
		Dim Index As Short = CmdSpeedSelect.GetIndex(eventSender)
        lVal.LANLALIN(CInt(Me.Tag)).StrData = VB6.Format(Trim(CmdSpeedSelect8.Text), lVal.SpeedItem.cFormat)
        frmCondSetting.SendOneLANLALINCondition((Me.Tag))
		Me.Close()
	End Sub
	
	Private Sub CmdSpeedSelect9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSpeedSelect9.Click
        lVal.LANLALIN(CInt(Me.Tag)).StrData = VB6.Format(Trim(CmdSpeedSelect9.Text), lVal.SpeedItem.cFormat)
        frmCondSetting.SendOneLANLALINCondition((Me.Tag))
		Me.Close()
	End Sub
	
	Private Sub CmdSpeedSelect10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSpeedSelect10.Click
        lVal.LANLALIN(CInt(Me.Tag)).StrData = VB6.Format(Trim(CmdSpeedSelect10.Text), lVal.SpeedItem.cFormat)
        frmCondSetting.SendOneLANLALINCondition((Me.Tag))
		Me.Close()
	End Sub
	
	Private Sub CmdSpeedSelect11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSpeedSelect11.Click
        lVal.LANLALIN(CInt(Me.Tag)).StrData = VB6.Format(Trim(CmdSpeedSelect11.Text), lVal.SpeedItem.cFormat)
        frmCondSetting.SendOneLANLALINCondition((Me.Tag))
		Me.Close()
	End Sub
	
	Private Sub CmdSpeedSelect12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSpeedSelect12.Click
        lVal.LANLALIN(CInt(Me.Tag)).StrData = VB6.Format(Trim(CmdSpeedSelect12.Text), lVal.SpeedItem.cFormat)
        frmCondSetting.SendOneLANLALINCondition((Me.Tag))
		Me.Close()
	End Sub
	
	Private Sub CmdSpeedSelect13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSpeedSelect13.Click
        lVal.LANLALIN(CInt(Me.Tag)).StrData = VB6.Format(Trim(CmdSpeedSelect13.Text), lVal.SpeedItem.cFormat)
        frmCondSetting.SendOneLANLALINCondition((Me.Tag))
		Me.Close()
	End Sub
	
	Private Sub CmdSpeedSelect14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSpeedSelect14.Click
        lVal.LANLALIN(CInt(Me.Tag)).StrData = VB6.Format(Trim(CmdSpeedSelect14.Text), lVal.SpeedItem.cFormat)
        frmCondSetting.SendOneLANLALINCondition((Me.Tag))
		Me.Close()
	End Sub
	
	''' <summary>
	''' Confirms the free-entry speed using the same upper limit as Activated: cMaxValue, or 125 for
	''' indexes 0 and 1 in the high full-scale range.
	''' </summary>
	Private Sub CmdSpeedSelect15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSpeedSelect15.Click
		Dim TempSpeed, TempMaxValue As Single
        If CDbl(Me.Tag) > 1 Then
            TempMaxValue = lVal.SpeedItem.cMaxValue
        Else
            If lVal.UnitFullScal > (500 * lVal.UnitMultiplier) Then
                TempMaxValue = 125
            Else
                TempMaxValue = lVal.SpeedItem.cMaxValue
            End If
        End If
		' Val gives 0 for empty or non-numeric text, so such input is treated as 0 and is clamped
		' to cMinValue if 0 is below it.
		TempSpeed = Val(TxtFreeSpeed.Text)
		With lVal.SpeedItem
			' Out-of-range input is not stored. The box is overwritten with the nearer limit and
			' the dialog stays open, so a second click accepts the clamped value. Example: with
			' the 125 limit, entering 200 turns the box into 125, and the next click stores it.
			Select Case TempSpeed
				Case Is < .cMinValue
					TxtFreeSpeed.Text = CStr(.cMinValue)
				Case Is > TempMaxValue
					TxtFreeSpeed.Text = CStr(TempMaxValue)
				Case Else
                    lVal.LANLALIN(CInt(Me.Tag)).StrData = VB6.Format(Trim(TxtFreeSpeed.Text), lVal.SpeedItem.cFormat)
					' FreeSpeed is read back from the formatted string, so it keeps the rounding
					' that cFormat applies rather than the raw typed value.
					lVal.FreeSpeed = CSng(lVal.LANLALIN(CInt(Me.Tag)).StrData)
					' SystemFileMake is called only on this path; the preset handlers call neither
					' it nor change FreeSpeed.
					SystemFileMake()
                    frmCondSetting.SendOneLANLALINCondition((Me.Tag))
					Me.Close()
			End Select
		End With
	End Sub
	
	''' <summary>
	''' Recomputes a highlight code on every edit without changing lVal. The code is 6 for empty or
	''' out-of-range text and 0 for text within cMinValue and the same upper limit used on confirm.
	''' It is passed to frmCondSetting.AttSet for this box.
	''' </summary>
	Private Sub TxtFreeSpeed_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtFreeSpeed.TextChanged
		' The number check runs before the text is read, so the range test sees the box as that
		' call leaves it.
		clsTextC.fTextBoxNumberCheck(TxtFreeSpeed)
		Dim AttNumber As Short
		AttNumber = 1
		
		Dim TempSpeed, TempMaxValue As Single
		' Empty text is caught before Val, which would otherwise read it as 0 and test 0 against
		' the range.
		If Trim(TxtFreeSpeed.Text) = "" Then
			AttNumber = 6
		Else
			TempSpeed = Val(TxtFreeSpeed.Text)
            If CDbl(Me.Tag) > 1 Then
                TempMaxValue = lVal.SpeedItem.cMaxValue
            Else
                If lVal.UnitFullScal > (500 * lVal.UnitMultiplier) Then
                    TempMaxValue = 125
                Else
                    TempMaxValue = lVal.SpeedItem.cMaxValue
                End If
            End If
			With lVal.SpeedItem
				If TempSpeed < .cMinValue Or TempSpeed > TempMaxValue Then
					AttNumber = 6
				Else
					AttNumber = 0
				End If
			End With
		End If
		
        frmCondSetting.AttSet(TxtFreeSpeed, AttNumber)
	End Sub
End Class
