' Stand-in for Microsoft.VisualBasic.Compatibility.VB6 (the VB6 upgrade support library): the helper
' functions, constants and control arrays (ButtonArray, TextBoxArray, ToolStripMenuItemArray) that the
' program calls as VB6.X. The printer class of that name is in the PowerPacks stub.

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Enum MouseButtonConstants
        LeftButton = 1
        RightButton = 2
        MiddleButton = 4
    End Enum

    Public Enum FormShowConstants
        Modeless = 0
        Modal = 1
    End Enum

    Public Module Support
        Private dpiX, dpiY As Single

        ' VB6 Format: numbers go to VB's Format, which shares VB6's numeric patterns; VB6's string
        ' patterns (@ & ! < >), its date letters (m = month, n = minute) and a trailing "." are done here.
        Public Function Format(Expression As Object, Optional Style As String = "") As String
            If Expression Is Nothing OrElse IsDBNull(Expression) Then Return ""
            If Style Is Nothing Then Style = ""
            If Style.IndexOfAny("@&".ToCharArray()) >= 0 Then Return FormatText(CStr(Expression), Style)
            If TypeOf Expression Is Date Then Return FormatDate(CDate(Expression), Style)
            If TypeOf Expression Is String Then
                ' VB6 formats a numeric string as its number and returns any other string unchanged.
                If Style = "" OrElse Not IsNumeric(Expression) Then Return CStr(Expression)
                Expression = CDbl(Expression)
            End If
            If Style.Length > 1 AndAlso Style.EndsWith(".") AndAlso Style.IndexOf(";") < 0 Then
                Return Strings.Format(Expression, Style.Substring(0, Style.Length - 1)) & "."
            End If
            Return Strings.Format(Expression, Style)
        End Function

        Private Function FormatText(s As String, Style As String) As String
            Dim ltr = Style.Contains("!")
            If Style.Contains(">") Then s = s.ToUpper() Else If Style.Contains("<") Then s = s.ToLower()
            Dim n = 0
            For Each c In Style
                If c = "@"c OrElse c = "&"c Then n += 1
            Next
            ' Characters beyond the placeholders go after them (left to right) or before them.
            Dim extra = "", p = 0
            If s.Length > n Then
                If ltr Then extra = s.Substring(n) : s = s.Substring(0, n) Else extra = s.Substring(0, s.Length - n) : s = s.Substring(s.Length - n)
            End If
            If Not ltr Then p = s.Length - n ' negative: that many placeholders get no character
            Dim sb As New System.Text.StringBuilder(If(ltr, "", extra))
            Dim i = 0
            While i < Style.Length
                Dim c = Style(i)
                Select Case c
                    Case "@"c, "&"c
                        If p >= 0 AndAlso p < s.Length Then sb.Append(s(p)) Else If c = "@"c Then sb.Append(" "c)
                        p += 1
                    Case "!"c, "<"c, ">"c
                    Case "\"c
                        i += 1
                        If i < Style.Length Then sb.Append(Style(i))
                    Case """"c
                        Dim j = Style.IndexOf(""""c, i + 1)
                        If j < 0 Then j = Style.Length
                        sb.Append(Style, i + 1, j - i - 1)
                        i = j
                    Case Else
                        sb.Append(c)
                End Select
                i += 1
            End While
            If ltr Then sb.Append(extra)
            Return sb.ToString()
        End Function

        ' Rewrites a VB6 date pattern as a .NET one: m after h is minutes, otherwise month; n is minutes;
        ' h is 24-hour unless AM/PM is asked for.
        Private Function FormatDate(d As Date, Style As String) As String
            If Style = "" Then Return CStr(d)
            Dim ampm = Style.ToUpper().Contains("AM/PM")
            Dim sb As New System.Text.StringBuilder, afterH = False, i = 0
            While i < Style.Length
                Dim c = Style(i), k = i
                While k < Style.Length AndAlso Char.ToLower(Style(k)) = Char.ToLower(c) : k += 1 : End While
                Dim run = k - i
                Select Case Char.ToLower(c)
                    ' In VB6, a single y is the day of the year, q is the quarter and w is the
                    ' weekday. Here y becomes the .NET two-digit year, and q and w reach the Else
                    ' branch, which outputs them as literal letters.
                    Case "y"c, "d"c, "s"c, "h"c, "m"c, "n"c
                        Dim t = Char.ToLower(c)
                        If t = "m"c AndAlso Not afterH AndAlso Not Style.Substring(k).TrimStart(" :".ToCharArray()).ToLower().StartsWith("s") Then t = "M"c
                        If t = "n"c Then t = "m"c
                        If t = "h"c AndAlso Not ampm Then t = "H"c
                        If run = 1 Then sb.Append("%")
                        sb.Append(t, run)
                        afterH = (t = "h"c OrElse t = "H"c)
                        i = k
                        Continue While
                    Case "a"c
                        If String.Compare(Style, i, "AM/PM", 0, 5, True) = 0 Then sb.Append("tt") : i += 5 : Continue While
                        sb.Append("\" & c)
                    Case "/"c, ":"c
                        sb.Append(c)
                    Case Else
                        sb.Append("\" & c)
                End Select
                i += 1
            End While
            Return d.ToString(sb.ToString())
        End Function

        Private Sub GetDpi()
            If dpiX > 0 Then Return
            dpiX = 96 : dpiY = 96
            Try
                Using g = Graphics.FromHwnd(IntPtr.Zero)
                    If g.DpiX > 0 Then dpiX = g.DpiX : dpiY = g.DpiY
                End Using
            Catch
            End Try
        End Sub

        Public Function PixelsToTwipsX(X As Double) As Double
            GetDpi() : Return X * 1440 / dpiX
        End Function

        Public Function PixelsToTwipsY(Y As Double) As Double
            GetDpi() : Return Y * 1440 / dpiY
        End Function

        Public Function TwipsToPixelsX(X As Double) As Double
            GetDpi() : Return X * dpiX / 1440
        End Function

        Public Function TwipsToPixelsY(Y As Double) As Double
            GetDpi() : Return Y * dpiY / 1440
        End Function

        ' The text of a ListBox or ComboBox item; "" for an index outside the list.
        Public Function GetItemString(LB As ListControl, Index As Integer) As String
            Dim items As IList = If(TypeOf LB Is ComboBox, CType(CType(LB, ComboBox).Items, IList), CType(LB, ListBox).Items)
            If Index < 0 OrElse Index >= items.Count Then Return ""
            Return LB.GetItemText(items(Index))
        End Function

        ' Modal 1 shows the form as a dialog of ParentForm; anything else shows it modeless, owned by ParentForm.
        Public Sub ShowForm(Form As Form, Optional Modal As Integer = 0, Optional ParentForm As Form = Nothing)
            If Modal = FormShowConstants.Modal Then
                Form.ShowDialog(ParentForm)
            ElseIf Form.Visible Then
                Form.Activate()
            Else
                Form.Show(ParentForm)
            End If
        End Sub

        Public Function FontChangeSize(CurrentFont As Font, Size As Single) As Font
            Return New Font(CurrentFont.Name, Size, CurrentFont.Style, CurrentFont.Unit, CurrentFont.GdiCharSet, CurrentFont.GdiVerticalFont)
        End Function

        Public Function FontChangeName(CurrentFont As Font, Name As String) As Font
            Return New Font(Name, CurrentFont.Size, CurrentFont.Style, CurrentFont.Unit, CurrentFont.GdiCharSet, CurrentFont.GdiVerticalFont)
        End Function
    End Module

    ' A VB6 control array: members are given an index with SetIndex, read back with arr(i) and
    ' GetIndex, and their events are raised again by the array with the member as sender.
    Public MustInherit Class BaseControlArray(Of T)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly items As New SortedDictionary(Of Short, T)

        Public Sub New(Container As IContainer)
            If Container IsNot Nothing Then Container.Add(Me)
        End Sub

        Default Public ReadOnly Property Item(Index As Short) As T
            Get
                Return items(Index)
            End Get
        End Property

        Public Sub SetIndex(o As T, Index As Short)
            If Not items.ContainsValue(o) Then Hook(o)
            items(Index) = o
        End Sub

        Public Function GetIndex(o As Object) As Short
            For Each kv In items
                If CObj(kv.Value) Is o Then Return kv.Key
            Next
            Throw New ArgumentException("Not a member of the control array")
        End Function

        Protected MustOverride Sub Hook(o As T)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' Only Click is forwarded here, whereas the library's ButtonArray also raises the button's
    ''' other events, such as MouseDown and KeyPress.
    ''' </summary>
    Public Class ButtonArray
        Inherits BaseControlArray(Of Button)
        Public Event Click As EventHandler

        Public Sub New(Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub Hook(o As Button)
            AddHandler o.Click, Sub(s, e) RaiseEvent Click(s, e)
        End Sub
    End Class

    ''' <summary>
    ''' Only these four events are forwarded here, whereas the library's TextBoxArray also raises
    ''' the text box's other events.
    ''' </summary>
    Public Class TextBoxArray
        Inherits BaseControlArray(Of TextBox)
        Public Event TextChanged As EventHandler
        Public Event Enter As EventHandler
        Public Event Leave As EventHandler
        Public Event KeyPress As KeyPressEventHandler

        Public Sub New(Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub Hook(o As TextBox)
            AddHandler o.TextChanged, Sub(s, e) RaiseEvent TextChanged(s, e)
            AddHandler o.Enter, Sub(s, e) RaiseEvent Enter(s, e)
            AddHandler o.Leave, Sub(s, e) RaiseEvent Leave(s, e)
            AddHandler o.KeyPress, Sub(s, e) RaiseEvent KeyPress(s, e)
        End Sub
    End Class

    Public Class ToolStripMenuItemArray
        Inherits BaseControlArray(Of ToolStripMenuItem)
        Public Event Click As EventHandler

        Public Sub New(Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub Hook(o As ToolStripMenuItem)
            AddHandler o.Click, Sub(s, e) RaiseEvent Click(s, e)
        End Sub
    End Class

End Namespace
