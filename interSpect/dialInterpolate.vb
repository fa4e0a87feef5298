''' <summary>
''' A centred dialog of fixed size that only reports which button closed it: Button1, which Enter
''' also clicks, closes it with OK, and Button2, which Escape also clicks, closes it.
''' </summary>
Public Class dialInterpolate
    Public Sub New()
        InitializeComponent()
        StartPosition = Windows.Forms.FormStartPosition.CenterScreen
        MaximizeBox = False
        ' Equal minimum and maximum sizes fix the dialog size.
        MaximumSize = Size
        MinimumSize = Size
        AcceptButton = Button1
        CancelButton = Button2
        ShowIcon = False
        SizeGripStyle = Windows.Forms.SizeGripStyle.Hide
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The caller can test for OK to tell the first button from any other way of closing.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
