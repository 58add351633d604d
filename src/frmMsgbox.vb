''' <summary>
''' The program's own message box: CMsgbox shows it and waits until a button sets MsgboxResponse.
''' </summary>
Public Class frmMsgbox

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
