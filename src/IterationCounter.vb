''' <summary>
''' Small window shown while the stiffness iteration runs; the caller writes the pass number into
''' Label and refreshes the window after each pass.
''' </summary>
Public Class IterationCounter

End Class
