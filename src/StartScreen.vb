''' <summary>
''' Empty here; the start test expects it shown at launch, then hidden.
''' </summary>
Public Class StartScreen

End Class
