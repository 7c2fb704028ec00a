' Lets the user pick a printer and choose which of four reports (test graph, test conditions,
' pickup data, total data) to print, then calls each chosen print routine on its own form. The
' four checkbox states are kept in ChkBuf: FormClosed writes them in and Load reads them back.
' While printing, Label1 is the only visible control, and FormClosing checks it to refuse any
' close until printing ends.
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmPrintSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Slots 0 to 3 hold the CheckState values of Check1 to Check4 as Short. They start at zero, so
    ''' the first Load shows all four boxes as Unchecked.
    ''' </summary>
    Private ChkBuf(4) As Short

    '**********************************************************************************
    ' FUNCTION : Printer select
    '**********************************************************************************
    Private Sub CmdSelectPrinter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSelectPrinter.Click
        ' Opens the dialog modally with this form as owner, so the code waits here until it
        ' closes. The Activated handler then runs again and refreshes the printer name.
        Call VB6.ShowForm(frmPrinterSelect, VB6.FormShowConstants.Modal, Me)
    End Sub
    '**********************************************************************************
    ' FUNCTION : Print start
    '**********************************************************************************
    Private Sub CmdPrintoutStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdPrintoutStart.Click

        ' Hides the controls and shows Label1 before printing starts. FormClosing treats a visible
        ' Label1 as the signal to cancel any close.
        Me.Frame1.Visible = False
        Me.CmdSelectPrinter.Visible = False
        Me.CmdPrintoutStart.Visible = False
        Me.FamSelectPrinter.Visible = False
        Me.Label1.Visible = True

        ' Lets the form repaint so the hidden controls and the label appear before the print calls
        ' run.
        System.Windows.Forms.Application.DoEvents()

        '----- Test Graph -----
        If Check1.CheckState = System.Windows.Forms.CheckState.Checked Then
            frmTestMain.DispGraphPrint()
        End If
        '----- Test Condition -----
        If Check2.CheckState = System.Windows.Forms.CheckState.Checked Then
            frmCondSetting.TestConditionPrint()
        End If
        '----- Pickup Test Data -----
        If Check3.CheckState = System.Windows.Forms.CheckState.Checked Then
            frmPickupSetJob.PickupDataPrint()
        End If
        '----- Total Test Data -----
        If Check4.CheckState = System.Windows.Forms.CheckState.Checked Then
            frmTotalData.ResultListPrint()
        End If

        ' Label1 must be hidden before Me.Close below. Otherwise FormClosing would still see
        ' printing mode and cancel this close.
        Me.Frame1.Visible = True
        Me.CmdSelectPrinter.Visible = True
        Me.CmdPrintoutStart.Visible = True
        Me.FamSelectPrinter.Visible = True
        Me.Label1.Visible = False

        Me.Close()

    End Sub
    '**********************************************************************************
    ' FUNCTION : Form Activate
    '**********************************************************************************
    Private Sub FrmPrint_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        ' A new Printer object is created on each activation, so the displayed DeviceName follows
        ' whatever printer is current at that moment.
        Dim Prn As New Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer

        '----- Window center -----
        Me.Left = CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(frmAppMain.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2 + VB6.PixelsToTwipsX(frmAppMain.Left)))
        ' Centers this form over frmAppMain. For example, a main window 1000 px wide at Left 100
        ' and a 400 px form give (1000 − 400) / 2 + 100 = 400.
        Me.Top = CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(frmAppMain.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2 + VB6.PixelsToTwipsY(frmAppMain.Top)))

        '----- Printer Name Disp -----
        TxtSelectPrinter.Text = Prn.DeviceName

    End Sub
    '**********************************************************************************
    ' FUNCTION : Form Load
    '**********************************************************************************
    Private Sub FrmPrint_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        'Test Mode Flag
        Check4.Visible = True

        '----- Print checkbox value loading -----
        Check1.CheckState = CType(ChkBuf(0), System.Windows.Forms.CheckState)
        ' CShort and CType convert between CheckState (Unchecked 0, Checked 1, Indeterminate 2)
        ' and the Short stored in ChkBuf.
        Check2.CheckState = CType(ChkBuf(1), System.Windows.Forms.CheckState)
        Check3.CheckState = CType(ChkBuf(2), System.Windows.Forms.CheckState)
        Check4.CheckState = CType(ChkBuf(3), System.Windows.Forms.CheckState)

    End Sub
    '**********************************************************************************
    ' FUNCTION : Form Closing (MDI Child form)
    '**********************************************************************************
    Private Sub FrmPrint_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim eventArgsCancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason

        '----- Printing mode -----
        If Label1.Visible = True Then eventArgsCancel = True

        ' Cancel keeps its incoming value unless printing is in progress, in which case the close
        ' is refused.
        eventArgs.Cancel = eventArgsCancel
    End Sub
    '**********************************************************************************
    ' FUNCTION : Form Closed
    '**********************************************************************************
    Private Sub FrmPrint_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        '----- Print checkbox value saving -----
        ChkBuf(0) = CShort(Check1.CheckState)
        ' Saves the checkbox states here so the next Load can restore them.
        ChkBuf(1) = CShort(Check2.CheckState)
        ChkBuf(2) = CShort(Check3.CheckState)
        ChkBuf(3) = CShort(Check4.CheckState)

    End Sub

    Private Sub Check1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check1.CheckedChanged

    End Sub
End Class
