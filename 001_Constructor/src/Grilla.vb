''' <summary>
''' The project's grid: an UltraGrid (see stubs/Infragistics) that the screens place in their
''' designers and bind, read and export like any UltraGrid.
''' </summary>
Public Class Grilla
    Inherits Infragistics.Win.UltraWinGrid.UltraGrid

End Class
