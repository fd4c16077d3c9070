' Part of the server stand-in (see Servidor.vb): the registration request of Inicio_Alta and the
' user's details of Mis_Datos_Panel (table "misdatos", one record per user). The details' keys are
' the program's hidden names, called here as the program calls them (a.p), never written out.
Module Peticiones_Altas

    ' alta?q=: the registration request (codigo, nombre, email). It is kept in table "altas" as a
    ' request, and answered in plain text; it grants nothing. An error goes between <error> and </error>.
    Friend Sub Alta(ByVal Contexto As HttpListenerContext)
        Dim Datos As String = Cuerpo(Contexto)
        If 태그값(Datos, "codigo") = "" OrElse 태그값(Datos, "nombre") = "" OrElse 태그값(Datos, "email") = "" Then
            Escribir(Contexto, "<error>Faltan datos en la solicitud de alta.</error>")
            Exit Sub
        End If
        Dim Altas As List(Of String) = Leer_Tabla("altas")
        Altas.Add(Registro(Datos, "codigo", "nombre", "email"))
        Grabar_Tabla("altas", Altas)
        Escribir(Contexto, "Solicitud de alta recibida.")
    End Sub

    ' misdatos?q=: read (a.p.켭 = a.p.켞) or update (a.p.켭 = a.p.콅) the details of user a.p.켉.
    Friend Sub Mis_Datos(ByVal Contexto As HttpListenerContext)
        Dim Datos As String = Cuerpo(Contexto)
        Dim Campos As String() = {a.p.켌컭(), a.p.켌컒(), a.p.컚(), a.p.컯(), a.p.켌켆(), a.p.켌컸(), a.p.켌켵(), a.p.켌켑(), a.p.켌켮()}
        Dim Usuario As String = 태그값(Datos, a.p.켉())
        Dim Tabla As List(Of String) = Leer_Tabla("misdatos")
        Dim Actual As Integer = Tabla.FindIndex(Function(R) 태그값(R, a.p.켉()) = Usuario)
        If Usuario = "" OrElse 태그값(Datos, a.p.컵()) <> a.p.켌켿() Then
            Escribir(Contexto, "ERROR petición no válida")
        ElseIf 태그값(Datos, a.p.켭()) = a.p.콅() Then
            Dim Nuevo As String = Registro(Datos, {a.p.켉()}.Concat(Campos).ToArray)
            If Actual < 0 Then Tabla.Add(Nuevo) Else Tabla(Actual) = Nuevo
            Grabar_Tabla("misdatos", Tabla)
            Escribir(Contexto, 태그생성(a.p.켘(), a.p.컝()))
        ElseIf 태그값(Datos, a.p.켭()) = a.p.켞() AndAlso Actual >= 0 Then
            Escribir(Contexto, 태그생성(a.p.켘(), a.p.컝()) & Registro(Tabla(Actual), Campos))
        Else
            Escribir(Contexto, "ERROR no hay datos de este usuario")
        End If
    End Sub

End Module
