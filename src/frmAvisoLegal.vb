''' <summary>
''' Shows a legal disclaimer and reports whether the user accepted it through the form's
''' DialogResult. When the form opens, the Load handler fills the warning label with the terms. Each
''' button then sets the result and closes the form, so code that shows it with ShowDialog gets OK
''' for acceptance or Cancel for refusal.
''' </summary>
Public Class frmAvisoLegal

    ''' <summary>
    ''' Sets OK before closing so a modal caller can tell acceptance apart from a refusal or a plain
    ''' close.
    ''' </summary>
    Private Sub btnAcepto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcepto.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets Cancel explicitly so a modal caller treats this button as a refusal of the terms.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' Builds the notice at load time, one paragraph per statement, so the label holds the full
    ''' terms before the user can press either button.
    ''' </summary>
    Private Sub frmAvisoLegal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Plain assignment replaces any text set in the designer. Every later line appends with
        ' +=, so paragraphs appear in the order written. Each ends with vbCrLf to start a new
        ' line, and the last leaves a trailing break.
        lblWarning.Text = "Este programa tiene por finalidad facilitar y difundir la aplicación del Reglamento CIRSOC 201-2005 – Reglamento Argentino de Estructuras de Hormigón." & vbCrLf
        lblWarning.Text += "El programa se presenta para uso educativo sin garantías implícitas ni expresas." & vbCrLf
        lblWarning.Text += "El usuario asume la total responsabilidad por la utilización de programa quedando bajo su propio riesgo el empleo que haga del mismo." & vbCrLf
        lblWarning.Text += "El usuario está de acuerdo en verificar la exactitud de todo resultado que obtenga y quedar conforme con que dichos resultados excedan o alcancen sus expectativas de exactitud y desempeño." & vbCrLf
        lblWarning.Text += "Este programa no está destinado a ser usado por parte de personas no profesionales o no entrenadas. Se espera que el usuario tenga un conocimiento básico y las habilidades profesionales de ingeniería necesarias tanto para verificar la exactitud del resultado como para interpretar los reglamentos de seguridad estructural y los principios de la ciencia que este programa interpreta." & vbCrLf
        lblWarning.Text += "Así como el autor ha tratado de desarrollar un producto exacto, los reglamentos de seguridad estructural se apoyan en decisiones e interpretaciones adoptadas a partir del sano criterio ingenieril." & vbCrLf
        lblWarning.Text += "La aceptación de los términos de este Aviso Legal implica aceptar que no existen garantías ni certificados tanto implícitos como explícitos por la utilización y por los resultados obtenidos de este programa, aunque el autor ha puesto todo su esfuerzo personal por alcanzar la mayor exactitud y rigurosidad posible." & vbCrLf
        lblWarning.Text += "El usuario se compromete a no ejercer ningún tipo de acción legal, ni demanda, ni daño alguno al autor responsable de este programa." & vbCrLf
        lblWarning.Text += "La utilización de este programa constituye una aceptación implícita de estos términos y condiciones. Tanto el programa como así también los términos y condiciones podrán ser sustituidos o sufrir modificaciones en cualquier momento y a exclusivo criterio del autor." & vbCrLf

    End Sub


    Private Sub lblWarning_Click(sender As System.Object, e As System.EventArgs) Handles lblWarning.Click

    End Sub
End Class
