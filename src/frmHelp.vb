''' <summary>
''' Help window that closes from its single button, which gets focus on load so keyboard input
''' reaches it first.
''' </summary>
Public Class frmHelp

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnCancelar.Select()
    End Sub
End Class
