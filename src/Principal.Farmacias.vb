' Buscar_Farmacias' part of Principal: its name for the guard table that 공용모듈 holds.
Partial Friend NotInheritable Class Principal

    Friend NotInheritable Class Listado_Farmacias
        Public Shared ReadOnly Property Farmacias_Array As 공용모듈.항목정보()
            Get
                Return Tabla_paneles_guardieros
            End Get
        End Property

        Public Shared ReadOnly Property Farmacias_Contador As Integer
            Get
                Return Tabla_paneles_guardieros_num
            End Get
        End Property
    End Class

End Class
