' Part of the server stand-in (see Servidor.vb): the folders of Panel_Opciones (table "carpetas", one
' record per folder: id, codigo, nombre, localizador, modo, estado, orientacion, guardiero, and the
' screen's two addresses rem2, rem3 that Peticiones_Tablas.Pantalla sets), the web
' preview of a folder, and the control panels of Paneles_Control (table "paneles_control", shared with
' Carpeta_Form's requests: id, mac, modo, id_carpetas, localizacion, tenant).
Module Peticiones_Carpetas

    Private ReadOnly Campos_Carpeta As String() = {"nombre", "localizador", "modo", "estado", "orientacion", "guardiero"}

    ' carpetas?q=: add a folder, or modify one when configurador = Modificar; carpetas/tabla?codigo=:
    ' the folders of that configurator, in id order.
    Friend Sub Carpeta(ByVal Contexto As HttpListenerContext, ByVal Ruta As String)
        Dim Carpetas As List(Of String) = Leer_Tabla("carpetas")
        If Ruta = "carpetas/tabla" Then
            Dim Codigo As String = Contexto.Request.QueryString("codigo")
            Escribir(Contexto, 태그생성("carpetas", String.Join("|", Carpetas.Where(Function(C) 태그값(C, "codigo") = Codigo).OrderBy(Function(C) Val(태그값(C, "id"))))))
            Exit Sub
        End If
        Dim Datos As String = Cuerpo(Contexto)
        Dim Codigo_Datos As String = 태그값(Datos, "codigo")
        Dim Nombre As String = 태그값(Datos, "nombre")
        Dim Modificar As Boolean = 태그값(Datos, "configurador") = "Modificar"
        Dim Actual As Integer = Carpetas.FindIndex(Function(C) Modificar AndAlso 태그값(C, "codigo") = Codigo_Datos AndAlso 태그값(C, "id") = 태그값(Datos, "id_carpeta"))
        ' A folder name is unique (in any case) among the configurator's folders.
        Dim Repetida As Boolean = Carpetas.Where(Function(C, i) i <> Actual AndAlso 태그값(C, "codigo") = Codigo_Datos).Any(Function(C) String.Equals(태그값(C, "nombre"), Nombre, StringComparison.OrdinalIgnoreCase))
        If 태그값(Datos, "operacion") <> "carpetas" OrElse Nombre = "" OrElse Repetida OrElse (Modificar AndAlso Actual < 0) Then
            Escribir(Contexto, 태그생성("resultado", "ERROR"))
            Exit Sub
        End If
        If Modificar Then
            ' The screen's two addresses (rem2, rem3) are Carrusel_Conf's, kept as they were.
            Carpetas(Actual) = 태그생성("id", 태그값(Carpetas(Actual), "id")) & 태그생성("codigo", Codigo_Datos) & Registro(Datos, Campos_Carpeta) &
                               태그생성("rem2", 태그값(Carpetas(Actual), "rem2")) & 태그생성("rem3", 태그값(Carpetas(Actual), "rem3"))
        Else
            ' A new folder starts as Carpeta_Form's first option of each toggle, with no guard.
            Carpetas.Add(태그생성("id", CStr(Nuevo_Id(Carpetas, "id"))) & 태그생성("codigo", Codigo_Datos) & Registro(Datos, "nombre", "localizador") &
                         태그생성("modo", "Web") & 태그생성("estado", "ST") & 태그생성("orientacion", "Horizontal") & 태그생성("guardiero", ""))
        End If
        Grabar_Tabla("carpetas", Carpetas)
        Escribir(Contexto, 태그생성("resultado", "OK"))
    End Sub

    ' web?configurador=&carpeta=: the page of a folder in web mode, made from its record.
    Friend Sub Web(ByVal Contexto As HttpListenerContext)
        Dim Codigo As String = Contexto.Request.QueryString("configurador")
        Dim Nombre As String = Contexto.Request.QueryString("carpeta")
        Dim Carpeta As String = Leer_Tabla("carpetas").FirstOrDefault(Function(C) 태그값(C, "codigo") = Codigo AndAlso String.Equals(태그값(C, "nombre"), Nombre, StringComparison.OrdinalIgnoreCase))
        If Carpeta Is Nothing Then
            Escribir(Contexto, "ERROR no existe la carpeta", 404)
            Exit Sub
        End If
        Dim Textos As String() = {"nombre", "localizador", "orientacion"}.Select(Function(Campo) WebUtility.HtmlEncode(태그값(Carpeta, Campo))).ToArray
        Dim Bytes As Byte() = Encoding.UTF8.GetBytes("<html><head><meta charset=""utf-8""><title>" & Textos(0) & "</title></head><body><h1>" & Textos(0) & "</h1><p>" & Textos(1) & "</p><p>" & Textos(2) & "</p></body></html>")
        Contexto.Response.ContentType = "text/html; charset=utf-8"
        Contexto.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
        Contexto.Response.Close()
    End Sub

    ' paneles?q=: funcion read_panel (the tenant's panels, the MAC encrypted), add_panel, modif_panel.
    Friend Sub Paneles(ByVal Contexto As HttpListenerContext)
        Dim Datos As String = Cuerpo(Contexto)
        Dim Tenant As String = 태그값(Datos, "idlocal")
        Dim Tabla As List(Of String) = Leer_Tabla("paneles_control")
        If 태그값(Datos, "panel") <> "Paneles" Then
            Escribir(Contexto, 태그생성("status", "ERROR"))
            Exit Sub
        End If
        Select Case 태그값(Datos, "funcion")
            Case "read_panel"
                Dim Cifrador As New 공용모듈.암호화도구(Clave_QueryString)
                Escribir(Contexto, 태그생성("status", "OK") & 태그생성("Paneles", String.Join("|", Tabla.Where(Function(P) 태그값(P, "tenant") = Tenant).Select(Function(P)
                    Return 태그생성("id", 태그값(P, "id")) & 태그생성("mac", Cifrador.암호화(태그값(P, "mac"))) & 태그생성("modo", 태그값(P, "modo")) & 태그생성("carpetas", 태그값(P, "id_carpetas")) & 태그생성("ubicacion", 태그값(P, "localizacion"))
                End Function))))
            Case "add_panel", "modif_panel"
                Dim Actual As Integer = Tabla.FindIndex(Function(P) 태그값(P, "tenant") = Tenant AndAlso 태그값(P, "id") = 태그값(Datos, "id"))
                ' The MAC is the 20 characters of the panel's five boxes.
                If 태그값(Datos, "MAC").Length <> 20 OrElse (태그값(Datos, "funcion") = "modif_panel" AndAlso Actual < 0) Then
                    Escribir(Contexto, 태그생성("status", "ERROR"))
                    Exit Sub
                End If
                Dim Panel As String = 태그생성("id", If(Actual < 0, CStr(Nuevo_Id(Tabla, "id")), 태그값(Tabla(Actual), "id"))) & 태그생성("mac", 태그값(Datos, "MAC")) & 태그생성("modo", 태그값(Datos, "modo")) &
                    태그생성("id_carpetas", 태그값(Datos, "carpetas")) & 태그생성("localizacion", 태그값(Datos, "Ubicacion")) & 태그생성("tenant", Tenant)
                If Actual < 0 Then Tabla.Add(Panel) Else Tabla(Actual) = Panel
                Grabar_Tabla("paneles_control", Tabla)
                Escribir(Contexto, 태그생성("status", "OK"))
            Case Else
                Escribir(Contexto, 태그생성("status", "ERROR"))
        End Select
    End Sub

End Module
