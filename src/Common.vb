''' <summary>
''' Supplies the About dialog's $name$ and $ver$ placeholder values.
''' </summary>
Module Common
    Public Const ProdName As String = "PocketOutlook Eraser"
    Public Const ProdVer As String = "1.1"
End Module
