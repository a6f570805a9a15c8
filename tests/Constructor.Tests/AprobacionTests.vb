Imports Constructor
Imports System.Data.SqlClient

' A document's approval through the program's own routine (Cambia_Estado_CabezaForm1, which the
' approval screens call after stamping the approver): the header of the kind it names is Aprobado; the
' menu's Vista de Aprobaciones Pendientes lists what waits for the user.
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

    ' Aprobaciones > Inic.Partida: an item start of the work budget (the work's budgets 4740 and 4741), sent from
    ' another work (its approval row names OB4741), approved by ADMIN, the first of the works' approvers of starts;
    ' the notice to the next one names the work whose budget holds the start (BUSCA_OBRA: the start's row of
    ' obrapresuppar, then the work of that budget).
    <Fact>
    Public Sub InicioPartida_ElAvisoNombraLaObraDeSuPresupuesto()
        Iniciar()
        Ejecuta("INSERT INTO InicioPartida (Cliente, Empresa, IdPar, IdPpto, CodigoArea, Partida, IdDet, EstadoAprobado) VALUES (@c, @e, 4741, 4741, 'A4741', 'P4741', 4741, 'Por Aprobar')")
        Dim aviso As String = Nothing
        Dim correo As Object = Ejecuta("SELECT MailAprobador FROM opciones WHERE Cliente = @c AND Empresa = @e")
        Try
            Ejecuta("UPDATE mobras SET IdPpto = 4740, IdPptoTrabajo = 4741 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            Ejecuta("UPDATE opciones SET MailAprobador = 'Si' WHERE Cliente = @c AND Empresa = @e")
            Ejecuta("exec TORVEREX_maprobaciones_grabar @Cliente = @c, @Empresa = @e, @Obra = 'OB4741', @Llave = 1, @TipoDoc = 'Inic.Partida', @Usuario1 = 'ADMIN', @Usuario2 = 'ADMIN'")
            Ejecuta("exec TORVEREX_maprobaciones_grabar @Cliente = @c, @Empresa = @e, @Obra = @o, @Llave = 1, @TipoDoc = 'Inic.Partida', @Usuario1 = 'ADMIN', @Usuario2 = 'ADMIN'")
            Graba_Aprobadores("OB4741", "Inic.Partida", 4741, 0)
            Dim carpeta As String = Environment.GetEnvironmentVariable("CARPETA_CORREO")
            Dim antes = IO.Directory.GetFiles(carpeta).Length
            Using d As New Dialogos
                Using a As New FormADocumentosTodos
                    a.Show()
                    a.ListBTipo.SelectedItem = "Inic.Partida"
                    a.DGVBuscar.CurrentCell = Filas(a.DGVBuscar).Single(Function(r) CLng(r.Cells("IdPar").Value) = 4741).Cells("IdPar")
                    a.ButtonAprobar.PerformClick()
                End Using
            End Using
            aviso = IO.Directory.GetFiles(carpeta).OrderBy(Function(f) f).Skip(antes).Select(Function(f) IO.File.ReadAllText(f)).Single(Function(t) t.Contains("Inic.Partida por aprobar"))
        Finally
            Ejecuta("UPDATE mobras SET IdPpto = 0, IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            If Convert.ToString(correo) <> "Si" Then Ejecuta("UPDATE opciones SET MailAprobador = 'No' WHERE Cliente = @c AND Empresa = @e")
            Ejecuta("DELETE FROM maprobaciones WHERE Cliente = @c AND Empresa = @e AND Obra = 'OB4741'")
            Ejecuta("DELETE FROM maprobaciones WHERE Cliente = @c AND Empresa = @e AND Obra = @o AND TipoDoc = 'Inic.Partida'")
        End Try
        Assert.Contains("Inic.Partida NºP4741 de " & VELTEVIK_NombreCR.Trim() & " OBRA1, empresa", CorreoTests.Decodificado(aviso))
    End Sub

    ' Vista de Aprobaciones Pendientes (the universal search's APROBACIONES): of the documents sent for approval
    ' and not Aprobado, those whose approver slot names the signed-in user without a date: an assignment ADMIN
    ' is the second approver of, not a request only another user approves, nor one ADMIN has signed.
    <Fact>
    Public Sub VistaDeAprobaciones_LoQueEsperaAlUsuario()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEpAdmin, EstadoAprobado) VALUES (@c, @e, @o, 9661, 'Por Aprobar')")
        Ejecuta("INSERT INTO mestadosaprob (Cliente, Empresa, Obra, TipoDoc, numero, Usuario1, Fecha1, Usuario2) VALUES (@c, @e, @o, 'Asignacion EP', 9661, 'OTRO', '01-01-2026', 'ADMIN')")
        Ejecuta("INSERT INTO compsrcabeza (Cliente, Empresa, Obra, IdSCabeza, EstadoAprobado) VALUES (@c, @e, @o, 9662, 'Por Aprobar')")
        Ejecuta("INSERT INTO compsrcabeza (Cliente, Empresa, Obra, IdSCabeza, EstadoAprobado) VALUES (@c, @e, @o, 9663, 'Por Aprobar')")
        Ejecuta("INSERT INTO mestadosaprob (Cliente, Empresa, Obra, TipoDoc, numero, Usuario1) VALUES (@c, @e, @o, 'S.Recursos', 9662, 'OTRO')")
        Ejecuta("INSERT INTO mestadosaprob (Cliente, Empresa, Obra, TipoDoc, numero, Usuario1, Fecha1) VALUES (@c, @e, @o, 'S.Recursos', 9663, 'ADMIN', '01-01-2026')")
        Using b As New FormBuscadorUniversal
            b.ztipo = "APROBACIONES"
            b.Show()
            Dim r = Filas(b.DGVBuscar).Where(Function(f) CLng(f.Cells("Numero").Value) > 9660 AndAlso CLng(f.Cells("Numero").Value) < 9670)
            Assert.Equal({"Asignacion EP 9661"}, r.Select(Function(f) f.Cells("TipoDocApro").Value & " " & f.Cells("Numero").Value).ToArray())
        End Using
    End Sub

    ' Aprobaciones > Documentos, Notas de Venta: the list's entry lists the work's two notes sent for approval,
    ' and Aprobar signs and approves the one chosen (its id read as idadmin, its work as Obra); the other still waits.
    <Fact>
    Public Sub NotasDeVenta_SeApruebaLaElegida()
        Iniciar()
        Ejecuta("exec TORVEREX_maprobaciones_grabar @Cliente = @c, @Empresa = @e, @Obra = @o, @Llave = 1, @TipoDoc = 'Nota de Venta', @Usuario1 = 'ADMIN'")
        Try
            For Each id In {8901, 8902}
                Ejecuta("INSERT INTO Ventaoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, EstadoAprobado) VALUES (@c, @e, @o, " & id & ", " & id & ", 'Por Aprobar')")
                Graba_Aprobadores(VELTEVIK_Obra, aTipoDocAprobadores(26), id, 0)
            Next
            Using d As New Dialogos
                Using a As New FormADocumentosTodos
                    a.Show()
                    a.ListBTipo.SelectedItem = "Notas de Venta"
                    Dim r = Filas(a.DGVBuscar).Where(Function(f) CLng(f.Cells("idadmin").Value) > 8900 AndAlso CLng(f.Cells("idadmin").Value) < 8903).ToList()
                    Assert.Equal(2, r.Count)
                    a.DGVBuscar.CurrentCell = r.Single(Function(f) CLng(f.Cells("idadmin").Value) = 8902).Cells("idadmin")
                    a.ButtonAprobar.PerformClick()
                End Using
                Assert.DoesNotContain(d.Vistos, Function(x) x.Contains("Exception"))
            End Using
        Finally
            Ejecuta("DELETE FROM maprobaciones WHERE Cliente = @c AND Empresa = @e AND Obra = @o AND TipoDoc = 'Nota de Venta'")
        End Try
        Assert.Equal("Por Aprobar Aprobado", Ejecuta("SELECT EstadoAprobado FROM Ventaoccabeza WHERE IdOCabeza = 8901") & " " & Ejecuta("SELECT EstadoAprobado FROM Ventaoccabeza WHERE IdOCabeza = 8902"))
    End Sub

    ' Aprobaciones > Asignación EP (FormAAsignaEP), the work filter cleared: an assignment of work OB11637, approved by
    ' ADMIN, its only approver, is Aprobado and its notice names its own work, not the filter's (empty).
    <Fact>
    Public Sub AsignacionEP_ElAvisoNombraSuObra()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEpAdmin, NroContrato, EstadoAprobado) VALUES (@c, @e, 'OB11637', 11637, 11637, 'Por Aprobar')")
        Ejecuta("exec TORVEREX_maprobaciones_grabar @Cliente = @c, @Empresa = @e, @Obra = 'OB11637', @Llave = 1, @TipoDoc = 'Asignacion EP', @Usuario1 = 'ADMIN'")
        Graba_Aprobadores("OB11637", aTipoDocAprobadores(10), 11637, 0)
        Ejecuta("INSERT INTO mnotificaaprobaciones (Cliente, Empresa, Obra, TipoDoc, Usuario1, Nombre1, EMail1) VALUES (@c, @e, 'OB11637', 'Asignacion EP', 'ADMIN', 'Administrador', 'asignaciones@demo.cl')")
        Dim carpeta As String = Environment.GetEnvironmentVariable("CARPETA_CORREO")
        Dim antes = IO.Directory.GetFiles(carpeta).Length
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            Using a As New FormAAsignaEP
                a.Show()
                a.ComboObra.Text = ""
                a.ButtonBuscar.PerformClick()
                a.DGVBuscar.CurrentCell = Filas(a.DGVBuscar).Single(Function(r) CLng(r.Cells("IdEpAdmin").Value) = 11637).Cells("IdEpAdmin")
                a.ButtonAprobar.PerformClick()
            End Using
            Assert.Empty(d.Vistos)
        End Using
        Assert.Equal("Aprobado", CStr(Ejecuta("SELECT EstadoAprobado FROM epadmincabeza WHERE IdEpAdmin = 11637")))
        Dim aviso = IO.Directory.GetFiles(carpeta).OrderBy(Function(f) f).Skip(antes).Select(Function(f) IO.File.ReadAllText(f)).Single(Function(t) t.Contains("asignaciones@demo.cl"))
        Assert.Contains("Nº11637 de " & VELTEVIK_NombreCR.Trim() & " OB11637, empresa", CorreoTests.Decodificado(aviso))
    End Sub

End Class
