''' <summary>
''' Form that suppresses each key its KeyDown handler receives; loading runs no code.
''' </summary>
Public Class Form3
    Private Sub Form3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' This also stops the matching KeyPress event from being raised.
        e.SuppressKeyPress = True
    End Sub


    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
