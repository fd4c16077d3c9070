' What the tests share: a click as a user gives it, a shown form to hold a control, and the user's
' folders on the server stand-in.
Module Ayudas

    Sub Clic(ByVal Control As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Control, {EventArgs.Empty})
    End Sub

    Function Mostrar(ByVal Control As Control) As Form
        Dim Ventana As New Form With {.Width = 700, .Height = 300}
        Ventana.Controls.Add(Control)
        Ventana.Show()
        Application.DoEvents()
        Return Ventana
    End Function

    ' A folder of ID_USUARIO put into the server's table with Panel_Opciones' own requests: the add,
    ' then the edit that sets its mode, state and guard (a name the server holds already is not added
    ' again). The program reads it when Panel_Opciones opens.
    Sub Carpeta_En_Servidor(ByVal Nombre As String, ByVal Localizador As String, Optional ByVal Modo As String = "Web", Optional ByVal Estado As String = "ST", Optional ByVal Guardiero As String = "")
        Dim Servidor As String = NordeLio.My.MySettings.Default.Servidor
        Dim Carpeta As String = 태그생성("operacion", "carpetas") & 태그생성("codigo", ID_USUARIO) & 태그생성("nombre", Nombre) & 태그생성("localizador", Localizador)
        웹문자열(Servidor & "carpetas?q=" & Net.WebUtility.UrlEncode(암호화(태그생성("configurador", "Añadir") & Carpeta)))
        Dim Tabla As String = 태그값(웹문자열(Servidor & "carpetas/tabla?codigo=" & Net.WebUtility.UrlEncode(ID_USUARIO)), "carpetas")
        Dim Id As String = 태그값(Tabla.Split("|"c).First(Function(Registro) 태그값(Registro, "nombre") = Nombre), "id")
        Carpeta &= 태그생성("id_carpeta", Id) & 태그생성("modo", Modo) & 태그생성("estado", Estado) & 태그생성("orientacion", "Horizontal") & 태그생성("guardiero", Guardiero)
        웹문자열(Servidor & "carpetas?q=" & Net.WebUtility.UrlEncode(암호화(태그생성("configurador", "Modificar") & Carpeta)))
    End Sub

    ' Panel_Opciones opened and closed: the program reads the user's folders from the server and
    ' makes their local folders.
    Sub Leer_Carpetas()
        Dim Opciones As New Panel_Opciones
        Opciones.Show()
        Application.DoEvents()
        Opciones.Close()
    End Sub

End Module
