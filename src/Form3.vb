'ヘルプの表示
Public Class Form3

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Form1 がヘルプファイルのフルパスを str2E に入れてから開く
        WebBrowser1.Navigate(str2E)
    End Sub

End Class
