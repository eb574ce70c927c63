''' <summary>
''' Dialog that fills in its label text when it loads and closes when its menu item is chosen.
''' </summary>
Public Class fAbout

    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub

    Private Sub fAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each Replace swaps every occurrence of its placeholder, and a label without placeholders
        ' stays unchanged.
        lblAbout.Text = lblAbout.Text.Replace("$name$", ProdName).Replace("$ver$", ProdVer)
    End Sub
End Class
