''' <summary>
''' Holds the chart the C1 reports draw off screen: they fill Chart1, export it to an image and
''' dispose the form. The form itself is never shown.
''' </summary>
Public Class frmCharts

End Class
