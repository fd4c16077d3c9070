<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Videos_Servidor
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
        Me.components = New System.ComponentModel.Container()
        Me.Panel_Contenedor = New System.Windows.Forms.Panel()
        Me.Button_Familia_1 = New System.Windows.Forms.Button()
        Me.Button_Familia_2 = New System.Windows.Forms.Button()
        Me.Button_Familia_3 = New System.Windows.Forms.Button()
        Me.Button_Familia_4 = New System.Windows.Forms.Button()
        Me.Button_Familia_5 = New System.Windows.Forms.Button()
        Me.MenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DescargarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_Contenedor
        '
        Me.Panel_Contenedor.AutoScroll = True
        Me.Panel_Contenedor.Location = New System.Drawing.Point(12, 66)
        Me.Panel_Contenedor.Name = "Panel_Contenedor"
        Me.Panel_Contenedor.Size = New System.Drawing.Size(1240, 483)
        Me.Panel_Contenedor.TabIndex = 0
        '
        'Button_Familia_1
        '
        Me.Button_Familia_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Familia_1.Location = New System.Drawing.Point(12, 12)
        Me.Button_Familia_1.Name = "Button_Familia_1"
        Me.Button_Familia_1.Size = New System.Drawing.Size(191, 48)
        Me.Button_Familia_1.TabIndex = 1
        Me.Button_Familia_1.Text = "Nombre"
        Me.Button_Familia_1.UseVisualStyleBackColor = True
        '
        'Button_Familia_2
        '
        Me.Button_Familia_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Familia_2.Location = New System.Drawing.Point(203, 12)
        Me.Button_Familia_2.Name = "Button_Familia_2"
        Me.Button_Familia_2.Size = New System.Drawing.Size(191, 48)
        Me.Button_Familia_2.TabIndex = 1
        Me.Button_Familia_2.Text = "Nombre"
        Me.Button_Familia_2.UseVisualStyleBackColor = True
        '
        'Button_Familia_3
        '
        Me.Button_Familia_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Familia_3.Location = New System.Drawing.Point(394, 12)
        Me.Button_Familia_3.Name = "Button_Familia_3"
        Me.Button_Familia_3.Size = New System.Drawing.Size(191, 48)
        Me.Button_Familia_3.TabIndex = 1
        Me.Button_Familia_3.Text = "Nombre"
        Me.Button_Familia_3.UseVisualStyleBackColor = True
        '
        'Button_Familia_4
        '
        Me.Button_Familia_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Familia_4.Location = New System.Drawing.Point(585, 12)
        Me.Button_Familia_4.Name = "Button_Familia_4"
        Me.Button_Familia_4.Size = New System.Drawing.Size(191, 48)
        Me.Button_Familia_4.TabIndex = 1
        Me.Button_Familia_4.Text = "Nombre"
        Me.Button_Familia_4.UseVisualStyleBackColor = True
        '
        'Button_Familia_5
        '
        Me.Button_Familia_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Familia_5.Location = New System.Drawing.Point(776, 12)
        Me.Button_Familia_5.Name = "Button_Familia_5"
        Me.Button_Familia_5.Size = New System.Drawing.Size(191, 48)
        Me.Button_Familia_5.TabIndex = 1
        Me.Button_Familia_5.Text = "Nombre"
        Me.Button_Familia_5.UseVisualStyleBackColor = True
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DescargarToolStripMenuItem})
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(181, 48)
        '
        'DescargarToolStripMenuItem
        '
        Me.DescargarToolStripMenuItem.Name = "DescargarToolStripMenuItem"
        Me.DescargarToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DescargarToolStripMenuItem.Text = "Descargar"
        '
        'Videos_Servidor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1264, 561)
        Me.Controls.Add(Me.Button_Familia_5)
        Me.Controls.Add(Me.Button_Familia_4)
        Me.Controls.Add(Me.Button_Familia_3)
        Me.Controls.Add(Me.Button_Familia_2)
        Me.Controls.Add(Me.Button_Familia_1)
        Me.Controls.Add(Me.Panel_Contenedor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Videos_Servidor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Videos_Servidor"
        Me.MenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_Contenedor As System.Windows.Forms.Panel
    Friend WithEvents Button_Familia_1 As System.Windows.Forms.Button
    Friend WithEvents Button_Familia_2 As System.Windows.Forms.Button
    Friend WithEvents Button_Familia_3 As System.Windows.Forms.Button
    Friend WithEvents Button_Familia_4 As System.Windows.Forms.Button
    Friend WithEvents Button_Familia_5 As System.Windows.Forms.Button
    Friend WithEvents MenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DescargarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
