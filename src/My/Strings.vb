Namespace My

    ' Texts, keys and the server address of Inicio_Alta (the licence registration, "alta").
    Friend Module Strings

        Public Const u_Minimos_Caracteres_Nombre As String = "Debe indicar un Nombre en el recuadro superior. Minimo 5 caracteres."
        Public Const Expresion_Regular_Email As String = "^[\w.+-]+@[\w-]+(\.[\w-]+)+$"
        Public Const u_Formato_Correo As String = "Correo con formato erroneo"
        Public Const Etiqueta_Codigo As String = "codigo"
        Public Const Etiqueta_Nombre As String = "nombre"
        Public Const Etiqueta_Email As String = "email"
        Public Const Siglas_Error As String = "<error>"
        Public Const Siglas_Error_Final As String = "</error>"
        ' No error: what 문자열추출 gives when the answer holds no error markers (the module's empty value).
        Public ReadOnly Property Valor_Nulo As String
            Get
                Return a.p.켢()
            End Get
        End Property
        Public Const u_Alta_Enviada As String = "Alta enviada correctamente"

        ' The masked request is URL-encoded and appended to this address.
        Public ReadOnly Property Servidor_Email As String
            Get
                Return My.Settings.Servidor & "alta?q="
            End Get
        End Property

        Public Const AR_times_new_roman As String = "Times New Roman"
        Public Const n_TextBox_Email As String = "TextBox_Email"
        Public Const n_Label9 As String = "Label9"
        Public Const n_TextBox_Nombre As String = "TextBox_Nombre"
        Public Const n_Label1 As String = "Label1"
        Public Const n_Boton_Alta As String = "Boton_Alta"
        Public Const n_Inicio_Alta As String = "Inicio_Alta"
        Public Const t_Label9 As String = "Email"
        Public Const t_Label1 As String = "Nombre"
        Public Const t_Boton_Alta As String = "Enviar"
        Public Const i_Boton_Alta As String = "Boton_Alta.BackgroundImage"

    End Module

End Namespace
