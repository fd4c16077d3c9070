' Shows the current user's data fetched from a server and sends edited values back. Loading and
' saving both build a query from 태그생성 fragments keyed by ID_USUARIO, pass it through 암호화 and
' URLENCODE, append it to a.p.컧() and fetch the reply with 문자열다운로드. Each reply counts as a success
' only when its a.p.켘() tag equals a.p.컝().
Imports System.Net.WebUtility
Imports System.Text

Public Class Mis_Datos_Panel

    Private Sub Mis_Datos_Panel_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Label_MI_MAC.Text = Serial

        Dim consulta As New Text.StringBuilder
        consulta.Append(태그생성(a.p.켭(), a.p.켞()))
        consulta.Append(태그생성(a.p.컵(), a.p.켌켿()))
        consulta.Append(태그생성(a.p.켉(), ID_USUARIO))

        ' The encrypted query is URL-encoded so it can travel as part of the request URL.
        Dim Respuesta As String = CStr(문자열다운로드(a.p.컧() & URLENCODE(암호화(consulta.ToString))))

        ' Any other status value hides the form before the text boxes are filled, so they keep
        ' their previous contents.
        If 태그값(Respuesta, a.p.켘(), a.p.켢()) <> a.p.컝() Then
            Refresh()
            MsgBox("No hay informacion de mis datos en el servidor. intenta de nuevo.")
            Hide()
            Exit Sub
        End If

        ' Each box reads the same tag that Button_Actualizar_Click writes it back under, which
        ' keeps loading and saving aligned.
        TextBox_Nombre.Text = 태그값(Respuesta, a.p.켌컭(), a.p.켢())
        TextBox_Contacto.Text = 태그값(Respuesta, a.p.켌컒(), a.p.켢())
        TextBox_Direccion.Text = 태그값(Respuesta, a.p.컚(), a.p.켢())
        TextBox_Poblacion.Text = 태그값(Respuesta, a.p.컯(), a.p.켢())
        TextBox_Provincia.Text = 태그값(Respuesta, a.p.켌켆(), a.p.켢())
        TextBox_COD_POS.Text = 태그값(Respuesta, a.p.켌컸(), a.p.켢())
        TextBox_NIF.Text = 태그값(Respuesta, a.p.켌켵(), a.p.켢())
        TextBox_Telefono.Text = 태그값(Respuesta, a.p.켌켑(), a.p.켢())
        TextBox_Email.Text = 태그값(Respuesta, a.p.켌켮(), a.p.켢())
    End Sub

    Private Sub Button_Actualizar_Click(sender As Object, e As EventArgs) Handles Button_Actualizar.Click
        Dim consulta As New Text.StringBuilder
        consulta.Append(태그생성(a.p.컵(), a.p.켌켿()))
        ' This request differs from the load request in this second value, a.p.콅() rather than
        ' a.p.켞(), and in the order of the first two tags.
        consulta.Append(태그생성(a.p.켭(), a.p.콅()))
        consulta.Append(태그생성(a.p.켉(), ID_USUARIO))
        consulta.Append(태그생성(a.p.켌컭(), TextBox_Nombre.Text))
        consulta.Append(태그생성(a.p.켌컒(), TextBox_Contacto.Text))
        consulta.Append(태그생성(a.p.컚(), TextBox_Direccion.Text))
        consulta.Append(태그생성(a.p.컯(), TextBox_Poblacion.Text))
        consulta.Append(태그생성(a.p.켌켆(), TextBox_Provincia.Text))
        consulta.Append(태그생성(a.p.켌컸(), TextBox_COD_POS.Text))
        consulta.Append(태그생성(a.p.켌켵(), TextBox_NIF.Text))
        consulta.Append(태그생성(a.p.켌켑(), TextBox_Telefono.Text))
        consulta.Append(태그생성(a.p.켌켮(), TextBox_Email.Text))
        ' On failure the form stays open with the edited values, so the user can correct them and
        ' retry.
        If 태그값(CStr(문자열다운로드(a.p.컧() & URLENCODE(암호화(consulta.ToString)))), a.p.켘(), a.p.켢()) <> a.p.컝() Then
            MsgBox("ERROR. Compruebe los datos e intente de nuevo.")
            Exit Sub
        End If
        Hide()
        ' Under Mono a dialog ended by Hide alone leaves its caller disabled: the result ends it.
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
