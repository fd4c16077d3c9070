<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Videos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Videos))
        Me.Boton_Añadir_Foto = New NordeLio.Control_Boton()
        Me.Boton_Añadir_PDF = New NordeLio.Control_Boton()
        Me.Boton_Terminar = New NordeLio.Control_Boton()
        Me.Control_Foto_List1 = New NordeLio.Control_Foto_List()
        Me.Boton_Añadir_Video = New NordeLio.Control_Boton()
        Me.Boton_Conf = New NordeLio.Control_Boton()
        Me.Boton_Añadir_Word = New NordeLio.Control_Boton()
        Me.Control_Boton1 = New NordeLio.Control_Boton()
        Me.Panel_Proceso = New System.Windows.Forms.Panel()
        Me.ListBox_Proceso = New System.Windows.Forms.ListBox()
        Me.Panel_Proceso.SuspendLayout()
        Me.SuspendLayout()
        '
        'Boton_Añadir_Foto
        '
        Me.Boton_Añadir_Foto.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Añadir_Foto.BackgroundImage = CType(resources.GetObject("Boton_Añadir_Foto.BackgroundImage"), System.Drawing.Image)
        Me.Boton_Añadir_Foto.Location = New System.Drawing.Point(1161, 281)
        Me.Boton_Añadir_Foto.Name = "Boton_Añadir_Foto"
        Me.Boton_Añadir_Foto.P_Activado = False
        Me.Boton_Añadir_Foto.P_Animacion = True
        Me.Boton_Añadir_Foto.P_Color_Borde = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Añadir_Foto.P_Color_Borde_Act = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Añadir_Foto.P_Color_Fondo = System.Drawing.Color.SteelBlue
        Me.Boton_Añadir_Foto.P_Color_Fondo_Act = System.Drawing.Color.Blue
        Me.Boton_Añadir_Foto.P_Color_Fondo2 = System.Drawing.Color.CadetBlue
        Me.Boton_Añadir_Foto.P_Color_Fondo2_Act = System.Drawing.Color.Blue
        Me.Boton_Añadir_Foto.P_Doble_Funcion = False
        Me.Boton_Añadir_Foto.P_Grosor = 2
        Me.Boton_Añadir_Foto.P_Imagen = CType(resources.GetObject("Boton_Añadir_Foto.P_Imagen"), System.Drawing.Bitmap)
        Me.Boton_Añadir_Foto.P_Imagen_Ajustar = False
        Me.Boton_Añadir_Foto.P_Imagen_Situacion = NordeLio.Control_Boton.Situacion.Centro_Izquierda
        Me.Boton_Añadir_Foto.P_Imagen_Visible = NordeLio.Control_Boton.Img_Visible.Si
        Me.Boton_Añadir_Foto.P_Intensidad = 40
        Me.Boton_Añadir_Foto.P_Intermitencia_Activado = False
        Me.Boton_Añadir_Foto.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Boton_Añadir_Foto.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Boton_Añadir_Foto.P_Intermitencia_Intensidad = 50
        Me.Boton_Añadir_Foto.P_Intermitencia_Tipo = NordeLio.Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Boton_Añadir_Foto.P_Radio = 15
        Me.Boton_Añadir_Foto.P_Separacion = 5
        Me.Boton_Añadir_Foto.P_Texto = "Fotos"
        Me.Boton_Añadir_Foto.P_texto_Color = System.Drawing.Color.White
        Me.Boton_Añadir_Foto.P_texto_Color_Act = System.Drawing.Color.White
        Me.Boton_Añadir_Foto.P_Texto_Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Añadir_Foto.P_Texto_Situacion = NordeLio.Control_Boton.Situacion.Centro_Derecha
        Me.Boton_Añadir_Foto.Size = New System.Drawing.Size(107, 63)
        Me.Boton_Añadir_Foto.TabIndex = 24
        '
        'Boton_Añadir_PDF
        '
        Me.Boton_Añadir_PDF.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Añadir_PDF.BackgroundImage = CType(resources.GetObject("Boton_Añadir_PDF.BackgroundImage"), System.Drawing.Image)
        Me.Boton_Añadir_PDF.Location = New System.Drawing.Point(1161, 350)
        Me.Boton_Añadir_PDF.Name = "Boton_Añadir_PDF"
        Me.Boton_Añadir_PDF.P_Activado = False
        Me.Boton_Añadir_PDF.P_Animacion = True
        Me.Boton_Añadir_PDF.P_Color_Borde = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Añadir_PDF.P_Color_Borde_Act = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Añadir_PDF.P_Color_Fondo = System.Drawing.Color.CornflowerBlue
        Me.Boton_Añadir_PDF.P_Color_Fondo_Act = System.Drawing.Color.Blue
        Me.Boton_Añadir_PDF.P_Color_Fondo2 = System.Drawing.Color.CadetBlue
        Me.Boton_Añadir_PDF.P_Color_Fondo2_Act = System.Drawing.Color.Blue
        Me.Boton_Añadir_PDF.P_Doble_Funcion = False
        Me.Boton_Añadir_PDF.P_Grosor = 2
        Me.Boton_Añadir_PDF.P_Imagen = CType(resources.GetObject("Boton_Añadir_PDF.P_Imagen"), System.Drawing.Bitmap)
        Me.Boton_Añadir_PDF.P_Imagen_Ajustar = False
        Me.Boton_Añadir_PDF.P_Imagen_Situacion = NordeLio.Control_Boton.Situacion.Centro_Izquierda
        Me.Boton_Añadir_PDF.P_Imagen_Visible = NordeLio.Control_Boton.Img_Visible.Si
        Me.Boton_Añadir_PDF.P_Intensidad = 40
        Me.Boton_Añadir_PDF.P_Intermitencia_Activado = False
        Me.Boton_Añadir_PDF.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Boton_Añadir_PDF.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Boton_Añadir_PDF.P_Intermitencia_Intensidad = 50
        Me.Boton_Añadir_PDF.P_Intermitencia_Tipo = NordeLio.Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Boton_Añadir_PDF.P_Radio = 15
        Me.Boton_Añadir_PDF.P_Separacion = 5
        Me.Boton_Añadir_PDF.P_Texto = "PDF"
        Me.Boton_Añadir_PDF.P_texto_Color = System.Drawing.Color.White
        Me.Boton_Añadir_PDF.P_texto_Color_Act = System.Drawing.Color.White
        Me.Boton_Añadir_PDF.P_Texto_Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Añadir_PDF.P_Texto_Situacion = NordeLio.Control_Boton.Situacion.Centro_Derecha
        Me.Boton_Añadir_PDF.Size = New System.Drawing.Size(107, 63)
        Me.Boton_Añadir_PDF.TabIndex = 23
        '
        'Boton_Terminar
        '
        Me.Boton_Terminar.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Terminar.BackgroundImage = CType(resources.GetObject("Boton_Terminar.BackgroundImage"), System.Drawing.Image)
        Me.Boton_Terminar.Location = New System.Drawing.Point(1145, 12)
        Me.Boton_Terminar.Name = "Boton_Terminar"
        Me.Boton_Terminar.P_Activado = False
        Me.Boton_Terminar.P_Animacion = True
        Me.Boton_Terminar.P_Color_Borde = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Terminar.P_Color_Borde_Act = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Terminar.P_Color_Fondo = System.Drawing.Color.SlateGray
        Me.Boton_Terminar.P_Color_Fondo_Act = System.Drawing.Color.Blue
        Me.Boton_Terminar.P_Color_Fondo2 = System.Drawing.Color.CadetBlue
        Me.Boton_Terminar.P_Color_Fondo2_Act = System.Drawing.Color.Blue
        Me.Boton_Terminar.P_Doble_Funcion = False
        Me.Boton_Terminar.P_Grosor = 2
        Me.Boton_Terminar.P_Imagen = Nothing
        Me.Boton_Terminar.P_Imagen_Ajustar = False
        Me.Boton_Terminar.P_Imagen_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Terminar.P_Imagen_Visible = NordeLio.Control_Boton.Img_Visible.Si
        Me.Boton_Terminar.P_Intensidad = 40
        Me.Boton_Terminar.P_Intermitencia_Activado = False
        Me.Boton_Terminar.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Boton_Terminar.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Boton_Terminar.P_Intermitencia_Intensidad = 50
        Me.Boton_Terminar.P_Intermitencia_Tipo = NordeLio.Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Boton_Terminar.P_Radio = 15
        Me.Boton_Terminar.P_Separacion = 2
        Me.Boton_Terminar.P_Texto = "Terminar"
        Me.Boton_Terminar.P_texto_Color = System.Drawing.Color.White
        Me.Boton_Terminar.P_texto_Color_Act = System.Drawing.Color.White
        Me.Boton_Terminar.P_Texto_Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Terminar.P_Texto_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Terminar.Size = New System.Drawing.Size(140, 63)
        Me.Boton_Terminar.TabIndex = 12
        '
        'Control_Foto_List1
        '
        Me.Control_Foto_List1.Location = New System.Drawing.Point(12, 12)
        Me.Control_Foto_List1.Name = "Control_Foto_List1"
        Me.Control_Foto_List1.P_Directorio = Nothing
        Me.Control_Foto_List1.Size = New System.Drawing.Size(1116, 537)
        Me.Control_Foto_List1.TabIndex = 4
        '
        'Boton_Añadir_Video
        '
        Me.Boton_Añadir_Video.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Añadir_Video.BackgroundImage = CType(resources.GetObject("Boton_Añadir_Video.BackgroundImage"), System.Drawing.Image)
        Me.Boton_Añadir_Video.Location = New System.Drawing.Point(1145, 106)
        Me.Boton_Añadir_Video.Name = "Boton_Añadir_Video"
        Me.Boton_Añadir_Video.P_Activado = False
        Me.Boton_Añadir_Video.P_Animacion = True
        Me.Boton_Añadir_Video.P_Color_Borde = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Añadir_Video.P_Color_Borde_Act = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Añadir_Video.P_Color_Fondo = System.Drawing.Color.SteelBlue
        Me.Boton_Añadir_Video.P_Color_Fondo_Act = System.Drawing.Color.Blue
        Me.Boton_Añadir_Video.P_Color_Fondo2 = System.Drawing.Color.CadetBlue
        Me.Boton_Añadir_Video.P_Color_Fondo2_Act = System.Drawing.Color.Blue
        Me.Boton_Añadir_Video.P_Doble_Funcion = False
        Me.Boton_Añadir_Video.P_Grosor = 2
        Me.Boton_Añadir_Video.P_Imagen = CType(resources.GetObject("Boton_Añadir_Video.P_Imagen"), System.Drawing.Bitmap)
        Me.Boton_Añadir_Video.P_Imagen_Ajustar = False
        Me.Boton_Añadir_Video.P_Imagen_Situacion = NordeLio.Control_Boton.Situacion.Centro_Izquierda
        Me.Boton_Añadir_Video.P_Imagen_Visible = NordeLio.Control_Boton.Img_Visible.Si
        Me.Boton_Añadir_Video.P_Intensidad = 40
        Me.Boton_Añadir_Video.P_Intermitencia_Activado = False
        Me.Boton_Añadir_Video.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Boton_Añadir_Video.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Boton_Añadir_Video.P_Intermitencia_Intensidad = 50
        Me.Boton_Añadir_Video.P_Intermitencia_Tipo = NordeLio.Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Boton_Añadir_Video.P_Radio = 15
        Me.Boton_Añadir_Video.P_Separacion = 5
        Me.Boton_Añadir_Video.P_Texto = "Añadir Vídeo"
        Me.Boton_Añadir_Video.P_texto_Color = System.Drawing.Color.White
        Me.Boton_Añadir_Video.P_texto_Color_Act = System.Drawing.Color.White
        Me.Boton_Añadir_Video.P_Texto_Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Añadir_Video.P_Texto_Situacion = NordeLio.Control_Boton.Situacion.Centro_Derecha
        Me.Boton_Añadir_Video.Size = New System.Drawing.Size(140, 63)
        Me.Boton_Añadir_Video.TabIndex = 25
        '
        'Boton_Conf
        '
        Me.Boton_Conf.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Conf.BackgroundImage = CType(resources.GetObject("Boton_Conf.BackgroundImage"), System.Drawing.Image)
        Me.Boton_Conf.Location = New System.Drawing.Point(1200, 486)
        Me.Boton_Conf.Name = "Boton_Conf"
        Me.Boton_Conf.P_Activado = False
        Me.Boton_Conf.P_Animacion = True
        Me.Boton_Conf.P_Color_Borde = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Conf.P_Color_Borde_Act = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Conf.P_Color_Fondo = System.Drawing.Color.CornflowerBlue
        Me.Boton_Conf.P_Color_Fondo_Act = System.Drawing.Color.Blue
        Me.Boton_Conf.P_Color_Fondo2 = System.Drawing.Color.CadetBlue
        Me.Boton_Conf.P_Color_Fondo2_Act = System.Drawing.Color.Blue
        Me.Boton_Conf.P_Doble_Funcion = False
        Me.Boton_Conf.P_Grosor = 2
        Me.Boton_Conf.P_Imagen = CType(resources.GetObject("Boton_Conf.P_Imagen"), System.Drawing.Bitmap)
        Me.Boton_Conf.P_Imagen_Ajustar = False
        Me.Boton_Conf.P_Imagen_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Conf.P_Imagen_Visible = NordeLio.Control_Boton.Img_Visible.Si
        Me.Boton_Conf.P_Intensidad = 40
        Me.Boton_Conf.P_Intermitencia_Activado = False
        Me.Boton_Conf.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Boton_Conf.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Boton_Conf.P_Intermitencia_Intensidad = 50
        Me.Boton_Conf.P_Intermitencia_Tipo = NordeLio.Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Boton_Conf.P_Radio = 15
        Me.Boton_Conf.P_Separacion = 5
        Me.Boton_Conf.P_Texto = "Video"
        Me.Boton_Conf.P_texto_Color = System.Drawing.Color.White
        Me.Boton_Conf.P_texto_Color_Act = System.Drawing.Color.White
        Me.Boton_Conf.P_Texto_Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Conf.P_Texto_Situacion = NordeLio.Control_Boton.Situacion.Centro_Derecha
        Me.Boton_Conf.Size = New System.Drawing.Size(68, 63)
        Me.Boton_Conf.TabIndex = 26
        '
        'Boton_Añadir_Word
        '
        Me.Boton_Añadir_Word.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Añadir_Word.BackgroundImage = CType(resources.GetObject("Boton_Añadir_Word.BackgroundImage"), System.Drawing.Image)
        Me.Boton_Añadir_Word.Location = New System.Drawing.Point(1161, 419)
        Me.Boton_Añadir_Word.Name = "Boton_Añadir_Word"
        Me.Boton_Añadir_Word.P_Activado = False
        Me.Boton_Añadir_Word.P_Animacion = True
        Me.Boton_Añadir_Word.P_Color_Borde = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Añadir_Word.P_Color_Borde_Act = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Añadir_Word.P_Color_Fondo = System.Drawing.Color.Orchid
        Me.Boton_Añadir_Word.P_Color_Fondo_Act = System.Drawing.Color.Blue
        Me.Boton_Añadir_Word.P_Color_Fondo2 = System.Drawing.Color.CadetBlue
        Me.Boton_Añadir_Word.P_Color_Fondo2_Act = System.Drawing.Color.Blue
        Me.Boton_Añadir_Word.P_Doble_Funcion = False
        Me.Boton_Añadir_Word.P_Grosor = 2
        Me.Boton_Añadir_Word.P_Imagen = CType(resources.GetObject("Boton_Añadir_Word.P_Imagen"), System.Drawing.Bitmap)
        Me.Boton_Añadir_Word.P_Imagen_Ajustar = False
        Me.Boton_Añadir_Word.P_Imagen_Situacion = NordeLio.Control_Boton.Situacion.Centro_Izquierda
        Me.Boton_Añadir_Word.P_Imagen_Visible = NordeLio.Control_Boton.Img_Visible.Si
        Me.Boton_Añadir_Word.P_Intensidad = 40
        Me.Boton_Añadir_Word.P_Intermitencia_Activado = False
        Me.Boton_Añadir_Word.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Boton_Añadir_Word.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Boton_Añadir_Word.P_Intermitencia_Intensidad = 50
        Me.Boton_Añadir_Word.P_Intermitencia_Tipo = NordeLio.Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Boton_Añadir_Word.P_Radio = 15
        Me.Boton_Añadir_Word.P_Separacion = 5
        Me.Boton_Añadir_Word.P_Texto = "Word"
        Me.Boton_Añadir_Word.P_texto_Color = System.Drawing.Color.White
        Me.Boton_Añadir_Word.P_texto_Color_Act = System.Drawing.Color.White
        Me.Boton_Añadir_Word.P_Texto_Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Añadir_Word.P_Texto_Situacion = NordeLio.Control_Boton.Situacion.Centro_Derecha
        Me.Boton_Añadir_Word.Size = New System.Drawing.Size(107, 63)
        Me.Boton_Añadir_Word.TabIndex = 27
        '
        'Control_Boton1
        '
        Me.Control_Boton1.BackColor = System.Drawing.Color.Transparent
        Me.Control_Boton1.BackgroundImage = CType(resources.GetObject("Control_Boton1.BackgroundImage"), System.Drawing.Image)
        Me.Control_Boton1.Location = New System.Drawing.Point(1145, 175)
        Me.Control_Boton1.Name = "Control_Boton1"
        Me.Control_Boton1.P_Activado = False
        Me.Control_Boton1.P_Animacion = True
        Me.Control_Boton1.P_Color_Borde = System.Drawing.Color.PaleGoldenrod
        Me.Control_Boton1.P_Color_Borde_Act = System.Drawing.Color.PaleGoldenrod
        Me.Control_Boton1.P_Color_Fondo = System.Drawing.Color.SteelBlue
        Me.Control_Boton1.P_Color_Fondo_Act = System.Drawing.Color.Blue
        Me.Control_Boton1.P_Color_Fondo2 = System.Drawing.Color.CadetBlue
        Me.Control_Boton1.P_Color_Fondo2_Act = System.Drawing.Color.Blue
        Me.Control_Boton1.P_Doble_Funcion = False
        Me.Control_Boton1.P_Grosor = 2
        Me.Control_Boton1.P_Imagen = CType(resources.GetObject("Control_Boton1.P_Imagen"), System.Drawing.Bitmap)
        Me.Control_Boton1.P_Imagen_Ajustar = False
        Me.Control_Boton1.P_Imagen_Situacion = NordeLio.Control_Boton.Situacion.Centro_Izquierda
        Me.Control_Boton1.P_Imagen_Visible = NordeLio.Control_Boton.Img_Visible.Si
        Me.Control_Boton1.P_Intensidad = 40
        Me.Control_Boton1.P_Intermitencia_Activado = False
        Me.Control_Boton1.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Control_Boton1.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Control_Boton1.P_Intermitencia_Intensidad = 50
        Me.Control_Boton1.P_Intermitencia_Tipo = NordeLio.Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Control_Boton1.P_Radio = 15
        Me.Control_Boton1.P_Separacion = 5
        Me.Control_Boton1.P_Texto = "Videos"
        Me.Control_Boton1.P_texto_Color = System.Drawing.Color.White
        Me.Control_Boton1.P_texto_Color_Act = System.Drawing.Color.White
        Me.Control_Boton1.P_Texto_Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Control_Boton1.P_Texto_Situacion = NordeLio.Control_Boton.Situacion.Centro_Derecha
        Me.Control_Boton1.Size = New System.Drawing.Size(140, 63)
        Me.Control_Boton1.TabIndex = 29
        '
        'Panel_Proceso
        '
        Me.Panel_Proceso.Controls.Add(Me.ListBox_Proceso)
        Me.Panel_Proceso.Location = New System.Drawing.Point(654, 87)
        Me.Panel_Proceso.Name = "Panel_Proceso"
        Me.Panel_Proceso.Size = New System.Drawing.Size(489, 344)
        Me.Panel_Proceso.TabIndex = 30
        '
        'ListBox_Proceso
        '
        Me.ListBox_Proceso.FormattingEnabled = True
        Me.ListBox_Proceso.Location = New System.Drawing.Point(31, 36)
        Me.ListBox_Proceso.Name = "ListBox_Proceso"
        Me.ListBox_Proceso.Size = New System.Drawing.Size(425, 264)
        Me.ListBox_Proceso.TabIndex = 0
        '
        'Videos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1297, 561)
        Me.Controls.Add(Me.Panel_Proceso)
        Me.Controls.Add(Me.Control_Boton1)
        Me.Controls.Add(Me.Boton_Añadir_Word)
        Me.Controls.Add(Me.Boton_Conf)
        Me.Controls.Add(Me.Boton_Añadir_Video)
        Me.Controls.Add(Me.Boton_Añadir_Foto)
        Me.Controls.Add(Me.Boton_Añadir_PDF)
        Me.Controls.Add(Me.Boton_Terminar)
        Me.Controls.Add(Me.Control_Foto_List1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Videos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Videografia"
        Me.Panel_Proceso.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Control_Foto_List1 As Control_Foto_List
    Friend WithEvents Boton_Terminar As Control_Boton
    Friend WithEvents Boton_Añadir_PDF As Control_Boton
    Friend WithEvents Boton_Añadir_Foto As Control_Boton
    Friend WithEvents Boton_Añadir_Video As Control_Boton
    Friend WithEvents Boton_Conf As Control_Boton
    Friend WithEvents Boton_Añadir_Word As Control_Boton
    Friend WithEvents Control_Boton1 As Control_Boton
    Friend WithEvents Panel_Proceso As Panel
    Friend WithEvents ListBox_Proceso As ListBox
End Class
