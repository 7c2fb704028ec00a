' Fills every choice list on the condition-setting form, sets the starting selections, and locks
' or opens the calibration and stroke fields depending on the debug flag; TestConditionInit does
' all of this in one pass, while AttSet is a separate helper that paints a control's background
' from a small attribute code. Option Strict Off is what lets AttSet set BackColor on a plain
' Object through late binding. TestConditionInit clears each list before adding to it, so running
' it again rebuilds the lists rather than doubling them.
Option Strict Off
Option Explicit On

Partial Friend Class frmCondSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the lists in a fixed order and then applies the debug-dependent locks. Any
    ''' SelectedIndex set here depends on the Add calls just above it having run first.
    ''' </summary>
    Private Sub TestConditionInit()

        DFlg = False

        ' A LanguageNo of 0 picks the English labels; any other value picks the Japanese ones.
        ' Both branches add the same number of items in the same order, so a given SelectedIndex
        ' picks the same option in either language.
        If lVal.LanguageNo = 0 Then
            CmbSettingSelect.Items.Clear()
            ' Leading spaces pad the shorter labels to the width of the longest entry in the same
            ' list. For example, "    TestCondition" is padded to match the length of
            ' "DetailedCondition".
            CmbSettingSelect.Items.Add("    TestCondition")
            CmbSettingSelect.Items.Add("DetailedCondition")
            CmbTestMode.Items.Clear()
            CmbTestMode.Items.Add("Tens./Comp test")
            CmbTestMode.Items.Add("     Break test")
            CmbReturnSelect.Items.Clear()
            CmbReturnSelect.Items.Add("   Test Speed")
            CmbReturnSelect.Items.Add(" Return Speed")
            CmbReturnSelect.Items.Add("Inching Speed")
            CmbTestDir.Items.Clear()
            CmbTestDir.Items.Add("Tens.")
            CmbTestDir.Items.Add("Comp.")
            CmbReturnTest.Items.Clear()
            CmbReturnTest.Items.Add("Roundtrip")
            CmbReturnTest.Items.Add("One way")
            CmbCompForceMove.Items.Clear()
            CmbCompForceMove.Items.Add("Invalid")
            CmbCompForceMove.Items.Add("Stop")
            CmbCompForceMove.Items.Add("Turn")
            CmbCompDispMove.Items.Clear()
            CmbCompDispMove.Items.Add("Invalid")
            CmbCompDispMove.Items.Add("Stop")
            CmbCompDispMove.Items.Add("Turn")
            CmbTriggerSorce.Items.Clear()
            CmbTriggerSorce.Items.Add("Invalid")
            CmbTriggerSorce.Items.Add("Force")
            CmbTriggerSorce.Items.Add("Displ.")
            CmbLS1Move.Items.Clear()
            CmbLS1Move.Items.Add("Stop")
            CmbLS1Move.Items.Add("Turn")
            CmbLS2Move.Items.Clear()
            CmbLS2Move.Items.Add("Stop")
            CmbLS2Move.Items.Add("Turn")
            CmbBreakSence.Items.Clear()
            CmbBreakSence.Items.Add("Low")
            CmbBreakSence.Items.Add("Middle")
            CmbBreakSence.Items.Add("High")
            CmbBreakMove.Items.Clear()
            CmbBreakMove.Items.Add("Stop")
            CmbBreakMove.Items.Add("Turn")
        Else
            CmbSettingSelect.Items.Clear()
            CmbSettingSelect.Items.Add("測定条件")
            CmbSettingSelect.Items.Add("詳細条件")
            CmbTestMode.Items.Clear()
            CmbTestMode.Items.Add("引張/圧縮試験")
            CmbTestMode.Items.Add("     破断試験")
            CmbReturnSelect.Items.Clear()
            CmbReturnSelect.Items.Add("      試験速度")
            CmbReturnSelect.Items.Add("      復帰速度")
            CmbReturnSelect.Items.Add("インチング速度")
            CmbTestDir.Items.Clear()
            CmbTestDir.Items.Add("引張")
            CmbTestDir.Items.Add("圧縮")
            CmbReturnTest.Items.Clear()
            CmbReturnTest.Items.Add("往復")
            CmbReturnTest.Items.Add("片道")
            CmbCompForceMove.Items.Clear()
            CmbCompForceMove.Items.Add("無効")
            CmbCompForceMove.Items.Add("停止")
            CmbCompForceMove.Items.Add("反転")
            CmbCompDispMove.Items.Clear()
            CmbCompDispMove.Items.Add("無効")
            CmbCompDispMove.Items.Add("停止")
            CmbCompDispMove.Items.Add("反転")
            CmbTriggerSorce.Items.Clear()
            CmbTriggerSorce.Items.Add("無効")
            CmbTriggerSorce.Items.Add("荷重")
            CmbTriggerSorce.Items.Add("変位")
            CmbLS1Move.Items.Clear()
            CmbLS1Move.Items.Add("停止")
            CmbLS1Move.Items.Add("反転")
            CmbLS2Move.Items.Clear()
            CmbLS2Move.Items.Add("停止")
            CmbLS2Move.Items.Add("反転")
            CmbBreakSence.Items.Clear()
            CmbBreakSence.Items.Add("低")
            CmbBreakSence.Items.Add("中")
            CmbBreakSence.Items.Add("高")
            CmbBreakMove.Items.Clear()
            CmbBreakMove.Items.Add("停止")
            CmbBreakMove.Items.Add("反転")
        End If


        ' The lists from here on are filled the same way whatever LanguageNo is, including the
        ' ones with Japanese labels further down.
        CmbCellCh.Items.Clear()
        CmbCellCh.Items.Add("1")
        CmbCellCh.Items.Add("2")
        CmbCellCh.Items.Add("3")
        CmbMAvrTime.Items.Clear()
        ' Single digits carry a leading space, so " 1" through " 8" line up under the two-digit
        ' entries "16", "32" and "64".
        CmbMAvrTime.Items.Add(" 1")
        CmbMAvrTime.Items.Add(" 2")
        CmbMAvrTime.Items.Add(" 4")
        CmbMAvrTime.Items.Add(" 8")
        CmbMAvrTime.Items.Add("16")
        CmbMAvrTime.Items.Add("32")
        CmbMAvrTime.Items.Add("64")
        ' The list is filled but left disabled, so the user cannot change it from this form after
        ' init.
        CmbMAvrTime.Enabled = False
        CmbFilterSelect.Items.Clear()
        CmbFilterSelect.Items.Add(" 1")
        CmbFilterSelect.Items.Add(" 2")
        CmbFilterSelect.Items.Add(" 3")
        CmbFilterSelect.Items.Add(" 4")
        CmbFilterSelect.Items.Add(" 5")
        CmbFilterSelect.Items.Add(" 6")
        CmbFilterSelect.Items.Add(" 7")
        CmbFilterSelect.Items.Add(" 8")
        CmbFilterSelect.Items.Add(" 9")
        CmbFilterSelect.Items.Add("10")
        CmbFilterSelect.Items.Add("11")
        ' Each of the three channel lists gets the same three values, so an index means the same
        ' value on every channel: index 1 is always "1.5".
        CmbCH1CellSenc.Items.Clear()
        CmbCH1CellSenc.Items.Add("  1")
        CmbCH1CellSenc.Items.Add("1.5")
        CmbCH1CellSenc.Items.Add("  2")
        CmbCH2CellSenc.Items.Clear()
        CmbCH2CellSenc.Items.Add("  1")
        CmbCH2CellSenc.Items.Add("1.5")
        CmbCH2CellSenc.Items.Add("  2")
        CmbCH3CellSenc.Items.Clear()
        CmbCH3CellSenc.Items.Add("  1")
        CmbCH3CellSenc.Items.Add("1.5")
        CmbCH3CellSenc.Items.Add("  2")
        CmbDisplSorce.Items.Clear()
        CmbDisplSorce.Items.Add("エンコーダー")
        CmbDisplSorce.Items.Add("リニアゲージ")
        CmbRiniaSesolt.Items.Clear()
        CmbRiniaSesolt.Items.Add("0.5")
        CmbRiniaSesolt.Items.Add("  1")
        CmbRiniaSesolt.Items.Add(" 10")
        CmbSampleRate.Items.Clear()
        CmbSampleRate.Items.Add(" 1.0")
        CmbSampleRate.Items.Add(" 2.0")
        CmbSampleRate.Items.Add(" 4.0")
        CmbSampleRate.Items.Add(" 8.0")
        CmbSampleRate.Items.Add("16.0")
        CmbSampleRate.Items.Add("32.0")
        CmbSampleRate.Items.Add("64.0")
        ' Like CmbMAvrTime, this list keeps its items but starts out disabled.
        CmbSampleRate.Enabled = False
        CmbDispRate.Items.Clear()
        CmbDispRate.Items.Add("  50")
        CmbDispRate.Items.Add(" 100")
        CmbDispRate.Items.Add(" 200")
        CmbDispRate.Items.Add(" 500")
        CmbDispRate.Items.Add("1000")
        CmbCH1DAOut.Items.Clear()
        CmbCH1DAOut.Items.Add("OFF")
        CmbCH1DAOut.Items.Add("荷重")
        CmbCH1DAOut.Items.Add("コマンド")
        CmbCH2DAOut.Items.Clear()
        CmbCH2DAOut.Items.Add("OFF")
        CmbCH2DAOut.Items.Add("荷重")
        CmbCH2DAOut.Items.Add("コマンド")
        ' The four base pitches always sit at indices 0 to 3, so those indices mean the same pitch
        ' whatever CheckRomVer returns.
        CmbScrewPitch.Items.Clear()
        CmbScrewPitch.Items.Add("2")
        CmbScrewPitch.Items.Add("3")
        CmbScrewPitch.Items.Add("4")
        CmbScrewPitch.Items.Add("5")

        ' A result of 0 adds nothing, leaving four pitch entries. Any other result appends "20" as
        ' a fifth entry at index 4.
        Select Case CheckRomVer()
            Case 0
            Case Else
                CmbScrewPitch.Items.Add("20")
        End Select

        CmbGearRatio.Items.Clear()
        CmbGearRatio.Items.Add("1: 1")
        CmbGearRatio.Items.Add("1: 2")
        CmbGearRatio.Items.Add("1: 5")
        CmbGearRatio.Items.Add("1:10")

        CmbPulleyRatio.Items.Clear()
        CmbPulleyRatio.Items.Add("1: 1")
        CmbPulleyRatio.Items.Add("1: 2")
        CmbPulleyRatio.Items.Add("1: 5")
        CmbPulleyRatio.Items.Add("1:10")

        ' These frames are shown only when Debug equals 1 exactly.
        If GFlg.Debug = 1 Then
            FamCondition3.Visible = True
            FamCondition4.Visible = True
        Else
            FamCondition3.Visible = False
            FamCondition4.Visible = False
        End If

        CmbApriRate.Items.Clear()
        CmbApriRate.Items.Add("1")
        CmbApriRate.Items.Add("2")
        CmbApriRate.Items.Add("4")
        CmbApriRate.Items.Add("8")
        CmbApriRate.Items.Add("16")
        ' Index 0 selects "1", the first entry added just above.
        CmbApriRate.SelectedIndex = 0

        ' Combo1 gets no items in this method, so it must already hold at least one. Setting
        ' SelectedIndex to 0 on an empty ComboBox throws ArgumentOutOfRangeException.
        Combo1.SelectedIndex = 0

        ' This test differs from the frame test above. The frames need Debug to equal 1, while
        ' these fields stay locked whenever Debug equals False. The enabled state and the
        ' background colour are set together, so a field never looks open while it is locked.
        If GFlg.Debug = False Then
            TxtCH1FullScal.Enabled = False
            ' Locked fields take the scheme's control colour and open ones its window colour, as
            ' SystemColors: Mono's FromOle does not map the OLE system colours &H8000000F and &H80000005.
            TxtCH1FullScal.BackColor = System.Drawing.SystemColors.Control
            CmbCH1CellSenc.Enabled = False
            CmbCH1CellSenc.BackColor = System.Drawing.SystemColors.Control
            TxtCH2FullScal.Enabled = False
            TxtCH2FullScal.BackColor = System.Drawing.SystemColors.Control
            CmbCH2CellSenc.Enabled = False
            CmbCH2CellSenc.BackColor = System.Drawing.SystemColors.Control
            TxtCH3FullScal.Enabled = False
            TxtCH3FullScal.BackColor = System.Drawing.SystemColors.Control
            CmbCH3CellSenc.Enabled = False
            CmbCH3CellSenc.BackColor = System.Drawing.SystemColors.Control
            CmbDisplSorce.Enabled = False
            CmbDisplSorce.BackColor = System.Drawing.SystemColors.Control
            CmbRiniaSesolt.Enabled = False
            CmbRiniaSesolt.BackColor = System.Drawing.SystemColors.Control
            TxtMaxStrok.Enabled = False
            TxtMaxStrok.BackColor = System.Drawing.SystemColors.Control
        Else
            TxtCH1FullScal.Enabled = True
            TxtCH1FullScal.BackColor = System.Drawing.SystemColors.Window
            CmbCH1CellSenc.Enabled = True
            CmbCH1CellSenc.BackColor = System.Drawing.SystemColors.Window
            TxtCH2FullScal.Enabled = True
            TxtCH2FullScal.BackColor = System.Drawing.SystemColors.Window
            CmbCH2CellSenc.Enabled = True
            CmbCH2CellSenc.BackColor = System.Drawing.SystemColors.Window
            TxtCH3FullScal.Enabled = True
            TxtCH3FullScal.BackColor = System.Drawing.SystemColors.Window
            CmbCH3CellSenc.Enabled = True
            CmbCH3CellSenc.BackColor = System.Drawing.SystemColors.Window
            CmbDisplSorce.Enabled = True
            CmbDisplSorce.BackColor = System.Drawing.SystemColors.Window
            CmbRiniaSesolt.Enabled = True
            CmbRiniaSesolt.BackColor = System.Drawing.SystemColors.Window
            TxtMaxStrok.Enabled = True
            TxtMaxStrok.BackColor = System.Drawing.SystemColors.Window
        End If

        ' A Short copy of LANLALIN1Base.CellCh taken at init. It does not follow later changes to that
        ' value.
        lSavFSCh = LANLALIN1Base.CellCh

        ' Frame21 starts hidden every time init runs, whatever the debug flag is.
        Frame21.Visible = False

        CmbCH1CalibUnit.Items.Clear()
        CmbCH1CalibUnit.Items.Add("N")
        CmbCH1CalibUnit.Items.Add("Kgf")
        ' Each channel's calibration unit starts at index 0, which is "N".
        CmbCH1CalibUnit.SelectedIndex = 0
        CmbCH2CalibUnit.Items.Clear()
        CmbCH2CalibUnit.Items.Add("N")
        CmbCH2CalibUnit.Items.Add("Kgf")
        CmbCH2CalibUnit.SelectedIndex = 0
        CmbCH3CalibUnit.Items.Clear()
        CmbCH3CalibUnit.Items.Add("N")
        CmbCH3CalibUnit.Items.Add("Kgf")
        CmbCH3CalibUnit.SelectedIndex = 0


        CmbForceUnitSelectOn.Items.Clear()
        CmbForceUnitSelectOn.Items.Add("不許可")
        CmbForceUnitSelectOn.Items.Add("許可")
        ' Index 0 is the first of the two entries, so the list starts on the first option.
        CmbForceUnitSelectOn.SelectedIndex = 0

        CmbDeyutiRatio.Items.Clear()
        CmbDeyutiRatio.Items.Add("1")
        CmbDeyutiRatio.Items.Add("2")
        CmbDeyutiRatio.Items.Add("3")
        CmbDeyutiRatio.Items.Add("4")
        CmbDeyutiRatio.Items.Add("5")
        CmbDeyutiRatio.Items.Add("6")
        CmbDeyutiRatio.Items.Add("7")
        CmbDeyutiRatio.Items.Add("8")
        ' Index 0 selects "1", the lowest of the eight ratios.
        CmbDeyutiRatio.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Maps an attribute code to a background colour on any object that has a BackColor property.
    ''' Because lObj is late-bound, an object without BackColor fails only at run time, with a
    ''' missing-member error. lAtt is passed ByRef but is only read here, never assigned.
    ''' </summary>
    Public Sub AttSet(ByVal lObj As Object, ByRef lAtt As Short)
        Select Case lAtt
            Case 0
                ' Code 0 and every code outside 1 to 6 (see Case Else) give the scheme's window
                ' colour. So an unknown or out-of-range code falls back to the normal field
                ' background rather than raising an error.
                lObj.BackColor = System.Drawing.SystemColors.Window
            Case 1
                ' FromWin32 reads each constant in Win32 COLORREF layout, with red in the low
                ' byte, then green, then blue. The hex value therefore does not read as RGB in the
                ' usual left-to-right order.
                lObj.BackColor = System.Drawing.ColorTranslator.FromWin32(&HC0FFFF)
            Case 2
                lObj.BackColor = System.Drawing.ColorTranslator.FromWin32(&HC0C0FF)
            Case 3
                lObj.BackColor = System.Drawing.ColorTranslator.FromWin32(&HC0FFC0)
            Case 4
                lObj.BackColor = System.Drawing.ColorTranslator.FromWin32(&HFFFFC0)
            Case 5
                lObj.BackColor = System.Drawing.ColorTranslator.FromWin32(&H8080FF)
            Case 6
                lObj.BackColor = System.Drawing.ColorTranslator.FromWin32(&HFFFF)
            Case Else
                ' This case catches every code outside 0 to 6, including negative codes.
                lObj.BackColor = System.Drawing.SystemColors.Window
        End Select
    End Sub
End Class
