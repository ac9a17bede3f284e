' Stand-in for DevComponents DotNetBar: the grid controls, plain Windows Forms grids.
Namespace DevComponents.DotNetBar.Controls

    Public Class DataGridViewX
        Inherits DataGridView

        Public Property HighlightSelectedColumnHeaders As Boolean
    End Class

    Public Class DataGridViewButtonXColumn
        Inherits DataGridViewButtonColumn

        Public Property ColorTable As eButtonColor
        Public Property Style As eDotNetBarStyle
    End Class
End Namespace
