<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Carrusel_Conf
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
        Me.TextBox_Nombre = New System.Windows.Forms.TextBox()
        Me.TextBox_MAC11 = New System.Windows.Forms.TextBox()
        Me.TextBox_MAC12 = New System.Windows.Forms.TextBox()
        Me.TextBox_MAC13 = New System.Windows.Forms.TextBox()
        Me.TextBox_MAC14 = New System.Windows.Forms.TextBox()
        Me.TextBox_MAC15 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button_Act = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_MAC25 = New System.Windows.Forms.TextBox()
        Me.TextBox_MAC24 = New System.Windows.Forms.TextBox()
        Me.TextBox_MAC23 = New System.Windows.Forms.TextBox()
        Me.TextBox_MAC22 = New System.Windows.Forms.TextBox()
        Me.TextBox_MAC21 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TextBox_Nombre
        '
        Me.TextBox_Nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Nombre.Location = New System.Drawing.Point(152, 79)
        Me.TextBox_Nombre.Name = "TextBox_Nombre"
        Me.TextBox_Nombre.Size = New System.Drawing.Size(202, 26)
        Me.TextBox_Nombre.TabIndex = 0
        '
        'TextBox_MAC11
        '
        Me.TextBox_MAC11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC11.Location = New System.Drawing.Point(152, 165)
        Me.TextBox_MAC11.Name = "TextBox_MAC11"
        Me.TextBox_MAC11.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC11.TabIndex = 1
        Me.TextBox_MAC11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MAC12
        '
        Me.TextBox_MAC12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC12.Location = New System.Drawing.Point(221, 165)
        Me.TextBox_MAC12.Name = "TextBox_MAC12"
        Me.TextBox_MAC12.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC12.TabIndex = 2
        Me.TextBox_MAC12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MAC13
        '
        Me.TextBox_MAC13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC13.Location = New System.Drawing.Point(291, 165)
        Me.TextBox_MAC13.Name = "TextBox_MAC13"
        Me.TextBox_MAC13.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC13.TabIndex = 3
        Me.TextBox_MAC13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MAC14
        '
        Me.TextBox_MAC14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC14.Location = New System.Drawing.Point(360, 165)
        Me.TextBox_MAC14.Name = "TextBox_MAC14"
        Me.TextBox_MAC14.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC14.TabIndex = 4
        Me.TextBox_MAC14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MAC15
        '
        Me.TextBox_MAC15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC15.Location = New System.Drawing.Point(429, 165)
        Me.TextBox_MAC15.Name = "TextBox_MAC15"
        Me.TextBox_MAC15.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC15.TabIndex = 5
        Me.TextBox_MAC15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(95, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Nombre"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(92, 173)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Dirección 1"
        '
        'Button_Act
        '
        Me.Button_Act.Location = New System.Drawing.Point(279, 300)
        Me.Button_Act.Name = "Button_Act"
        Me.Button_Act.Size = New System.Drawing.Size(75, 23)
        Me.Button_Act.TabIndex = 9
        Me.Button_Act.Text = "Actualizar"
        Me.Button_Act.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(92, 224)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Dirección 2"
        '
        'TextBox_MAC25
        '
        Me.TextBox_MAC25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC25.Location = New System.Drawing.Point(429, 216)
        Me.TextBox_MAC25.Name = "TextBox_MAC25"
        Me.TextBox_MAC25.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC25.TabIndex = 14
        Me.TextBox_MAC25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MAC24
        '
        Me.TextBox_MAC24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC24.Location = New System.Drawing.Point(360, 216)
        Me.TextBox_MAC24.Name = "TextBox_MAC24"
        Me.TextBox_MAC24.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC24.TabIndex = 13
        Me.TextBox_MAC24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MAC23
        '
        Me.TextBox_MAC23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC23.Location = New System.Drawing.Point(291, 216)
        Me.TextBox_MAC23.Name = "TextBox_MAC23"
        Me.TextBox_MAC23.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC23.TabIndex = 12
        Me.TextBox_MAC23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MAC22
        '
        Me.TextBox_MAC22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC22.Location = New System.Drawing.Point(221, 216)
        Me.TextBox_MAC22.Name = "TextBox_MAC22"
        Me.TextBox_MAC22.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC22.TabIndex = 11
        Me.TextBox_MAC22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MAC21
        '
        Me.TextBox_MAC21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC21.Location = New System.Drawing.Point(152, 216)
        Me.TextBox_MAC21.Name = "TextBox_MAC21"
        Me.TextBox_MAC21.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC21.TabIndex = 10
        Me.TextBox_MAC21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Carrusel_Conf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(570, 450)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox_MAC25)
        Me.Controls.Add(Me.TextBox_MAC24)
        Me.Controls.Add(Me.TextBox_MAC23)
        Me.Controls.Add(Me.TextBox_MAC22)
        Me.Controls.Add(Me.TextBox_MAC21)
        Me.Controls.Add(Me.Button_Act)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox_MAC15)
        Me.Controls.Add(Me.TextBox_MAC14)
        Me.Controls.Add(Me.TextBox_MAC13)
        Me.Controls.Add(Me.TextBox_MAC12)
        Me.Controls.Add(Me.TextBox_MAC11)
        Me.Controls.Add(Me.TextBox_Nombre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Carrusel_Conf"
        Me.Text = "Configuración"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox_Nombre As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MAC11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MAC12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MAC13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MAC14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MAC15 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button_Act As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_MAC25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MAC24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MAC23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MAC22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MAC21 As System.Windows.Forms.TextBox
End Class
