''' <summary>
''' The report viewer that Print opens: the report's HTML fills the window.
''' </summary>
Public Class ShowHTMLRpt
    Inherits System.Windows.Forms.Form
    Friend WithEvents WebBrowser1 As New System.Windows.Forms.WebBrowser

    Public Sub New()
        Me.Text = "Report"
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.WindowState = FormWindowState.Maximized
        WebBrowser1.Dock = DockStyle.Fill
        Me.Controls.Add(WebBrowser1)
    End Sub
End Class
