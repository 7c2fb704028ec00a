' Stands in for the Visual Basic Power Packs VB6 printer compatibility library
' (Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6 Printer and Printers).
' Drawing is kept per page; EndDoc prints the pages through System.Drawing.Printing.PrintDocument.

Namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

    Public Module PrinterGlobals
        ' The installed printers, each as a Printer, for For Each X In Printers.
        Public ReadOnly Property Printers As List(Of Printer)
            Get
                Dim l As New List(Of Printer)
                For Each n As String In PrinterSettings.InstalledPrinters
                    l.Add(New Printer With {.DeviceName = n})
                Next
                Return l
            End Get
        End Property
    End Module

    Public Class Printer
        Private _pages As List(Of List(Of Action(Of Graphics)))
        Private _dev As String

        Public Property Font As Font = New Font("Arial", 10)
        Public Property Orientation As Short = 1   ' 1 portrait, 2 landscape
        Public Property PaperSize As Short = 9     ' DMPAPER / PaperKind number, 9 = A4
        Public Property ScaleMode As Short = 1     ' 1 twips, 2 points, 3 pixels, 5 inches, 6 mm, 7 cm
        Public Property DrawWidth As Integer = 1
        Public Property CurrentX As Single
        Public Property CurrentY As Single

        Public Sub New()
            Reset()
        End Sub

        ' Empty means the system's default printer.
        Public Property DeviceName As String
            Get
                If String.IsNullOrEmpty(_dev) Then
                    ' Mono reads the default printer again only when it lists the printers.
                    Dim listed = PrinterSettings.InstalledPrinters
                    Return New PrinterSettings().PrinterName
                End If
                Return _dev
            End Get
            Set(value As String)
                _dev = value
            End Set
        End Property

        Public Property FontSize As Single
            Get
                Return Font.SizeInPoints
            End Get
            Set(value As Single)
                Font = New Font(Font.FontFamily, value, Font.Style, GraphicsUnit.Point)
            End Set
        End Property

        ' Hundredths of an inch per ScaleMode unit.
        Private Function Unit() As Single
            Select Case ScaleMode
                Case 2 : Return 100 / 72
                Case 3 : Return 100 / 96
                Case 5 : Return 100
                Case 6 : Return 100 / 25.4
                Case 7 : Return 100 / 2.54
                Case Else : Return 100 / 1440
            End Select
        End Function

        Private Sub Add(a As Action(Of Graphics))
            _pages(_pages.Count - 1).Add(a)
        End Sub

        ' Draws picture with its top left corner at (x, y); width and height default to the picture's own size.
        Public Sub PaintPicture(picture As Image, x As Single, y As Single, Optional width As Object = Nothing, Optional height As Object = Nothing)
            Dim u As Single = Unit()
            Dim img As Image = CType(picture.Clone(), Image)
            ' A picture's own size comes from its resolution; 96 dpi when it has none (Mono's new Bitmaps).
            Dim dx As Single = If(img.HorizontalResolution > 0, img.HorizontalResolution, 96)
            Dim dy As Single = If(img.VerticalResolution > 0, img.VerticalResolution, 96)
            Dim r As New RectangleF(x * u, y * u, img.Width * 100 / dx, img.Height * 100 / dy)
            If width IsNot Nothing Then r.Width = CSng(width) * u
            If height IsNot Nothing Then r.Height = CSng(height) * u
            Add(Sub(g) g.DrawImage(img, r))
        End Sub

        ' Prints one line of text at CurrentX/CurrentY, then moves to the start of the next line.
        Public Sub Print(ParamArray args() As Object)
            Dim s As String = String.Concat(args)
            Dim u As Single = Unit()
            Dim f As Font = Font
            Dim p As New PointF(CurrentX * u, CurrentY * u)
            ' Drawn as a path: Mono misplaces DrawString on a printer page.
            Add(Sub(g)
                    Using gp As New Drawing2D.GraphicsPath()
                        gp.AddString(s, f.FontFamily, f.Style, f.SizeInPoints * 100 / 72, p, StringFormat.GenericTypographic)
                        g.FillPath(Brushes.Black, gp)
                    End Using
                End Sub)
            CurrentX = 0
            CurrentY += f.GetHeight(100) / u
        End Sub

        Public Sub NewPage()
            _pages.Add(New List(Of Action(Of Graphics)))
            CurrentX = 0 : CurrentY = 0
        End Sub

        ' Drops what was drawn and starts over on a first page.
        Private Sub Reset()
            _pages = New List(Of List(Of Action(Of Graphics)))
            NewPage()
        End Sub

        Public Sub EndDoc()
            Dim pages = _pages
            Reset()
            If pages.Count = 1 AndAlso pages(0).Count = 0 Then Return
            Dim i As Integer = 0
            Using doc As New PrintDocument()
                doc.PrintController = New StandardPrintController()
                doc.PrinterSettings.PrinterName = DeviceName
                Dim pg As PageSettings = doc.DefaultPageSettings
                For Each ps As System.Drawing.Printing.PaperSize In doc.PrinterSettings.PaperSizes
                    If ps.RawKind = PaperSize Then pg.PaperSize = ps : Exit For
                Next
                ' Landscape is the paper turned on its side: Mono turns pages after the first when Landscape is set.
                Dim sz = pg.PaperSize
                If Orientation = 2 Then pg.PaperSize = New System.Drawing.Printing.PaperSize(sz.PaperName, sz.Height, sz.Width)
                AddHandler doc.PrintPage, Sub(o, e)
                                              For Each a In pages(i)
                                                  a(e.Graphics)
                                              Next
                                              i += 1
                                              e.HasMorePages = i < pages.Count
                                          End Sub
                doc.Print()
            End Using
        End Sub
    End Class

End Namespace
