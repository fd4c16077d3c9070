Partial Public Class Carpeta_Form

    ' The names this form gives to other forms and to 공용모듈's helpers and data: thin
    ' members that point at the one definition, so the many call sites stay as they are.

    Private ReadOnly Property Buscar_Localizacion_pss As Panel_TV_Form
        Get
            Return My.Forms.Panel_TV_Form
        End Get
    End Property

    Private ReadOnly Property Panel_Nuevo_Conenido As Panel_Control_Form
        Get
            Return My.Forms.Panel_Control_Form
        End Get
    End Property

    Private ReadOnly Property Buscar_Guardiero As Buscar_Farmacias
        Get
            Return My.Forms.Buscar_Farmacias
        End Get
    End Property

    Private NotInheritable Class Conxion_SQL
        Public Shared Function Dom(ByVal Etiqueta As String, ByVal Valor As String) As String
            Return 태그생성(Etiqueta, Valor)
        End Function

        Public Shared Function Tiene_Data(ByVal Texto As String, ByVal Etiqueta As String, ByVal Defecto As String) As String
            Return 태그값(Texto, Etiqueta, Defecto)
        End Function

        Public Shared Function Buscar_Datos(ByVal Direccion As String) As String
            Return 웹문자열(Direccion)
        End Function

        Public Shared Function EnComodin(ByVal Texto As String) As String
            Return 암호화(Texto)
        End Function

        Public Shared ReadOnly Property Tenant As String
            Get
                Return ID_USUARIO
            End Get
        End Property
    End Class

    Private NotInheritable Class Var_Globales
        Public Shared ReadOnly Property Tabla_paneles_guardieros As 공용모듈.항목정보()
            Get
                Return 공용모듈.Tabla_paneles_guardieros
            End Get
        End Property

        Public Shared ReadOnly Property Tabla_paneles_guardieros_num As Integer
            Get
                Return 공용모듈.Tabla_paneles_guardieros_num
            End Get
        End Property

        ' The folder being edited, whose guard logo this form shows and sends.
        Public Shared ReadOnly Property Tabla_paneles_guardieros_mod As Integer
            Get
                Return Cliente_Visualizado_id
            End Get
        End Property

        ' Folder and name stem of the logo file, inside the folder being edited.
        Public Shared ReadOnly Property PATH_IMG_GUARDIERO As String
            Get
                Return IO.Path.Combine(DirPath, CStr(Cliente_Visualizado_id), "logo")
            End Get
        End Property
    End Class

    Private NotInheritable Class Datos_Gral
        ' A guard's logo as the table keeps it (base64) → Image; Nothing if it is not a picture.
        Public Shared Function Convertir_Base_Image(ByVal Base64 As String) As Image
            Try
                Return Image.FromStream(New IO.MemoryStream(Convert.FromBase64String(Base64)))
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
    End Class

End Class
