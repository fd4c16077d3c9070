''' <summary>
''' Edits one folder in a form that is fed and read through its public fields. The caller sets
''' Operacion, the folder's name, locator, ID, the mode, ST and orientation strings and
''' Guardiero_ID, shows the form, and reads them back when stat is True. In modify mode it lists the
''' folder's TV panels and control panels, and adds, edits or removes them. Each change builds a
''' key/value string with Conxion_SQL.Dom, wraps it, URL-encodes it and sends it through
''' Conxion_SQL.Buscar_Datos, then reloads both lists from the server. It also shows the guardiero
''' record chosen for the folder and manages a PNG file kept on disk for it.
''' </summary>
Public Class Carpeta_Form
    ''' <summary>
    ''' Carpeta_nombre and Localizador are written to the text boxes on load and copied back from
    ''' them only when Button_Act is clicked.
    ''' </summary>
    Public Carpeta_nombre As String
    Public Localizador As String
    Public ID_Carpeta As Integer
    ''' <summary>
    ''' Panels are stored from slot 1 upward and slot 0 is never used, so ListBox index i matches
    ''' slot i + 1. The bound of 999 leaves room for 999 rows per load.
    ''' </summary>
    Private Paneles_TV() As Paneles_TV_Aux = New Paneles_TV_Aux(999) {}
    ''' <summary>
    ''' Holds the count of TV panels last loaded; it is reset to 0 before each reload.
    ''' </summary>
    Private Paneles_TV_num As Integer
    Private Paneles_Control() As Paneles_Control_Aux = New Paneles_Control_Aux(999) {}
    Private Paneles_Control_num As Integer
    ''' <summary>
    ''' Is True only after Button_Act is clicked. Load resets it to False, so a form closed any
    ''' other way reports False.
    ''' </summary>
    Public stat As Boolean
    ''' <summary>
    ''' Compared in Load against Cons.Txt_Carpeta_Alta and Cons.Txt_Modificar; any other value
    ''' leaves the controls as designed and loads no panels.
    ''' </summary>
    Public Operacion As String

    ''' <summary>
    ''' Modo, ST and Orientacion are strings that map to positions 0 and 1 of their selector
    ''' controls. Load applies them, and the P_Valor_Cambio handlers write them back.
    ''' </summary>
    Public Modo As String
    Public ST As String
    Public Orientacion As String
    Public Guardiero_ID As String

    ''' <summary>
    ''' Holds one row of the TV panel table as parsed from the server response.
    ''' </summary>
    Public Structure Paneles_TV_Aux
        Dim Id As Integer
        Dim Mac As String
        Dim Localizacion As String
    End Structure
    ''' <summary>
    ''' Holds one control panel row; ID_Carpetas keeps the raw list of folder IDs so it can be
    ''' passed back unchanged when the panel is edited.
    ''' </summary>
    Public Structure Paneles_Control_Aux
        Dim Id As Integer
        Dim Mac As String
        Dim Localizacion As String
        Dim Modo As String
        Dim ID_Carpetas As String
    End Structure
    Private Sub Button_Act_Click(sender As Object, e As EventArgs) Handles Button_Act.Click
        ' Only the text boxes are copied here; Modo, ST, Orientacion and Guardiero_ID were already
        ' updated by their own handlers while the form was open.
        Carpeta_nombre = TextBox_Nombre.Text
        Localizador = TextBox_Localizador.Text
        stat = True
        Me.Hide()
        ' Under Mono a dialog ended by Hide alone leaves its caller disabled: the result ends it.
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub Carpeta_Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Select Case Operacion
            ' A new folder has no ID yet, so the panel section stays hidden and no panel queries
            ' are sent.
            Case Cons.Txt_Carpeta_Alta
                TextBox_Nombre.Enabled = True
                Panel_Paneles.Visible = False
                Button_Act.Text = Cons.Txt_Alta
            Case Cons.Txt_Modificar
                ' The name cannot be changed when modifying, so Carpeta_nombre comes back as it
                ' was given.
                TextBox_Nombre.Enabled = False
                Panel_Paneles.Visible = True
                Button_Act.Text = Cons.Txt_Carpeta_Guardar

                Llenar_Paneles()
        End Select

        TextBox_Nombre.Text = Carpeta_nombre
        TextBox_Localizador.Text = Localizador

        ' An unrecognised Modo, ST or Orientacion string leaves its selector at whatever value it
        ' already had.
        Select Case Modo
            Case Cons.Txt_Modo_Low : Control_Modo.P_Valor = 0
            Case Cons.Txt_Modo_High : Control_Modo.P_Valor = 1
        End Select
        Select Case ST
            Case Cons.Txt_ST_ST : Control_ST.P_Valor = 0
            Case Cons.Txt_ST_Advertising : Control_ST.P_Valor = 1
        End Select
        Select Case Orientacion
            Case Cons.Txt_Var_Landscape : Control_Orientacion.P_Valor = 0
            Case Cons.Txt_Var_Portrait : Control_Orientacion.P_Valor = 1
        End Select
        ' Ver_Guardiero looks up Guardiero_ID in Var_Globales.Tabla_paneles_guardieros, so
        ' Guardiero_ID must be set before the form is shown.
        Llenar_Guardieros()
        Ver_Guardiero()

        ' Runs last, so the form starts out not accepted even if an earlier step changed stat.
        stat = False
    End Sub
    ''' <summary>
    ''' Both lists are reloaded after every add, edit or removal, keeping the arrays and the list
    ''' boxes in the same order.
    ''' </summary>
    Public Sub Llenar_Paneles()
        Llenar_Paneles_TV()
        Llenar_Paneles_Control()
    End Sub
    Public Sub Llenar_Paneles_TV()
        Dim parametros As New Text.StringBuilder
        ' Asks for the TV panels by this folder's ID, so only this folder's rows come back.
        parametros.Append(Conxion_SQL.Dom(Cons.Txt_Tabla, Cons.Txt_Buscar_Carpeta_Tabla_Paneles_TV))
        parametros.Append(Conxion_SQL.Dom(Cons.Txt_Accion, Cons.Txt_Buscar))
        parametros.Append(Conxion_SQL.Dom(Cons.Txt_Carpeta_ID, CStr(ID_Carpeta)))

        Dim Respuesta As String
        Respuesta = Conxion_SQL.Buscar_Datos(Cons.Txt_Buscar_Mysql_PHP & System.Net.WebUtility.UrlEncode(Conxion_SQL.EnComodin(parametros.ToString)))

        ' A response is accepted only when Tiene_Data reads Cons.Txt_Si under Cons.Txt_DB_Error.
        ' On any other value the old list items stay, because Clear runs only on success.
        If Conxion_SQL.Tiene_Data(Respuesta, Cons.Txt_DB_Error, Cons.Txt_Vacio) = Cons.Txt_Si Then
            ListBox_Paneles_TV.Items.Clear()
            ' Splits the response into rows on Cons.Txt_SR. Empty pieces, such as one after a
            ' trailing separator, are skipped and take no slot.
            Dim separadores As String() = Split(Conxion_SQL.Tiene_Data(Respuesta, Cons.Txt_Buscar_Carpeta_Tabla_Paneles_TV, Cons.Txt_Vacio), Cons.Txt_SR)
            Paneles_TV_num = 0
            For Each s As String In separadores
                If s <> Cons.Txt_Vacio Then
                    Paneles_TV_num = Paneles_TV_num + 1
                    ' Tiene_Data returns text, and it is converted implicitly to the Integer Id.
                    Paneles_TV(Paneles_TV_num).Id = Conxion_SQL.Tiene_Data(s, Cons.Txt_Gral_Id_nociclado, Cons.Txt_Vacio)
                    Paneles_TV(Paneles_TV_num).Mac = Conxion_SQL.Tiene_Data(s, Cons.Txt_Gral_Mac, Cons.Txt_Vacio)
                    Paneles_TV(Paneles_TV_num).Localizacion = Conxion_SQL.Tiene_Data(s, Cons.Txt_Gral_Localizador, Cons.Txt_Vacio)
                    ListBox_Paneles_TV.Items.Add(Paneles_TV(Paneles_TV_num).Mac & Cons.Txt_TV_Separador & Paneles_TV(Paneles_TV_num).Localizacion)
                End If
            Next
        Else
            MsgBox(Cons.Msj_DB)
        End If
    End Sub
    Public Sub Llenar_Paneles_Control()
        Dim parametros As New Text.StringBuilder
        parametros.Append(Conxion_SQL.Dom(Cons.Txt_Tabla, Cons.Txt_Buscar_Carpeta_Tabla_Paneles_Control))
        parametros.Append(Conxion_SQL.Dom(Cons.Txt_Accion, Cons.Txt_Buscar))
        ' Unlike the TV query, this one asks for every control panel of the tenant, so the rows
        ' are filtered for this folder on the client below.
        parametros.Append(Conxion_SQL.Dom(Cons.Txt_General_Tenant, CStr(Conxion_SQL.Tenant)))

        Dim Respuesta As String
        Respuesta = Conxion_SQL.Buscar_Datos(Cons.Txt_Buscar_Mysql_PHP & System.Net.WebUtility.UrlEncode(Conxion_SQL.EnComodin(parametros.ToString)))

        If Conxion_SQL.Tiene_Data(Respuesta, Cons.Txt_DB_Error, Cons.Txt_Vacio) = Cons.Txt_Si Then
            ListBox_Paneles_Control.Items.Clear()
            Dim separadores As String() = Split(Conxion_SQL.Tiene_Data(Respuesta, Cons.Txt_Buscar_Carpeta_Tabla_Paneles_Control, Cons.Txt_Vacio), Cons.Txt_SR_Control)
            Paneles_Control_num = 0
            For Each s As String In separadores
                If s <> Cons.Txt_Vacio Then
                    ' Only rows whose mode reads 1 are considered; rows in any other mode are
                    ' never listed here.
                    If Conxion_SQL.Tiene_Data(s, Cons.Txt_General_Modo, Cons.Txt_Vacio) = 1 Then
                        ' ID_Carpetas may name several folders separated by Cons.Txt_OR. With
                        ' ID_Carpeta 7 and a list holding 3 and 7, the second piece matches and
                        ' the row is kept. Val turns a non-numeric piece into 0, so it only
                        ' matches a folder ID of 0.
                        Dim ID_Carpeta_Dividido As String() = Split(Conxion_SQL.Tiene_Data(s, Cons.Txt_Gral_ID_Carpetas, Cons.Txt_Vacio), Cons.Txt_OR)
                        Dim Control As Boolean
                        Control = False
                        For Each ID_Carpeta_sub As String In ID_Carpeta_Dividido
                            If ID_Carpeta = Val(ID_Carpeta_sub) Then
                                Control = True
                            End If
                        Next
                        If Control Then
                            ' The counter goes up only for kept rows, so the slots stay in step
                            ' with the list box even when rows are skipped.
                            Paneles_Control_num = Paneles_Control_num + 1
                            Paneles_Control(Paneles_Control_num).Id = Conxion_SQL.Tiene_Data(s, Cons.Txt_Gral_Id_nociclado, Cons.Txt_Vacio)
                            Paneles_Control(Paneles_Control_num).Mac = Conxion_SQL.Tiene_Data(s, Cons.Txt_Gral_Mac, Cons.Txt_Vacio)
                            Paneles_Control(Paneles_Control_num).Localizacion = Conxion_SQL.Tiene_Data(s, Cons.Txt_Gral_Localizador, Cons.Txt_Vacio)
                            Paneles_Control(Paneles_Control_num).Modo = Conxion_SQL.Tiene_Data(s, Cons.Txt_General_Modo, Cons.Txt_Vacio)
                            Paneles_Control(Paneles_Control_num).ID_Carpetas = Conxion_SQL.Tiene_Data(s, Cons.Txt_Gral_ID_Carpetas, Cons.Txt_Vacio)
                            ListBox_Paneles_Control.Items.Add(Paneles_Control(Paneles_Control_num).Mac & Cons.Txt_TV_Separador & Paneles_Control(Paneles_Control_num).Localizacion)
                        End If
                    End If
                End If
            Next
        Else
            MsgBox(Cons.Msj_DB)
        End If
    End Sub
    Private Sub Button_Alta_TV_Click(sender As Object, e As EventArgs) Handles Button_Alta_TV.Click
        ' Cleared fields and Modo Cons.Txt_Nuevo open the search dialog for a new entry instead of
        ' an edit.
        Buscar_Localizacion_pss.MAC = Cons.Txt_Vacio
        Buscar_Localizacion_pss.Localizacion = Cons.Txt_Vacio
        Buscar_Localizacion_pss.Modo = Cons.Txt_Nuevo
        Buscar_Localizacion_pss.ShowDialog()
        ' Estado 1 means the dialog was accepted; any other value leaves the folder unchanged.
        If Buscar_Localizacion_pss.Estado = 1 Then
            ' A MAC must be exactly 20 characters; anything else is refused before any request is
            ' sent.
            If Buscar_Localizacion_pss.MAC.Length <> 20 Then
                MsgBox(Cons.Menssaje_MAC_Incorrecta)
            Else
                Dim cadena As New Text.StringBuilder
                cadena.Append(Conxion_SQL.Dom(Cons.Txt_Tabla, Cons.Txt_Buscar_Carpeta_Tabla_Paneles_TV))
                cadena.Append(Conxion_SQL.Dom(Cons.Txt_Accion, Cons.Txt_Alta))
                cadena.Append(Conxion_SQL.Dom(Cons.Txt_Carpeta_ID, CStr(ID_Carpeta)))
                cadena.Append(Conxion_SQL.Dom(Cons.Txt_General_Tenant, CStr(Conxion_SQL.Tenant)))
                cadena.Append(Conxion_SQL.Dom(Cons.Txt_Localizador, Buscar_Localizacion_pss.Localizacion))
                cadena.Append(Conxion_SQL.Dom(Cons.Txt_Mac, Buscar_Localizacion_pss.MAC))

                Dim Respuesta As String
                Respuesta = Conxion_SQL.Buscar_Datos(Cons.Txt_Buscar_Mysql_PHP & System.Net.WebUtility.UrlEncode(Conxion_SQL.EnComodin(cadena.ToString)))

                If Conxion_SQL.Tiene_Data(Respuesta, Cons.Txt_DB_Error, Cons.Txt_Vacio) = Cons.Txt_Si Then
                    Llenar_Paneles()
                Else
                    MsgBox(Cons.Msj_DB)
                End If
            End If
        End If
    End Sub
    Private Sub ListBox_Paneles_TV_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_Paneles_TV.SelectedIndexChanged
    End Sub
    Private Sub ListBox_Paneles_TV_DoubleClick(sender As Object, e As EventArgs) Handles ListBox_Paneles_TV.DoubleClick
        If Me.ListBox_Paneles_TV.SelectedIndex <> -1 Then
            ' Shifts the 0-based list index to the 1-based array slot; for example, the first
            ' item, index 0, reads Paneles_TV(1).
            Dim Num_Paneles_TV As Integer = ListBox_Paneles_TV.SelectedIndex + 1

            Buscar_Localizacion_pss.MAC = Paneles_TV(Num_Paneles_TV).Mac
            Buscar_Localizacion_pss.Localizacion = Paneles_TV(Num_Paneles_TV).Localizacion
            Buscar_Localizacion_pss.Modo = Cons.Txt_Editar
            Buscar_Localizacion_pss.ShowDialog()
            ' Estado 1 sends an edit with the panel's Id and the new locator and MAC, and -1 sends
            ' a removal by Id. Any other Estado sends nothing but still reaches the reload below.
            Select Case Buscar_Localizacion_pss.Estado
                Case 1
                    If Buscar_Localizacion_pss.MAC.Length <> 20 Then
                        MsgBox(Cons.Menssaje_MAC_Incorrecta)
                        ' Exiting here skips the reload, so the list still shows the values from
                        ' before the dialog.
                        Exit Sub
                    End If
                    Dim cadena As New Text.StringBuilder
                    cadena.Append(Conxion_SQL.Dom(Cons.Txt_Tabla, Cons.Txt_Buscar_Carpeta_Tabla_Paneles_TV))
                    cadena.Append(Conxion_SQL.Dom(Cons.Txt_Accion, Cons.Txt_Baja_Modificar))
                    cadena.Append(Conxion_SQL.Dom(Cons.Txt_Id, CStr(Paneles_TV(Num_Paneles_TV).Id)))
                    cadena.Append(Conxion_SQL.Dom(Cons.Txt_General_Tenant, CStr(Conxion_SQL.Tenant)))
                    cadena.Append(Conxion_SQL.Dom(Cons.Txt_Localizador, Buscar_Localizacion_pss.Localizacion))
                    cadena.Append(Conxion_SQL.Dom(Cons.Txt_Mac, Buscar_Localizacion_pss.MAC))

                    Dim Respuesta As String
                    Respuesta = Conxion_SQL.Buscar_Datos(Cons.Txt_Buscar_Mysql_PHP & System.Net.WebUtility.UrlEncode(Conxion_SQL.EnComodin(cadena.ToString)))

                    If Conxion_SQL.Tiene_Data(Respuesta, Cons.Txt_DB_Error, Cons.Txt_Vacio) <> Cons.Txt_Si Then
                        MsgBox(Cons.Msj_DB)
                        Exit Sub
                    End If
                Case -1
                    Dim cadena As New Text.StringBuilder
                    cadena.Append(Conxion_SQL.Dom(Cons.Txt_Tabla, Cons.Txt_Buscar_Carpeta_Tabla_Paneles_TV))
                    cadena.Append(Conxion_SQL.Dom(Cons.Txt_Accion, Cons.Txt_Baja_Anular))
                    cadena.Append(Conxion_SQL.Dom(Cons.Txt_Id, CStr(Paneles_TV(Num_Paneles_TV).Id)))
                    cadena.Append(Conxion_SQL.Dom(Cons.Txt_General_Tenant, CStr(Conxion_SQL.Tenant)))

                    Dim Respuesta As String
                    Respuesta = Conxion_SQL.Buscar_Datos(Cons.Txt_Buscar_Mysql_PHP & System.Net.WebUtility.UrlEncode(Conxion_SQL.EnComodin(cadena.ToString)))

                    If Conxion_SQL.Tiene_Data(Respuesta, Cons.Txt_DB_Error, Cons.Txt_Vacio) <> Cons.Txt_Si Then
                        MsgBox(Cons.Msj_DB)
                        Exit Sub
                    End If
            End Select
            ' The reload also discards the selection, because the list is cleared and refilled.
            Llenar_Paneles()
        End If
    End Sub
    Private Sub Button_Alta_Control_Click(sender As Object, e As EventArgs) Handles Button_Alta_Control.Click
        ' A new control panel starts in mode 1 and already linked to this folder, so it passes the
        ' client filter on reload unless the dialog changes either value.
        Panel_Nuevo_Conenido.Mac = Cons.Txt_Vacio
        Panel_Nuevo_Conenido.Modo = 1
        Panel_Nuevo_Conenido.ID_Carpetas = ID_Carpeta
        Panel_Nuevo_Conenido.Localizacion = Cons.Txt_Vacio
        Panel_Nuevo_Conenido.ShowDialog()
        ' The dialog's stat is checked instead of an Estado code; only an accepted dialog sends
        ' anything.
        If Panel_Nuevo_Conenido.stat Then
            If Panel_Nuevo_Conenido.Mac.Length <> 20 Then
                MsgBox(Cons.Menssaje_MAC_Incorrecta)
            Else
                Dim parametros As New Text.StringBuilder
                parametros.Append(Conxion_SQL.Dom(Cons.Txt_Tabla, Cons.Txt_Buscar_Carpeta_Tabla_Paneles_Control))
                parametros.Append(Conxion_SQL.Dom(Cons.Txt_Accion, Cons.Txt_Alta))
                parametros.Append(Conxion_SQL.Dom(Cons.Txt_General_Tenant, CStr(Conxion_SQL.Tenant)))
                parametros.Append(Conxion_SQL.Dom(Cons.Txt_General_Modo, Panel_Nuevo_Conenido.Modo))
                parametros.Append(Conxion_SQL.Dom(Cons.Txt_Localizador, Panel_Nuevo_Conenido.Localizacion))
                parametros.Append(Conxion_SQL.Dom(Cons.Txt_Gral_ID_Carpetas, Panel_Nuevo_Conenido.ID_Carpetas))
                parametros.Append(Conxion_SQL.Dom(Cons.Txt_Mac, Panel_Nuevo_Conenido.Mac))

                Dim Respuesta As String
                Respuesta = Conxion_SQL.Buscar_Datos(Cons.Txt_Buscar_Mysql_PHP & System.Net.WebUtility.UrlEncode(Conxion_SQL.EnComodin(parametros.ToString)))

                If Conxion_SQL.Tiene_Data(Respuesta, Cons.Txt_DB_Error, Cons.Txt_Vacio) <> Cons.Txt_Si Then
                    ' Control panel failures use Msj_DB_Control instead of Msj_DB.
                    MsgBox(Cons.Msj_DB_Control)
                Else
                    Llenar_Paneles()
                End If
            End If
        End If
    End Sub
    Private Sub ListBox_Paneles_Control_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_Paneles_Control.SelectedIndexChanged
    End Sub
    Private Sub ListBox_Paneles_Control_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListBox_Paneles_Control.MouseDoubleClick
        If Me.ListBox_Paneles_Control.SelectedIndex <> -1 Then
            ' Uses the same index-to-slot shift as the TV list.
            Dim Num_Paneles_Control As Integer = ListBox_Paneles_Control.SelectedIndex + 1

            Panel_Nuevo_Conenido.Mac = Paneles_Control(Num_Paneles_Control).Mac
            Panel_Nuevo_Conenido.Modo = Paneles_Control(Num_Paneles_Control).Modo
            ' The stored folder list is passed unchanged, so an edit keeps links to other folders
            ' unless the dialog changes them.
            Panel_Nuevo_Conenido.ID_Carpetas = Paneles_Control(Num_Paneles_Control).ID_Carpetas
            Panel_Nuevo_Conenido.Localizacion = Paneles_Control(Num_Paneles_Control).Localizacion
            Panel_Nuevo_Conenido.ShowDialog()
            If Panel_Nuevo_Conenido.stat Then
                If Panel_Nuevo_Conenido.Mac.Length <> 20 Then
                    MsgBox(Cons.Menssaje_MAC_Incorrecta)
                Else
                    Dim parametros As New Text.StringBuilder
                    parametros.Append(Conxion_SQL.Dom(Cons.Txt_Tabla, Cons.Txt_Buscar_Carpeta_Tabla_Paneles_Control))
                    parametros.Append(Conxion_SQL.Dom(Cons.Txt_Accion, Cons.Txt_Baja_Modificar))
                    ' Control panels are identified by Cons.Txt_Id_Control, while TV panels use
                    ' Cons.Txt_Id.
                    parametros.Append(Conxion_SQL.Dom(Cons.Txt_Id_Control, CStr(Paneles_Control(Num_Paneles_Control).Id)))
                    parametros.Append(Conxion_SQL.Dom(Cons.Txt_General_Tenant, CStr(Conxion_SQL.Tenant)))
                    parametros.Append(Conxion_SQL.Dom(Cons.Txt_General_Modo, Panel_Nuevo_Conenido.Modo))
                    parametros.Append(Conxion_SQL.Dom(Cons.Txt_Localizador, Panel_Nuevo_Conenido.Localizacion))
                    parametros.Append(Conxion_SQL.Dom(Cons.Txt_Gral_ID_Carpetas, Panel_Nuevo_Conenido.ID_Carpetas))
                    parametros.Append(Conxion_SQL.Dom(Cons.Txt_Mac, Panel_Nuevo_Conenido.Mac))

                    Dim Respuesta As String
                    Respuesta = Conxion_SQL.Buscar_Datos(Cons.Txt_Buscar_Mysql_PHP & System.Net.WebUtility.UrlEncode(Conxion_SQL.EnComodin(parametros.ToString)))

                    If Conxion_SQL.Tiene_Data(Respuesta, Cons.Txt_DB_Error, Cons.Txt_Vacio) <> Cons.Txt_Si Then
                        MsgBox(Cons.Msj_DB_Control)
                    Else
                        Llenar_Paneles()
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub Control_Modo_Load(sender As Object, e As EventArgs) Handles Control_Modo.Load
    End Sub
    ''' <summary>
    ''' Is the reverse of the Modo mapping in Load; values other than 0 and 1 leave Modo as it was.
    ''' </summary>
    Private Sub Control_Modo_P_Valor_Cambio(Valor As Integer) Handles Control_Modo.P_Valor_Cambio
        Select Case Valor
            Case 0 : Modo = Cons.Txt_Modo_Low
            Case 1 : Modo = Cons.Txt_Modo_High
        End Select
    End Sub
    Private Sub Control_ST_Load(sender As Object, e As EventArgs) Handles Control_ST.Load

    End Sub
    ''' <summary>
    ''' Is the reverse of the ST mapping in Load; values other than 0 and 1 leave ST unchanged.
    ''' </summary>
    Private Sub Control_ST_P_Valor_Cambio(Valor As Integer) Handles Control_ST.P_Valor_Cambio
        Select Case Valor
            Case 0 : ST = Cons.Txt_ST_ST
            Case 1 : ST = Cons.Txt_ST_Advertising
        End Select
    End Sub
    Private Sub Control_Orientacion_Load(sender As Object, e As EventArgs) Handles Control_Orientacion.Load

    End Sub
    ''' <summary>
    ''' Is the reverse of the Orientacion mapping in Load; values other than 0 and 1 leave
    ''' Orientacion unchanged.
    ''' </summary>
    Private Sub Control_Orientacion_P_Valor_Cambio(Valor As Integer) Handles Control_Orientacion.P_Valor_Cambio
        Select Case Valor
            Case 0 : Orientacion = Cons.Txt_Var_Landscape
            Case 1 : Orientacion = Cons.Txt_Var_Portrait
        End Select
    End Sub
    Private Sub Button_Guardiero_Click(sender As Object, e As EventArgs) Handles Button_Guardiero.Click
        Buscar_Guardiero.ShowDialog()

        ' A Busqueda of 0 or less means nothing was picked, and the current guardiero stays. A
        ' positive value is stored as text in Guardiero_ID.
        If Buscar_Guardiero.Busqueda > 0 Then
            Guardiero_ID = Buscar_Guardiero.Busqueda
            Ver_Guardiero()
        End If
    End Sub
    ''' <summary>
    ''' An empty Guardiero_ID hides the section; otherwise the global table is scanned from slot 1.
    ''' The loop does not stop at a match, so the last matching row wins. If no row matches, the
    ''' panel is shown with whatever the labels and images held before.
    ''' </summary>
    Public Sub Ver_Guardiero()
        If Guardiero_ID = Cons.Txt_Vacio Then
            Panel_Guardiero.Visible = False
            Button_Guardiero.Text = Cons.Txt_Vacio
        Else
            Panel_Guardiero.Visible = True
            For i As Integer = 1 To Var_Globales.Tabla_paneles_guardieros_num
                If Var_Globales.Tabla_paneles_guardieros(i).ID = Guardiero_ID Then
                    Button_Guardiero.Text = Var_Globales.Tabla_paneles_guardieros(i).Nombre
                    Label_G_Zona.Text = Var_Globales.Tabla_paneles_guardieros(i).Zona
                    Label_G_Maps.Text = Var_Globales.Tabla_paneles_guardieros(i).Maps
                    Label_G_Dir.Text = Var_Globales.Tabla_paneles_guardieros(i).Direccion
                    Label_G_Pob.Text = Var_Globales.Tabla_paneles_guardieros(i).Poblacion

                    ' The record's Logo field goes into PictureBox_qr, and the file on disk goes
                    ' into PictureBox_Logo.
                    If Var_Globales.Tabla_paneles_guardieros(i).Logo <> Cons.Txt_Vacio Then
                        PictureBox_qr.Image = Datos_Gral.Convertir_Base_Image(Var_Globales.Tabla_paneles_guardieros(i).Logo)
                    Else
                        PictureBox_qr.Image = Nothing
                    End If

                    ' The file name is built from PATH_IMG_GUARDIERO, the
                    ' Tabla_paneles_guardieros_mod value and Cons.Txt_PNG, not from the matched
                    ' row, so every match shows the same file.
                    Dim Fichero_QR As String = Var_Globales.PATH_IMG_GUARDIERO & Cons.Txt_Gion_Bajo & Var_Globales.Tabla_paneles_guardieros_mod & Cons.Txt_PNG
                    If System.IO.File.Exists(Fichero_QR) Then
                        ' Loading from a byte copy leaves no handle open on the file, so the copy
                        ' and delete handlers can overwrite or remove it while it is shown.
                        PictureBox_Logo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(Fichero_QR)))
                    Else
                        PictureBox_Logo.Image = Nothing
                    End If


                End If
            Next

        End If
    End Sub

    Private Sub Button_G_Anular_Click(sender As Object, e As EventArgs) Handles Button_G_Anular.Click
        ' An empty ID takes the hide branch of Ver_Guardiero, which clears the button text; the
        ' saved PNG is left on disk.
        Guardiero_ID = Cons.Txt_Vacio
        Ver_Guardiero()
    End Sub

    Private Sub PictureBox_Logo_Click(sender As Object, e As EventArgs) Handles PictureBox_Logo.Click
        Dim Dialogo As New OpenFileDialog
        Dialogo.Multiselect = False
        Dialogo.Filter = "Imagen JPG (*.jpg)|*.jpg|Imagen PNG (*.png)|*.png"
        ' FilterIndex is 1-based, so 2 opens the dialog on the PNG filter.
        Dialogo.FilterIndex = 2
        Dialogo.RestoreDirectory = True
        If Dialogo.ShowDialog() = DialogResult.OK Then
            ' The chosen file is copied with overwrite on, to the same path Ver_Guardiero reads. A
            ' JPG keeps its bytes but gets the Txt_PNG name.
            System.IO.File.Copy(Dialogo.FileName, Var_Globales.PATH_IMG_GUARDIERO & Cons.Txt_Gion_Bajo & Var_Globales.Tabla_paneles_guardieros_mod & Cons.Txt_PNG, True)
            PictureBox_Logo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(Var_Globales.PATH_IMG_GUARDIERO & Cons.Txt_Gion_Bajo & Var_Globales.Tabla_paneles_guardieros_mod & Cons.Txt_PNG)))
            ' Crear_Visor is given the folder name of the Carpetas entry at the same
            ' Tabla_paneles_guardieros_mod index used for the file name.
            Crear_Visor(Carpetas(Var_Globales.Tabla_paneles_guardieros_mod).Carpeta_Nombre, Cons.Txt_Vacio, Cons.Txt_Subir_QR, True)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Fichero_QR As String = Var_Globales.PATH_IMG_GUARDIERO & Cons.Txt_Gion_Bajo & Var_Globales.Tabla_paneles_guardieros_mod & Cons.Txt_PNG
        ' AndAlso means the confirmation only appears when the file exists; Cancel leaves both the
        ' file and the server untouched.
        If System.IO.File.Exists(Fichero_QR) AndAlso MsgBox(Cons.Msj_Borrar_QR, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' The local file is removed before the request is sent, so a failed request still
            ' leaves it deleted here.
            System.IO.File.Delete(Fichero_QR)
            PictureBox_Logo.Image = Nothing

            Dim parametros As New Text.StringBuilder
            parametros.Append(Conxion_SQL.Dom(Cons.Txt_Accion, Cons.Txt_Borrar_QR))
            parametros.Append(Conxion_SQL.Dom(Cons.Txt_Tabla, Cons.Txt_Tabla_Guardieros))
            parametros.Append(Conxion_SQL.Dom(Cons.Txt_General_Tenant, CStr(Conxion_SQL.Tenant)))
            ' The server is told which folder by the name after Limpiar_Texto, not by ID_Carpeta.
            Dim Nombre As String = Limpiar_Texto(Carpeta_nombre)
            parametros.Append(Conxion_SQL.Dom(Cons.Txt_Gral_Nombre, Nombre))
            Dim Cifrado As New 암호화도구(Clave_QueryString)
            ' Unlike the other requests in this form, this one is encrypted with 암호화도구 instead
            ' of passing through EnComodin.
            Dim cadena As String = Cifrado.암호화(parametros.ToString)

            Dim Respuesta As String
            Respuesta = Conxion_SQL.Buscar_Datos(Cons.Txt_Buscar_Mysql_PHP & System.Net.WebUtility.UrlEncode(cadena))

            ' Success is judged the same way as the other requests, but failures show
            ' Msj_Borrar_Error.
            If Conxion_SQL.Tiene_Data(Respuesta, Cons.Txt_DB_Error, Cons.Txt_Vacio) <> Cons.Txt_Si Then
                MsgBox(Cons.Msj_Borrar_Error)
            End If
        End If
    End Sub
End Class
