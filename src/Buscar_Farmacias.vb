''' <summary>
''' Pharmacy picker dialog that filters the pharmacy list in Principal.Listado_Farmacias by name
''' once at least three characters are typed. Clicking a row returns that pharmacy's ID in the
''' public Busqueda field and closes the dialog with DialogResult OK. Each showing resets Busqueda
''' and the search box, and Busqueda stays "0" if the dialog closes without a click.
''' </summary>
Public Class Buscar_Farmacias
    ' la Variable de entrada y salida
    Public Busqueda As String
    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        ' Fewer than three characters empties the grid rather than matching nearly every name; the
        ' text clearing in Shown also lands here.
        If TextBox1.Text.Length > 2 Then
            Buscar()
        Else
            ListView1.Items.Clear()
            ListView1.Columns.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the columns and rows on every call, scanning entries 1 through Farmacias_Contador
    ''' inclusive with a case-insensitive substring match on Nombre.
    ''' </summary>
    Public Sub Buscar()
        ListView1.Items.Clear()
        ListView1.View = View.Details
        ListView1.FullRowSelect = True
        ListView1.Columns.Clear()
        ListView1.Columns.Add("CodFarmacia", 50, HorizontalAlignment.Center)
        ListView1.Columns.Add("Razon Social", 350, HorizontalAlignment.Left)
        ListView1.Columns.Add("Direccion ", 350, HorizontalAlignment.Left)
        ListView1.Columns.Add("Telefonos ", 200, HorizontalAlignment.Left)

        Dim i As Integer = 0

        For Contador As Integer = 1 To Principal.Listado_Farmacias.Farmacias_Contador
            If Principal.Listado_Farmacias.Farmacias_Array(Contador).Nombre.ToLower().Contains(TextBox1.Text.ToLower()) Then
                i += 1
                ' The count rises before the check, so the 21st match exits without being added,
                ' which caps the grid at 20 rows.
                If i > 20 Then Exit For
                Dim item As New ListViewItem
                ' The caller receives the guard's ID from the Tag, not the displayed Zona (the
                ' number that Carpeta_Form shows beside "Num:").
                item.Tag = Principal.Listado_Farmacias.Farmacias_Array(Contador).ID
                item.Text = Principal.Listado_Farmacias.Farmacias_Array(Contador).Zona
                item.SubItems.Add(Principal.Listado_Farmacias.Farmacias_Array(Contador).Nombre)
                item.SubItems.Add(Principal.Listado_Farmacias.Farmacias_Array(Contador).Direccion)
                item.SubItems.Add(Principal.Listado_Farmacias.Farmacias_Array(Contador).Poblacion)
                ListView1.Items.Add(item)
            End If

        Next
    End Sub
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click
        Try
            ' With no row selected, index 0 throws; the Catch shows its message and the dialog
            ' stays open.
            Dim ItemSelecc As ListViewItem = ListView1.SelectedItems(0)
            Busqueda = ItemSelecc.Tag
            Hide()
            ' Under Mono a dialog ended by Hide alone leaves its caller disabled: the result ends it.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Buscar_Farmacias_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Buscar_Farmacias_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Under implicit conversion the Integer 0 becomes the string "0".
        Busqueda = 0
        TextBox1.Text = ""
        TextBox1.Focus()
    End Sub
End Class
