''' <summary>
''' The product's name and version: the main window's title, the About dialog's $name$ and $ver$
''' placeholder values, and the product sent with feedback.
''' </summary>
Module Common
    Public Const ProdName As String = "PocketOutlook Eraser"
    Public Const ProdVer As String = "1.1"
End Module
