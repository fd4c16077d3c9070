<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Control_CheckBox
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label_1 = New System.Windows.Forms.Label()
        Me.Label_0 = New System.Windows.Forms.Label()
        Me.Label_2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label_1
        '
        Me.Label_1.BackColor = System.Drawing.Color.LimeGreen
        Me.Label_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_1.ForeColor = System.Drawing.Color.White
        Me.Label_1.Location = New System.Drawing.Point(298, 21)
        Me.Label_1.Name = "Label_1"
        Me.Label_1.Size = New System.Drawing.Size(51, 32)
        Me.Label_1.TabIndex = 1
        Me.Label_1.Text = "OK"
        Me.Label_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_0
        '
        Me.Label_0.BackColor = System.Drawing.Color.Gray
        Me.Label_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_0.Location = New System.Drawing.Point(348, 21)
        Me.Label_0.Name = "Label_0"
        Me.Label_0.Size = New System.Drawing.Size(51, 32)
        Me.Label_0.TabIndex = 1
        Me.Label_0.Text = "No"
        Me.Label_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_2
        '
        Me.Label_2.BackColor = System.Drawing.Color.Gray
        Me.Label_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_2.Location = New System.Drawing.Point(399, 21)
        Me.Label_2.Name = "Label_2"
        Me.Label_2.Size = New System.Drawing.Size(51, 32)
        Me.Label_2.TabIndex = 2
        Me.Label_2.Text = "No"
        Me.Label_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Control_CheckBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Label_2)
        Me.Controls.Add(Me.Label_0)
        Me.Controls.Add(Me.Label_1)
        Me.Name = "Control_CheckBox"
        Me.Size = New System.Drawing.Size(526, 80)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label_1 As System.Windows.Forms.Label
    Friend WithEvents Label_0 As System.Windows.Forms.Label
    Friend WithEvents Label_2 As System.Windows.Forms.Label
End Class
