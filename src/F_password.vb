''' <summary>
''' Asks for the password. OK puts the text into sSecretKey. Cancel leaves "" when encrypting
''' (pw_in_mode True) and "********" when decrypting, which fukugo_p reads as cancelled.
''' </summary>
Public Class F_password

    Private Sub B_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ok.Click
        sSecretKey = TB_pw.Text
        Me.Close()
    End Sub

    Private Sub B_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_cancel.Click
        If pw_in_mode Then
            sSecretKey = ""
        Else
            sSecretKey = "********"
        End If
        Me.Close()
    End Sub

End Class
