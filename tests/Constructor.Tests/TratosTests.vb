Imports Constructor

' Tratos Cuadrilla: a worker entered in the day's crew from his ficha is listed by the crew screen,
' and the same ficha is refused a second time that day.
Public Class TratosTests

    <Fact>
    Public Sub Cuadrilla_ListaAlTrabajadorYNoRepiteLaFicha()
        Iniciar()
        Using c As New SqlClient.SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            Dim cmd As New SqlClient.SqlCommand("INSERT INTO RemFicha (IdFicha, Cliente, Empresa, Ano, Mes, NFicha, Rut, Apellido1, Apellido2, Nombres, Cargo1, CResultado, Estado) VALUES (9711, 'DEMO', 'EMP1', @Ano, @Mes, 'G11', '11111111-1', 'Rojas', 'Vera', 'Pedro', 'Jornal', 'CRG', 'Vigente')", c)
            cmd.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            cmd.Parameters.AddWithValue("@Mes", Month(VELTEVIK_Fecha))
            cmd.ExecuteNonQuery()
        End Using
        Using d As New Dialogos
            d.AlVer = Sub(f)
                          Dim b = TryCast(f, FormBRemFicha)
                          If b Is Nothing Then Return
                          b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).First(Function(r) CStr(r.Cells("IdFicha").Value) = "9711").Cells("IdFicha")
                          b.ButtonSeleccionar.PerformClick()
                      End Sub
            For vez As Integer = 1 To 2
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                VELTEVIK_LlaveActual2 = Today.ToShortDateString()
                Using e As New FormETratoCuadrillaEdit
                    e.Show()
                    e.ButtonAyudaFichas.PerformClick()
                    e.ButtonGrabar.PerformClick()
                End Using
            Next
            Assert.Equal("MessageBoxForm: Numero de Ficha ya existe", d.Vistos.Last())
            d.AlVer = Nothing
            d.Vistos.Clear()
            VELTEVIK_AccionActual = "Buscar"
            Using l As New FormETratoCuadrilla
                l.Show()
                Dim fila = Filas(l.DGVBuscar).Single(Function(r) CStr(r.Cells("IdTratero").Value) = "9711")
                Assert.Equal("G11", CStr(fila.Cells("Nficha").Value))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

End Class
