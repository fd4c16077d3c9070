''' <summary>
''' Keeps the local site's panel list in step with a remote service. Leer_Paneles builds a query
''' with commandquery, passes it through 암호화 and UrlEncode onto FULL_URL_PM, fetches the reply with
''' 웹문자열, parses each record into the shared Paneles array and shows it in one of two list views.
''' Adding and editing both prefill the Nuevo_Panel dialog, require a 20-character MAC once it is
''' accepted, send an ADD_PANEL or Modif_Panel request the same way and call Leer_Paneles again on
''' success. Double-clicking a row passes its Tag to Editar_panel, so Tags must match the Paneles
''' slots written by the latest Leer_Paneles call.
''' </summary>
Public Class Paneles_Control
    Structure Paneles_Aux
        Dim Id As Integer
        Dim Mac As String
        Dim Modo As String
        Dim ID_Carpetas As String
        Dim Localizacion As String
    End Structure
    ''' <summary>
    ''' Filled from slot 1 upward by Leer_Paneles, so slot 0 is never written there; Editar_panel
    ''' relies on this by ignoring 0.
    ''' </summary>
    Dim Paneles(999) As Paneles_Aux
    Dim Qty As Integer

    Private Sub Paneles_Control_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs on load so both lists are populated before any button or double-click can use
        ' Paneles.
        Leer_Paneles()
    End Sub
    'Funcion que lee la Lista de paneles
    Public Sub Leer_Paneles()
        ' Request fields are appended in this order: the READ_PANEL function, the panel type, and
        ' the local site id from NordeLio.Functions.IDLOCAL.
        Dim str As New Text.StringBuilder
        str.Append(NordeLio.Functions.commandquery(Language.Language.Funcion, Language.Language.READ_PANEL))
        str.Append(NordeLio.Functions.commandquery(Language.Language.Panel, Language.Language.Paneles))
        str.Append(NordeLio.Functions.commandquery(Language.Language.IDLOCAL, CStr(NordeLio.Functions.IDLOCAL)))
        ' The whole query string goes through 암호화 and then UrlEncode before it is appended to
        ' FULL_URL_PM, because it travels inside the URL; 웹문자열 returns the reply text that is
        ' parsed below.
        Dim tmp As String = 웹문자열(Language.Language.FULL_URL_PM + Net.WebUtility.UrlEncode(암호화(str.ToString)))
        ' Refresh repaints the form before the modal message box blocks it.
        If Functions.Split(tmp, Language.Language.Status, Language.Language.Return) <> Language.Language.SUCCESFULL Then
            Me.Refresh()
            MsgBox(Language.Language.PANELES_NOT_SAVED)
            Me.Hide()
        End If
        ' Both lists are cleared and their columns rebuilt on every call, so reloading after an
        ' add or edit doesn't stack duplicate columns or rows.
        ListView_Paneles1.Items.Clear()
        ListView_Paneles1.View = View.Details
        ListView_Paneles1.FullRowSelect = True
        ListView_Paneles1.Columns.Clear()
        ListView_Paneles1.Columns.Add(Language.Language.Id, 90, HorizontalAlignment.Center)
        ListView_Paneles1.Columns.Add(Language.Language.Ubicacion, 200, HorizontalAlignment.Center)
        ListView_Paneles1.Columns.Add(Language.Language.MAC, 210, HorizontalAlignment.Center)
        ListView_Paneles2.Items.Clear()
        ListView_Paneles2.View = View.Details
        ListView_Paneles2.FullRowSelect = True
        ListView_Paneles2.Columns.Clear()
        ListView_Paneles2.Columns.Add(Language.Language.Id, 90, HorizontalAlignment.Center)
        ListView_Paneles2.Columns.Add(Language.Language.Ubicacion, 200, HorizontalAlignment.Center)
        ListView_Paneles2.Columns.Add(Language.Language.MAC, 210, HorizontalAlignment.Center)
        ListView_Paneles2.Columns.Add(Language.Language.Carpetas_Col, 350, HorizontalAlignment.Center)
        'Fin de creacion de LIstview
        Dim tmp2() As String = Split(Functions.Split(tmp, Language.Language.Paneles, Language.Language.Return), Language.Language.Delimeter_Split)
        ' cont counts the accepted records and is also the Paneles index, starting at 1, so each
        ' new read overwrites slots from 1 upward.
        Dim cont As Integer = 0
        Dim Num_Carpeta As Integer
        For Each Str3 As String In tmp2
            If Not Str3 = Language.Language.Return Then
                cont += 1
                Paneles(cont).Id = Functions.Split(Str3, Language.Language.ID_Resp, Language.Language.Return)
                ' Only the MAC field goes through 복호화 of a 공용모듈.암호화도구 built with
                ' Clave_QueryString; the other fields are stored as received.
                Paneles(cont).Mac = New 공용모듈.암호화도구(Clave_QueryString).복호화(Functions.Split(Str3, Language.Language.MAC_Resp, Language.Language.Return))
                Paneles(cont).Modo = Functions.Split(Str3, Language.Language.Modo, Language.Language.Return)
                Paneles(cont).ID_Carpetas = Functions.Split(Str3, Language.Language.Carpetas, Language.Language.Return)
                Paneles(cont).Localizacion = Functions.Split(Str3, Language.Language.Ubicacion_Resp, Language.Language.Return)
                Dim i As New ListViewItem()
                ' Tag holds the Paneles slot, which the double-click handlers pass to
                ' Editar_panel.
                i.Tag = cont
                ' SubItems follow the column order of location, MAC and then folder text;
                ' ListView_Paneles1 defines only three columns, so the folder text appears only in
                ' ListView_Paneles2.
                i.SubItems.Add(Paneles(cont).Localizacion)
                i.SubItems.Add(Paneles(cont).Mac)
                Dim AddtionalCarps As String() = Split(Paneles(cont).ID_Carpetas, Language.Language.Delimeter_Carpetas)
                ' The folder text starts as Return and grows by one segment for each folder that
                ' matches.
                Dim CarpetData As String = Language.Language.Return
                For Each CarpetsAdd As String In AddtionalCarps
                    ' Each folder id is matched against Carpetas(1..id_carpetas). Val turns a
                    ' non-numeric id into 0. Every match appends that folder's location plus
                    ' RestOfDirectory, so ids 3 and 7 give two location segments.
                    For Num_Carpeta = 1 To id_carpetas
                        If Val(CarpetsAdd) = Carpetas(Num_Carpeta).Carpeta_ID Then
                            CarpetData += Carpetas(Num_Carpeta).Carpeta_Localizador + Language.Language.RestOfDirectory
                        End If
                    Next
                Next
                i.SubItems.Add(CarpetData)
                ' Modo picks the list. A record with Modo 0 is labelled Panel_Item in
                ' ListView_Paneles1; Modo 1, the default for new panels, or any other value is
                ' labelled Pizarron in ListView_Paneles2.
                If Paneles(cont).Modo = 0 Then
                    i.Text = Language.Language.Panel_Item
                    ListView_Paneles1.Items.Add(i)
                Else
                    i.Text = Language.Language.Pizarron
                    ListView_Paneles2.Items.Add(i)
                End If
            End If
        Next
    End Sub
    Private Sub Button_Nuevo_Panel(sender As Object, e As EventArgs) Handles Button_Nuevo.Click
        ' The dialog is prefilled with blank fields and Modo 1, and its fields are read back once
        ' ShowDialog returns.
        Nuevo_Panel.Mac = Language.Language.Return
        Nuevo_Panel.Modo = 1
        Nuevo_Panel.ID_Carpetas = Language.Language.Return
        Nuevo_Panel.Localizacion = Language.Language.Return
        Nuevo_Panel.ShowDialog()
        ' stat True means the dialog was accepted; otherwise nothing is sent.
        If Nuevo_Panel.stat = True Then
            ' Only a MAC of exactly 20 characters is sent. A 17-character value, for example,
            ' shows MAC_Invalida and no request is made.
            If Nuevo_Panel.Mac.Length <> 20 Then
                MsgBox(Language.Language.MAC_Invalida)
            Else
                Dim tmp As New Text.StringBuilder
                tmp.Append(NordeLio.Functions.commandquery(Language.Language.Panel, Language.Language.Paneles))
                tmp.Append(NordeLio.Functions.commandquery(Language.Language.Funcion, Language.Language.ADD_PANEL))
                tmp.Append(NordeLio.Functions.commandquery(Language.Language.IDLOCAL, CStr(NordeLio.Functions.IDLOCAL)))
                tmp.Append(NordeLio.Functions.commandquery(Language.Language.Modo, Nuevo_Panel.Modo))
                tmp.Append(NordeLio.Functions.commandquery(Language.Language.Ubicacion, Nuevo_Panel.Localizacion))
                tmp.Append(NordeLio.Functions.commandquery(Language.Language.Carpetas, Nuevo_Panel.ID_Carpetas))
                tmp.Append(NordeLio.Functions.commandquery(Language.Language.MAC, Nuevo_Panel.Mac))
                ' Sent the same way as the read. Only a SUCCESFULL status leads to Leer_Paneles
                ' redrawing both lists.
                Dim tmp2 As String = 웹문자열(Language.Language.FULL_URL_PM + Net.WebUtility.UrlEncode(암호화(tmp.ToString)))
                If Functions.Split(tmp2, Language.Language.Status, Language.Language.Return) <> Language.Language.SUCCESFULL Then
                    MsgBox(Language.Language.PANEL_NOT_SAVED)
                Else
                    Leer_Paneles()
                End If
            End If
        End If
    End Sub
    Public Sub Editar_panel(numero As Integer)
        ' 0 is rejected because Leer_Paneles never fills Paneles slot 0.
        If numero <> 0 Then
            ' The dialog starts from the stored values, so fields the user leaves alone are sent
            ' back unchanged.
            Nuevo_Panel.Mac = Paneles(numero).Mac
            Nuevo_Panel.Modo = Paneles(numero).Modo
            Nuevo_Panel.ID_Carpetas = Paneles(numero).ID_Carpetas
            Nuevo_Panel.Localizacion = Paneles(numero).Localizacion
            Nuevo_Panel.ShowDialog()
            If Nuevo_Panel.stat = True Then
                If Nuevo_Panel.Mac.Length <> 20 Then
                    MsgBox(Language.Language.MAC_Invalida)
                Else
                    Dim tmp As New Text.StringBuilder
                    tmp.Append(NordeLio.Functions.commandquery(Language.Language.Panel, Language.Language.Paneles))
                    tmp.Append(NordeLio.Functions.commandquery(Language.Language.Funcion, Language.Language.Modif_Panel))
                    ' Unlike the add request, this one carries the Id parsed into the slot, which
                    ' identifies the panel being modified.
                    tmp.Append(NordeLio.Functions.commandquery(Language.Language._ID, CStr(Paneles(numero).Id)))
                    tmp.Append(NordeLio.Functions.commandquery(Language.Language.IDLOCAL, CStr(NordeLio.Functions.IDLOCAL)))
                    tmp.Append(NordeLio.Functions.commandquery(Language.Language.Modo, Nuevo_Panel.Modo))
                    tmp.Append(NordeLio.Functions.commandquery(Language.Language.Ubicacion, Nuevo_Panel.Localizacion))
                    tmp.Append(NordeLio.Functions.commandquery(Language.Language.Carpetas, Nuevo_Panel.ID_Carpetas))
                    tmp.Append(NordeLio.Functions.commandquery(Language.Language.MAC, Nuevo_Panel.Mac))
                    Dim tmp2 As String = 웹문자열(Language.Language.FULL_URL_PM + Net.WebUtility.UrlEncode(암호화(tmp.ToString)))
                    If Functions.Split(tmp2, Language.Language.Status, Language.Language.Return) <> Language.Language.SUCCESFULL Then
                        MsgBox(Language.Language.PANEL_NOT_SAVED)
                    Else
                        Leer_Paneles()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub ListView_Paneles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_Paneles1.SelectedIndexChanged

    End Sub

    Private Sub ListView_Paneles1_DoubleClick(sender As Object, e As EventArgs) Handles ListView_Paneles1.DoubleClick
        Dim selectedRow As ListViewItem = ListView_Paneles1.SelectedItems(0)
        Editar_panel(selectedRow.Tag)
    End Sub

    Private Sub ListView_Paneles2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_Paneles2.SelectedIndexChanged

    End Sub

    Private Sub ListView_Paneles2_DoubleClick(sender As Object, e As EventArgs) Handles ListView_Paneles2.DoubleClick
        Dim selectedRow As ListViewItem = ListView_Paneles2.SelectedItems(0)
        Editar_panel(selectedRow.Tag)
    End Sub
End Class
