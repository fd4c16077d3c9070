<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editor_Foto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor_Foto))
        Me.Button_Color_Fondo = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Button_C3 = New System.Windows.Forms.Button()
        Me.Button_C2 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBox_Cuadro = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TrackBar_Borde = New System.Windows.Forms.TrackBar()
        Me.Button_Color_Borde = New System.Windows.Forms.Button()
        Me.Button_Descripcion_Font = New System.Windows.Forms.Button()
        Me.TextBox_Descripcion = New System.Windows.Forms.TextBox()
        Me.Button_Titulo_Font = New System.Windows.Forms.Button()
        Me.Button_Titulo_Color = New System.Windows.Forms.Button()
        Me.TrackBar_Fondo_Opacidad = New System.Windows.Forms.TrackBar()
        Me.Button_C1 = New System.Windows.Forms.Button()
        Me.TextBox_Titulo = New System.Windows.Forms.TextBox()
        Me.Boton_Terminar = New NordeLio.Control_Boton()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.CheckBox_Foto_Ajuste = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        CType(Me.TrackBar_Borde, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_Fondo_Opacidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_Color_Fondo
        '
        Me.Button_Color_Fondo.Location = New System.Drawing.Point(29, 222)
        Me.Button_Color_Fondo.Name = "Button_Color_Fondo"
        Me.Button_Color_Fondo.Size = New System.Drawing.Size(69, 34)
        Me.Button_Color_Fondo.TabIndex = 11
        Me.Button_Color_Fondo.UseVisualStyleBackColor = True
        '
        'Button_C3
        '
        Me.Button_C3.Location = New System.Drawing.Point(263, 78)
        Me.Button_C3.Name = "Button_C3"
        Me.Button_C3.Size = New System.Drawing.Size(37, 64)
        Me.Button_C3.TabIndex = 13
        Me.Button_C3.Text = ">"
        Me.Button_C3.UseVisualStyleBackColor = True
        '
        'Button_C2
        '
        Me.Button_C2.Location = New System.Drawing.Point(194, 78)
        Me.Button_C2.Name = "Button_C2"
        Me.Button_C2.Size = New System.Drawing.Size(63, 64)
        Me.Button_C2.TabIndex = 14
        Me.Button_C2.Text = "II"
        Me.Button_C2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBox_Foto_Ajuste)
        Me.Panel1.Controls.Add(Me.CheckBox_Cuadro)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TrackBar_Borde)
        Me.Panel1.Controls.Add(Me.Button_Color_Borde)
        Me.Panel1.Controls.Add(Me.Button_Descripcion_Font)
        Me.Panel1.Controls.Add(Me.TextBox_Descripcion)
        Me.Panel1.Controls.Add(Me.Button_Titulo_Font)
        Me.Panel1.Controls.Add(Me.Button_Titulo_Color)
        Me.Panel1.Controls.Add(Me.TrackBar_Fondo_Opacidad)
        Me.Panel1.Controls.Add(Me.Button_C1)
        Me.Panel1.Controls.Add(Me.TextBox_Titulo)
        Me.Panel1.Controls.Add(Me.Boton_Terminar)
        Me.Panel1.Controls.Add(Me.Button_C2)
        Me.Panel1.Controls.Add(Me.Button_Color_Fondo)
        Me.Panel1.Controls.Add(Me.Button_C3)
        Me.Panel1.Location = New System.Drawing.Point(622, 22)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(318, 494)
        Me.Panel1.TabIndex = 15
        '
        'CheckBox_Cuadro
        '
        Me.CheckBox_Cuadro.AutoSize = True
        Me.CheckBox_Cuadro.Location = New System.Drawing.Point(36, 190)
        Me.CheckBox_Cuadro.Name = "CheckBox_Cuadro"
        Me.CheckBox_Cuadro.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox_Cuadro.TabIndex = 25
        Me.CheckBox_Cuadro.Text = "Cuadro"
        Me.CheckBox_Cuadro.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(7, 178)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(308, 1)
        Me.Label1.TabIndex = 24
        '
        'TrackBar_Borde
        '
        Me.TrackBar_Borde.LargeChange = 1
        Me.TrackBar_Borde.Location = New System.Drawing.Point(130, 262)
        Me.TrackBar_Borde.Minimum = 1
        Me.TrackBar_Borde.Name = "TrackBar_Borde"
        Me.TrackBar_Borde.Size = New System.Drawing.Size(148, 45)
        Me.TrackBar_Borde.TabIndex = 23
        Me.TrackBar_Borde.Value = 10
        '
        'Button_Color_Borde
        '
        Me.Button_Color_Borde.Location = New System.Drawing.Point(29, 262)
        Me.Button_Color_Borde.Name = "Button_Color_Borde"
        Me.Button_Color_Borde.Size = New System.Drawing.Size(69, 34)
        Me.Button_Color_Borde.TabIndex = 22
        Me.Button_Color_Borde.UseVisualStyleBackColor = True
        '
        'Button_Descripcion_Font
        '
        Me.Button_Descripcion_Font.Location = New System.Drawing.Point(250, 396)
        Me.Button_Descripcion_Font.Name = "Button_Descripcion_Font"
        Me.Button_Descripcion_Font.Size = New System.Drawing.Size(50, 34)
        Me.Button_Descripcion_Font.TabIndex = 21
        Me.Button_Descripcion_Font.Text = "..."
        Me.Button_Descripcion_Font.UseVisualStyleBackColor = True
        '
        'TextBox_Descripcion
        '
        Me.TextBox_Descripcion.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Descripcion.Location = New System.Drawing.Point(29, 396)
        Me.TextBox_Descripcion.Multiline = True
        Me.TextBox_Descripcion.Name = "TextBox_Descripcion"
        Me.TextBox_Descripcion.Size = New System.Drawing.Size(215, 74)
        Me.TextBox_Descripcion.TabIndex = 20
        Me.TextBox_Descripcion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_Titulo_Font
        '
        Me.Button_Titulo_Font.Location = New System.Drawing.Point(250, 316)
        Me.Button_Titulo_Font.Name = "Button_Titulo_Font"
        Me.Button_Titulo_Font.Size = New System.Drawing.Size(50, 34)
        Me.Button_Titulo_Font.TabIndex = 19
        Me.Button_Titulo_Font.Text = "..."
        Me.Button_Titulo_Font.UseVisualStyleBackColor = True
        '
        'Button_Titulo_Color
        '
        Me.Button_Titulo_Color.Location = New System.Drawing.Point(250, 12)
        Me.Button_Titulo_Color.Name = "Button_Titulo_Color"
        Me.Button_Titulo_Color.Size = New System.Drawing.Size(50, 34)
        Me.Button_Titulo_Color.TabIndex = 18
        Me.Button_Titulo_Color.UseVisualStyleBackColor = True
        Me.Button_Titulo_Color.Visible = False
        '
        'TrackBar_Fondo_Opacidad
        '
        Me.TrackBar_Fondo_Opacidad.LargeChange = 1
        Me.TrackBar_Fondo_Opacidad.Location = New System.Drawing.Point(131, 222)
        Me.TrackBar_Fondo_Opacidad.Minimum = 1
        Me.TrackBar_Fondo_Opacidad.Name = "TrackBar_Fondo_Opacidad"
        Me.TrackBar_Fondo_Opacidad.Size = New System.Drawing.Size(148, 45)
        Me.TrackBar_Fondo_Opacidad.TabIndex = 17
        Me.TrackBar_Fondo_Opacidad.Value = 10
        '
        'Button_C1
        '
        Me.Button_C1.Location = New System.Drawing.Point(58, 78)
        Me.Button_C1.Name = "Button_C1"
        Me.Button_C1.Size = New System.Drawing.Size(130, 64)
        Me.Button_C1.TabIndex = 16
        Me.Button_C1.Text = "||"
        Me.Button_C1.UseVisualStyleBackColor = True
        '
        'TextBox_Titulo
        '
        Me.TextBox_Titulo.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Titulo.Location = New System.Drawing.Point(29, 316)
        Me.TextBox_Titulo.Multiline = True
        Me.TextBox_Titulo.Name = "TextBox_Titulo"
        Me.TextBox_Titulo.Size = New System.Drawing.Size(215, 51)
        Me.TextBox_Titulo.TabIndex = 15
        Me.TextBox_Titulo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Boton_Terminar
        '
        Me.Boton_Terminar.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Terminar.BackgroundImage = CType(resources.GetObject("Boton_Terminar.BackgroundImage"), System.Drawing.Image)
        Me.Boton_Terminar.Location = New System.Drawing.Point(29, 12)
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
        Me.Boton_Terminar.P_Texto = "Título"
        Me.Boton_Terminar.P_texto_Color = System.Drawing.Color.White
        Me.Boton_Terminar.P_texto_Color_Act = System.Drawing.Color.Navy
        Me.Boton_Terminar.P_Texto_Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Terminar.P_Texto_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Terminar.Size = New System.Drawing.Size(125, 50)
        Me.Boton_Terminar.TabIndex = 12
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(12, 12)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(545, 517)
        Me.WebBrowser1.TabIndex = 16
        '
        'CheckBox_Foto_Ajuste
        '
        Me.CheckBox_Foto_Ajuste.AutoSize = True
        Me.CheckBox_Foto_Ajuste.Location = New System.Drawing.Point(236, 158)
        Me.CheckBox_Foto_Ajuste.Name = "CheckBox_Foto_Ajuste"
        Me.CheckBox_Foto_Ajuste.Size = New System.Drawing.Size(79, 17)
        Me.CheckBox_Foto_Ajuste.TabIndex = 26
        Me.CheckBox_Foto_Ajuste.Text = "Ajustado"
        Me.CheckBox_Foto_Ajuste.UseVisualStyleBackColor = True
        '
        'Editor_Foto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 541)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Editor_Foto"
        Me.Text = "Editor_Foto"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.TrackBar_Borde, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_Fondo_Opacidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_Color_Fondo As System.Windows.Forms.Button
    Friend WithEvents Boton_Terminar As NordeLio.Control_Boton
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Button_C3 As System.Windows.Forms.Button
    Friend WithEvents Button_C2 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents TextBox_Titulo As System.Windows.Forms.TextBox
    Friend WithEvents Button_C1 As System.Windows.Forms.Button
    Friend WithEvents TrackBar_Fondo_Opacidad As System.Windows.Forms.TrackBar
    Friend WithEvents Button_Titulo_Color As System.Windows.Forms.Button
    Friend WithEvents Button_Titulo_Font As System.Windows.Forms.Button
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents Button_Descripcion_Font As System.Windows.Forms.Button
    Friend WithEvents TextBox_Descripcion As System.Windows.Forms.TextBox
    Friend WithEvents TrackBar_Borde As System.Windows.Forms.TrackBar
    Friend WithEvents Button_Color_Borde As System.Windows.Forms.Button
    Friend WithEvents CheckBox_Cuadro As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_Foto_Ajuste As System.Windows.Forms.CheckBox
End Class
