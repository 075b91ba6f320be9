' Stand-in for the PowerPacks PrintForm component (Microsoft.VisualBasic.PowerPacks.Printing), which
' can't be had here. Print() takes an image of the form on screen, lays it on a page inside the margins
' (landscape or not) and shows that page in a preview window, without waiting. With no printer
' installed, System.Drawing can't print or preview a PrintDocument (on Mono even its page margins
' throw), so the page is drawn here and the settings are PrintForm's own.
Namespace Microsoft.VisualBasic.PowerPacks.Printing

    Public Class PrintForm
        Inherits Component

        Private mPrinterSettings As New PrintFormSettings

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property DocumentName As String = "document"
        Public Property Form As Form
        Public Property PrintAction As PrintAction = PrintAction.PrintToPrinter
        Public Property PrintFileName As String

        ''' <summary>Never Nothing: settings missing from the designer's resources leave the defaults.</summary>
        Public Property PrinterSettings As PrintFormSettings
            Get
                Return mPrinterSettings
            End Get
            Set(value As PrintFormSettings)
                If value IsNot Nothing Then mPrinterSettings = value
            End Set
        End Property

        ''' <summary>The preview window of the last Print().</summary>
        Public Property Preview As Form

        Public Sub Print()
            ' The form's client area as it is on screen (Mono's DrawToBitmap leaves out the controls).
            Dim image As New Bitmap(Form.ClientSize.Width, Form.ClientSize.Height)
            Try
                Using g = Graphics.FromImage(image)
                    g.CopyFromScreen(Form.PointToScreen(Point.Empty), Point.Empty, Form.ClientSize)
                End Using
            Catch ex As Exception
                ' Part of the form lies off the screen: its own drawing is taken instead.
                Form.DrawToBitmap(image, New Rectangle(Point.Empty, Form.ClientSize))
            End Try
            ' A letter page in hundredths of an inch, the unit of the margins.
            Dim setup = mPrinterSettings.DefaultPageSettings
            Dim page = If(setup.Landscape, New Bitmap(1100, 850), New Bitmap(850, 1100))
            Dim area As New Rectangle(setup.Margins.Left, setup.Margins.Top,
                page.Width - setup.Margins.Left - setup.Margins.Right, page.Height - setup.Margins.Top - setup.Margins.Bottom)
            Dim scale = Math.Min(1.0, Math.Min(area.Width / image.Width, area.Height / image.Height))
            Using g = Graphics.FromImage(page)
                g.Clear(Color.White)
                g.DrawImage(image, area.Left, area.Top, CSng(image.Width * scale), CSng(image.Height * scale))
            End Using
            Preview = New Form With {.Name = "PrintFormPreview", .Text = DocumentName, .Size = New Size(900, 700)}
            Preview.Controls.Add(New PictureBox With {.Image = page, .SizeMode = PictureBoxSizeMode.Zoom,
                .Dock = DockStyle.Fill, .BackColor = Color.Gray})
            Preview.Show()
        End Sub
    End Class

    ''' <summary>The page settings PrintForm prints with; a designer's PrinterSettings converts to it.</summary>
    Public Class PrintFormSettings
        Public ReadOnly Property DefaultPageSettings As New PrintFormPageSettings

        Public Shared Widening Operator CType(settings As PrinterSettings) As PrintFormSettings
            Dim result As New PrintFormSettings
            If settings IsNot Nothing AndAlso settings.IsValid Then
                result.DefaultPageSettings.Landscape = settings.DefaultPageSettings.Landscape
                result.DefaultPageSettings.Margins = settings.DefaultPageSettings.Margins
            End If
            Return result
        End Operator
    End Class

    Public Class PrintFormPageSettings
        Public Property Landscape As Boolean
        Public Property Margins As New Margins
    End Class

End Namespace
