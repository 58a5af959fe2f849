''' <summary>
''' Checks that frmPrincipal, opened unlicensed, fixes fc at 20, shows the licence label and
''' disables the add buttons.
''' </summary>
Public Class InicioTests

    <Fact>
    Public Sub PrincipalCargaConfiguracionYRestriccionesSinLicencia()
        gsHabilitaciones = "00000000"
        Using frm As New frmPrincipal
            frm.Show()
            Application.DoEvents()
            Assert.Equal("20", frm.txtFc.Text)
            Assert.False(frm.txtFc.Enabled)
            Assert.True(frm.lblHabilitado.Visible)
            ' Fy is compared with the stored registry value, or 420 when unset, so this holds on
            ' any machine.
            Assert.Equal(ReadCurrentUserRegistryKey("DimCirsoc201-05", "Fy", "420", False), frm.txtFy.Text)
            Assert.False(frm.btnAgregar_F.Enabled)
            Assert.False(frm.btnAgregar_V.Enabled)
            Assert.False(frm.btnAgregar_O.Enabled)
            Assert.False(frm.btnAgregar_C.Enabled)
        End Using
    End Sub

End Class
