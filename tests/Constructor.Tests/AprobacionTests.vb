Imports Constructor
Imports System.Data.SqlClient

' A document's approval through the program's own routine (Cambia_Estado_CabezaForm1, which the
' approval screens call after stamping the approver): the header of the kind it names is Aprobado.
Public Class AprobacionTests

    <Fact>
    Public Sub OrdenDeCompra_QuedaAprobada()
        Iniciar()
        Abre_Coneccion(False)
        Dim c As New SqlCommand("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, EstadoAprobado) VALUES (@c, @e, @o, 9101, 9101, 'Por Aprobar')", Conn)
        c.Parameters.AddWithValue("@c", VELTEVIK_Cliente)
        c.Parameters.AddWithValue("@e", VELTEVIK_Empresa)
        c.Parameters.AddWithValue("@o", VELTEVIK_Obra)
        c.ExecuteNonQuery()
        Cierra_Coneccion()
        Using d As New Dialogos
            Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, "O.Compra", 9101, aEstadoAprobado(2), "O.Compra", "9101")
        End Using
        Abre_Coneccion(False)
        Dim estado As Object = New SqlCommand("SELECT EstadoAprobado FROM compoccabeza WHERE IdOCabeza = 9101", Conn).ExecuteScalar()
        Cierra_Coneccion()
        Assert.Equal("Aprobado", CStr(estado))
    End Sub

End Class
