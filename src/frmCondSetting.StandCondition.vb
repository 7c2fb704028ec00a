' Copies the settings shown on this form into the lVal.LANLALIN slots, turning each control's
' value into the text form that slot holds. Each control's attributes are then passed to AttSet
' together with the slot's Status. Combo boxes give their SelectedIndex, which becomes text
' because Option Strict is off. Typed numbers are formatted to fixed widths, signs or hex. The
' method reads only the controls and keeps no state of its own, so it must run after the controls
' hold the values to be stored.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmCondSetting
	Inherits System.Windows.Forms.Form

	' 本体標準条件設定
	Public Sub SetStandCondition()
		
		' m_S is a Single, so a number parsed by Val (a Double) is rounded to single precision
		' before it is formatted.
		Dim m_S As Single
		Dim ST1 As String
		Dim buf As String
		Dim MojiS As Short
		Dim idx As Short
		
		' Each block fills the next LANLALIN slot in turn, so a slot's meaning is set only by its
		' position here. Inserting, removing or reordering a block shifts every later slot.
		idx = 0
		' With no item selected, SelectedIndex is -1 and the slot stores "-1". The same holds for
		' every combo slot below.
		lVal.LANLALIN(idx).StrData = CmbTestMode.SelectedIndex
		AttSet(CmbTestMode, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		' Surrounding spaces are trimmed before formatting. All three speed slots share the one
		' lVal.SpeedItem.cFormat pattern.
		lVal.LANLALIN(idx).StrData = VB6.Format(VB.Trim(TxtTestSpeed.Text), lVal.SpeedItem.cFormat)
		AttSet(TxtTestSpeed, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = VB6.Format(VB.Trim(TxtReturnSpeed.Text), lVal.SpeedItem.cFormat)
		AttSet(TxtReturnSpeed, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = VB6.Format(VB.Trim(TxtManualSpeed.Text), lVal.SpeedItem.cFormat)
		AttSet(TxtManualSpeed, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbReturnSelect.SelectedIndex
		AttSet(CmbReturnSelect, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbTestDir.SelectedIndex
		AttSet(CmbTestDir, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbReturnTest.SelectedIndex
		AttSet(CmbReturnTest, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		' CSng raises an exception on text that is not a number, unlike the Val calls used for the
		' displacement slots. The entry is divided by lVal.UnitMultiplier before formatting.
		m_S = CSng(TxtCompForceValue.Text) / lVal.UnitMultiplier
		ST1 = VB6.Format(m_S, LANLALIN1Base.ForceFormat)
		' The sign comes from the test direction, not from the value: index 0 gives "+" and any
		' other index gives "-".
		If CmbTestDir.SelectedIndex = 0 Then
			ST1 = "+" & ST1
		Else
			ST1 = "-" & ST1
		End If
		' The text is padded on the right with spaces to a minimum of 7 characters and is never
		' cut. For example, if the formatted value is 12.5, "+12.5" (5 characters) gains two
		' spaces and becomes "+12.5  ".
		MojiS = VB.Len(ST1)
		If MojiS < 7 Then
			buf = VB.Space(7 - MojiS)
			ST1 = ST1 & buf
		End If
		lVal.LANLALIN(idx).StrData = ST1
		AttSet(TxtCompForceValue, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		' Val reads only the leading numeric part of the text and returns 0 when there is none, so
		' a blank box stores a zero. Unlike force, displacement is not divided by UnitMultiplier.
		m_S = (Val(TxtCompDispValue.Text))
		ST1 = VB6.Format(m_S, LANLALIN1Base.DisplFormat)
		If CmbTestDir.SelectedIndex = 0 Then
			ST1 = "+" & ST1
		Else
			ST1 = "-" & ST1
		End If
		MojiS = VB.Len(ST1)
		If MojiS < 7 Then
			buf = VB.Space(7 - MojiS)
			ST1 = ST1 & buf
		End If
		lVal.LANLALIN(idx).StrData = ST1
		AttSet(TxtCompDispValue, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		
		lVal.LANLALIN(idx).StrData = CmbCompForceMove.SelectedIndex
		AttSet(CmbCompForceMove, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbCompDispMove.SelectedIndex
		AttSet(CmbCompDispMove, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		' A numeric entry is zero-filled to six digits, so 12 becomes "000012". Larger counts keep
		' all their digits.
		lVal.LANLALIN(idx).StrData = VB6.Format(VB.Trim(TxtTestCount.Text), "000000")
		AttSet(TxtTestCount, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbTriggerSorce.SelectedIndex
		AttSet(CmbTriggerSorce, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		
		' The trigger force is built the same way as the compression force: scaled, signed by
		' CmbTestDir and padded to 7 characters.
		m_S = CSng(TxtTriggerForce.Text) / lVal.UnitMultiplier
		ST1 = VB6.Format(m_S, LANLALIN1Base.ForceFormat)
		If CmbTestDir.SelectedIndex = 0 Then
			ST1 = "+" & ST1
		Else
			ST1 = "-" & ST1
		End If
		MojiS = VB.Len(ST1)
		If MojiS < 7 Then
			buf = VB.Space(7 - MojiS)
			ST1 = ST1 & buf
		End If
		lVal.LANLALIN(idx).StrData = ST1
		AttSet(TxtTriggerForce, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		
		m_S = (Val(TxtTriggerDispl.Text))
		ST1 = VB6.Format(m_S, LANLALIN1Base.DisplFormat)
		If CmbTestDir.SelectedIndex = 0 Then
			ST1 = "+" & ST1
		Else
			ST1 = "-" & ST1
		End If
		MojiS = VB.Len(ST1)
		If MojiS < 7 Then
			buf = VB.Space(7 - MojiS)
			ST1 = ST1 & buf
		End If
		lVal.LANLALIN(idx).StrData = ST1
		AttSet(TxtTriggerDispl, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		
		lVal.LANLALIN(idx).StrData = CmbLS1Move.SelectedIndex
		AttSet(CmbLS1Move, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbLS2Move.SelectedIndex
		AttSet(CmbLS2Move, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbMAvrTime.SelectedIndex
		AttSet(CmbMAvrTime, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbBreakSence.SelectedIndex
		AttSet(CmbBreakSence, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbBreakMove.SelectedIndex
		AttSet(CmbBreakMove, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbCellCh.SelectedIndex
		AttSet(CmbCellCh, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		' The channel calibration text boxes are stored as typed, with no trimming, formatting or
		' sign.
		lVal.LANLALIN(idx).StrData = TxtCH1FullScal.Text
		AttSet(TxtCH1FullScal, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = TxtCH1ZeroPoint.Text
		AttSet(TxtCH1ZeroPoint, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = TxtCH1CalPlus.Text
		AttSet(TxtCH1CalPlus, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = TxtCH1CalMinus.Text
		AttSet(TxtCH1CalMinus, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbCH1CellSenc.SelectedIndex
		AttSet(CmbCH1CellSenc, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = TxtCH2FullScal.Text
		AttSet(TxtCH2FullScal, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = TxtCH2ZeroPoint.Text
		AttSet(TxtCH2ZeroPoint, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = TxtCH2CalPlus.Text
		AttSet(TxtCH2CalPlus, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = TxtCH2CalMinus.Text
		AttSet(TxtCH2CalMinus, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbCH2CellSenc.SelectedIndex
		AttSet(CmbCH2CellSenc, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = TxtCH3FullScal.Text
		AttSet(TxtCH3FullScal, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = TxtCH3ZeroPoint.Text
		AttSet(TxtCH3ZeroPoint, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = TxtCH3CalPlus.Text
		AttSet(TxtCH3CalPlus, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = TxtCH3CalMinus.Text
		AttSet(TxtCH3CalMinus, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbCH3CellSenc.SelectedIndex
		AttSet(CmbCH3CellSenc, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbDisplSorce.SelectedIndex
		AttSet(CmbDisplSorce, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbRiniaSesolt.SelectedIndex
		AttSet(CmbRiniaSesolt, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		' The maximum stroke uses the displacement format and the 7-character padding, but it gets
		' no direction sign.
		m_S = (Val(TxtMaxStrok.Text))
		ST1 = VB6.Format(m_S, LANLALIN1Base.DisplFormat)
		MojiS = VB.Len(ST1)
		If MojiS < 7 Then
			buf = VB.Space(7 - MojiS)
			ST1 = ST1 & buf
		End If
		lVal.LANLALIN(idx).StrData = ST1
		AttSet(TxtMaxStrok, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbSampleRate.SelectedIndex
		AttSet(CmbSampleRate, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbDispRate.SelectedIndex
		AttSet(CmbDispRate, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbCH1DAOut.SelectedIndex
		AttSet(CmbCH1DAOut, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		' Hex rounds the parsed value to a whole number and writes it in uppercase hex with no
		' prefix. For example, 255 gives "FF" and 4096 gives "1000".
		lVal.LANLALIN(idx).StrData = Hex(Val(TxtCH1DAZeroPoint.Text))
		AttSet(TxtCH1DAZeroPoint, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbCH2DAOut.SelectedIndex
		AttSet(CmbCH2DAOut, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = Hex(Val(TxtCH2DAZeroPoint.Text))
		AttSet(TxtCH2DAZeroPoint, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		' The motor pulse count is zero-filled to 5 digits, so 120 becomes "00120". The Single is
		' rounded by the format, so 12.6 becomes "00013".
		m_S = Val(TxtMotorPulse.Text)
		ST1 = VB6.Format(m_S, "00000")
		lVal.LANLALIN(idx).StrData = ST1
		AttSet(TxtMotorPulse, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		
		' The encoder pulse count is zero-filled to 4 digits, so 360 becomes "0360".
		m_S = Val(TxtEncoderPulse.Text)
		ST1 = VB6.Format(m_S, "0000")
		lVal.LANLALIN(idx).StrData = ST1
		AttSet(TxtEncoderPulse, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		' The compensation pulse always carries a sign. A zero or positive value gets an explicit
		' "+", so 7 becomes "+007". A negative value keeps the "-" that Format writes, so -7
		' becomes "-007".
		m_S = Val(TxtCompPulse.Text)
		If m_S >= 0 Then
			ST1 = VB6.Format(m_S, "000")
			ST1 = "+" & ST1
			
		Else
			ST1 = VB6.Format(m_S, "000")
		End If
		lVal.LANLALIN(idx).StrData = ST1
		AttSet(TxtCompPulse, lVal.LANLALIN(idx).Status)
		
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbScrewPitch.SelectedIndex
		AttSet(CmbScrewPitch, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbGearRatio.SelectedIndex
		AttSet(CmbGearRatio, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbPulleyRatio.SelectedIndex
		AttSet(CmbPulleyRatio, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		' The filter choice is stored as hex, not decimal. Index 10 gives "A", while indexes 0 to
		' 9 look the same as in decimal.
		lVal.LANLALIN(idx).StrData = Hex(CmbFilterSelect.SelectedIndex)
		AttSet(CmbFilterSelect, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		' The three calibration-unit slots hold plain decimal indexes, in CH1, CH2, CH3 order.
		lVal.LANLALIN(idx).StrData = CmbCH1CalibUnit.SelectedIndex
		AttSet(CmbCH1CalibUnit, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbCH2CalibUnit.SelectedIndex
		AttSet(CmbCH2CalibUnit, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbCH3CalibUnit.SelectedIndex
		AttSet(CmbCH3CalibUnit, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		' The force unit selection and the duty ratio are the last two slots filled. idx ends one
		' past the final slot written.
		lVal.LANLALIN(idx).StrData = CmbForceUnitSelectOn.SelectedIndex
		AttSet(CmbForceUnitSelectOn, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
		lVal.LANLALIN(idx).StrData = CmbDeyutiRatio.SelectedIndex
		AttSet(CmbDeyutiRatio, lVal.LANLALIN(idx).Status)
		idx = idx + 1
		
	End Sub
	
End Class
