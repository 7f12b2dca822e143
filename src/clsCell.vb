''' <summary>
''' Declared by formBase (myCell) and not used: the cell scan is kept by formBase itself
''' (InitdgCelle/AddItemCell).
''' </summary>
Public Class clsCell
End Class
