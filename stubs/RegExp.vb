'Stand-in, compiled into the program, for the "vbscript.regexp" COM object that frmLogin.ValidarPassword
'creates with CreateObject. There is no COM under Mono: its CreateObject finds this class by the ProgId.
'Only the members the caller uses (Pattern, Test); the match is done with System.Text.RegularExpressions.
<System.Runtime.InteropServices.ProgId("vbscript.regexp")>
Friend Class RegExp
    Public Pattern As String

    Public Function Test(ByVal sTexto As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(sTexto, Pattern)
    End Function
End Class
