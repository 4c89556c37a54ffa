''' <summary>
''' Shows a report built as HTML; the caller sets WebBrowser1.DocumentText before ShowDialog.
''' </summary>
Public Class ShowHTMLRpt
End Class
