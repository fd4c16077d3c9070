<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Carpeta_Form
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
        Me.Button_Act = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_Nombre = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_Localizador = New System.Windows.Forms.TextBox()
        Me.ListBox_Paneles_TV = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel_Paneles = New System.Windows.Forms.Panel()
        Me.Button_Alta_Control = New System.Windows.Forms.Button()
        Me.ListBox_Paneles_Control = New System.Windows.Forms.ListBox()
        Me.Button_Alta_TV = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button_Guardiero = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button_G_Anular = New System.Windows.Forms.Button()
        Me.Label_G_Pob = New System.Windows.Forms.Label()
        Me.Label_G_Dir = New System.Windows.Forms.Label()
        Me.Label_G_Maps = New System.Windows.Forms.Label()
        Me.Label_G_Zona = New System.Windows.Forms.Label()
        Me.Panel_Guardiero = New System.Windows.Forms.Panel()
        Me.PictureBox_qr = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox_Logo = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Control_Orientacion = New Control_CheckBox()
        Me.Control_ST = New Control_CheckBox()
        Me.Control_Modo = New Control_CheckBox()
        Me.Panel_Paneles.SuspendLayout()
        Me.Panel_Guardiero.SuspendLayout()
        CType(Me.PictureBox_qr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_Act
        '
        Me.Button_Act.Location = New System.Drawing.Point(484, 12)
        Me.Button_Act.Name = "Button_Act"
        Me.Button_Act.Size = New System.Drawing.Size(75, 44)
        Me.Button_Act.TabIndex = 12
        Me.Button_Act.Text = "Guardar"
        Me.Button_Act.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Nombre"
        '
        'TextBox_Nombre
        '
        Me.TextBox_Nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Nombre.Location = New System.Drawing.Point(89, 35)
        Me.TextBox_Nombre.Name = "TextBox_Nombre"
        Me.TextBox_Nombre.Size = New System.Drawing.Size(202, 26)
        Me.TextBox_Nombre.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Localizador"
        '
        'TextBox_Localizador
        '
        Me.TextBox_Localizador.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Localizador.Location = New System.Drawing.Point(89, 103)
        Me.TextBox_Localizador.Name = "TextBox_Localizador"
        Me.TextBox_Localizador.Size = New System.Drawing.Size(202, 26)
        Me.TextBox_Localizador.TabIndex = 13
        '
        'ListBox_Paneles_TV
        '
        Me.ListBox_Paneles_TV.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox_Paneles_TV.FormattingEnabled = True
        Me.ListBox_Paneles_TV.ItemHeight = 20
        Me.ListBox_Paneles_TV.Location = New System.Drawing.Point(17, 37)
        Me.ListBox_Paneles_TV.Name = "ListBox_Paneles_TV"
        Me.ListBox_Paneles_TV.Size = New System.Drawing.Size(447, 104)
        Me.ListBox_Paneles_TV.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Paneles de TV:"
        '
        'Panel_Paneles
        '
        Me.Panel_Paneles.Controls.Add(Me.Button_Alta_Control)
        Me.Panel_Paneles.Controls.Add(Me.ListBox_Paneles_Control)
        Me.Panel_Paneles.Controls.Add(Me.Button_Alta_TV)
        Me.Panel_Paneles.Controls.Add(Me.ListBox_Paneles_TV)
        Me.Panel_Paneles.Controls.Add(Me.Label4)
        Me.Panel_Paneles.Controls.Add(Me.Label3)
        Me.Panel_Paneles.Location = New System.Drawing.Point(24, 167)
        Me.Panel_Paneles.Name = "Panel_Paneles"
        Me.Panel_Paneles.Size = New System.Drawing.Size(535, 307)
        Me.Panel_Paneles.TabIndex = 16
        '
        'Button_Alta_Control
        '
        Me.Button_Alta_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Alta_Control.Location = New System.Drawing.Point(470, 258)
        Me.Button_Alta_Control.Name = "Button_Alta_Control"
        Me.Button_Alta_Control.Size = New System.Drawing.Size(45, 28)
        Me.Button_Alta_Control.TabIndex = 18
        Me.Button_Alta_Control.Text = "+"
        Me.Button_Alta_Control.UseVisualStyleBackColor = True
        '
        'ListBox_Paneles_Control
        '
        Me.ListBox_Paneles_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox_Paneles_Control.FormattingEnabled = True
        Me.ListBox_Paneles_Control.ItemHeight = 20
        Me.ListBox_Paneles_Control.Location = New System.Drawing.Point(17, 182)
        Me.ListBox_Paneles_Control.Name = "ListBox_Paneles_Control"
        Me.ListBox_Paneles_Control.Size = New System.Drawing.Size(447, 104)
        Me.ListBox_Paneles_Control.TabIndex = 17
        '
        'Button_Alta_TV
        '
        Me.Button_Alta_TV.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Alta_TV.Location = New System.Drawing.Point(470, 113)
        Me.Button_Alta_TV.Name = "Button_Alta_TV"
        Me.Button_Alta_TV.Size = New System.Drawing.Size(45, 28)
        Me.Button_Alta_TV.TabIndex = 16
        Me.Button_Alta_TV.Text = "+"
        Me.Button_Alta_TV.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 159)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Paneles Control:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(595, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Guardiero"
        '
        'Button_Guardiero
        '
        Me.Button_Guardiero.Location = New System.Drawing.Point(598, 43)
        Me.Button_Guardiero.Name = "Button_Guardiero"
        Me.Button_Guardiero.Size = New System.Drawing.Size(503, 23)
        Me.Button_Guardiero.TabIndex = 23
        Me.Button_Guardiero.Text = "Button_Guardiero"
        Me.Button_Guardiero.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(34, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Num:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(33, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Zona:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 102)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Maps URL:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 133)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Dirección:"
        '
        'Button_G_Anular
        '
        Me.Button_G_Anular.Location = New System.Drawing.Point(445, 3)
        Me.Button_G_Anular.Name = "Button_G_Anular"
        Me.Button_G_Anular.Size = New System.Drawing.Size(55, 22)
        Me.Button_G_Anular.TabIndex = 24
        Me.Button_G_Anular.Text = "Anular"
        Me.Button_G_Anular.UseVisualStyleBackColor = True
        '
        'Label_G_Pob
        '
        Me.Label_G_Pob.AutoSize = True
        Me.Label_G_Pob.Location = New System.Drawing.Point(75, 133)
        Me.Label_G_Pob.Name = "Label_G_Pob"
        Me.Label_G_Pob.Size = New System.Drawing.Size(57, 13)
        Me.Label_G_Pob.TabIndex = 25
        Me.Label_G_Pob.Text = "Dirección:"
        '
        'Label_G_Dir
        '
        Me.Label_G_Dir.AutoSize = True
        Me.Label_G_Dir.Location = New System.Drawing.Point(75, 102)
        Me.Label_G_Dir.Name = "Label_G_Dir"
        Me.Label_G_Dir.Size = New System.Drawing.Size(55, 13)
        Me.Label_G_Dir.TabIndex = 26
        Me.Label_G_Dir.Text = "Maps URL:"
        '
        'Label_G_Maps
        '
        Me.Label_G_Maps.AutoSize = True
        Me.Label_G_Maps.Location = New System.Drawing.Point(75, 71)
        Me.Label_G_Maps.Name = "Label_G_Maps"
        Me.Label_G_Maps.Size = New System.Drawing.Size(33, 13)
        Me.Label_G_Maps.TabIndex = 27
        Me.Label_G_Maps.Text = "Zona:"
        '
        'Label_G_Zona
        '
        Me.Label_G_Zona.AutoSize = True
        Me.Label_G_Zona.Location = New System.Drawing.Point(75, 40)
        Me.Label_G_Zona.Name = "Label_G_Zona"
        Me.Label_G_Zona.Size = New System.Drawing.Size(35, 13)
        Me.Label_G_Zona.TabIndex = 28
        Me.Label_G_Zona.Text = "Num:"
        '
        'Panel_Guardiero
        '
        Me.Panel_Guardiero.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Guardiero.Controls.Add(Me.PictureBox_qr)
        Me.Panel_Guardiero.Controls.Add(Me.Button1)
        Me.Panel_Guardiero.Controls.Add(Me.PictureBox_Logo)
        Me.Panel_Guardiero.Controls.Add(Me.Label_G_Zona)
        Me.Panel_Guardiero.Controls.Add(Me.Button_G_Anular)
        Me.Panel_Guardiero.Controls.Add(Me.Label_G_Pob)
        Me.Panel_Guardiero.Controls.Add(Me.Label6)
        Me.Panel_Guardiero.Controls.Add(Me.Label_G_Dir)
        Me.Panel_Guardiero.Controls.Add(Me.Label7)
        Me.Panel_Guardiero.Controls.Add(Me.Label_G_Maps)
        Me.Panel_Guardiero.Controls.Add(Me.Label8)
        Me.Panel_Guardiero.Controls.Add(Me.Label10)
        Me.Panel_Guardiero.Controls.Add(Me.Label9)
        Me.Panel_Guardiero.Location = New System.Drawing.Point(598, 72)
        Me.Panel_Guardiero.Name = "Panel_Guardiero"
        Me.Panel_Guardiero.Size = New System.Drawing.Size(503, 402)
        Me.Panel_Guardiero.TabIndex = 29
        '
        'PictureBox_qr
        '
        Me.PictureBox_qr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox_qr.Location = New System.Drawing.Point(17, 160)
        Me.PictureBox_qr.Name = "PictureBox_qr"
        Me.PictureBox_qr.Size = New System.Drawing.Size(93, 87)
        Me.PictureBox_qr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_qr.TabIndex = 31
        Me.PictureBox_qr.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(182, 359)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(55, 22)
        Me.Button1.TabIndex = 30
        Me.Button1.Text = "Anular"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox_Logo
        '
        Me.PictureBox_Logo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox_Logo.Location = New System.Drawing.Point(243, 160)
        Me.PictureBox_Logo.Name = "PictureBox_Logo"
        Me.PictureBox_Logo.Size = New System.Drawing.Size(246, 221)
        Me.PictureBox_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Logo.TabIndex = 29
        Me.PictureBox_Logo.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(206, 183)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Logo:"
        '
        'Control_Orientacion
        '
        Me.Control_Orientacion.BackColor = System.Drawing.Color.Transparent
        Me.Control_Orientacion.Location = New System.Drawing.Point(306, 132)
        Me.Control_Orientacion.Name = "Control_Orientacion"
        Me.Control_Orientacion.P_Ancho_Opciones_PC = 60
        Me.Control_Orientacion.P_Color_Letra = System.Drawing.Color.Black
        Me.Control_Orientacion.P_Color_Opcion_0 = System.Drawing.Color.LimeGreen
        Me.Control_Orientacion.P_Fondo_Color = System.Drawing.Color.Transparent
        Me.Control_Orientacion.P_Opcion_0 = Cons.Txt_Var_Landscape
        Me.Control_Orientacion.P_Opcion_1 = Cons.Txt_Var_Portrait
        Me.Control_Orientacion.P_Opcion_2 = Cons.Txt_Vacio
        Me.Control_Orientacion.P_Texto = "Orientación"
        Me.Control_Orientacion.P_Texto_Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Control_Orientacion.P_Valor = 0
        Me.Control_Orientacion.Size = New System.Drawing.Size(253, 29)
        Me.Control_Orientacion.TabIndex = 22
        '
        'Control_ST
        '
        Me.Control_ST.BackColor = System.Drawing.Color.Transparent
        Me.Control_ST.Location = New System.Drawing.Point(333, 62)
        Me.Control_ST.Name = "Control_ST"
        Me.Control_ST.P_Ancho_Opciones_PC = 60
        Me.Control_ST.P_Color_Letra = System.Drawing.Color.Black
        Me.Control_ST.P_Color_Opcion_0 = System.Drawing.Color.LimeGreen
        Me.Control_ST.P_Fondo_Color = System.Drawing.Color.Transparent
        Me.Control_ST.P_Opcion_0 = Cons.Txt_ST_ST
        Me.Control_ST.P_Opcion_1 = Cons.Txt_ST_Advertising
        Me.Control_ST.P_Opcion_2 = Cons.Txt_Vacio
        Me.Control_ST.P_Texto = "Tipo"
        Me.Control_ST.P_Texto_Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Control_ST.P_Valor = 0
        Me.Control_ST.Size = New System.Drawing.Size(226, 29)
        Me.Control_ST.TabIndex = 21
        '
        'Control_Modo
        '
        Me.Control_Modo.BackColor = System.Drawing.Color.Transparent
        Me.Control_Modo.Location = New System.Drawing.Point(333, 97)
        Me.Control_Modo.Name = "Control_Modo"
        Me.Control_Modo.P_Ancho_Opciones_PC = 60
        Me.Control_Modo.P_Color_Letra = System.Drawing.Color.Black
        Me.Control_Modo.P_Color_Opcion_0 = System.Drawing.Color.LimeGreen
        Me.Control_Modo.P_Fondo_Color = System.Drawing.Color.Transparent
        Me.Control_Modo.P_Opcion_0 = Cons.Txt_Modo_Low
        Me.Control_Modo.P_Opcion_1 = Cons.Txt_Modo_High
        Me.Control_Modo.P_Opcion_2 = Cons.Txt_Vacio
        Me.Control_Modo.P_Texto = Cons.Txt_General_Modo
        Me.Control_Modo.P_Texto_Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Control_Modo.P_Valor = 0
        Me.Control_Modo.Size = New System.Drawing.Size(226, 29)
        Me.Control_Modo.TabIndex = 20
        '
        'Carpeta_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1125, 487)
        Me.Controls.Add(Me.Panel_Guardiero)
        Me.Controls.Add(Me.Button_Guardiero)
        Me.Controls.Add(Me.Control_Orientacion)
        Me.Controls.Add(Me.Control_ST)
        Me.Controls.Add(Me.Control_Modo)
        Me.Controls.Add(Me.Panel_Paneles)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox_Localizador)
        Me.Controls.Add(Me.Button_Act)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox_Nombre)
        Me.Name = "Carpeta_Form"
        Me.Text = "Carpeta_Form"
        Me.Panel_Paneles.ResumeLayout(False)
        Me.Panel_Paneles.PerformLayout()
        Me.Panel_Guardiero.ResumeLayout(False)
        Me.Panel_Guardiero.PerformLayout()
        CType(Me.PictureBox_qr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button_Act As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Nombre As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Localizador As System.Windows.Forms.TextBox
    Friend WithEvents ListBox_Paneles_TV As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel_Paneles As System.Windows.Forms.Panel
    Friend WithEvents Button_Alta_TV As System.Windows.Forms.Button
    Friend WithEvents Button_Alta_Control As System.Windows.Forms.Button
    Friend WithEvents ListBox_Paneles_Control As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Control_Modo As Control_CheckBox
    Friend WithEvents Control_ST As Control_CheckBox
    Friend WithEvents Control_Orientacion As Control_CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button_Guardiero As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button_G_Anular As System.Windows.Forms.Button
    Friend WithEvents Label_G_Pob As System.Windows.Forms.Label
    Friend WithEvents Label_G_Dir As System.Windows.Forms.Label
    Friend WithEvents Label_G_Maps As System.Windows.Forms.Label
    Friend WithEvents Label_G_Zona As System.Windows.Forms.Label
    Friend WithEvents Panel_Guardiero As System.Windows.Forms.Panel
    Friend WithEvents PictureBox_Logo As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox_qr As System.Windows.Forms.PictureBox
End Class
