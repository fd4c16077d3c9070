''' <summary>
''' Edits the display name and two remote addresses of the folder Carpetas(Cliente_Visualizado_id),
''' then sends them to the server.
''' </summary>
Public Class Carrusel_Conf

    ''' <summary>
    ''' Fills the name box from the selected folder and splits each stored address into five
    ''' four-character boxes. Because setting Text raises TextChanged, each filled box that gets
    ''' exactly four characters also fires the focus-advance handlers below while the form loads.
    ''' </summary>
    Private Sub Carrusel_Conf_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox_Nombre.Text = Carpetas(Cliente_Visualizado_id).Carpeta_Nombre
        Try
            'reset
            TextBox_MAC11.Text = Param.Desc
            TextBox_MAC12.Text = Param.Desc
            TextBox_MAC13.Text = Param.Desc
            TextBox_MAC14.Text = Param.Desc
            TextBox_MAC15.Text = Param.Desc

            TextBox_MAC21.Text = Param.Desc
            TextBox_MAC22.Text = Param.Desc
            TextBox_MAC23.Text = Param.Desc
            TextBox_MAC24.Text = Param.Desc
            TextBox_MAC25.Text = Param.Desc

            'setting
            TextBox_MAC11.Text = Mid(Carpetas(Cliente_Visualizado_id).Carpeta_Direccion1, 1, 4)
            ' Mid is 1-based, so box n takes characters 4n−3 to 4n. A 20-character address fills
            ' all five boxes. With a 10-character address "ABCDEFGHIJ", the boxes get "ABCD",
            ' "EFGH", "IJ", "" and "", because Mid returns an empty string past the end.
            TextBox_MAC12.Text = Mid(Carpetas(Cliente_Visualizado_id).Carpeta_Direccion1, 5, 4)
            TextBox_MAC13.Text = Mid(Carpetas(Cliente_Visualizado_id).Carpeta_Direccion1, 9, 4)
            TextBox_MAC14.Text = Mid(Carpetas(Cliente_Visualizado_id).Carpeta_Direccion1, 13, 4)
            TextBox_MAC15.Text = Mid(Carpetas(Cliente_Visualizado_id).Carpeta_Direccion1, 17, 4)

            TextBox_MAC21.Text = Mid(Carpetas(Cliente_Visualizado_id).Carpeta_Direccion2, 1, 4)
            TextBox_MAC22.Text = Mid(Carpetas(Cliente_Visualizado_id).Carpeta_Direccion2, 5, 4)
            TextBox_MAC23.Text = Mid(Carpetas(Cliente_Visualizado_id).Carpeta_Direccion2, 9, 4)
            TextBox_MAC24.Text = Mid(Carpetas(Cliente_Visualizado_id).Carpeta_Direccion2, 13, 4)
            TextBox_MAC25.Text = Mid(Carpetas(Cliente_Visualizado_id).Carpeta_Direccion2, 17, 4)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button_Act_Click(sender As Object, e As EventArgs) Handles Button_Act.Click
        Try
            ' Rejoining the boxes reverses the split done in Load. Unchanged boxes therefore
            ' rebuild the stored address exactly, and the change test below finds no difference.
            Dim mac1 = TextBox_MAC11.Text + TextBox_MAC12.Text + TextBox_MAC13.Text + TextBox_MAC14.Text + TextBox_MAC15.Text
            Dim mac2 = TextBox_MAC21.Text + TextBox_MAC22.Text + TextBox_MAC23.Text + TextBox_MAC24.Text + TextBox_MAC25.Text
            ' The server is contacted only when the trimmed name or either address differs from
            ' the stored folder. Otherwise control falls through to hiding the dialog.
            If TextBox_Nombre.Text.Trim <> Carpetas(Cliente_Visualizado_id).Carpeta_Nombre Or mac1 <> Carpetas(Cliente_Visualizado_id).Carpeta_Direccion1 Or mac2 <> Carpetas(Cliente_Visualizado_id).Carpeta_Direccion2 Then
                ' An address passes only if it is 20 characters or equals Param.Desc. For example,
                ' a 19-character address shows ERR_CAR7. Exit Sub skips the hide, so the dialog
                ' stays open for correction.
                If mac1.Length <> 20 And mac1 <> Param.Desc Then
                    MsgBox(ERR_CAR7)
                    Exit Sub
                End If
                If mac2.Length <> 20 And mac2 <> Param.Desc Then
                    MsgBox(ERR_CAR8)
                    Exit Sub
                End If
                ' The in-memory folder is updated before the request. It keeps the new values even
                ' when the server reply is not RES_OK or the request throws.
                Carpetas(Cliente_Visualizado_id).Carpeta_Nombre = TextBox_Nombre.Text.Trim
                Carpetas(Cliente_Visualizado_id).Carpeta_Direccion1 = mac1
                Carpetas(Cliente_Visualizado_id).Carpeta_Direccion2 = mac2
                Dim cifrado As New 암호화도구(Clave_QueryString)
                ' The folder ID is encrypted with Clave_QueryString and then URL-encoded, so the
                ' result can sit in the query string.
                Dim clave As String = Net.WebUtility.UrlEncode(cifrado.암호화(CStr(Carpetas(Cliente_Visualizado_id).Carpeta_ID)))
                '1ro
                Dim wc As New Net.WebClient
                ' The name is URL-encoded, but both addresses are appended as typed. The query
                ' ends with Mac_Key and Serial, where every occurrence of Mac_Add is replaced by
                ' Param.Desc.
                Dim szURL As String = CTV_VARS.IP_HTTP & clave & "&rem1=" & Net.WebUtility.UrlEncode(Carpetas(Cliente_Visualizado_id).Carpeta_Nombre) & "&rem2=" & Carpetas(Cliente_Visualizado_id).Carpeta_Direccion1 & "&rem3=" & Carpetas(Cliente_Visualizado_id).Carpeta_Direccion2 & Mac_Key & Serial.Replace(Mac_Add, Param.Desc)
                Dim result As String = wc.DownloadString(szURL)
                wc.Dispose()

                ' 태그값 reads the NOD_RES value from the reply. Anything other than RES_OK shows
                ' ERR_CAR9 followed by the raw reply.
                If 태그값(result, NOD_RES, Param.Desc) <> RES_OK Then
                    MsgBox(ERR_CAR9 & result)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This point is reached after success, after a server error, after an exception, or when
        ' nothing changed. Only the two validation failures skip it.
        Me.Hide()
        ' Under Mono a dialog ended by Hide alone leaves its caller disabled: the result ends it.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub TextBox_MAC11_TextChanged(sender As Object, e As EventArgs) Handles TextBox_MAC11.TextChanged
        ' Reaching exactly four characters moves focus to the next box of the same address. sender
        ' is Object, so .Text is resolved late-bound.
        If sender.Text.Length = 4 Then TextBox_MAC12.Focus()
    End Sub

    Private Sub TextBox_MAC12_TextChanged(sender As Object, e As EventArgs) Handles TextBox_MAC12.TextChanged
        If sender.Text.Length = 4 Then TextBox_MAC13.Focus()
    End Sub

    Private Sub TextBox_MAC13_TextChanged(sender As Object, e As EventArgs) Handles TextBox_MAC13.TextChanged
        If sender.Text.Length = 4 Then TextBox_MAC14.Focus()
    End Sub

    Private Sub TextBox_MAC14_TextChanged(sender As Object, e As EventArgs) Handles TextBox_MAC14.TextChanged
        If sender.Text.Length = 4 Then TextBox_MAC15.Focus()
    End Sub

    Private Sub TextBox_MAC15_TextChanged(sender As Object, e As EventArgs) Handles TextBox_MAC15.TextChanged
        ' The last box of the first address jumps to Button_Act rather than to TextBox_MAC21.
        If sender.Text.Length = 4 Then Button_Act.Focus()
    End Sub

    Private Sub TextBox_MAC21_TextChanged(sender As Object, e As EventArgs) Handles TextBox_MAC21.TextChanged
        If sender.Text.Length = 4 Then TextBox_MAC22.Focus()
    End Sub

    Private Sub TextBox_MAC22_TextChanged(sender As Object, e As EventArgs) Handles TextBox_MAC22.TextChanged
        If sender.Text.Length = 4 Then TextBox_MAC23.Focus()
    End Sub

    Private Sub TextBox_MAC23_TextChanged(sender As Object, e As EventArgs) Handles TextBox_MAC23.TextChanged
        If sender.Text.Length = 4 Then TextBox_MAC24.Focus()
    End Sub

    Private Sub TextBox_MAC24_TextChanged(sender As Object, e As EventArgs) Handles TextBox_MAC24.TextChanged
        If sender.Text.Length = 4 Then TextBox_MAC25.Focus()
    End Sub

    Private Sub TextBox_MAC25_TextChanged(sender As Object, e As EventArgs) Handles TextBox_MAC25.TextChanged
        ' The last box of the second address also hands focus to Button_Act.
        If sender.Text.Length = 4 Then Button_Act.Focus()
    End Sub
End Class
