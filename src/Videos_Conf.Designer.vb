<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Videos_Conf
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Videos_Conf))
        Me.Button_Color_Fondo = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.TrackBar_Duracion = New System.Windows.Forms.TrackBar()
        Me.CheckBox_Redimensionar = New NordeLio.Control_CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Boton_Terminar = New NordeLio.Control_Boton()
        Me.CheckBox_Efecto = New NordeLio.Control_CheckBox()
        Me.CheckBox_Logo = New NordeLio.Control_CheckBox()
        Me.PictureBox_Logo = New System.Windows.Forms.PictureBox()
        CType(Me.TrackBar_Duracion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_Color_Fondo
        '
        Me.Button_Color_Fondo.Location = New System.Drawing.Point(389, 355)
        Me.Button_Color_Fondo.Name = "Button_Color_Fondo"
        Me.Button_Color_Fondo.Size = New System.Drawing.Size(69, 34)
        Me.Button_Color_Fondo.TabIndex = 12
        Me.Button_Color_Fondo.UseVisualStyleBackColor = True
        '
        'TrackBar_Duracion
        '
        Me.TrackBar_Duracion.LargeChange = 1
        Me.TrackBar_Duracion.Location = New System.Drawing.Point(41, 171)
        Me.TrackBar_Duracion.Minimum = 1
        Me.TrackBar_Duracion.Name = "TrackBar_Duracion"
        Me.TrackBar_Duracion.Size = New System.Drawing.Size(187, 45)
        Me.TrackBar_Duracion.TabIndex = 18
        Me.TrackBar_Duracion.Value = 10
        '
        'CheckBox_Redimensionar
        '
        Me.CheckBox_Redimensionar.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox_Redimensionar.Location = New System.Drawing.Point(28, 353)
        Me.CheckBox_Redimensionar.Name = "CheckBox_Redimensionar"
        Me.CheckBox_Redimensionar.P_Ancho_Opciones_PC = 30
        Me.CheckBox_Redimensionar.P_Color_Letra = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox_Redimensionar.P_Color_Opcion_0 = System.Drawing.Color.LimeGreen
        Me.CheckBox_Redimensionar.P_Fondo_Color = System.Drawing.Color.Transparent
        Me.CheckBox_Redimensionar.P_Opcion_0 = Global.NordeLio.My.Resources.Resources.Texto_No
        Me.CheckBox_Redimensionar.P_Opcion_1 = Global.NordeLio.My.Resources.Resources.Texto_Si
        Me.CheckBox_Redimensionar.P_Opcion_2 = Global.NordeLio.My.Resources.Resources.CONTROL
        Me.CheckBox_Redimensionar.P_Texto = Global.NordeLio.My.Resources.Resources.Redimensionar_Tamaño_Original
        Me.CheckBox_Redimensionar.P_Texto_Font = New System.Drawing.Font(Global.NordeLio.My.Resources.Resources.Fuente_CTV, 12.0!)
        Me.CheckBox_Redimensionar.P_Valor = 0
        Me.CheckBox_Redimensionar.Size = New System.Drawing.Size(210, 36)
        Me.CheckBox_Redimensionar.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(Global.NordeLio.My.Resources.Resources.Fuente_CTV, 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(268, 362)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 18)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = Global.NordeLio.My.Resources.Resources.Añadir_logo
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font(Global.NordeLio.My.Resources.Resources.Fuente_CTV, 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(38, 150)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 18)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = Global.NordeLio.My.Resources.Resources.Duración_Foto
        '
        'Boton_Terminar
        '
        Me.Boton_Terminar.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Terminar.BackgroundImage = CType(resources.GetObject("Boton_Terminar.BackgroundImage"), System.Drawing.Image)
        Me.Boton_Terminar.Location = New System.Drawing.Point(337, 38)
        Me.Boton_Terminar.Name = "Boton_Terminar"
        Me.Boton_Terminar.P_Activado = False
        Me.Boton_Terminar.P_Animacion = True
        Me.Boton_Terminar.P_Color_Borde = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Terminar.P_Color_Borde_Act = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Terminar.P_Color_Fondo = System.Drawing.Color.RoyalBlue
        Me.Boton_Terminar.P_Color_Fondo_Act = System.Drawing.Color.Gold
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
        Me.Boton_Terminar.P_Texto = Global.NordeLio.My.Resources.Resources.Terminar_Mayús
        Me.Boton_Terminar.P_texto_Color = System.Drawing.Color.White
        Me.Boton_Terminar.P_texto_Color_Act = System.Drawing.Color.Navy
        Me.Boton_Terminar.P_Texto_Font = New System.Drawing.Font(Global.NordeLio.My.Resources.Resources.Fuente_CTV, 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Terminar.P_Texto_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Terminar.Size = New System.Drawing.Size(125, 50)
        Me.Boton_Terminar.TabIndex = 21
        '
        'CheckBox_Efecto
        '
        Me.CheckBox_Efecto.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox_Efecto.Location = New System.Drawing.Point(41, 250)
        Me.CheckBox_Efecto.Name = "CheckBox_Efecto"
        Me.CheckBox_Efecto.P_Ancho_Opciones_PC = 30
        Me.CheckBox_Efecto.P_Color_Letra = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox_Efecto.P_Color_Opcion_0 = System.Drawing.Color.LimeGreen
        Me.CheckBox_Efecto.P_Fondo_Color = System.Drawing.Color.Transparent
        Me.CheckBox_Efecto.P_Opcion_0 = Global.NordeLio.My.Resources.Resources.Texto_No
        Me.CheckBox_Efecto.P_Opcion_1 = Global.NordeLio.My.Resources.Resources.Texto_Si
        Me.CheckBox_Efecto.P_Opcion_2 = Global.NordeLio.My.Resources.Resources.CONTROL
        Me.CheckBox_Efecto.P_Texto = Global.NordeLio.My.Resources.Resources.Efecto_de_Transición
        Me.CheckBox_Efecto.P_Texto_Font = New System.Drawing.Font(Global.NordeLio.My.Resources.Resources.Fuente_CTV, 12.0!)
        Me.CheckBox_Efecto.P_Valor = 0
        Me.CheckBox_Efecto.Size = New System.Drawing.Size(197, 36)
        Me.CheckBox_Efecto.TabIndex = 22
        '
        'CheckBox_Logo
        '
        Me.CheckBox_Logo.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox_Logo.Location = New System.Drawing.Point(41, 446)
        Me.CheckBox_Logo.Name = "CheckBox_Logo"
        Me.CheckBox_Logo.P_Ancho_Opciones_PC = 30
        Me.CheckBox_Logo.P_Color_Letra = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox_Logo.P_Color_Opcion_0 = System.Drawing.Color.LimeGreen
        Me.CheckBox_Logo.P_Fondo_Color = System.Drawing.Color.Transparent
        Me.CheckBox_Logo.P_Opcion_0 = Global.NordeLio.My.Resources.Resources.Texto_No
        Me.CheckBox_Logo.P_Opcion_1 = Global.NordeLio.My.Resources.Resources.Texto_Si
        Me.CheckBox_Logo.P_Opcion_2 = Global.NordeLio.My.Resources.Resources.CONTROL
        Me.CheckBox_Logo.P_Texto = Global.NordeLio.My.Resources.Resources.Añadir_logo
        Me.CheckBox_Logo.P_Texto_Font = New System.Drawing.Font(Global.NordeLio.My.Resources.Resources.Fuente_CTV, 12.0!)
        Me.CheckBox_Logo.P_Valor = 0
        Me.CheckBox_Logo.Size = New System.Drawing.Size(197, 36)
        Me.CheckBox_Logo.TabIndex = 23
        '
        'PictureBox_Logo
        '
        Me.PictureBox_Logo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox_Logo.Location = New System.Drawing.Point(282, 446)
        Me.PictureBox_Logo.Name = "PictureBox_Logo"
        Me.PictureBox_Logo.Size = New System.Drawing.Size(72, 58)
        Me.PictureBox_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Logo.TabIndex = 24
        Me.PictureBox_Logo.TabStop = False
        '
        'Videos_Conf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(474, 532)
        Me.Controls.Add(Me.PictureBox_Logo)
        Me.Controls.Add(Me.CheckBox_Logo)
        Me.Controls.Add(Me.CheckBox_Efecto)
        Me.Controls.Add(Me.Boton_Terminar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CheckBox_Redimensionar)
        Me.Controls.Add(Me.TrackBar_Duracion)
        Me.Controls.Add(Me.Button_Color_Fondo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = Global.NordeLio.My.Resources.Resources.Opciones_de_Vídeo
        Me.Text = Global.NordeLio.My.Resources.Resources.Opciones_de_Vídeo
        CType(Me.TrackBar_Duracion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_Color_Fondo As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents TrackBar_Duracion As System.Windows.Forms.TrackBar
    Friend WithEvents CheckBox_Redimensionar As NordeLio.Control_CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Boton_Terminar As NordeLio.Control_Boton
    Friend WithEvents CheckBox_Efecto As NordeLio.Control_CheckBox
    Friend WithEvents CheckBox_Logo As NordeLio.Control_CheckBox
    Friend WithEvents PictureBox_Logo As System.Windows.Forms.PictureBox
End Class
