' On load, labels three option buttons with the three concrete shear-strength formulas for Vc,
' each with its code article.
Imports System
Imports System.Math

Public Class frmCorteConfiguracion

    Private Sub frmCorteConfiguracion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        RadioButton1.Text = "Vc = 1/6 (f'c)½ bw d  (Art. 11.3.1.1.)"
        RadioButton2.Text = "Vc = (1 + Nu/14/Ag) 1/6 (f'c)½ bw d  (Art. 11.3.1.2.)"
        RadioButton3.Text = "Vc = ((f'c)½ + 120 ρw Vu d / Mu) 1/7  bw d  (Art. 11.3.2.1.)"

    End Sub

End Class
