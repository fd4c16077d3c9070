<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Panel_TV_Form
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Button_Act = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_MAC15 = New System.Windows.Forms.TextBox()
        Me.TextBox_MAC14 = New System.Windows.Forms.TextBox()
        Me.TextBox_MAC13 = New System.Windows.Forms.TextBox()
        Me.TextBox_MAC12 = New System.Windows.Forms.TextBox()
        Me.TextBox_MAC11 = New System.Windows.Forms.TextBox()
        Me.TextBox_Nombre = New System.Windows.Forms.TextBox()
        Me.Button_Borrar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button_Act
        '
        Me.Button_Act.Location = New System.Drawing.Point(429, 41)
        Me.Button_Act.Name = "Button_Act"
        Me.Button_Act.Size = New System.Drawing.Size(75, 37)
        Me.Button_Act.TabIndex = 18
        Me.Button_Act.Text = "Aceptar"
        Me.Button_Act.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(81, 146)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Dirección:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(84, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Nombre"
        '
        'TextBox_MAC15
        '
        Me.TextBox_MAC15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC15.Location = New System.Drawing.Point(418, 138)
        Me.TextBox_MAC15.Name = "TextBox_MAC15"
        Me.TextBox_MAC15.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC15.TabIndex = 15
        Me.TextBox_MAC15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MAC14
        '
        Me.TextBox_MAC14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC14.Location = New System.Drawing.Point(349, 138)
        Me.TextBox_MAC14.Name = "TextBox_MAC14"
        Me.TextBox_MAC14.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC14.TabIndex = 14
        Me.TextBox_MAC14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MAC13
        '
        Me.TextBox_MAC13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC13.Location = New System.Drawing.Point(280, 138)
        Me.TextBox_MAC13.Name = "TextBox_MAC13"
        Me.TextBox_MAC13.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC13.TabIndex = 13
        Me.TextBox_MAC13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MAC12
        '
        Me.TextBox_MAC12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC12.Location = New System.Drawing.Point(210, 138)
        Me.TextBox_MAC12.Name = "TextBox_MAC12"
        Me.TextBox_MAC12.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC12.TabIndex = 12
        Me.TextBox_MAC12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MAC11
        '
        Me.TextBox_MAC11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC11.Location = New System.Drawing.Point(141, 138)
        Me.TextBox_MAC11.Name = "TextBox_MAC11"
        Me.TextBox_MAC11.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC11.TabIndex = 11
        Me.TextBox_MAC11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_Nombre
        '
        Me.TextBox_Nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Nombre.Location = New System.Drawing.Point(141, 52)
        Me.TextBox_Nombre.Name = "TextBox_Nombre"
        Me.TextBox_Nombre.Size = New System.Drawing.Size(202, 26)
        Me.TextBox_Nombre.TabIndex = 10
        '
        'Button_Borrar
        '
        Me.Button_Borrar.BackColor = System.Drawing.Color.LightCoral
        Me.Button_Borrar.Location = New System.Drawing.Point(429, 278)
        Me.Button_Borrar.Name = "Button_Borrar"
        Me.Button_Borrar.Size = New System.Drawing.Size(75, 27)
        Me.Button_Borrar.TabIndex = 19
        Me.Button_Borrar.Text = "Borrar"
        Me.Button_Borrar.UseVisualStyleBackColor = False
        '
        'Panel_TV_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(541, 338)
        Me.Controls.Add(Me.Button_Borrar)
        Me.Controls.Add(Me.Button_Act)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox_MAC15)
        Me.Controls.Add(Me.TextBox_MAC14)
        Me.Controls.Add(Me.TextBox_MAC13)
        Me.Controls.Add(Me.TextBox_MAC12)
        Me.Controls.Add(Me.TextBox_MAC11)
        Me.Controls.Add(Me.TextBox_Nombre)
        Me.Name = "Panel_TV_Form"
        Me.Text = "Panel_TV_Form"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button_Act As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox_MAC15 As TextBox
    Friend WithEvents TextBox_MAC14 As TextBox
    Friend WithEvents TextBox_MAC13 As TextBox
    Friend WithEvents TextBox_MAC12 As TextBox
    Friend WithEvents TextBox_MAC11 As TextBox
    Friend WithEvents TextBox_Nombre As TextBox
    Friend WithEvents Button_Borrar As Button
End Class
