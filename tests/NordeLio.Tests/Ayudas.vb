' What the tests share: a click as a user gives it, and a shown form to hold a control.
Module Ayudas

    Sub Clic(ByVal Control As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Control, {EventArgs.Empty})
    End Sub

    Function Mostrar(ByVal Control As Control) As Form
        Dim Ventana As New Form With {.Width = 700, .Height = 300}
        Ventana.Controls.Add(Control)
        Ventana.Show()
        Application.DoEvents()
        Return Ventana
    End Function

End Module
