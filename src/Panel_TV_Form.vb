''' <summary>
''' Dialog for adding or editing a panel's location name and its MAC, which is typed into five
''' four-character boxes. The caller sets MAC, Localizacion and Modo before showing it, and Load
''' splits MAC across the boxes. Typing four characters in a box moves focus to the next one. After
''' the dialog closes, the caller reads Estado and the public fields.
''' </summary>
Public Class Panel_TV_Form
    Public MAC As String
    Public Localizacion As String
    ''' <summary>
    ''' The outcome reported to the caller: 0 for no action, 1 for accepted edits, -1 for a
    ''' confirmed delete.
    ''' </summary>
    Public Estado As Integer
    Public Modo As String

    Private Sub Panel_TV_Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        TextBox_Nombre.Text = Localizacion
        Try
            TextBox_MAC11.Text = ""
            TextBox_MAC12.Text = ""
            TextBox_MAC13.Text = ""
            TextBox_MAC14.Text = ""
            TextBox_MAC15.Text = ""

            ' Four characters a box: a 10-character MAC fills the first two boxes and two
            ' characters of the third, and the rest stay blank.
            TextBox_MAC11.Text = Mid(MAC, 1, 4)
            TextBox_MAC12.Text = Mid(MAC, 5, 4)
            TextBox_MAC13.Text = Mid(MAC, 9, 4)
            TextBox_MAC14.Text = Mid(MAC, 13, 4)
            TextBox_MAC15.Text = Mid(MAC, 17, 4)
        Catch ex As Exception

        End Try

        ' Reset after filling the boxes, so closing the window without either button reports no
        ' action.
        Estado = 0

        ' Any other Modo leaves Button_Borrar at its designer visibility.
        Select Case Modo

            Case "Modificar"
                Button_Borrar.Visible = True

            Case "Añadir"
                Button_Borrar.Visible = False

        End Select

    End Sub


    Private Sub TextBox_MAC11_TextChanged(sender As Object, e As EventArgs) Handles TextBox_MAC11.TextChanged
        ' Focus moves only at exactly four characters. Filling the boxes in Load also raises this
        ' event.
        If sender.Text.Length = 4 Then
            TextBox_MAC12.Focus()
        End If
    End Sub

    Private Sub TextBox_MAC12_TextChanged(sender As Object, e As EventArgs) Handles TextBox_MAC12.TextChanged
        If sender.Text.Length = 4 Then
            TextBox_MAC13.Focus()
        End If

    End Sub

    Private Sub TextBox_MAC13_TextChanged(sender As Object, e As EventArgs) Handles TextBox_MAC13.TextChanged
        If sender.Text.Length = 4 Then
            TextBox_MAC14.Focus()
        End If

    End Sub

    Private Sub TextBox_MAC14_TextChanged(sender As Object, e As EventArgs) Handles TextBox_MAC14.TextChanged
        If sender.Text.Length = 4 Then
            TextBox_MAC15.Focus()
        End If

    End Sub

    Private Sub TextBox_MAC15_TextChanged(sender As Object, e As EventArgs) Handles TextBox_MAC15.TextChanged
        If sender.Text.Length = 4 Then
            Button_Act.Focus()
        End If
    End Sub

    Private Sub Button_Act_Click(sender As Object, e As EventArgs) Handles Button_Act.Click
        ' The boxes are joined without separators or padding: "AB12", "34", "CDEF" gives
        ' "AB1234CDEF", which reloads as "AB12", "34CD", "EF".
        MAC = TextBox_MAC11.Text + TextBox_MAC12.Text + TextBox_MAC13.Text + TextBox_MAC14.Text + TextBox_MAC15.Text
        Localizacion = TextBox_Nombre.Text
        Estado = 1
        Me.Hide()
        ' Under Mono a dialog ended by Hide alone leaves its caller disabled: the result ends it.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Button_Borrar_Click(sender As Object, e As EventArgs) Handles Button_Borrar.Click

        Dim Respuesta = MsgBox("¿Está seguro de que desea BORRAR este panel_TV?", vbOKCancel)

        ' Cancel leaves the form open and Estado unchanged.
        If Respuesta = vbOK Then
            ' Deleting also ends with DialogResult.OK, so only Estado tells a save from a delete.
            Estado = -1
            Me.Hide()
            ' Under Mono a dialog ended by Hide alone leaves its caller disabled: the result ends it.
            Me.DialogResult = DialogResult.OK
        End If


    End Sub

End Class
