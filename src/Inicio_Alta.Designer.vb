<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Inicio_Alta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Inicio_Alta))
        Me.TextBox_Email = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox_Nombre = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Boton_Alta = New NordeLio.Control_Boton()
        Me.SuspendLayout()
        '
        'TextBox_Email
        '
        Me.TextBox_Email.Font = New System.Drawing.Font(My.Strings.AR_times_new_roman, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Email.Location = New System.Drawing.Point(239, 115)
        Me.TextBox_Email.Name = My.Strings.n_TextBox_Email
        Me.TextBox_Email.Size = New System.Drawing.Size(253, 22)
        Me.TextBox_Email.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font(My.Strings.AR_times_new_roman, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(133, 115)
        Me.Label9.Name = My.Strings.n_Label9
        Me.Label9.Size = New System.Drawing.Size(100, 22)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = My.Strings.t_Label9
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox_Nombre
        '
        Me.TextBox_Nombre.Font = New System.Drawing.Font(My.Strings.AR_times_new_roman, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Nombre.Location = New System.Drawing.Point(239, 62)
        Me.TextBox_Nombre.Name = My.Strings.n_TextBox_Nombre
        Me.TextBox_Nombre.Size = New System.Drawing.Size(253, 22)
        Me.TextBox_Nombre.TabIndex = 21
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font(My.Strings.AR_times_new_roman, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(133, 62)
        Me.Label1.Name = My.Strings.n_Label1
        Me.Label1.Size = New System.Drawing.Size(100, 22)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = My.Strings.t_Label1
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Boton_Alta
        '
        Me.Boton_Alta.BackColor = System.Drawing.Color.Transparent
        Me.Boton_Alta.BackgroundImage = CType(resources.GetObject(My.Strings.i_Boton_Alta), System.Drawing.Image)
        Me.Boton_Alta.Location = New System.Drawing.Point(343, 194)
        Me.Boton_Alta.Name = My.Strings.n_Boton_Alta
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
        Me.Boton_Alta.P_Texto = My.Strings.t_Boton_Alta
        Me.Boton_Alta.P_texto_Color = System.Drawing.Color.PaleGreen
        Me.Boton_Alta.P_texto_Color_Act = System.Drawing.Color.White
        Me.Boton_Alta.P_Texto_Font = New System.Drawing.Font(My.Strings.AR_times_new_roman, 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boton_Alta.P_Texto_Situacion = NordeLio.Control_Boton.Situacion.Centro_Centro
        Me.Boton_Alta.Size = New System.Drawing.Size(114, 63)
        Me.Boton_Alta.TabIndex = 24
        Me.Boton_Alta.Visible = False
        '
        'Inicio_Alta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.Boton_Alta)
        Me.Controls.Add(Me.TextBox_Email)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TextBox_Nombre)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = My.Strings.n_Inicio_Alta
        Me.Text = My.Strings.n_Inicio_Alta
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBox_Email As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBox_Nombre As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Boton_Alta As Control_Boton
End Class
