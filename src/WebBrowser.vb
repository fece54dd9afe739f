''' <summary>
''' Makes this form an owned child of the Form1 default instance when it loads.
''' </summary>
Public Class WebBrowser

    Private Sub WebBrowser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An owned form stays above its owner and minimizes or closes with it.
        Me.Owner = Form1
    End Sub
End Class
