' STAND-IN for the signage web back end, which is a server of its own that commands the screens and is
' not part of these sources. This is a plain console server on 127.0.0.1 (port from the first
' argument, data folder from the second). It keeps what the program sends in text files in the data
' folder and answers from them, in the program's own tag format and cipher, read and written with the
' program's own 공용모듈 (태그값, 태그생성, 암호화도구), so the two agree by construction.
' It grants no licence: nothing here answers a licence request.
Module Servidor

    Friend Carpeta_Datos As String
    Private ReadOnly Cifrador As New 공용모듈.암호화도구(Clave_QueryString)

    Sub Main(ByVal Argumentos As String())
        Dim Puerto As String = If(Argumentos.Length > 0, Argumentos(0), "8750")
        Carpeta_Datos = Path.GetFullPath(If(Argumentos.Length > 1, Argumentos(1), "servidor_datos"))
        Directory.CreateDirectory(Carpeta_Datos)
        Dim Oyente As New HttpListener
        Oyente.Prefixes.Add("http://127.0.0.1:" & Puerto & "/")
        Oyente.Start()
        Console.WriteLine("Servidor en http://127.0.0.1:" & Puerto & "/, datos en " & Carpeta_Datos)
        Do
            Dim Contexto As HttpListenerContext = Oyente.GetContext()
            Try
                Responder(Contexto)
            Catch ex As Exception
                Escribir(Contexto, "ERROR " & ex.Message, 500)
            End Try
        Loop
    End Sub

    ' The request's body: the query after "?q=", url-decoded, then decrypted with the program's key.
    Friend Function Cuerpo(ByVal Contexto As HttpListenerContext) As String
        Dim Consulta As String = Contexto.Request.Url.Query
        Dim Inicio As Integer = Consulta.IndexOf("q=")
        If Inicio < 0 Then Return ""
        Return Cifrador.복호화(WebUtility.UrlDecode(Consulta.Substring(Inicio + 2)))
    End Function

    Friend Sub Escribir(ByVal Contexto As HttpListenerContext, ByVal Texto As String, Optional ByVal Estado As Integer = 200)
        Dim Bytes As Byte() = Encoding.UTF8.GetBytes(Texto)
        Contexto.Response.StatusCode = Estado
        Contexto.Response.ContentType = "text/plain; charset=utf-8"
        Contexto.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
        Contexto.Response.Close()
    End Sub

    ' A table is a text file in the data folder, one record (its tags) a line.
    Friend Function Leer_Tabla(ByVal Nombre As String) As List(Of String)
        Dim Ruta As String = Path.Combine(Carpeta_Datos, Nombre & ".txt")
        If Not File.Exists(Ruta) Then Return New List(Of String)
        Return File.ReadAllLines(Ruta).Where(Function(Linea) Linea <> "").ToList
    End Function

    Friend Sub Grabar_Tabla(ByVal Nombre As String, ByVal Registros As List(Of String))
        File.WriteAllLines(Path.Combine(Carpeta_Datos, Nombre & ".txt"), Registros)
    End Sub

    ' The next free numeric id of a table, read from the records' tag of that name.
    Friend Function Nuevo_Id(ByVal Registros As List(Of String), ByVal Etiqueta As String) As Integer
        Dim Mayor As Integer = 0
        For Each Registro As String In Registros
            Mayor = Math.Max(Mayor, CInt(Val(태그값(Registro, Etiqueta))))
        Next
        Return Mayor + 1
    End Function

    ' A record made of the given tags, each taken from the request body.
    Friend Function Registro(ByVal Datos As String, ParamArray Etiquetas As String()) As String
        Dim Texto As New StringBuilder
        For Each Etiqueta As String In Etiquetas
            Texto.Append(태그생성(Etiqueta, 태그값(Datos, Etiqueta)))
        Next
        Return Texto.ToString
    End Function

    Private Sub Responder(ByVal Contexto As HttpListenerContext)
        Dim Ruta As String = Contexto.Request.Url.AbsolutePath.Trim("/"c).ToLower
        Select Case Ruta.Split("/"c)(0)
            Case "subir" : Subir(Contexto)
            Case "alta" : Peticiones_Altas.Alta(Contexto)
            Case "misdatos" : Peticiones_Altas.Mis_Datos(Contexto)
            Case "carpetas" : Peticiones_Carpetas.Carpeta(Contexto, Ruta)
            Case "web" : Peticiones_Carpetas.Web(Contexto)
            Case "paneles" : Peticiones_Carpetas.Paneles(Contexto)
            Case "buscar_mysql" : Peticiones_Tablas.Buscar_Mysql(Contexto)
            Case "pantalla" : Peticiones_Tablas.Pantalla(Contexto)
            Case "videos" : Peticiones_Videos.Videos(Contexto, Ruta)
            Case Else : Publicado(Contexto)
        End Select
    End Sub

    ' An uploaded file is kept under subidas\<usuario>\<carpeta>\<seccion>\, and published at
    ' /<usuario>/<carpeta>/<seccion>/<file>.
    Private Sub Subir(ByVal Contexto As HttpListenerContext)
        Dim Parametros = System.Web.HttpUtility.ParseQueryString(Contexto.Request.Url.Query)
        Dim Destino As String = Path.Combine(Carpeta_Datos, "subidas", Limpiar_Texto(Parametros("usuario")), Limpiar_Texto(Parametros("carpeta")), Limpiar_Texto(Parametros("seccion")))
        Directory.CreateDirectory(Destino)
        Dim Nombre As String = Subida_Multipart(Contexto, Destino)
        Escribir(Contexto, 태그생성("resultado", If(Nombre = "", "ERROR", "OK")))
    End Sub

    ' A published (uploaded) file, as the screens and the links ask for it.
    Private Sub Publicado(ByVal Contexto As HttpListenerContext)
        Dim Partes As String() = Contexto.Request.Url.AbsolutePath.Trim("/"c).Split("/"c).Select(Function(Parte) Limpiar_Texto(WebUtility.UrlDecode(Parte))).ToArray
        Dim Ultima As String = Path.GetFileName(WebUtility.UrlDecode(Contexto.Request.Url.AbsolutePath))
        Partes(Partes.Length - 1) = Ultima
        Dim Ruta As String = Path.Combine({Carpeta_Datos, "subidas"}.Concat(Partes).ToArray)
        Enviar_Fichero(Contexto, Ruta)
    End Sub

    ' Sends a file of the data folder, or answers that it is not there.
    Friend Sub Enviar_Fichero(ByVal Contexto As HttpListenerContext, ByVal Ruta As String)
        If Not File.Exists(Ruta) Then
            Escribir(Contexto, "ERROR no encontrado", 404)
            Exit Sub
        End If
        Contexto.Response.ContentType = If(Ruta.EndsWith(".html"), "text/html; charset=utf-8", "application/octet-stream")
        Contexto.Response.ContentLength64 = New FileInfo(Ruta).Length
        Using Entrada As FileStream = File.OpenRead(Ruta)
            Entrada.CopyTo(Contexto.Response.OutputStream)
        End Using
        Contexto.Response.Close()
    End Sub

    ' Saves the one file of a multipart/form-data body (as WebClient.UploadFile sends it) and returns its name.
    Private Function Subida_Multipart(ByVal Contexto As HttpListenerContext, ByVal Destino As String) As String
        Dim Memoria As New MemoryStream
        Contexto.Request.InputStream.CopyTo(Memoria)
        Dim Bytes As Byte() = Memoria.ToArray
        Dim Texto As String = Encoding.GetEncoding("ISO-8859-1").GetString(Bytes)
        Dim Limite As String = "--" & Contexto.Request.ContentType.Split({"boundary="}, StringSplitOptions.None)(1).Trim(""""c)
        Dim Cabecera As Integer = Texto.IndexOf("filename=""")
        If Cabecera < 0 Then Return ""
        Dim Nombre As String = Path.GetFileName(Texto.Substring(Cabecera + 10, Texto.IndexOf(""""c, Cabecera + 10) - Cabecera - 10).Replace("\", "/"))
        Dim Inicio As Integer = Texto.IndexOf(vbCrLf & vbCrLf, Cabecera) + 4
        Dim Fin As Integer = Texto.IndexOf(vbCrLf & Limite, Inicio)
        File.WriteAllBytes(Path.Combine(Destino, Nombre), Bytes.Skip(Inicio).Take(Fin - Inicio).ToArray)
        Return Nombre
    End Function

End Module
