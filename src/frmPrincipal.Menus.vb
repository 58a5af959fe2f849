' Part of the main form that controls which stacked menu picture boxes are visible, reacts to a
' one-way slab checkbox by recomputing and showing reinforcement, gives stirrup bend diameters,
' and hides results when the beam or column option changes. The mbProcesar flag keeps the checkbox
' handler from running again while it changes the checkbox itself.
Imports System.Drawing.Drawing2D
Imports System.drawing.Printing

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Declaración de Variables"

#End Region

#Region "Menús de secciones"

    ''' <summary>
    ''' Both base images come to the front first, then the chosen "A" image goes over them, because
    ''' the last BringToFront wins. Any iMenu other than 1 or 2 leaves both base images showing with
    ''' neither highlighted.
    ''' </summary>
    Private Sub Menus_O(ByVal iMenu As Integer)

        picMenu_O1.BringToFront()
        picMenu_O2.BringToFront()

        Select Case iMenu
            Case 1
                picMenu_O1A.BringToFront()
            Case 2
                picMenu_O2A.BringToFront()
        End Select

    End Sub
    Private Sub Menus_C(ByVal iMenu As Integer)

        picMenuC1.BringToFront()
        picMenuC2.BringToFront()
        Select Case iMenu
            Case 1
                picMenuC1A.BringToFront()
            Case 2
                picMenuC2A.BringToFront()
        End Select

    End Sub
    Private Sub Menus_P(ByVal iMenu As Integer)

        picMenu_P1.BringToFront()
        picMenu_P2.BringToFront()

        Select Case iMenu
            Case 1
                picMenu_P1A.BringToFront()
            Case 2
                picMenu_P2A.BringToFront()
        End Select
    End Sub

#End Region

#Region "Cosntrucción de la pantalla"

    Private Sub chkLosaUnidireccional_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLosaUnidireccional.CheckedChanged
        ' The flag is cleared during the work, so setting Checked below raises this event again
        ' without doing anything.
        If mbProcesar = True Then
            mbProcesar = False
            If ArmaduraCambios_F() = True Then
                ArmaduraMostrar_F()
                Advertencias_F()
            Else
                ' Puts the checkbox back to its previous state when ArmaduraCambios_F returns
                ' False.
                chkLosaUnidireccional.Checked = Not chkLosaUnidireccional.Checked
            End If
            mbProcesar = True
        End If
    End Sub

#Region "Varios"

    ''' <summary>
    ''' The multiplier grows with diameter in metres. For example, 0.020 m is in the second band,
    ''' giving 6 × 0.020 = 0.12 m, while exactly 0.016 m uses 4×. Returns 0 when bComputar is False.
    ''' </summary>
    Private Function DiametroMandrilDobladoEstribos(ByVal fDiametroEstribo As Double, ByVal bComputar As Boolean) As Double

        If bComputar = True Then
            If fDiametroEstribo <= 16 / 1000 Then
                DiametroMandrilDobladoEstribos = 4 * fDiametroEstribo
            ElseIf fDiametroEstribo <= 25 / 1000 Then
                DiametroMandrilDobladoEstribos = 6 * fDiametroEstribo
            ElseIf fDiametroEstribo <= 32 / 1000 Then
                DiametroMandrilDobladoEstribos = 8 * fDiametroEstribo
            Else
                DiametroMandrilDobladoEstribos = 10 * fDiametroEstribo
            End If
        Else
            DiametroMandrilDobladoEstribos = 0
        End If

    End Function

#End Region

    Private Sub radViga_F_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radViga_F.CheckedChanged
        ' Runs on both check and uncheck, so switching options can call OcultarTodo_F twice.
        If mbOcultarResultados_F = True Then OcultarTodo_F(True)

    End Sub

    Private Sub radColumna_F_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radColumna_F.CheckedChanged
        If mbOcultarResultados_F = True Then OcultarTodo_F(True)

    End Sub

#End Region

End Class
