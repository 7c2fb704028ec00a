' Handles selection changes on a condition-setting form whose controls are declared as WithEvents
' fields, so the Handles clauses below can bind to them. Two handlers pass a code to
' frmAppMain.JobFlgSet: the setting selector sends its index offset by 82 (index 0 gives 82, index
' 3 gives 85), and the specimen number selector always sends 88. Four other handlers compare the
' chosen index with the value stored as text in one slot of lVal.LANLALIN (slots 0, 4, 5 and 6).
' When the two differ, the handler sets that slot's Status to 0 and passes it to AttSet along with
' the control. The test mode handler also enables the application count box only for index 0, and
' Option Strict Off lets the Integer index be compared directly with the Double from CDbl.
Option Strict Off
Option Explicit On

Partial Friend Class frmCondSetting
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Controls are declared WithEvents so that handlers in this class can attach to them through
    ''' Handles clauses; because the fields are Public, other code can also read or change these
    ''' controls directly.
    ''' </summary>
    Public WithEvents CmbDisplSorce As System.Windows.Forms.ComboBox
    Public WithEvents CmbRiniaSesolt As System.Windows.Forms.ComboBox
    Public WithEvents TxtMaxStrok As System.Windows.Forms.TextBox
    Public WithEvents Label45 As System.Windows.Forms.Label
    Public WithEvents Label47 As System.Windows.Forms.Label
    Public WithEvents LblDisplUnit3 As System.Windows.Forms.Label
    Public WithEvents Label48 As System.Windows.Forms.Label
    Public WithEvents LelRiniaUnit As System.Windows.Forms.Label
    Public WithEvents Frame22 As System.Windows.Forms.GroupBox
    Public WithEvents CmbCH2CalibUnit As System.Windows.Forms.ComboBox
    Public WithEvents TxtCH2CalMinus As System.Windows.Forms.TextBox
    Public WithEvents TxtCH2CalPlus As System.Windows.Forms.TextBox
    Public WithEvents TxtCH2ZeroPoint As System.Windows.Forms.TextBox
    Public WithEvents CmbCH2CellSenc As System.Windows.Forms.ComboBox
    Public WithEvents TxtCH2FullScal As System.Windows.Forms.TextBox
    Public WithEvents Label76 As System.Windows.Forms.Label
    Public WithEvents Label53 As System.Windows.Forms.Label
    Public WithEvents Label52 As System.Windows.Forms.Label
    Public WithEvents Label51 As System.Windows.Forms.Label
    Public WithEvents Label50 As System.Windows.Forms.Label
    Public WithEvents Label49 As System.Windows.Forms.Label
    Public WithEvents LblForceUnit5 As System.Windows.Forms.Label
    ''' <summary>
    ''' The FamCondition fields are Panel containers and the Frame fields are GroupBox containers;
    ''' they only group the input controls and hold no setting values themselves.
    ''' </summary>
    Public WithEvents FamCondition4 As System.Windows.Forms.Panel
    Public WithEvents Frame27 As System.Windows.Forms.GroupBox
    Public WithEvents CmbForceUnitSelectOn As System.Windows.Forms.ComboBox
    Public WithEvents CmbSampleRate As System.Windows.Forms.ComboBox
    Public WithEvents CmbDispRate As System.Windows.Forms.ComboBox
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label72 As System.Windows.Forms.Label
    Public WithEvents Label71 As System.Windows.Forms.Label
    Public WithEvents LblDisplUnit4 As System.Windows.Forms.Label
    Public WithEvents LblForceUnit7 As System.Windows.Forms.Label
    Public WithEvents Frame25 As System.Windows.Forms.GroupBox
    Public WithEvents CmbDeyutiRatio As System.Windows.Forms.ComboBox
    Public WithEvents TxtMotorPulse As System.Windows.Forms.TextBox
    Public WithEvents TxtEncoderPulse As System.Windows.Forms.TextBox
    Public WithEvents TxtCompPulse As System.Windows.Forms.TextBox
    Public WithEvents CmbScrewPitch As System.Windows.Forms.ComboBox
    Public WithEvents CmbGearRatio As System.Windows.Forms.ComboBox
    Public WithEvents CmbPulleyRatio As System.Windows.Forms.ComboBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label66 As System.Windows.Forms.Label
    Public WithEvents Label65 As System.Windows.Forms.Label
    Public WithEvents Label64 As System.Windows.Forms.Label
    Public WithEvents Label63 As System.Windows.Forms.Label
    Public WithEvents Label62 As System.Windows.Forms.Label
    Public WithEvents Label60 As System.Windows.Forms.Label
    Public WithEvents Label59 As System.Windows.Forms.Label
    Public WithEvents Frame26 As System.Windows.Forms.GroupBox
    Public WithEvents CmbCH1DAOut As System.Windows.Forms.ComboBox
    Public WithEvents TxtCH1DAZeroPoint As System.Windows.Forms.TextBox
    Public WithEvents CmbCH2DAOut As System.Windows.Forms.ComboBox
    Public WithEvents TxtCH2DAZeroPoint As System.Windows.Forms.TextBox
    Public WithEvents Label70 As System.Windows.Forms.Label
    Public WithEvents Label69 As System.Windows.Forms.Label
    Public WithEvents Label68 As System.Windows.Forms.Label
    Public WithEvents Label67 As System.Windows.Forms.Label
    Public WithEvents FamCondition2 As System.Windows.Forms.Panel
    Public WithEvents Frame12 As System.Windows.Forms.GroupBox
    Public WithEvents TxtTestCount As System.Windows.Forms.TextBox
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Frame24 As System.Windows.Forms.GroupBox
    Public WithEvents CmbFilterSelect As System.Windows.Forms.ComboBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Frame17 As System.Windows.Forms.GroupBox
    Public WithEvents CmbBreakMove As System.Windows.Forms.ComboBox
    Public WithEvents CmbBreakSence As System.Windows.Forms.ComboBox
    Public WithEvents Label73 As System.Windows.Forms.Label
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents Frame16 As System.Windows.Forms.GroupBox
    Public WithEvents CmbMAvrTime As System.Windows.Forms.ComboBox
    Public WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents Frame15 As System.Windows.Forms.GroupBox
    Public WithEvents CmbLS2Move As System.Windows.Forms.ComboBox
    Public WithEvents CmbLS1Move As System.Windows.Forms.ComboBox
    Public WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents Label36 As System.Windows.Forms.Label
#End Region
    '設定コンボボックス
    Private Sub CmbSettingSelect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbSettingSelect.SelectedIndexChanged
        '設定ボタン変更時
        frmAppMain.JobFlgSet(CmbSettingSelect.SelectedIndex + 82)    '設定選択index
    End Sub
    '供試体番号コンボボックス
    Private Sub CmbCellCh_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbCellCh.SelectedIndexChanged
        '供試体番号変更時
        frmAppMain.JobFlgSet(88)
    End Sub
    '試験モードコンボボックス

    Private Sub CmbTestMode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbTestMode.SelectedIndexChanged
        '試験モード
        If CmbTestMode.SelectedIndex <> CDbl(lVal.LANLALIN(0).StrData) Then
            ' Status is reset to 0 only when the new index differs from the stored value, and
            ' nothing in this handler restores Status if the stored value is later chosen again.
            lVal.LANLALIN(0).Status = 0
            ' AttSet is called with the control and the freshly zeroed Status, so it runs only
            ' when a difference was detected.
            AttSet(CmbTestMode, lVal.LANLALIN(0).Status)
        End If

        ' This check runs on every change, whatever the comparison above found; for example,
        ' stored text "1" with index 0 gives 0 <> 1.0, so Status is zeroed, and index 0 (push-in
        ' buckling) also enables the count box.
        If CmbTestMode.SelectedIndex = 0 Then   '押込座屈モードの時
            TxtApriCount.Enabled = True
        Else                                    '引張りもーど時
            ' Any other index (tension mode) disables the count box but leaves its text unchanged.
            TxtApriCount.Enabled = False
        End If
    End Sub
    '復帰選択コンボボックス
    Private Sub CmbReturnSelect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbReturnSelect.SelectedIndexChanged
        '復帰選択
        If CmbReturnSelect.SelectedIndex <> CDbl(lVal.LANLALIN(4).StrData) Then
            ' This follows the same compare-and-reset pattern as the test mode handler, using slot
            ' 4 for the return selection.
            lVal.LANLALIN(4).Status = 0
            AttSet(CmbReturnSelect, lVal.LANLALIN(4).Status)
        End If
    End Sub
    '初期試験方向コンボボックス
    Private Sub CmbTestDir_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbTestDir.SelectedIndexChanged
        '初期試験方向
        If CmbTestDir.SelectedIndex <> CDbl(lVal.LANLALIN(5).StrData) Then
            ' This uses the same pattern on slot 5 for the initial test direction.
            lVal.LANLALIN(5).Status = 0
            AttSet(CmbTestDir, lVal.LANLALIN(5).Status)
        End If
    End Sub
    ''' <summary>
    ''' The return test handler applies the compare-and-reset pattern to slot 6 and changes no other
    ''' controls.
    ''' </summary>
    Private Sub CmbReturnTest_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbReturnTest.SelectedIndexChanged
        '復帰試験実施
        If CmbReturnTest.SelectedIndex <> CDbl(lVal.LANLALIN(6).StrData) Then
            ' Slot 6 keeps its stored text; only its Status changes here, so the stored value
            ' stays available for later comparisons.
            lVal.LANLALIN(6).Status = 0
            AttSet(CmbReturnTest, lVal.LANLALIN(6).Status)
        End If
    End Sub
End Class
