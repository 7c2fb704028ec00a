' Stand-in for the Common Controls TabStrip ActiveX control (AxComctlLib.AxTabStrip): a row of tabs drawn
' by a TabControl without page content, a 1-based Tabs collection (Caption, Selected, Index), SelectedItem
' and ClickEvent, raised when the user picks a tab or code selects another one. The tabs are made from
' TabCaptions ("|"-separated captions; the form's .resx sets it as "<name>.TabCaptions").

Namespace AxComctlLib

    Public Class AxTabStrip
        Inherits Control
        Implements ISupportInitialize

        Public Event ClickEvent As EventHandler

        Private WithEvents mTc As New TabControl
        Private mTabs As New Tabs(Me)
        Private mSel As Integer
        Private mQuiet As Boolean

        Public Property OcxState As AxHost.State

        Public Sub New()
            mTc.Dock = DockStyle.Fill
            Controls.Add(mTc)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' Replaces all tabs; the first one is selected without raising ClickEvent.
        <Localizable(True)>
        Public Property TabCaptions As String
            Get
                Dim s(mTc.TabPages.Count - 1) As String
                For i As Integer = 0 To s.Length - 1
                    s(i) = mTc.TabPages(i).Text
                Next
                Return Join(s, "|")
            End Get
            Set(value As String)
                mQuiet = True
                mTc.TabPages.Clear()
                For Each c As String In Split(If(value, ""), "|")
                    If value <> "" Then mTc.TabPages.Add(c)
                Next
                mSel = If(mTc.TabPages.Count > 0, 1, 0)
                mQuiet = False
            End Set
        End Property

        Public ReadOnly Property Tabs As Tabs
            Get
                Return mTabs
            End Get
        End Property

        Public ReadOnly Property SelectedItem As Tab
            Get
                Return If(mSel > 0, New Tab(Me, mSel), Nothing)
            End Get
        End Property

        Friend ReadOnly Property Pages As TabControl.TabPageCollection
            Get
                Return mTc.TabPages
            End Get
        End Property

        Friend ReadOnly Property SelIndex As Integer
            Get
                Return mSel
            End Get
        End Property

        Friend Sub SelectTab(i As Integer)
            If i = mSel Then Exit Sub
            mSel = i
            mQuiet = True
            mTc.SelectedIndex = i - 1
            mQuiet = False
            RaiseEvent ClickEvent(Me, EventArgs.Empty)
        End Sub

        Private Sub mTc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles mTc.SelectedIndexChanged
            If Not mQuiet AndAlso mTc.SelectedIndex >= 0 Then SelectTab(mTc.SelectedIndex + 1)
        End Sub

    End Class

    ' The strip's tabs, numbered from 1.
    Public Class Tabs
        Private mOwner As AxTabStrip

        Friend Sub New(owner As AxTabStrip)
            mOwner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mOwner.Pages.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Tab
            Get
                If index < 1 OrElse index > Count Then Err.Raise(35600, "TabStrip", "Index out of bounds")
                Return New Tab(mOwner, index)
            End Get
        End Property
    End Class

    Public Class Tab
        Private mOwner As AxTabStrip
        Private mIndex As Integer

        Friend Sub New(owner As AxTabStrip, index As Integer)
            mOwner = owner
            mIndex = index
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return mIndex
            End Get
        End Property

        Public Property Caption As String
            Get
                Return mOwner.Pages(mIndex - 1).Text
            End Get
            Set(value As String)
                mOwner.Pages(mIndex - 1).Text = value
            End Set
        End Property

        ' Setting True selects this tab (and raises ClickEvent if it was not selected).
        Public Property Selected As Boolean
            Get
                Return mOwner.SelIndex = mIndex
            End Get
            Set(value As Boolean)
                If value Then mOwner.SelectTab(mIndex)
            End Set
        End Property
    End Class

End Namespace
