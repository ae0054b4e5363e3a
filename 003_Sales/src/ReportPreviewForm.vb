''' <summary>
''' Print preview of a report: shows the pages of Document, and 印刷 prints them on the default
''' printer.
''' </summary>
Public Class ReportPreviewForm

    Public Property Document() As System.Drawing.Printing.PrintDocument
        Get
            Return PreviewControl.Document
        End Get
        Set(ByVal value As System.Drawing.Printing.PrintDocument)
            PreviewControl.Document = value
        End Set
    End Property

    Private Sub PrintButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ' Mono's preview leaves a controller on the document that prints nothing: print through the plain one.
        Document.PrintController = New System.Drawing.Printing.StandardPrintController
        Document.Print()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub
End Class
