''' <summary>
''' Closes itself as soon as the mouse moves over its button; clicking the button does nothing.
''' </summary>
Public Class F_help

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

    End Sub
    Private Sub Button1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove

        Me.Close()
    End Sub
End Class
