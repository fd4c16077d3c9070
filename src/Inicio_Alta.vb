''' <summary>
''' Checks the typed name and email, then joins three values built by 태그생성 (licence code, name and
''' email), passes the result through 암호화 and URL encoding, and appends it to
''' My.Strings.Servidor_Email for 문자열다운로드.
''' </summary>
Public Class Inicio_Alta

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Boton_Alta_Load(sender As Object, e As EventArgs) Handles Boton_Alta.Load
    End Sub

    Private Sub Boton_Alta_Click(sender As Object, e As EventArgs) Handles Boton_Alta.Click
        ' The length check below counts the text returned by Limpiar_Texto, not the raw box text.
        Dim Nombre As String = Limpiar_Texto(TextBox_Nombre.Text)
        Try
            If Nombre.Length < 5 Then
                MsgBox(My.Strings.u_Minimos_Caracteres_Nombre) 'Debe indicar un Nombre en el recuadro superior. Minimo 5 caracteres.
                Exit Sub
            End If
            If Not System.Text.RegularExpressions.Regex.IsMatch(TextBox_Email.Text, My.Strings.Expresion_Regular_Email) Then
                MsgBox(My.Strings.u_Formato_Correo) 'Correo con formato erroneo
                Exit Sub
            End If

            Dim HTML As New Text.StringBuilder
            HTML.Append(태그생성(My.Strings.Etiqueta_Codigo, ID_Licencia))
            HTML.Append(태그생성(My.Strings.Etiqueta_Nombre, Nombre))
            HTML.Append(태그생성(My.Strings.Etiqueta_Email, TextBox_Email.Text))

            ' UrlEncode lets the 암호화 output form part of the address.
            Dim Resultado As String = CStr(문자열다운로드(My.Strings.Servidor_Email & System.Net.WebUtility.UrlEncode(암호화(HTML.ToString))))
            ' Any text between the error markers other than Valor_Nulo counts as a server error.
            If 문자열추출(Resultado, My.Strings.Siglas_Error, My.Strings.Siglas_Error_Final) <> My.Strings.Valor_Nulo Then
                MsgBox(문자열추출(Resultado, My.Strings.Siglas_Error, My.Strings.Siglas_Error_Final)) 'Si hay error muestra detalle
            Else
                MsgBox(My.Strings.u_Alta_Enviada) 'Alta enviada correctamente
            End If
        Catch ex As Exception
            ' Exceptions are only shown to the user, never rethrown.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
