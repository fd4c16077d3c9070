<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Inicio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Inicio))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label_Sincronizar = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox_QR = New System.Windows.Forms.PictureBox
        Me.Boton_Alta = New NordeLio.Control_Boton
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_QR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Silver
        Me.Label2.Location = New System.Drawing.Point(181, 402)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(680, 36)
        Me.Label2.TabIndex = 6
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(181, 357)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(680, 36)
        Me.Label1.TabIndex = 5
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(242, 53)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(192, 192)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'Label_Sincronizar
        '
        Me.Label_Sincronizar.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Sincronizar.ForeColor = System.Drawing.Color.Khaki
        Me.Label_Sincronizar.Location = New System.Drawing.Point(182, 460)
        Me.Label_Sincronizar.Name = "Label_Sincronizar"
        Me.Label_Sincronizar.Size = New System.Drawing.Size(680, 36)
        Me.Label_Sincronizar.TabIndex = 9
        Me.Label_Sincronizar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label4.Location = New System.Drawing.Point(536, 203)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(174, 42)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "NordeLio"
        '
        'PictureBox_QR
        '
        Me.PictureBox_QR.Location = New System.Drawing.Point(22, 357)
        Me.PictureBox_QR.Name = "PictureBox_QR"
        Me.PictureBox_QR.Size = New System.Drawing.Size(125, 125)
        Me.PictureBox_QR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_QR.TabIndex = 23
        Me.PictureBox_QR.TabStop = False
        '
        'Boton_Alta
        '
        Me.Boton_Alta.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Alta.BackgroundImage = CType(resources.GetObject("Boton_Alta.BackgroundImage"), System.Drawing.Image)
        Me.Boton_Alta.Location = New System.Drawing.Point(882, 460)
        Me.Boton_Alta.Name = "Boton_Alta"
        Me.Boton_Alta.P_Activado = False
        Me.Boton_Alta.P_Animacion = True
        Me.Boton_Alta.P_Color_Borde = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Alta.P_Color_Borde_Act = System.Drawing.Color.PaleGoldenrod
        Me.Boton_Alta.P_Color_Fondo = System.Drawing.Color.SteelBlue
        Me.Boton_Alta.P_Color_Fondo_Act = System.Drawing.Color.Blue
        Me.Boton_Alta.P_Color_Fondo2 = System.Drawing.Color.CadetBlue
        Me.Boton_Alta.P_Color_Fondo2_Act = System.Drawing.Color.Blue
        Me.Boton_Alta.P_Doble_Funcion = False
        Me.Boton_Alta.P_Grosor = 2
        Me.Boton_Alta.P_Imagen = Nothing
        Me.Boton_Alta.P_Imagen_Ajustar = False
        Me.Boton_Alta.P_Imagen_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Alta.P_Imagen_Visible = NordeLio.Control_Boton.Img_Visible.Si
        Me.Boton_Alta.P_Intensidad = 40
        Me.Boton_Alta.P_Intermitencia_Activado = False
        Me.Boton_Alta.P_Intermitencia_Color_Fondo = System.Drawing.Color.Empty
        Me.Boton_Alta.P_Intermitencia_Color_Fondo2 = System.Drawing.Color.Empty
        Me.Boton_Alta.P_Intermitencia_Intensidad = 50
        Me.Boton_Alta.P_Intermitencia_Tipo = NordeLio.Control_Boton.Intermitencia_Tipo_Valores.Intermitente
        Me.Boton_Alta.P_Radio = 15
        Me.Boton_Alta.P_Separacion = 2
        Me.Boton_Alta.P_Texto = "Salir"
        Me.Boton_Alta.P_texto_Color = System.Drawing.Color.PaleGreen
        Me.Boton_Alta.P_texto_Color_Act = System.Drawing.Color.White
        Me.Boton_Alta.P_Texto_Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Alta.P_Texto_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Alta.Size = New System.Drawing.Size(114, 63)
        Me.Boton_Alta.TabIndex = 21
        Me.Boton_Alta.Visible = False
        '
        'Inicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SlateGray
        Me.ClientSize = New System.Drawing.Size(1008, 595)
        Me.Controls.Add(Me.PictureBox_QR)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Boton_Alta)
        Me.Controls.Add(Me.Label_Sincronizar)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Inicio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NordeLio"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_QR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label_Sincronizar As System.Windows.Forms.Label
    Friend WithEvents Boton_Alta As NordeLio.Control_Boton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox_QR As System.Windows.Forms.PictureBox
End Class
