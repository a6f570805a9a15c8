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

    ' A Solicitud de Recursos sent for approval: its approval window finds the request's work, shows
    ' its approver and approves it with ADMIN's date.
    <Fact>
    Public Sub SolicitudDeRecursos_SeApruebaConLaFirmaDeADMIN()
        Iniciar()
        Abre_Coneccion(False)
        For Each texto In {"INSERT INTO compsrcabeza (Cliente, Empresa, Obra, IdSCabeza, NroSRObra, EstadoAprobado) VALUES (@c, @e, @o, 9641, 9641, 'Por Aprobar')",
                         "INSERT INTO mestadosaprob (Cliente, Empresa, Obra, TipoDoc, numero, Usuario1) VALUES (@c, @e, @o, 'S.Recursos', 9641, 'ADMIN')"}
            Dim c As New SqlCommand(texto, Conn)
            c.Parameters.AddWithValue("@c", VELTEVIK_Cliente)
            c.Parameters.AddWithValue("@e", VELTEVIK_Empresa)
            c.Parameters.AddWithValue("@o", VELTEVIK_Obra)
            c.ExecuteNonQuery()
        Next
        Cierra_Coneccion()
        Dim aprobador As String = Nothing
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = "S.Recursos"
            VELTEVIK_LlaveActual2 = 9641
            VELTEVIK_LlaveActual3 = 9641
            VELTEVIK_LlaveActual4 = "Si"
            VELTEVIK_LlaveActual5 = ""
            VELTEVIK_varstr1 = ""
            Using f As New FormEEstadosAprob
                f.Show()
                aprobador = f.TxtUsuario1.Text
                f.ButtonAprobar.PerformClick()
            End Using
        End Using
        Assert.Equal("ADMIN", aprobador)
        Assert.Equal(aEstadoAprobado(2), VELTEVIK_varstr1)
        Abre_Coneccion(False)
        Dim fecha As Object = New SqlCommand("SELECT Fecha1 FROM mestadosaprob WHERE TipoDoc = 'S.Recursos' AND numero = 9641", Conn).ExecuteScalar()
        Cierra_Coneccion()
        Assert.NotEqual("", Convert.ToString(fecha))
    End Sub

End Class
