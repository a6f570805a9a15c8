Imports Constructor

' Venta Inmob. > Tesoreria (FormVITesoreriaB1): the list opens and shows the movements dated within
' the chosen dates.
Public Class TesoreriaTests

    <Fact>
    Public Sub Tesoreria_ListaLosMovimientosDeLasFechas()
        Iniciar()
        Dim ano As Integer = Year(VELTEVIK_Fecha)
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand("INSERT INTO VITesoreriaCab (Cliente, Empresa, IdTesoreria, NroMovto, Fecha, Glosa) VALUES (@c, @e, 9661, 9661, @f1, 'Pie'), (@c, @e, 9662, 9662, @f2, 'Cuota')", Conn)
        cmd.Parameters.AddWithValue("@c", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@e", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@f1", DateSerial(ano, 2, 10))
        cmd.Parameters.AddWithValue("@f2", DateSerial(ano, 8, 10))
        cmd.ExecuteNonQuery()
        Cierra_Coneccion()
        Using d As New Dialogos
            ' As the menu opens it, with no sale or client chosen before.
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = 0
            VELTEVIK_LlaveActual5 = ""
            VELTEVIK_LlaveActual8 = ""
            VELTEVIK_LlaveActual9 = ""
            Using f As New FormVITesoreriaB1
                f.Show()
                f.DTPDesde.Value = DateSerial(ano, 1, 1)
                f.DTPHasta.Value = DateSerial(ano, 6, 30)
                f.ButtonBuscar.PerformClick()
                Assert.Equal({9661L}, Filas(f.DGVBuscar).Select(Function(r) CLng(r.Cells("IdTesoreria").Value)).Where(Function(x) x > 9660).ToArray())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

End Class
