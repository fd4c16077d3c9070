<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Panel_Control_Form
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_MAC15 = New System.Windows.Forms.TextBox()
        Me.TextBox_MAC14 = New System.Windows.Forms.TextBox()
        Me.TextBox_MAC13 = New System.Windows.Forms.TextBox()
        Me.TextBox_MAC12 = New System.Windows.Forms.TextBox()
        Me.TextBox_MAC11 = New System.Windows.Forms.TextBox()
        Me.TextBox_Nombre = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox_Modo = New System.Windows.Forms.ComboBox()
        Me.ListView_Carpetas = New System.Windows.Forms.ListView()
        Me.SuspendLayout()
        '
        'Button_Act
        '
        Me.Button_Act.Location = New System.Drawing.Point(508, 111)
        Me.Button_Act.Name = "Button_Act"
        Me.Button_Act.Size = New System.Drawing.Size(75, 23)
        Me.Button_Act.TabIndex = 27
        Me.Button_Act.Text = "OK"
        Me.Button_Act.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(43, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "MAC Card"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Localización"
        '
        'TextBox_MAC15
        '
        Me.TextBox_MAC15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC15.Location = New System.Drawing.Point(380, 108)
        Me.TextBox_MAC15.Name = "TextBox_MAC15"
        Me.TextBox_MAC15.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC15.TabIndex = 24
        Me.TextBox_MAC15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MAC14
        '
        Me.TextBox_MAC14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC14.Location = New System.Drawing.Point(311, 108)
        Me.TextBox_MAC14.Name = "TextBox_MAC14"
        Me.TextBox_MAC14.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC14.TabIndex = 23
        Me.TextBox_MAC14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MAC13
        '
        Me.TextBox_MAC13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC13.Location = New System.Drawing.Point(242, 108)
        Me.TextBox_MAC13.Name = "TextBox_MAC13"
        Me.TextBox_MAC13.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC13.TabIndex = 22
        Me.TextBox_MAC13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MAC12
        '
        Me.TextBox_MAC12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC12.Location = New System.Drawing.Point(172, 108)
        Me.TextBox_MAC12.Name = "TextBox_MAC12"
        Me.TextBox_MAC12.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC12.TabIndex = 21
        Me.TextBox_MAC12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MAC11
        '
        Me.TextBox_MAC11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_MAC11.Location = New System.Drawing.Point(103, 108)
        Me.TextBox_MAC11.Name = "TextBox_MAC11"
        Me.TextBox_MAC11.Size = New System.Drawing.Size(63, 26)
        Me.TextBox_MAC11.TabIndex = 20
        Me.TextBox_MAC11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_Nombre
        '
        Me.TextBox_Nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Nombre.Location = New System.Drawing.Point(103, 22)
        Me.TextBox_Nombre.Name = "TextBox_Nombre"
        Me.TextBox_Nombre.Size = New System.Drawing.Size(202, 26)
        Me.TextBox_Nombre.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(63, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Modo"
        '
        'ComboBox_Modo
        '
        Me.ComboBox_Modo.FormattingEnabled = True
        Me.ComboBox_Modo.Items.AddRange(New Object() {"Por Defecto", "Personalizado"})
        Me.ComboBox_Modo.Location = New System.Drawing.Point(103, 69)
        Me.ComboBox_Modo.Name = "ComboBox_Modo"
        Me.ComboBox_Modo.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox_Modo.TabIndex = 28
        '
        'ListView_Carpetas
        '
        Me.ListView_Carpetas.HideSelection = False
        Me.ListView_Carpetas.Location = New System.Drawing.Point(103, 196)
        Me.ListView_Carpetas.Name = "ListView_Carpetas"
        Me.ListView_Carpetas.Size = New System.Drawing.Size(340, 221)
        Me.ListView_Carpetas.TabIndex = 29
        Me.ListView_Carpetas.UseCompatibleStateImageBehavior = False
        '
        'Panel_Control_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(615, 450)
        Me.Controls.Add(Me.ListView_Carpetas)
        Me.Controls.Add(Me.ComboBox_Modo)
        Me.Controls.Add(Me.Button_Act)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox_MAC15)
        Me.Controls.Add(Me.TextBox_MAC14)
        Me.Controls.Add(Me.TextBox_MAC13)
        Me.Controls.Add(Me.TextBox_MAC12)
        Me.Controls.Add(Me.TextBox_MAC11)
        Me.Controls.Add(Me.TextBox_Nombre)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Panel_Control_Form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Panel_Control_Form"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_Act As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_MAC15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MAC14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MAC13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MAC12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MAC11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Nombre As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Modo As System.Windows.Forms.ComboBox
    Friend WithEvents ListView_Carpetas As System.Windows.Forms.ListView
End Class
