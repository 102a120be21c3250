''' <summary>
''' The report viewer that Print opens: the report's HTML fills the window.
''' </summary>
Public Class ShowHTMLRpt
End Class
