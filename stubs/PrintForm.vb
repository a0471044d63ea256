' Stand-in for the PowerPacks PrintForm component (Microsoft.VisualBasic.PowerPacks.Printing),
' which can't be had here: a small working replacement written from the callers in src/. It prints
' an image of a form on one page through System.Drawing.Printing.PrintDocument.
Imports System.ComponentModel
Imports System.Drawing.Printing

Namespace Microsoft.VisualBasic.PowerPacks.Printing

    ''' <summary>
    ''' Prints a picture of a form's client area, scaled to fit one page, with the given printer
    ''' settings.
    ''' </summary>
    Public Class PrintForm
        Inherits Component

        ''' <summary>Which part of the form is printed.</summary>
        Public Enum PrintOption
            ClientAreaOnly
        End Enum

        Public Property DocumentName As String = "document"
        Public Property Form As System.Windows.Forms.Form
        Public Property PrintAction As PrintAction = PrintAction.PrintToPrinter
        Public Property PrinterSettings As PrinterSettings
        Public Property PrintFileName As String

        Private mImage As Bitmap

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' Captures the form's client area and prints it on one page to the printer.
        ''' </summary>
        Public Sub Print(ByVal frm As System.Windows.Forms.Form, ByVal opt As PrintOption)
            mImage = Capture(frm)
            Try
                Using doc As New PrintDocument
                    doc.PrinterSettings = PrinterSettings
                    doc.DefaultPageSettings = PrinterSettings.DefaultPageSettings
                    doc.DocumentName = DocumentName
                    AddHandler doc.PrintPage, AddressOf Doc_PrintPage
                    doc.PrintController = New StandardPrintController
                    doc.Print()
                End Using
            Finally
                mImage.Dispose()
                mImage = Nothing
            End Try
        End Sub

        ''' <summary>
        ''' DrawToBitmap of the whole window, with the visible child controls drawn over it back to
        ''' front (Mono's DrawToBitmap leaves them out; where it draws them, they are drawn again
        ''' alike); the client area is then cut out (where the window image holds no frame, as
        ''' under Mono, the client area starts at 0,0).
        ''' </summary>
        Private Shared Function Capture(ByVal f As System.Windows.Forms.Form) As Bitmap
            Dim whole As New Bitmap(f.Width, f.Height)
            f.DrawToBitmap(whole, New Rectangle(Point.Empty, f.Size))
            Dim origin As Point = f.PointToScreen(Point.Empty)
            Dim offset As New Point(origin.X - f.Left, origin.Y - f.Top)
            If offset.X < 0 OrElse offset.Y < 0 OrElse offset.X + f.ClientSize.Width > whole.Width OrElse offset.Y + f.ClientSize.Height > whole.Height Then offset = Point.Empty
            DrawChildren(f, whole, New Point(offset.X - origin.X, offset.Y - origin.Y))
            Dim client As Bitmap = whole.Clone(New Rectangle(offset, f.ClientSize), whole.PixelFormat)
            whole.Dispose()
            Return client
        End Function

        ''' <summary>
        ''' Draws the visible children of parent, back to front, each followed by its own children;
        ''' shift turns screen coordinates into the bitmap's.
        ''' </summary>
        Private Shared Sub DrawChildren(ByVal parent As Control, ByVal bmp As Bitmap, ByVal shift As Point)
            For i As Integer = parent.Controls.Count - 1 To 0 Step -1
                Dim c As Control = parent.Controls(i)
                If Not c.Visible OrElse c.Width <= 0 OrElse c.Height <= 0 Then Continue For
                Dim at As Point = parent.PointToScreen(c.Location)
                c.DrawToBitmap(bmp, New Rectangle(at.X + shift.X, at.Y + shift.Y, c.Width, c.Height))
                DrawChildren(c, bmp, shift)
            Next
        End Sub

        ''' <summary>The image, scaled to the page's margins with its proportions kept.</summary>
        Private Sub Doc_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Dim area As Rectangle = e.MarginBounds
            Dim scale As Single = Math.Min(area.Width / mImage.Width, area.Height / mImage.Height)
            Dim w As Integer = CInt(mImage.Width * scale), h As Integer = CInt(mImage.Height * scale)
            e.Graphics.DrawImage(mImage, area.X + (area.Width - w) \ 2, area.Y + (area.Height - h) \ 2, w, h)
            e.HasMorePages = False
        End Sub

    End Class

End Namespace
