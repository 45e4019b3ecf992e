''' <summary>
''' Report viewer: callers set html and the window title, then ShowDialog and Dispose. Printing is
''' done from the browser's own context menu.
''' </summary>
Public Class FrmBrowser
    Public html As String

    Private Sub FrmBrowser_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        WebBrowser1.DocumentText = html
    End Sub

End Class
