''' <summary>
''' An about box of fixed size, centred and without maximize or minimize boxes, that shows the
''' product version; Button1 is both accept and cancel button, so Enter and Escape each close it.
''' </summary>
Public Class frmAbout
    Public Sub New()
        InitializeComponent()
        StartPosition = Windows.Forms.FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        MaximumSize = Size
        MinimumSize = Size
        AcceptButton = Button1
        CancelButton = Button1
        ShowIcon = False
        ' The version is shown as the main window's title shows it: a.b.
        lbVersion.Text = "Версия " & Application.ProductVersion.Split("."c)(0) & "." & Application.ProductVersion.Split("."c)(1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
