Partial Public Class Carpeta_Form

    ' The guard table (공용모듈.Tabla_paneles_guardieros) that Ver_Guardiero shows, Buscar_Guardiero
    ' searches and Panel_Opciones names the informative folders from: nothing else fills it, so it is
    ' read here from the server's guardieros table (Txt_Tabla_Guardieros, the table this form already
    ' sends to), in the style of Llenar_Paneles_Control. On failure the table keeps what it held.
    Public Shared Sub Llenar_Guardieros()
        Dim parametros As New Text.StringBuilder
        parametros.Append(Conxion_SQL.Dom(Cons.Txt_Tabla, Cons.Txt_Tabla_Guardieros))
        parametros.Append(Conxion_SQL.Dom(Cons.Txt_Accion, Cons.Txt_Buscar))
        parametros.Append(Conxion_SQL.Dom(Cons.Txt_General_Tenant, CStr(Conxion_SQL.Tenant)))

        Dim Respuesta As String = Conxion_SQL.Buscar_Datos(Cons.Txt_Buscar_Mysql_PHP & System.Net.WebUtility.UrlEncode(Conxion_SQL.EnComodin(parametros.ToString)))
        If Conxion_SQL.Tiene_Data(Respuesta, Cons.Txt_DB_Error, Cons.Txt_Vacio) <> Cons.Txt_Si Then Exit Sub

        공용모듈.Tabla_paneles_guardieros_num = 0
        For Each s As String In Split(Conxion_SQL.Tiene_Data(Respuesta, Cons.Txt_Tabla_Guardieros, Cons.Txt_Vacio), Cons.Txt_SR)
            If s <> Cons.Txt_Vacio Then
                공용모듈.Tabla_paneles_guardieros_num += 1
                공용모듈.Tabla_paneles_guardieros(공용모듈.Tabla_paneles_guardieros_num) = New 공용모듈.항목정보 With {
                    .ID = Conxion_SQL.Tiene_Data(s, Cons.Txt_Gral_Id_nociclado, Cons.Txt_Vacio),
                    .Nombre = Conxion_SQL.Tiene_Data(s, Cons.Txt_Gral_Nombre, Cons.Txt_Vacio),
                    .Zona = Conxion_SQL.Tiene_Data(s, Cons.Txt_Gral_Zona, Cons.Txt_Vacio),
                    .Maps = Conxion_SQL.Tiene_Data(s, Cons.Txt_Gral_Maps, Cons.Txt_Vacio),
                    .Direccion = Conxion_SQL.Tiene_Data(s, Cons.Txt_Gral_Direccion, Cons.Txt_Vacio),
                    .Poblacion = Conxion_SQL.Tiene_Data(s, Cons.Txt_Gral_Poblacion, Cons.Txt_Vacio),
                    .Logo = Conxion_SQL.Tiene_Data(s, Cons.Txt_Gral_Logo, Cons.Txt_Vacio)}
            End If
        Next
    End Sub

End Class
