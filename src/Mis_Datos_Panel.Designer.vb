<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mis_Datos_Panel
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox_Nombre = New System.Windows.Forms.TextBox()
        Me.TextBox_Direccion = New System.Windows.Forms.TextBox()
        Me.TextBox_Poblacion = New System.Windows.Forms.TextBox()
        Me.TextBox_Provincia = New System.Windows.Forms.TextBox()
        Me.TextBox_COD_POS = New System.Windows.Forms.TextBox()
        Me.TextBox_Telefono = New System.Windows.Forms.TextBox()
        Me.TextBox_NIF = New System.Windows.Forms.TextBox()
        Me.Button_Actualizar = New System.Windows.Forms.Button()
        Me.Label_MI_MAC = New System.Windows.Forms.Label()
        Me.TextBox_Email = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox_Contacto = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(104, 88)
        Me.Label1.Name = a.p.컥()
        Me.Label1.Size = New System.Drawing.Size(100, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = a.p.켌컳()
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(104, 164)
        Me.Label2.Name = a.p.컻()
        Me.Label2.Size = New System.Drawing.Size(100, 22)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = a.p.컚()
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(104, 278)
        Me.Label3.Name = a.p.콈()
        Me.Label3.Size = New System.Drawing.Size(100, 22)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = a.p.켌컦()
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(104, 202)
        Me.Label4.Name = a.p.컏()
        Me.Label4.Size = New System.Drawing.Size(100, 22)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = a.p.컯()
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(104, 316)
        Me.Label5.Name = a.p.켗()
        Me.Label5.Size = New System.Drawing.Size(100, 22)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = a.p.켌켑()
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(104, 240)
        Me.Label6.Name = a.p.컜()
        Me.Label6.Size = New System.Drawing.Size(100, 22)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = a.p.켌켆()
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(104, 354)
        Me.Label7.Name = a.p.컲()
        Me.Label7.Size = New System.Drawing.Size(100, 22)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = a.p.켌콅()
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox_Nombre
        '
        Me.TextBox_Nombre.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Nombre.Location = New System.Drawing.Point(210, 88)
        Me.TextBox_Nombre.Name = a.p.켎()
        Me.TextBox_Nombre.Size = New System.Drawing.Size(429, 22)
        Me.TextBox_Nombre.TabIndex = 7
        '
        'TextBox_Direccion
        '
        Me.TextBox_Direccion.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Direccion.Location = New System.Drawing.Point(210, 164)
        Me.TextBox_Direccion.Name = a.p.켌켅()
        Me.TextBox_Direccion.Size = New System.Drawing.Size(429, 22)
        Me.TextBox_Direccion.TabIndex = 8
        '
        'TextBox_Poblacion
        '
        Me.TextBox_Poblacion.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Poblacion.Location = New System.Drawing.Point(210, 202)
        Me.TextBox_Poblacion.Name = a.p.켌켙()
        Me.TextBox_Poblacion.Size = New System.Drawing.Size(429, 22)
        Me.TextBox_Poblacion.TabIndex = 9
        '
        'TextBox_Provincia
        '
        Me.TextBox_Provincia.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Provincia.Location = New System.Drawing.Point(210, 240)
        Me.TextBox_Provincia.Name = a.p.켌컼()
        Me.TextBox_Provincia.Size = New System.Drawing.Size(429, 22)
        Me.TextBox_Provincia.TabIndex = 10
        '
        'TextBox_COD_POS
        '
        Me.TextBox_COD_POS.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_COD_POS.Location = New System.Drawing.Point(210, 278)
        Me.TextBox_COD_POS.Name = a.p.켌켲()
        Me.TextBox_COD_POS.Size = New System.Drawing.Size(172, 22)
        Me.TextBox_COD_POS.TabIndex = 11
        '
        'TextBox_Telefono
        '
        Me.TextBox_Telefono.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Telefono.Location = New System.Drawing.Point(210, 316)
        Me.TextBox_Telefono.Name = a.p.켌컕()
        Me.TextBox_Telefono.Size = New System.Drawing.Size(172, 22)
        Me.TextBox_Telefono.TabIndex = 12
        '
        'TextBox_NIF
        '
        Me.TextBox_NIF.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_NIF.Location = New System.Drawing.Point(210, 354)
        Me.TextBox_NIF.Name = a.p.켌컶()
        Me.TextBox_NIF.Size = New System.Drawing.Size(172, 22)
        Me.TextBox_NIF.TabIndex = 13
        '
        'Button_Actualizar
        '
        Me.Button_Actualizar.Location = New System.Drawing.Point(689, 28)
        Me.Button_Actualizar.Name = a.p.켌켐()
        Me.Button_Actualizar.Size = New System.Drawing.Size(89, 42)
        Me.Button_Actualizar.TabIndex = 14
        Me.Button_Actualizar.Text = a.p.켹()
        Me.Button_Actualizar.UseVisualStyleBackColor = True
        '
        'Label_MI_MAC
        '
        Me.Label_MI_MAC.Location = New System.Drawing.Point(160, 28)
        Me.Label_MI_MAC.Name = a.p.켌켝()
        Me.Label_MI_MAC.Size = New System.Drawing.Size(446, 23)
        Me.Label_MI_MAC.TabIndex = 15
        Me.Label_MI_MAC.Text = a.p.컥()
        Me.Label_MI_MAC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox_Email
        '
        Me.TextBox_Email.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Email.Location = New System.Drawing.Point(210, 392)
        Me.TextBox_Email.Name = a.p.켌켒()
        Me.TextBox_Email.Size = New System.Drawing.Size(172, 22)
        Me.TextBox_Email.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(104, 392)
        Me.Label9.Name = a.p.컰()
        Me.Label9.Size = New System.Drawing.Size(100, 22)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = a.p.켌컷()
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox_Contacto
        '
        Me.TextBox_Contacto.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Contacto.Location = New System.Drawing.Point(210, 126)
        Me.TextBox_Contacto.Name = a.p.켌켧()
        Me.TextBox_Contacto.Size = New System.Drawing.Size(429, 22)
        Me.TextBox_Contacto.TabIndex = 21
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font(a.p.컌(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(104, 126)
        Me.Label8.Name = a.p.컮()
        Me.Label8.Size = New System.Drawing.Size(100, 22)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = a.p.켌컒()
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Mis_Datos_Panel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 447)
        Me.Controls.Add(Me.TextBox_Contacto)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBox_Email)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label_MI_MAC)
        Me.Controls.Add(Me.Button_Actualizar)
        Me.Controls.Add(Me.TextBox_NIF)
        Me.Controls.Add(Me.TextBox_Telefono)
        Me.Controls.Add(Me.TextBox_COD_POS)
        Me.Controls.Add(Me.TextBox_Provincia)
        Me.Controls.Add(Me.TextBox_Poblacion)
        Me.Controls.Add(Me.TextBox_Direccion)
        Me.Controls.Add(Me.TextBox_Nombre)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = a.p.켌컛()
        Me.Text = a.p.켌콃()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBox_Nombre As TextBox
    Friend WithEvents TextBox_Direccion As TextBox
    Friend WithEvents TextBox_Poblacion As TextBox
    Friend WithEvents TextBox_Provincia As TextBox
    Friend WithEvents TextBox_COD_POS As TextBox
    Friend WithEvents TextBox_Telefono As TextBox
    Friend WithEvents TextBox_NIF As TextBox
    Friend WithEvents Button_Actualizar As Button
    Friend WithEvents Label_MI_MAC As Label
    Friend WithEvents TextBox_Email As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBox_Contacto As TextBox
    Friend WithEvents Label8 As Label
End Class
