<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal windows (MsgBox, InputBox, dialogs) that a form opens while a test drives it:
''' records each one's texts, writes the given answer into its first text box and accepts or closes it.
''' </summary>
Public Module Dialogos

    Public Function Responder(ByVal sRespuesta As String, ByVal accion As Action) As List(Of String)
        Return ResponderLeyendo(Function() sRespuesta, accion)
    End Function

    ''' <summary>
    ''' The answer is read when each window opens (e.g. a code that only exists after the first call).
    ''' </summary>
    Public Function ResponderLeyendo(ByVal respuesta As Func(Of String), ByVal accion As Action) As List(Of String)
        Dim lTextos As New List(Of String)
        Dim lPrevias As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim oTimer As New Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If lPrevias.Contains(f) OrElse Not f.Modal Then Continue For
                                        lTextos.Add(f.Text & ": " & String.Join(" ", Textos(f)))
                                        Dim txt = Controles(f).OfType(Of TextBox).FirstOrDefault()
                                        If txt IsNot Nothing AndAlso respuesta() IsNot Nothing Then txt.Text = respuesta()
                                        If f.AcceptButton IsNot Nothing Then f.AcceptButton.PerformClick() Else f.Close()
                                    Next
                                End Sub
        oTimer.Start()
        Try
            accion()
        Finally
            oTimer.Stop()
        End Try
        Return lTextos
    End Function

    ''' <summary>
    ''' Runs accion on the dialog of type T once abrir has opened it, and closes it if accion left it open.
    ''' </summary>
    Public Sub ConDialogo(Of T As Form)(ByVal abrir As Action, ByVal accion As Action(Of T))
        Dim oTimer As New Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    Dim oDialogo = Application.OpenForms.OfType(Of T).FirstOrDefault()
                                    If oDialogo Is Nothing Then Exit Sub
                                    oTimer.Stop()
                                    Try
                                        accion(oDialogo)
                                    Finally
                                        If oDialogo.Visible Then oDialogo.Close()
                                    End Try
                                End Sub
        oTimer.Start()
        abrir()
        oTimer.Dispose()
    End Sub

    Public Function Controles(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(h) {h}.Concat(Controles(h)))
    End Function

    ' Mono's MsgBox draws its text (field msgbox_text) instead of using a label.
    Private Function Textos(ByVal f As Form) As IEnumerable(Of String)
        Dim oCampo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If oCampo IsNot Nothing Then Return {CStr(oCampo.GetValue(f))}
        Return Controles(f).Where(Function(c) TypeOf c Is Label).Select(Function(c) c.Text)
    End Function

    Public Sub Invocar(ByVal o As Object, ByVal sMetodo As String, ParamArray args() As Object)
        o.GetType().GetMethod(sMetodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(o, args)
    End Sub

    Public Function Campo(ByVal o As Object, ByVal sCampo As String) As Object
        Return o.GetType().GetField(sCampo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(o)
    End Function

    Public Sub Asignar(ByVal o As Object, ByVal sCampo As String, ByVal valor As Object)
        o.GetType().GetField(sCampo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(o, valor)
    End Sub

End Module
