''' <summary>
''' Dialog for editing one panel's settings. The caller sets the public fields, then shows the form.
''' Load calls Ver_Datos to copy those fields into the controls. Button_Act writes the edited values
''' back into the same fields and sets stat. Both methods read the folder table 공용모듈.Carpetas,
''' indexed 1 to id_carpetas, and rely on the list rows following that order. The five MAC
''' TextChanged handlers move focus to the next box once a box holds four characters.
''' </summary>
Public Class Panel_Control_Form

    ''' <summary>
    ''' ID_Carpetas holds folder IDs separated by "/".
    ''' </summary>
    Public ID_Panel_Control As Integer, Mac, Modo, ID_Carpetas, Localizacion, Operacion As String
    Public stat As Boolean

    Private Sub Panel_Control_Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Ver_Datos()
        ' Cleared each time the dialog opens, so closing it without Guardar reports False.
        stat = False
    End Sub

    Sub Ver_Datos()
        Try
            ' The boxes are cleared first, so text from an earlier showing does not remain, and
            ' any exception below is swallowed.
            TextBox_MAC11.Text = ""
            TextBox_MAC12.Text = ""
            TextBox_MAC13.Text = ""
            TextBox_MAC14.Text = ""
            TextBox_MAC15.Text = ""
            ' Four characters a box: a Mac shorter than 20 characters fills the boxes it reaches
            ' and the rest stay empty.
            TextBox_MAC11.Text = Mid(Mac, 1, 4)
            TextBox_MAC12.Text = Mid(Mac, 5, 4)
            TextBox_MAC13.Text = Mid(Mac, 9, 4)
            TextBox_MAC14.Text = Mid(Mac, 13, 4)
            TextBox_MAC15.Text = Mid(Mac, 17, 4)
        Catch ex As Exception

        End Try

        ' Values other than 0 or 1 leave the combo's selection unchanged.
        Select Case Modo
            Case 0
                ComboBox_Modo.SelectedItem = "Por Defecto"
            Case 1
                ComboBox_Modo.SelectedItem = "Personalizado"
        End Select
        TextBox_Nombre.Text = Localizacion


        ' Splitting "3/7/" gives "3", "7" and an empty element, which Val reads as 0.
        Dim ID_Carpeta_Dividido() As String = Split(ID_Carpetas, "/")
        ListView_Carpetas.Items.Clear()
        ListView_Carpetas.CheckBoxes = True
        ListView_Carpetas.View = View.Details
        ListView_Carpetas.Columns.Clear()
        ' Item.Text fills this checkbox column, the zero-width column keeps the ID out of sight,
        ' and the last column shows the name and the locator.
        ListView_Carpetas.Columns.Add("", 40)
        ListView_Carpetas.Columns.Add("ID_Carpeta", 0)
        ListView_Carpetas.Columns.Add("Carpeta", 200)

        For i = 1 To 공용모듈.id_carpetas

            Dim Item As New ListViewItem

            Item.SubItems.Add(공용모듈.Carpetas(i).Carpeta_ID)
            Item.SubItems.Add(공용모듈.Carpetas(i).Carpeta_Nombre & " \ " & 공용모듈.Carpetas(i).Carpeta_Localizador)

            For Each c In ID_Carpeta_Dividido
                ' Val reads only the leading number, so " 7" still matches ID 7.
                If Val(c) = 공용모듈.Carpetas(i).Carpeta_ID Then
                    Item.Checked = True
                End If
            Next
            ListView_Carpetas.Items.Add(Item)
        Next


    End Sub

    Private Sub Button_Act_Click(sender As Object, e As EventArgs) Handles Button_Act.Click
        ' Short boxes shift the later characters: "AB" followed by "CDEF" gives "ABCDEF", which
        ' Ver_Datos re-splits as "ABCD" and "EF".
        Mac = TextBox_MAC11.Text & TextBox_MAC12.Text & TextBox_MAC13.Text & TextBox_MAC14.Text & TextBox_MAC15.Text
        Localizacion = TextBox_Nombre.Text
        ' Any other selection, including none, gives Modo 1.
        If ComboBox_Modo.SelectedItem = "Por Defecto" Then
            Modo = 0
        Else
            Modo = 1
        End If

        ID_Carpetas = ""
        For Each a As ListViewItem In ListView_Carpetas.Items
            If a.Checked Then
                ' Index + 1 assumes the rows stay in the same order as Carpetas(1..id_carpetas);
                ' the result looks like "3/7/", with a trailing slash.
                ID_Carpetas = ID_Carpetas & Carpetas(a.Index + 1).Carpeta_ID & "/"
            End If
        Next
        stat = True
        Me.Hide()
        ' Under Mono a dialog ended by Hide alone leaves its caller disabled: the result ends it.
        Me.DialogResult = DialogResult.OK

    End Sub

    ''' <summary>
    ''' These handlers also fire while Ver_Datos fills the boxes, so loading a full Mac moves focus
    ''' along the chain.
    ''' </summary>
    Private Sub TextBox_MAC11_TextChanged(sender As Object, e As EventArgs) Handles TextBox_MAC11.TextChanged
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
            ' The last box hands focus to the save button.
            Button_Act.Focus()
        End If
    End Sub
End Class
