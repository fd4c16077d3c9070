' Part of the server stand-in (see Servidor.vb): Carpeta_Form's tables (buscar_mysql) and
' Carrusel_Conf's screen settings (pantalla).
' Tables, a record a line:
'   paneles_tv       id, id_carpeta, tenant, localizador, mac
'   paneles_control  id, mac, modo, id_carpetas, localizacion, tenant (the same table that
'                    Peticiones_Carpetas.Paneles keeps for Paneles_Control)
'   guardieros       id, nombre, zona, maps, direccion, poblacion, logo (base64); no screen of the
'                    program adds guards: "Alta" on this table is how they are put in
'   carpetas         Peticiones_Carpetas' folders; pantalla sets their nombre, rem2 and rem3
' A refused request is answered "ERROR" and why, which the forms show as their own error.
Module Peticiones_Tablas

    Private ReadOnly Tablas As String() = {"paneles_tv", "paneles_control", "guardieros"}

    Friend Sub Buscar_Mysql(ByVal Contexto As HttpListenerContext)
        Dim Datos As String = Cuerpo(Contexto)
        Dim Tabla As String = 태그값(Datos, "tabla")
        Dim Accion As String = 태그값(Datos, "accion").ToLower
        If Not Tablas.Contains(Tabla) Then
            Escribir(Contexto, "ERROR tabla desconocida: " & Tabla)
            Exit Sub
        End If
        Dim Registros As List(Of String) = Leer_Tabla(Tabla)
        ' The record the request names (id, or id_control for a control panel) of its tenant.
        Dim Posicion As Integer = Registros.FindIndex(Function(R) 태그값(R, "id") = 태그값(Datos, If(Tabla = "paneles_control", "id_control", "id")) AndAlso 태그값(R, "tenant") = 태그값(Datos, "tenant"))
        Dim Respuesta As String = 태그생성("db", "si")
        ' A panel's MAC is the 20 characters of its five boxes, as the forms check too.
        If Tabla <> "guardieros" AndAlso (Accion = "alta" OrElse Accion = "modificar") AndAlso 태그값(Datos, "mac").Length <> 20 Then
            Escribir(Contexto, "ERROR la MAC debe tener 20 caracteres")
            Exit Sub
        End If
        Select Case Tabla & " " & Accion
            Case "paneles_tv buscar"
                Respuesta &= Filas(Tabla, Registros.Where(Function(R) 태그값(R, "id_carpeta") = 태그값(Datos, "id_carpeta")))
            Case "paneles_control buscar"
                Respuesta &= Filas(Tabla, From R In Registros Where 태그값(R, "tenant") = 태그값(Datos, "tenant")
                                          Select 태그생성("id", 태그값(R, "id")) & 태그생성("mac", 태그값(R, "mac")) & 태그생성("localizador", 태그값(R, "localizacion")) &
                                                 태그생성("Modo", 태그값(R, "modo")) & 태그생성("id_carpetas", 태그값(R, "id_carpetas")))
            Case "guardieros buscar"
                Respuesta &= Filas(Tabla, Registros)
            Case "paneles_tv alta"
                Registros.Add(태그생성("id", Nuevo_Id(Registros, "id")) & Registro(Datos, "id_carpeta", "tenant", "localizador", "mac"))
            Case "paneles_control alta"
                Registros.Add(Panel_Control(Nuevo_Id(Registros, "id"), Datos))
            Case "guardieros alta"
                Dim Id As Integer = Nuevo_Id(Registros, "id")
                Registros.Add(태그생성("id", Id) & Registro(Datos, "nombre", "zona", "maps", "direccion", "poblacion", "logo"))
                Respuesta &= 태그생성("id", Id)
            Case "paneles_tv modificar", "paneles_control modificar", "paneles_tv anular"
                If Posicion < 0 Then
                    Escribir(Contexto, "ERROR panel no encontrado")
                    Exit Sub
                ElseIf Accion = "anular" Then
                    Registros.RemoveAt(Posicion)
                ElseIf Tabla = "paneles_tv" Then
                    Registros(Posicion) = Con_Etiqueta(Con_Etiqueta(Registros(Posicion), "localizador", 태그값(Datos, "localizador")), "mac", 태그값(Datos, "mac"))
                Else
                    Registros(Posicion) = Panel_Control(태그값(Registros(Posicion), "id"), Datos)
                End If
            Case "guardieros borrar_qr"
                ' The logo Carpeta_Form uploaded for the folder "nombre": the files at the root of
                ' that folder's uploads (subir with no section).
                Dim Carpeta As String = Path.Combine(Carpeta_Datos, "subidas", Limpiar_Texto(태그값(Datos, "tenant")), Limpiar_Texto(태그값(Datos, "nombre")))
                Dim Logos As String() = If(Directory.Exists(Carpeta), Directory.GetFiles(Carpeta), {})
                If Logos.Length = 0 Then
                    Escribir(Contexto, "ERROR no hay logo de esa carpeta")
                    Exit Sub
                End If
                For Each Logo As String In Logos
                    File.Delete(Logo)
                Next
            Case Else
                Escribir(Contexto, "ERROR accion desconocida: " & Accion)
                Exit Sub
        End Select
        Grabar_Tabla(Tabla, Registros)
        Escribir(Contexto, Respuesta)
    End Sub

    ' Carrusel_Conf: q = the folder's id (encrypted), rem1 its name, rem2 and rem3 its two addresses,
    ' mac the sending machine. Answers <res>OK</res>.
    Friend Sub Pantalla(ByVal Contexto As HttpListenerContext)
        Dim Parametros = System.Web.HttpUtility.ParseQueryString(Contexto.Request.Url.Query)
        Dim Id As String = New 공용모듈.암호화도구(Clave_QueryString).복호화(Parametros("q"))
        Dim Registros As List(Of String) = Leer_Tabla("carpetas")
        Dim Posicion As Integer = Registros.FindIndex(Function(R) 태그값(R, "id") = Id)
        If Posicion < 0 Then
            Escribir(Contexto, "ERROR no existe la carpeta " & Id)
            Exit Sub
        End If
        Registros(Posicion) = Con_Etiqueta(Con_Etiqueta(Con_Etiqueta(Registros(Posicion), "nombre", Parametros("rem1")), "rem2", Parametros("rem2")), "rem3", Parametros("rem3"))
        Grabar_Tabla("carpetas", Registros)
        Escribir(Contexto, 태그생성("res", "OK"))
    End Sub

    ' The rows of an answer, wrapped in the table's name and joined by "|".
    Private Function Filas(ByVal Tabla As String, ByVal Registros As IEnumerable(Of String)) As String
        Return 태그생성(Tabla, String.Join("|", Registros))
    End Function

    ' A control panel as Carpeta_Form sends it (Modo, localizador) in the shared table's tags.
    Private Function Panel_Control(ByVal Id As String, ByVal Datos As String) As String
        Return 태그생성("id", Id) & 태그생성("mac", 태그값(Datos, "mac")) & 태그생성("modo", 태그값(Datos, "modo")) & 태그생성("id_carpetas", 태그값(Datos, "id_carpetas")) &
               태그생성("localizacion", 태그값(Datos, "localizador")) & 태그생성("tenant", 태그값(Datos, "tenant"))
    End Function

    ' The record with its tag set to the value (added at the end if it has none).
    Private Function Con_Etiqueta(ByVal Registro As String, ByVal Etiqueta As String, ByVal Valor As String) As String
        Dim Viejo As String = 태그생성(Etiqueta, 태그값(Registro, Etiqueta))
        Dim Inicio As Integer = Registro.IndexOf(Viejo, StringComparison.OrdinalIgnoreCase)
        If Inicio < 0 Then Return Registro & 태그생성(Etiqueta, Valor)
        Return Registro.Remove(Inicio, Viejo.Length).Insert(Inicio, 태그생성(Etiqueta, Valor))
    End Function

End Module
