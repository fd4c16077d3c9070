<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Panel_Opciones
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Panel_Opciones))
        Me.Boton_Cliente_1 = New System.Windows.Forms.Button()
        Me.Boton_Cliente_2 = New System.Windows.Forms.Button()
        Me.Boton_Cliente_3 = New System.Windows.Forms.Button()
        Me.Boton_Cliente_4 = New System.Windows.Forms.Button()
        Me.Boton_Cliente_5 = New System.Windows.Forms.Button()
        Me.Label_Version = New System.Windows.Forms.Label()
        Me.Panel_Usuario = New System.Windows.Forms.Panel()
        Me.Panel_Admin = New System.Windows.Forms.Panel()
        Me.ListView_Carpetas = New System.Windows.Forms.ListView()
        Me.Panel_Admin_Opciones = New System.Windows.Forms.Panel()
        Me.Boton_Opcion_2 = New NordeLio.Control_Boton()
        Me.Boton_Opcion_1 = New NordeLio.Control_Boton()
        Me.Boton_Paneles = New NordeLio.Control_Boton()
        Me.Boton_Mis_Datos = New NordeLio.Control_Boton()
        Me.Boton_Añadir_Carpeta = New NordeLio.Control_Boton()
        Me.Boton_Carrusel = New NordeLio.Control_Boton()
        Me.WebBrowser_Carrusel = New System.Windows.Forms.WebBrowser()
        Me.Panel_Usuario.SuspendLayout()
        Me.Panel_Admin.SuspendLayout()
        Me.Panel_Admin_Opciones.SuspendLayout()
        Me.Boton_Carrusel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Boton_Cliente_1
        '
        Me.Boton_Cliente_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Cliente_1.Location = New System.Drawing.Point(19, 5)
        Me.Boton_Cliente_1.Name = "Boton_Cliente_1"
        Me.Boton_Cliente_1.Size = New System.Drawing.Size(170, 70)
        Me.Boton_Cliente_1.TabIndex = 11
        Me.Boton_Cliente_1.UseVisualStyleBackColor = True
        '
        'Boton_Cliente_2
        '
        Me.Boton_Cliente_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Cliente_2.Location = New System.Drawing.Point(205, 5)
        Me.Boton_Cliente_2.Name = "Boton_Cliente_2"
        Me.Boton_Cliente_2.Size = New System.Drawing.Size(170, 70)
        Me.Boton_Cliente_2.TabIndex = 11
        Me.Boton_Cliente_2.UseVisualStyleBackColor = True
        '
        'Boton_Cliente_3
        '
        Me.Boton_Cliente_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Cliente_3.Location = New System.Drawing.Point(391, 5)
        Me.Boton_Cliente_3.Name = "Boton_Cliente_3"
        Me.Boton_Cliente_3.Size = New System.Drawing.Size(170, 70)
        Me.Boton_Cliente_3.TabIndex = 11
        Me.Boton_Cliente_3.UseVisualStyleBackColor = True
        '
        'Boton_Cliente_4
        '
        Me.Boton_Cliente_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Cliente_4.Location = New System.Drawing.Point(577, 5)
        Me.Boton_Cliente_4.Name = "Boton_Cliente_4"
        Me.Boton_Cliente_4.Size = New System.Drawing.Size(170, 70)
        Me.Boton_Cliente_4.TabIndex = 11
        Me.Boton_Cliente_4.UseVisualStyleBackColor = True
        '
        'Boton_Cliente_5
        '
        Me.Boton_Cliente_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Cliente_5.Location = New System.Drawing.Point(763, 5)
        Me.Boton_Cliente_5.Name = "Boton_Cliente_5"
        Me.Boton_Cliente_5.Size = New System.Drawing.Size(170, 70)
        Me.Boton_Cliente_5.TabIndex = 11
        Me.Boton_Cliente_5.UseVisualStyleBackColor = True
        '
        'Label_Version
        '
        Me.Label_Version.AutoSize = True
        Me.Label_Version.ForeColor = System.Drawing.Color.White
        Me.Label_Version.Location = New System.Drawing.Point(12, 559)
        Me.Label_Version.Name = "Label_Version"
        Me.Label_Version.Size = New System.Drawing.Size(74, 13)
        Me.Label_Version.TabIndex = 12
        Me.Label_Version.Text = "Label_Version"
        '
        'Panel_Usuario
        '
        Me.Panel_Usuario.Controls.Add(Me.Boton_Cliente_1)
        Me.Panel_Usuario.Controls.Add(Me.Boton_Cliente_2)
        Me.Panel_Usuario.Controls.Add(Me.Boton_Cliente_3)
        Me.Panel_Usuario.Controls.Add(Me.Boton_Cliente_4)
        Me.Panel_Usuario.Controls.Add(Me.Boton_Cliente_5)
        Me.Panel_Usuario.Location = New System.Drawing.Point(30, 12)
        Me.Panel_Usuario.Name = "Panel_Usuario"
        Me.Panel_Usuario.Size = New System.Drawing.Size(956, 85)
        Me.Panel_Usuario.TabIndex = 16
        '
        'Panel_Admin
        '
        Me.Panel_Admin.Controls.Add(Me.ListView_Carpetas)
        Me.Panel_Admin.Location = New System.Drawing.Point(548, 113)
        Me.Panel_Admin.Name = "Panel_Admin"
        Me.Panel_Admin.Size = New System.Drawing.Size(438, 446)
        Me.Panel_Admin.TabIndex = 17
        '
        'ListView_Carpetas
        '
        Me.ListView_Carpetas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Carpetas.HideSelection = False
        Me.ListView_Carpetas.Location = New System.Drawing.Point(14, 10)
        Me.ListView_Carpetas.Name = "ListView_Carpetas"
        Me.ListView_Carpetas.Size = New System.Drawing.Size(410, 420)
        Me.ListView_Carpetas.TabIndex = 16
        Me.ListView_Carpetas.UseCompatibleStateImageBehavior = False
        '
        'Panel_Admin_Opciones
        '
        Me.Panel_Admin_Opciones.Controls.Add(Me.Boton_Opcion_2)
        Me.Panel_Admin_Opciones.Controls.Add(Me.Boton_Opcion_1)
        Me.Panel_Admin_Opciones.Controls.Add(Me.Boton_Paneles)
        Me.Panel_Admin_Opciones.Controls.Add(Me.Boton_Mis_Datos)
        Me.Panel_Admin_Opciones.Controls.Add(Me.Boton_Añadir_Carpeta)
        Me.Panel_Admin_Opciones.Location = New System.Drawing.Point(30, 11)
        Me.Panel_Admin_Opciones.Name = "Panel_Admin_Opciones"
        Me.Panel_Admin_Opciones.Size = New System.Drawing.Size(933, 96)
        Me.Panel_Admin_Opciones.TabIndex = 18
        '
        'Boton_Opcion_2
        '
        Me.Boton_Opcion_2.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Opcion_2.BackgroundImage = CType(resources.GetObject("Boton_Opcion_2.BackgroundImage"), System.Drawing.Image)
        Me.Boton_Opcion_2.Location = New System.Drawing.Point(139, 18)
        Me.Boton_Opcion_2.Name = "Boton_Opcion_2"
        Me.Boton_Opcion_2.P_Activado = False
        Me.Boton_Opcion_2.P_Animacion = True
        Me.Boton_Opcion_2.P_Color_Borde = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Opcion_2.P_Color_Borde_Act = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Opcion_2.P_Color_Fondo = System.Drawing.Color.SteelBlue
        Me.Boton_Opcion_2.P_Color_Fondo_Act = System.Drawing.Color.Blue
        Me.Boton_Opcion_2.P_Color_Fondo2 = System.Drawing.Color.CadetBlue
        Me.Boton_Opcion_2.P_Color_Fondo2_Act = System.Drawing.Color.Blue
        Me.Boton_Opcion_2.P_Doble_Funcion = False
        Me.Boton_Opcion_2.P_Grosor = 2
        Me.Boton_Opcion_2.P_Imagen = Nothing
        Me.Boton_Opcion_2.P_Imagen_Ajustar = False
        Me.Boton_Opcion_2.P_Imagen_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Opcion_2.P_Imagen_Visible = NordeLio.Control_Boton.Img_Visible.Si
        Me.Boton_Opcion_2.P_Intensidad = 40
        Me.Boton_Opcion_2.P_Intermitencia_Activado = False
        Me.Boton_Opcion_2.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Boton_Opcion_2.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Boton_Opcion_2.P_Intermitencia_Intensidad = 50
        Me.Boton_Opcion_2.P_Intermitencia_Tipo = NordeLio.Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Boton_Opcion_2.P_Radio = 15
        Me.Boton_Opcion_2.P_Separacion = 2
        Me.Boton_Opcion_2.P_Texto = "Informativas"
        Me.Boton_Opcion_2.P_texto_Color = System.Drawing.Color.PaleGreen
        Me.Boton_Opcion_2.P_texto_Color_Act = System.Drawing.Color.White
        Me.Boton_Opcion_2.P_Texto_Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Opcion_2.P_Texto_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Opcion_2.Size = New System.Drawing.Size(114, 63)
        Me.Boton_Opcion_2.TabIndex = 22
        '
        'Boton_Opcion_1
        '
        Me.Boton_Opcion_1.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Opcion_1.BackgroundImage = CType(resources.GetObject("Boton_Opcion_1.BackgroundImage"), System.Drawing.Image)
        Me.Boton_Opcion_1.Location = New System.Drawing.Point(19, 18)
        Me.Boton_Opcion_1.Name = "Boton_Opcion_1"
        Me.Boton_Opcion_1.P_Activado = False
        Me.Boton_Opcion_1.P_Animacion = True
        Me.Boton_Opcion_1.P_Color_Borde = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Opcion_1.P_Color_Borde_Act = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Opcion_1.P_Color_Fondo = System.Drawing.Color.SteelBlue
        Me.Boton_Opcion_1.P_Color_Fondo_Act = System.Drawing.Color.Blue
        Me.Boton_Opcion_1.P_Color_Fondo2 = System.Drawing.Color.CadetBlue
        Me.Boton_Opcion_1.P_Color_Fondo2_Act = System.Drawing.Color.Blue
        Me.Boton_Opcion_1.P_Doble_Funcion = False
        Me.Boton_Opcion_1.P_Grosor = 2
        Me.Boton_Opcion_1.P_Imagen = Nothing
        Me.Boton_Opcion_1.P_Imagen_Ajustar = False
        Me.Boton_Opcion_1.P_Imagen_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Opcion_1.P_Imagen_Visible = NordeLio.Control_Boton.Img_Visible.Si
        Me.Boton_Opcion_1.P_Intensidad = 40
        Me.Boton_Opcion_1.P_Intermitencia_Activado = False
        Me.Boton_Opcion_1.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Boton_Opcion_1.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Boton_Opcion_1.P_Intermitencia_Intensidad = 50
        Me.Boton_Opcion_1.P_Intermitencia_Tipo = NordeLio.Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Boton_Opcion_1.P_Radio = 15
        Me.Boton_Opcion_1.P_Separacion = 2
        Me.Boton_Opcion_1.P_Texto = "Activas"
        Me.Boton_Opcion_1.P_texto_Color = System.Drawing.Color.PaleGreen
        Me.Boton_Opcion_1.P_texto_Color_Act = System.Drawing.Color.White
        Me.Boton_Opcion_1.P_Texto_Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Opcion_1.P_Texto_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Opcion_1.Size = New System.Drawing.Size(114, 63)
        Me.Boton_Opcion_1.TabIndex = 21
        '
        'Boton_Paneles
        '
        Me.Boton_Paneles.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Paneles.BackgroundImage = CType(resources.GetObject("Boton_Paneles.BackgroundImage"), System.Drawing.Image)
        Me.Boton_Paneles.Location = New System.Drawing.Point(817, 18)
        Me.Boton_Paneles.Name = "Boton_Paneles"
        Me.Boton_Paneles.P_Activado = False
        Me.Boton_Paneles.P_Animacion = True
        Me.Boton_Paneles.P_Color_Borde = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Paneles.P_Color_Borde_Act = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Paneles.P_Color_Fondo = System.Drawing.Color.SteelBlue
        Me.Boton_Paneles.P_Color_Fondo_Act = System.Drawing.Color.Blue
        Me.Boton_Paneles.P_Color_Fondo2 = System.Drawing.Color.CadetBlue
        Me.Boton_Paneles.P_Color_Fondo2_Act = System.Drawing.Color.Blue
        Me.Boton_Paneles.P_Doble_Funcion = False
        Me.Boton_Paneles.P_Grosor = 2
        Me.Boton_Paneles.P_Imagen = Nothing
        Me.Boton_Paneles.P_Imagen_Ajustar = False
        Me.Boton_Paneles.P_Imagen_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Paneles.P_Imagen_Visible = NordeLio.Control_Boton.Img_Visible.Si
        Me.Boton_Paneles.P_Intensidad = 40
        Me.Boton_Paneles.P_Intermitencia_Activado = False
        Me.Boton_Paneles.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Boton_Paneles.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Boton_Paneles.P_Intermitencia_Intensidad = 50
        Me.Boton_Paneles.P_Intermitencia_Tipo = NordeLio.Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Boton_Paneles.P_Radio = 15
        Me.Boton_Paneles.P_Separacion = 2
        Me.Boton_Paneles.P_Texto = "Paneles"
        Me.Boton_Paneles.P_texto_Color = System.Drawing.Color.PaleGreen
        Me.Boton_Paneles.P_texto_Color_Act = System.Drawing.Color.White
        Me.Boton_Paneles.P_Texto_Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Paneles.P_Texto_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Paneles.Size = New System.Drawing.Size(114, 63)
        Me.Boton_Paneles.TabIndex = 20
        '
        'Boton_Mis_Datos
        '
        Me.Boton_Mis_Datos.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Mis_Datos.BackgroundImage = CType(resources.GetObject("Boton_Mis_Datos.BackgroundImage"), System.Drawing.Image)
        Me.Boton_Mis_Datos.Location = New System.Drawing.Point(683, 18)
        Me.Boton_Mis_Datos.Name = "Boton_Mis_Datos"
        Me.Boton_Mis_Datos.P_Activado = False
        Me.Boton_Mis_Datos.P_Animacion = True
        Me.Boton_Mis_Datos.P_Color_Borde = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Mis_Datos.P_Color_Borde_Act = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Mis_Datos.P_Color_Fondo = System.Drawing.Color.Silver
        Me.Boton_Mis_Datos.P_Color_Fondo_Act = System.Drawing.Color.Blue
        Me.Boton_Mis_Datos.P_Color_Fondo2 = System.Drawing.Color.CadetBlue
        Me.Boton_Mis_Datos.P_Color_Fondo2_Act = System.Drawing.Color.Blue
        Me.Boton_Mis_Datos.P_Doble_Funcion = False
        Me.Boton_Mis_Datos.P_Grosor = 2
        Me.Boton_Mis_Datos.P_Imagen = Nothing
        Me.Boton_Mis_Datos.P_Imagen_Ajustar = False
        Me.Boton_Mis_Datos.P_Imagen_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Mis_Datos.P_Imagen_Visible = NordeLio.Control_Boton.Img_Visible.Si
        Me.Boton_Mis_Datos.P_Intensidad = 40
        Me.Boton_Mis_Datos.P_Intermitencia_Activado = False
        Me.Boton_Mis_Datos.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Boton_Mis_Datos.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Boton_Mis_Datos.P_Intermitencia_Intensidad = 50
        Me.Boton_Mis_Datos.P_Intermitencia_Tipo = NordeLio.Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Boton_Mis_Datos.P_Radio = 15
        Me.Boton_Mis_Datos.P_Separacion = 2
        Me.Boton_Mis_Datos.P_Texto = "Mis Datos"
        Me.Boton_Mis_Datos.P_texto_Color = System.Drawing.Color.Navy
        Me.Boton_Mis_Datos.P_texto_Color_Act = System.Drawing.Color.White
        Me.Boton_Mis_Datos.P_Texto_Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Mis_Datos.P_Texto_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Mis_Datos.Size = New System.Drawing.Size(114, 63)
        Me.Boton_Mis_Datos.TabIndex = 19
        '
        'Boton_Añadir_Carpeta
        '
        Me.Boton_Añadir_Carpeta.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Añadir_Carpeta.BackgroundImage = CType(resources.GetObject("Boton_Añadir_Carpeta.BackgroundImage"), System.Drawing.Image)
        Me.Boton_Añadir_Carpeta.Location = New System.Drawing.Point(548, 18)
        Me.Boton_Añadir_Carpeta.Name = "Boton_Añadir_Carpeta"
        Me.Boton_Añadir_Carpeta.P_Activado = False
        Me.Boton_Añadir_Carpeta.P_Animacion = True
        Me.Boton_Añadir_Carpeta.P_Color_Borde = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Añadir_Carpeta.P_Color_Borde_Act = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Añadir_Carpeta.P_Color_Fondo = System.Drawing.Color.SteelBlue
        Me.Boton_Añadir_Carpeta.P_Color_Fondo_Act = System.Drawing.Color.Blue
        Me.Boton_Añadir_Carpeta.P_Color_Fondo2 = System.Drawing.Color.CadetBlue
        Me.Boton_Añadir_Carpeta.P_Color_Fondo2_Act = System.Drawing.Color.Blue
        Me.Boton_Añadir_Carpeta.P_Doble_Funcion = False
        Me.Boton_Añadir_Carpeta.P_Grosor = 2
        Me.Boton_Añadir_Carpeta.P_Imagen = Nothing
        Me.Boton_Añadir_Carpeta.P_Imagen_Ajustar = False
        Me.Boton_Añadir_Carpeta.P_Imagen_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Añadir_Carpeta.P_Imagen_Visible = NordeLio.Control_Boton.Img_Visible.Si
        Me.Boton_Añadir_Carpeta.P_Intensidad = 40
        Me.Boton_Añadir_Carpeta.P_Intermitencia_Activado = False
        Me.Boton_Añadir_Carpeta.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Boton_Añadir_Carpeta.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Boton_Añadir_Carpeta.P_Intermitencia_Intensidad = 50
        Me.Boton_Añadir_Carpeta.P_Intermitencia_Tipo = NordeLio.Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Boton_Añadir_Carpeta.P_Radio = 15
        Me.Boton_Añadir_Carpeta.P_Separacion = 2
        Me.Boton_Añadir_Carpeta.P_Texto = "Añadir Carpeta"
        Me.Boton_Añadir_Carpeta.P_texto_Color = System.Drawing.Color.White
        Me.Boton_Añadir_Carpeta.P_texto_Color_Act = System.Drawing.Color.White
        Me.Boton_Añadir_Carpeta.P_Texto_Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Añadir_Carpeta.P_Texto_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Añadir_Carpeta.Size = New System.Drawing.Size(114, 63)
        Me.Boton_Añadir_Carpeta.TabIndex = 18
        '
        'Boton_Carrusel
        '
        Me.Boton_Carrusel.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Carrusel.BackgroundImage = CType(resources.GetObject("Boton_Carrusel.BackgroundImage"), System.Drawing.Image)
        Me.Boton_Carrusel.Controls.Add(Me.WebBrowser_Carrusel)
        Me.Boton_Carrusel.Location = New System.Drawing.Point(49, 123)
        Me.Boton_Carrusel.Name = "Boton_Carrusel"
        Me.Boton_Carrusel.P_Activado = False
        Me.Boton_Carrusel.P_Animacion = True
        Me.Boton_Carrusel.P_Color_Borde = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Carrusel.P_Color_Borde_Act = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Carrusel.P_Color_Fondo = System.Drawing.Color.CadetBlue
        Me.Boton_Carrusel.P_Color_Fondo_Act = System.Drawing.Color.Blue
        Me.Boton_Carrusel.P_Color_Fondo2 = System.Drawing.Color.CadetBlue
        Me.Boton_Carrusel.P_Color_Fondo2_Act = System.Drawing.Color.Blue
        Me.Boton_Carrusel.P_Doble_Funcion = False
        Me.Boton_Carrusel.P_Grosor = 2
        Me.Boton_Carrusel.P_Imagen = Nothing
        Me.Boton_Carrusel.P_Imagen_Ajustar = False
        Me.Boton_Carrusel.P_Imagen_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Carrusel.P_Imagen_Visible = NordeLio.Control_Boton.Img_Visible.Si
        Me.Boton_Carrusel.P_Intensidad = 40
        Me.Boton_Carrusel.P_Intermitencia_Activado = False
        Me.Boton_Carrusel.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Boton_Carrusel.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Boton_Carrusel.P_Intermitencia_Intensidad = 50
        Me.Boton_Carrusel.P_Intermitencia_Tipo = NordeLio.Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Boton_Carrusel.P_Radio = 15
        Me.Boton_Carrusel.P_Separacion = 2
        Me.Boton_Carrusel.P_Texto = "Carrusel"
        Me.Boton_Carrusel.P_texto_Color = System.Drawing.Color.White
        Me.Boton_Carrusel.P_texto_Color_Act = System.Drawing.Color.White
        Me.Boton_Carrusel.P_Texto_Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Carrusel.P_Texto_Situacion = NordeLio.Control_Boton.Situacion.Abajo_Izquierda
        Me.Boton_Carrusel.Size = New System.Drawing.Size(466, 378)
        Me.Boton_Carrusel.TabIndex = 2
        '
        'WebBrowser_Carrusel
        '
        Me.WebBrowser_Carrusel.Location = New System.Drawing.Point(35, 46)
        Me.WebBrowser_Carrusel.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser_Carrusel.Name = "WebBrowser_Carrusel"
        Me.WebBrowser_Carrusel.ScriptErrorsSuppressed = True
        Me.WebBrowser_Carrusel.ScrollBarsEnabled = False
        Me.WebBrowser_Carrusel.Size = New System.Drawing.Size(398, 242)
        Me.WebBrowser_Carrusel.TabIndex = 16
        '
        'Panel_Opciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SlateGray
        Me.ClientSize = New System.Drawing.Size(1008, 581)
        Me.Controls.Add(Me.Panel_Admin_Opciones)
        Me.Controls.Add(Me.Panel_Admin)
        Me.Controls.Add(Me.Panel_Usuario)
        Me.Controls.Add(Me.Label_Version)
        Me.Controls.Add(Me.Boton_Carrusel)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Panel_Opciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Panel de opciones"
        Me.Panel_Usuario.ResumeLayout(False)
        Me.Panel_Admin.ResumeLayout(False)
        Me.Panel_Admin_Opciones.ResumeLayout(False)
        Me.Boton_Carrusel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Boton_Carrusel As Control_Boton
    Friend WithEvents Boton_Cliente_1 As Button
    Friend WithEvents Boton_Cliente_2 As Button
    Friend WithEvents Boton_Cliente_3 As Button
    Friend WithEvents Boton_Cliente_4 As Button
    Friend WithEvents Boton_Cliente_5 As Button
    Friend WithEvents WebBrowser_Carrusel As WebBrowser
    Friend WithEvents Label_Version As Label
    Friend WithEvents Panel_Usuario As Panel
    Friend WithEvents Panel_Admin As Panel
    Friend WithEvents Panel_Admin_Opciones As Panel
    Friend WithEvents Boton_Paneles As Control_Boton
    Friend WithEvents Boton_Mis_Datos As Control_Boton
    Friend WithEvents Boton_Añadir_Carpeta As Control_Boton
    Friend WithEvents Boton_Opcion_2 As Control_Boton
    Friend WithEvents Boton_Opcion_1 As Control_Boton
    Friend WithEvents ListView_Carpetas As ListView
End Class
