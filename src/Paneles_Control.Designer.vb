<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Paneles_Control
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
        Me.Button_Nuevo = New System.Windows.Forms.Button()
        Me.ListView_Paneles1 = New System.Windows.Forms.ListView()
        Me.ListView_Paneles2 = New System.Windows.Forms.ListView()
        Me.SuspendLayout()
        '
        'Button_Nuevo
        '
        Me.Button_Nuevo.Font = New System.Drawing.Font(Language.Language.Font_Name, 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Nuevo.Location = New System.Drawing.Point(841, 331)
        Me.Button_Nuevo.Name = Language.Language.Name_Button_Nuevo
        Me.Button_Nuevo.Size = New System.Drawing.Size(45, 28)
        Me.Button_Nuevo.TabIndex = 17
        Me.Button_Nuevo.Text = Language.Language.Plus
        Me.Button_Nuevo.UseVisualStyleBackColor = True
        '
        'ListView_Paneles1
        '
        Me.ListView_Paneles1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ListView_Paneles1.Font = New System.Drawing.Font(Language.Language.Font_Name, 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Paneles1.HideSelection = False
        Me.ListView_Paneles1.Location = New System.Drawing.Point(12, 12)
        Me.ListView_Paneles1.Name = Language.Language.Name_ListView_Paneles1
        Me.ListView_Paneles1.Size = New System.Drawing.Size(874, 83)
        Me.ListView_Paneles1.TabIndex = 19
        Me.ListView_Paneles1.UseCompatibleStateImageBehavior = False
        '
        'ListView_Paneles2
        '
        Me.ListView_Paneles2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ListView_Paneles2.Font = New System.Drawing.Font(Language.Language.Font_Name, 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Paneles2.HideSelection = False
        Me.ListView_Paneles2.Location = New System.Drawing.Point(12, 101)
        Me.ListView_Paneles2.Name = Language.Language.Name_ListView_Paneles2
        Me.ListView_Paneles2.Size = New System.Drawing.Size(874, 224)
        Me.ListView_Paneles2.TabIndex = 20
        Me.ListView_Paneles2.UseCompatibleStateImageBehavior = False
        '
        'Paneles_Control
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(898, 383)
        Me.Controls.Add(Me.ListView_Paneles2)
        Me.Controls.Add(Me.ListView_Paneles1)
        Me.Controls.Add(Me.Button_Nuevo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = Language.Language.Paneles
        Me.Text = Language.Language.Paneles
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_Nuevo As System.Windows.Forms.Button
    Friend WithEvents ListView_Paneles1 As System.Windows.Forms.ListView
    Friend WithEvents ListView_Paneles2 As System.Windows.Forms.ListView
End Class
