<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Carrusel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Carrusel))
        Me.TrackBar_Tiempo = New System.Windows.Forms.TrackBar()
        Me.Label_Columnas = New System.Windows.Forms.Label()
        Me.Label_Tiempo = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Button_Color = New System.Windows.Forms.Button()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button_C1 = New System.Windows.Forms.Button()
        Me.Button_C2 = New System.Windows.Forms.Button()
        Me.Button_C3 = New System.Windows.Forms.Button()
        Me.Button_qr = New System.Windows.Forms.Button()
        Me.Button_CVert = New System.Windows.Forms.Button()
        Me.Boton_Añadir_PDF = New Control_Boton()
        Me.Boton_Añadir_Word = New Control_Boton()
        Me.Control_Boton_Ver = New Control_Boton()
        Me.Boton_Añadir_Foto = New Control_Boton()
        Me.Boton_Terminar = New Control_Boton()
        Me.Control_Foto_List1 = New Control_Foto_List()
        CType(Me.TrackBar_Tiempo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TrackBar_Tiempo
        '
        Me.TrackBar_Tiempo.LargeChange = 3
        Me.TrackBar_Tiempo.Location = New System.Drawing.Point(962, 210)
        Me.TrackBar_Tiempo.Maximum = 30
        Me.TrackBar_Tiempo.Minimum = 3
        Me.TrackBar_Tiempo.Name = s.TrackBar_Tiempo
        Me.TrackBar_Tiempo.Size = New System.Drawing.Size(287, 45)
        Me.TrackBar_Tiempo.SmallChange = 3
        Me.TrackBar_Tiempo.TabIndex = 7
        Me.TrackBar_Tiempo.Value = 3
        '
        'Label_Columnas
        '
        Me.Label_Columnas.Location = New System.Drawing.Point(867, 164)
        Me.Label_Columnas.Name = s.Label_Columnas
        Me.Label_Columnas.Size = New System.Drawing.Size(104, 23)
        Me.Label_Columnas.TabIndex = 8
        Me.Label_Columnas.Text = s.Presentaciones
        Me.Label_Columnas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Tiempo
        '
        Me.Label_Tiempo.Location = New System.Drawing.Point(959, 241)
        Me.Label_Tiempo.Name = s.Label_Tiempo
        Me.Label_Tiempo.Size = New System.Drawing.Size(290, 23)
        Me.Label_Tiempo.TabIndex = 9
        Me.Label_Tiempo.Text = s.Label1
        Me.Label_Tiempo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ColorDialog1
        '
        '
        'Button_Color
        '
        Me.Button_Color.Location = New System.Drawing.Point(773, 201)
        Me.Button_Color.Name = s.Button_Color
        Me.Button_Color.Size = New System.Drawing.Size(77, 54)
        Me.Button_Color.TabIndex = 10
        Me.Button_Color.UseVisualStyleBackColor = True
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(772, 279)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = s.WebBrowser1
        Me.WebBrowser1.Size = New System.Drawing.Size(480, 270)
        Me.WebBrowser1.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(773, 93)
        Me.Label1.Name = s.Label1
        Me.Label1.Size = New System.Drawing.Size(479, 2)
        Me.Label1.TabIndex = 16
        '
        'Button_C1
        '
        Me.Button_C1.Location = New System.Drawing.Point(997, 123)
        Me.Button_C1.Name = s.Button_C1
        Me.Button_C1.Size = New System.Drawing.Size(130, 64)
        Me.Button_C1.TabIndex = 19
        Me.Button_C1.Text = s.Carrusel_Imagenes
        Me.Button_C1.UseVisualStyleBackColor = True
        '
        'Button_C2
        '
        Me.Button_C2.Location = New System.Drawing.Point(1133, 123)
        Me.Button_C2.Name = s.Button_C2
        Me.Button_C2.Size = New System.Drawing.Size(63, 64)
        Me.Button_C2.TabIndex = 18
        Me.Button_C2.Text = s.Carrusel_Pdf
        Me.Button_C2.UseVisualStyleBackColor = True
        '
        'Button_C3
        '
        Me.Button_C3.Location = New System.Drawing.Point(1202, 123)
        Me.Button_C3.Name = s.Button_C3
        Me.Button_C3.Size = New System.Drawing.Size(37, 64)
        Me.Button_C3.TabIndex = 17
        Me.Button_C3.Text = s.Carrusel_Word
        Me.Button_C3.UseVisualStyleBackColor = True
        '
        'Button_qr
        '
        Me.Button_qr.Location = New System.Drawing.Point(773, 107)
        Me.Button_qr.Name = s.Boton_QR
        Me.Button_qr.Size = New System.Drawing.Size(44, 39)
        Me.Button_qr.TabIndex = 20
        Me.Button_qr.Text = s.QR
        Me.Button_qr.UseVisualStyleBackColor = True
        '
        'Button_CVert
        '
        Me.Button_CVert.Location = New System.Drawing.Point(870, 232)
        Me.Button_CVert.Name = s.Button_CVert
        Me.Button_CVert.Size = New System.Drawing.Size(31, 23)
        Me.Button_CVert.TabIndex = 21
        Me.Button_CVert.Text = s.Citas_Go
        Me.Button_CVert.UseVisualStyleBackColor = True
        Me.Button_CVert.Visible = False
        '
        'Boton_Añadir_PDF
        '
        Me.Boton_Añadir_PDF.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Añadir_PDF.BackgroundImage = CType(resources.GetObject(s.Foto_Carrusel), System.Drawing.Image)
        Me.Boton_Añadir_PDF.Location = New System.Drawing.Point(905, 12)
        Me.Boton_Añadir_PDF.Name = s.Boton_Añadir_PDF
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
        Me.Boton_Añadir_PDF.P_Imagen = CType(resources.GetObject(s.Foto_Presentaciones), System.Drawing.Bitmap)
        Me.Boton_Añadir_PDF.P_Imagen_Ajustar = False
        Me.Boton_Añadir_PDF.P_Imagen_Situacion = Control_Boton.Situacion.Centro_Izquierda
        Me.Boton_Añadir_PDF.P_Imagen_Visible = Control_Boton.Img_Visible.Si
        Me.Boton_Añadir_PDF.P_Intensidad = 40
        Me.Boton_Añadir_PDF.P_Intermitencia_Activado = False
        Me.Boton_Añadir_PDF.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Boton_Añadir_PDF.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Boton_Añadir_PDF.P_Intermitencia_Intensidad = 50
        Me.Boton_Añadir_PDF.P_Intermitencia_Tipo = Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Boton_Añadir_PDF.P_Radio = 15
        Me.Boton_Añadir_PDF.P_Separacion = 5
        Me.Boton_Añadir_PDF.P_Texto = s.Boton_Presentaciones
        Me.Boton_Añadir_PDF.P_texto_Color = System.Drawing.Color.White
        Me.Boton_Añadir_PDF.P_texto_Color_Act = System.Drawing.Color.White
        Me.Boton_Añadir_PDF.P_Texto_Font = New System.Drawing.Font(s.Fuente, 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Añadir_PDF.P_Texto_Situacion = Control_Boton.Situacion.Centro_Derecha
        Me.Boton_Añadir_PDF.Size = New System.Drawing.Size(107, 63)
        Me.Boton_Añadir_PDF.TabIndex = 22
        '
        'Boton_Añadir_Word
        '
        Me.Boton_Añadir_Word.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Añadir_Word.BackgroundImage = CType(resources.GetObject(s.Foto_Ver), System.Drawing.Image)
        Me.Boton_Añadir_Word.Location = New System.Drawing.Point(1018, 12)
        Me.Boton_Añadir_Word.Name = s.Boton_Añadir_Word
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
        Me.Boton_Añadir_Word.P_Imagen = CType(resources.GetObject(s.Ver), System.Drawing.Bitmap)
        Me.Boton_Añadir_Word.P_Imagen_Ajustar = False
        Me.Boton_Añadir_Word.P_Imagen_Situacion = Control_Boton.Situacion.Centro_Izquierda
        Me.Boton_Añadir_Word.P_Imagen_Visible = Control_Boton.Img_Visible.Si
        Me.Boton_Añadir_Word.P_Intensidad = 40
        Me.Boton_Añadir_Word.P_Intermitencia_Activado = False
        Me.Boton_Añadir_Word.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Boton_Añadir_Word.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Boton_Añadir_Word.P_Intermitencia_Intensidad = 50
        Me.Boton_Añadir_Word.P_Intermitencia_Tipo = Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Boton_Añadir_Word.P_Radio = 15
        Me.Boton_Añadir_Word.P_Separacion = 5
        Me.Boton_Añadir_Word.P_Texto = s.Ver1
        Me.Boton_Añadir_Word.P_texto_Color = System.Drawing.Color.White
        Me.Boton_Añadir_Word.P_texto_Color_Act = System.Drawing.Color.White
        Me.Boton_Añadir_Word.P_Texto_Font = New System.Drawing.Font(s.Fuente, 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Añadir_Word.P_Texto_Situacion = Control_Boton.Situacion.Centro_Derecha
        Me.Boton_Añadir_Word.Size = New System.Drawing.Size(107, 63)
        Me.Boton_Añadir_Word.TabIndex = 12
        '
        'Control_Boton_Ver
        '
        Me.Control_Boton_Ver.BackColor = System.Drawing.Color.Transparent
        Me.Control_Boton_Ver.BackgroundImage = CType(resources.GetObject(s.Foto_Imagenes), System.Drawing.Image)
        Me.Control_Boton_Ver.Location = New System.Drawing.Point(1143, 12)
        Me.Control_Boton_Ver.Name = s.Ver_Carrusel
        Me.Control_Boton_Ver.P_Activado = False
        Me.Control_Boton_Ver.P_Animacion = True
        Me.Control_Boton_Ver.P_Color_Borde = System.Drawing.Color.PaleGoldenrod
        Me.Control_Boton_Ver.P_Color_Borde_Act = System.Drawing.Color.PaleGoldenrod
        Me.Control_Boton_Ver.P_Color_Fondo = System.Drawing.Color.SlateGray
        Me.Control_Boton_Ver.P_Color_Fondo_Act = System.Drawing.Color.Blue
        Me.Control_Boton_Ver.P_Color_Fondo2 = System.Drawing.Color.CadetBlue
        Me.Control_Boton_Ver.P_Color_Fondo2_Act = System.Drawing.Color.Blue
        Me.Control_Boton_Ver.P_Doble_Funcion = False
        Me.Control_Boton_Ver.P_Grosor = 2
        Me.Control_Boton_Ver.P_Imagen = Nothing
        Me.Control_Boton_Ver.P_Imagen_Ajustar = False
        Me.Control_Boton_Ver.P_Imagen_Situacion = Control_Boton.Situacion.Centro_Centro
        Me.Control_Boton_Ver.P_Imagen_Visible = Control_Boton.Img_Visible.Si
        Me.Control_Boton_Ver.P_Intensidad = 40
        Me.Control_Boton_Ver.P_Intermitencia_Activado = False
        Me.Control_Boton_Ver.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Control_Boton_Ver.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Control_Boton_Ver.P_Intermitencia_Intensidad = 50
        Me.Control_Boton_Ver.P_Intermitencia_Tipo = Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Control_Boton_Ver.P_Radio = 15
        Me.Control_Boton_Ver.P_Separacion = 2
        Me.Control_Boton_Ver.P_Texto = s.Imagenes
        Me.Control_Boton_Ver.P_texto_Color = System.Drawing.Color.White
        Me.Control_Boton_Ver.P_texto_Color_Act = System.Drawing.Color.White
        Me.Control_Boton_Ver.P_Texto_Font = New System.Drawing.Font(s.Fuente, 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Control_Boton_Ver.P_Texto_Situacion = Control_Boton.Situacion.Centro_Centro
        Me.Control_Boton_Ver.Size = New System.Drawing.Size(107, 63)
        Me.Control_Boton_Ver.TabIndex = 11
        '
        'Boton_Añadir_Foto
        '
        Me.Boton_Añadir_Foto.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Añadir_Foto.BackgroundImage = CType(resources.GetObject(s.Foto_Videos), System.Drawing.Image)
        Me.Boton_Añadir_Foto.Location = New System.Drawing.Point(772, 12)
        Me.Boton_Añadir_Foto.Name = s.Boton_Añadir_Foto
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
        Me.Boton_Añadir_Foto.P_Imagen = CType(resources.GetObject(s.Foto_Playlist), System.Drawing.Bitmap)
        Me.Boton_Añadir_Foto.P_Imagen_Ajustar = False
        Me.Boton_Añadir_Foto.P_Imagen_Situacion = Control_Boton.Situacion.Centro_Izquierda
        Me.Boton_Añadir_Foto.P_Imagen_Visible = Control_Boton.Img_Visible.Si
        Me.Boton_Añadir_Foto.P_Intensidad = 40
        Me.Boton_Añadir_Foto.P_Intermitencia_Activado = False
        Me.Boton_Añadir_Foto.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Boton_Añadir_Foto.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Boton_Añadir_Foto.P_Intermitencia_Intensidad = 50
        Me.Boton_Añadir_Foto.P_Intermitencia_Tipo = Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Boton_Añadir_Foto.P_Radio = 15
        Me.Boton_Añadir_Foto.P_Separacion = 5
        Me.Boton_Añadir_Foto.P_Texto = s.Aqui_Cartelera
        Me.Boton_Añadir_Foto.P_texto_Color = System.Drawing.Color.White
        Me.Boton_Añadir_Foto.P_texto_Color_Act = System.Drawing.Color.White
        Me.Boton_Añadir_Foto.P_Texto_Font = New System.Drawing.Font(s.Fuente, 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Añadir_Foto.P_Texto_Situacion = Control_Boton.Situacion.Centro_Derecha
        Me.Boton_Añadir_Foto.Size = New System.Drawing.Size(127, 63)
        Me.Boton_Añadir_Foto.TabIndex = 5
        '
        'Boton_Terminar
        '
        Me.Boton_Terminar.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Terminar.BackgroundImage = CType(resources.GetObject(s.Foto_Añadir_Carrusel), System.Drawing.Image)
        Me.Boton_Terminar.Location = New System.Drawing.Point(870, 107)
        Me.Boton_Terminar.Name = s.Boton_Terminar
        Me.Boton_Terminar.P_Activado = False
        Me.Boton_Terminar.P_Animacion = True
        Me.Boton_Terminar.P_Color_Borde = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Terminar.P_Color_Borde_Act = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Terminar.P_Color_Fondo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Boton_Terminar.P_Color_Fondo_Act = System.Drawing.Color.Gold
        Me.Boton_Terminar.P_Color_Fondo2 = System.Drawing.Color.CadetBlue
        Me.Boton_Terminar.P_Color_Fondo2_Act = System.Drawing.Color.Blue
        Me.Boton_Terminar.P_Doble_Funcion = False
        Me.Boton_Terminar.P_Grosor = 2
        Me.Boton_Terminar.P_Imagen = Nothing
        Me.Boton_Terminar.P_Imagen_Ajustar = False
        Me.Boton_Terminar.P_Imagen_Situacion = Control_Boton.Situacion.Centro_Centro
        Me.Boton_Terminar.P_Imagen_Visible = Control_Boton.Img_Visible.Si
        Me.Boton_Terminar.P_Intensidad = 40
        Me.Boton_Terminar.P_Intermitencia_Activado = False
        Me.Boton_Terminar.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Boton_Terminar.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Boton_Terminar.P_Intermitencia_Intensidad = 50
        Me.Boton_Terminar.P_Intermitencia_Tipo = Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Boton_Terminar.P_Radio = 15
        Me.Boton_Terminar.P_Separacion = 2
        Me.Boton_Terminar.P_Texto = s.Añadir_Foto
        Me.Boton_Terminar.P_texto_Color = System.Drawing.Color.White
        Me.Boton_Terminar.P_texto_Color_Act = System.Drawing.Color.Navy
        Me.Boton_Terminar.P_Texto_Font = New System.Drawing.Font(s.Fuente, 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Terminar.P_Texto_Situacion = Control_Boton.Situacion.Centro_Centro
        Me.Boton_Terminar.Size = New System.Drawing.Size(109, 36)
        Me.Boton_Terminar.TabIndex = 4
        Me.Boton_Terminar.Visible = False
        '
        'Control_Foto_List1
        '
        Me.Control_Foto_List1.Location = New System.Drawing.Point(12, 12)
        Me.Control_Foto_List1.Name = s.ListaCarrusel
        Me.Control_Foto_List1.P_Directorio = Nothing
        Me.Control_Foto_List1.Size = New System.Drawing.Size(746, 537)
        Me.Control_Foto_List1.TabIndex = 3
        '
        'Carrusel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1264, 561)
        Me.Controls.Add(Me.Boton_Añadir_PDF)
        Me.Controls.Add(Me.Button_CVert)
        Me.Controls.Add(Me.Button_qr)
        Me.Controls.Add(Me.Button_C1)
        Me.Controls.Add(Me.Button_C2)
        Me.Controls.Add(Me.Button_C3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.Boton_Añadir_Word)
        Me.Controls.Add(Me.Control_Boton_Ver)
        Me.Controls.Add(Me.Button_Color)
        Me.Controls.Add(Me.Label_Tiempo)
        Me.Controls.Add(Me.Label_Columnas)
        Me.Controls.Add(Me.TrackBar_Tiempo)
        Me.Controls.Add(Me.Boton_Añadir_Foto)
        Me.Controls.Add(Me.Boton_Terminar)
        Me.Controls.Add(Me.Control_Foto_List1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject(s.App_Icono_Propiedad), System.Drawing.Icon)
        Me.Name = s.Presentaciones
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = s.Presentaciones
        CType(Me.TrackBar_Tiempo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Boton_Añadir_Foto As Control_Boton
    Friend WithEvents Boton_Terminar As Control_Boton
    Friend WithEvents Control_Foto_List1 As Control_Foto_List
    Friend WithEvents TrackBar_Tiempo As System.Windows.Forms.TrackBar
    Friend WithEvents Label_Columnas As System.Windows.Forms.Label
    Friend WithEvents Label_Tiempo As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Button_Color As System.Windows.Forms.Button
    Friend WithEvents Control_Boton_Ver As Control_Boton
    Friend WithEvents Boton_Añadir_Word As Control_Boton
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button_C1 As System.Windows.Forms.Button
    Friend WithEvents Button_C2 As System.Windows.Forms.Button
    Friend WithEvents Button_C3 As System.Windows.Forms.Button
    Friend WithEvents Button_qr As System.Windows.Forms.Button
    Friend WithEvents Button_CVert As System.Windows.Forms.Button
    Friend WithEvents Boton_Añadir_PDF As Control_Boton

End Class
