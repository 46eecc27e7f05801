''' <summary>
''' The worksheet and its key at full size, filled by fPreview.
''' </summary>
Public Class fLargePreview

End Class
