<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Carrusel_QR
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
        Me.TextBox_Enlace = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox_qr = New System.Windows.Forms.PictureBox()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.PictureBox_qr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox_Enlace
        '
        Me.TextBox_Enlace.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Enlace.Location = New System.Drawing.Point(12, 12)
        Me.TextBox_Enlace.Name = "TextBox_Enlace"
        Me.TextBox_Enlace.Size = New System.Drawing.Size(468, 22)
        Me.TextBox_Enlace.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(427, 40)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(53, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Enviar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox_qr
        '
        Me.PictureBox_qr.Location = New System.Drawing.Point(78, 94)
        Me.PictureBox_qr.Name = "PictureBox_qr"
        Me.PictureBox_qr.Size = New System.Drawing.Size(334, 310)
        Me.PictureBox_qr.TabIndex = 2
        Me.PictureBox_qr.TabStop = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(425, 415)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(53, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Copiar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Carrusel_QR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 450)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.PictureBox_qr)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox_Enlace)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Carrusel_QR"
        Me.Text = "Carrusel_QR"
        CType(Me.PictureBox_qr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox_Enlace As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox_qr As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
