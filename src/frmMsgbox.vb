''' <summary>
''' The program's own message box: CMsgbox shows it and waits until a button sets MsgboxResponse.
''' </summary>
Public Class frmMsgbox

    ' Under Mono the control whose click opened this box keeps the mouse captured until that click
    ' has been handled; taking the capture and giving it back lets the buttons here be clicked.
    Private Sub frmMsgbox_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            Me.Capture = True
            Me.Capture = False
        End If
    End Sub

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        MsgboxResponse = "YES"
        Me.Hide()
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        MsgboxResponse = "NO"
        Me.Hide()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        MsgboxResponse = "OK"
        Me.Hide()
    End Sub

End Class
