Imports Constructor

' The menu: FormMenuPpal opens after the sign-in, enables each entry by the options the user holds
' (the seed grants ADMIN every code, CONSULTA Personas, B1, alone) and opens the entry's screen; its support notices.
Public Class MenuTests

    <Fact>
    Public Sub Menu_HabilitaLoPermitidoYAbrePersonas()
        Iniciar()
        Using d As New Dialogos
            Dim m As New FormMenuPpal
            m.Show()
            Assert.True(m.ObrasToolStripMenuItem2.Enabled)
            Assert.True(m.PrestamosAPersonasToolStripMenuItem1.Enabled)
            m.PersonasToolStripMenuItem1.PerformClick()
            Assert.Contains(d.Vistos, Function(v) v.StartsWith("FormBPersonas"))
            m.Dispose()

            Try
                Ingresar("consulta123", "CONSULTA").Dispose()
                m = New FormMenuPpal
                m.Show()
                Assert.True(m.PersonasToolStripMenuItem1.Enabled)
                Assert.False(m.PrestamosAPersonasToolStripMenuItem1.Enabled)
                m.Dispose()
            Finally
                Ingresar("demo123").Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Novedades_MuestraLaVersionDelPrograma()
        Iniciar()
        Using d As New Dialogos
            Dim titulo As String = Nothing
            d.AlVer = Sub(f) If TypeOf f Is FormAdminENovedades Then titulo = CType(f, FormAdminENovedades).Label1.Text
            Dim m As New FormMenuPpal
            m.Show()
            ' The button sits on a panel the menu keeps hidden, so its click is raised directly.
            GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(m.ButtonNovedades, {EventArgs.Empty})
            Assert.EndsWith(VELTEVIK_Version, titulo)
            m.Dispose()
        End Using
    End Sub

    ' Cambio Centro Resultado: the centre chosen (added in its picker) takes the session to its work,
    ' one the user may enter; the picker closed without a choice changes neither.
    <Fact>
    Public Sub CambioCentroResultado_LlevaASuObra()
        Iniciar()
        Using c As New SqlClient.SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            For Each orden In {"INSERT INTO mobras (Cliente, Empresa, Obra, NombreObra, CResultado, Activo) VALUES ('DEMO', 'EMP1', 'OBG19', 'Obra G', 'CRG19', 'Si')",
                             "INSERT INTO admin_usuariosempobras (Cliente, Usuario, Empresa, Obra) VALUES ('DEMO', 'ADMIN', 'EMP1', 'OBG19')"}
                Call New SqlClient.SqlCommand(orden, c).ExecuteNonQuery()
            Next
        End Using
        Dim obra As String = VELTEVIK_Obra, centro As String = VELTEVIK_CResultado
        Using d As New Dialogos
            d.AlVer = Sub(f)
                          Dim g = TryCast(f, FormBGlosas2)
                          If g Is Nothing Then Return
                          g.TxtCResultado.Text = "CRG19"
                          g.ButtonGrabar.PerformClick()
                          g.DGVBuscar.CurrentCell = Filas(g.DGVBuscar).First(Function(r) CStr(r.Cells("CResultado").Value) = "CRG19").Cells("CResultado")
                          g.ButtonSeleccionar.PerformClick()
                      End Sub
            Dim m As New FormMenuPpal
            Try
                m.Show()
                m.CambioCentroResultadoToolStripMenuItem.PerformClick()
                Assert.Equal("OBG19", VELTEVIK_Obra)
                ' The picker closed without a choice keeps the centre and its work.
                d.AlVer = Nothing
                m.CambioCentroResultadoToolStripMenuItem.PerformClick()
                Assert.Equal({"CRG19", "OBG19"}, {VELTEVIK_CResultado, VELTEVIK_Obra})
            Finally
                m.Dispose()
                VELTEVIK_Obra = obra
                VELTEVIK_CResultado = centro
            End Try
        End Using
    End Sub

    ' Support notices: the answer another user writes on the user's ticket is listed, not the user's own comment nor the
    ' answer on another user's ticket; Ver shows it with its ticket, Omitir takes it out.
    <Fact>
    Public Sub NotificacionesSoporte_RespuestasHastaOmitirlas()
        Iniciar()
        Dim usuario As String = VELTEVIK_Usuario
        Using d As New Dialogos
            Try
                For Each notas In {"ADMIN|ADMIN Propio 78|SOPORTE Respuesta 78A", "CONSULTA|SOPORTE Respuesta 78C"}.Select(Function(x) x.Split("|"c))
                    VELTEVIK_Usuario = notas(0) : VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
                    Using f As New FormESoporte
                        f.Show()
                        f.TxtTexto.Text = "Ticket 78 de " & notas(0)
                        f.ButtonGrabar.PerformClick()
                        For Each n In notas.Skip(1)
                            VELTEVIK_Usuario = n.Split(" "c)(0)
                            f.TextComentario.Text = n
                            f.ButtonGrabarNotas.PerformClick()
                        Next
                    End Using
                Next
            Finally
                VELTEVIK_Usuario = usuario
            End Try
            Dim m As New FormMenuPpal
            m.Show()
            Dim fila = Filas(m.DGVNotSoporte).Single()
            Assert.Equal("SOPORTE Respuesta 78A", CStr(fila.Cells("Comentario").Value))
            ' Ver shows the ticket and the answer.
            Dim visto As String = Nothing
            d.AlVer = Sub(f) If TypeOf f Is FormENotificacionSoporte Then visto = CType(f, FormENotificacionSoporte).TxtSoporteCab.Text & "|" & CType(f, FormENotificacionSoporte).TxtSoporteResp.Text
            m.DGVNotSoporte.CurrentCell = fila.Cells("Ver")
            GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(m.DGVNotSoporte, {New DataGridViewCellEventArgs(fila.Cells("Ver").ColumnIndex, fila.Index)})
            Assert.Equal("Ticket 78 de ADMIN|SOPORTE Respuesta 78A", visto)
            Assert.Equal({"FormENotificacionSoporte: Detalle Soporte"}, d.Vistos)
            m.DGVNotSoporte.CurrentCell = fila.Cells("Omitir")
            GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(m.DGVNotSoporte, {New DataGridViewCellEventArgs(fila.Cells("Omitir").ColumnIndex, fila.Index)})
            m.Dispose()
            m = New FormMenuPpal
            m.Show()
            Assert.Empty(Filas(m.DGVNotSoporte))
            m.Dispose()
        End Using
    End Sub

    ' Ver Usuario (a hidden support button) asks a user and a client and shows that user's password:
    ' a user who is not one of the support users is shown none.
    <Fact>
    Public Sub VerUsuario_NoMuestraClavesANoSoporte()
        Iniciar()
        Using d As New Dialogos
            Dim respuestas As New Queue(Of String)({"CONSULTA", "DEMO"})
            d.AlVer = Sub(w)
                          Dim caja = w.Controls.OfType(Of TextBox)().FirstOrDefault()
                          If caja Is Nothing OrElse respuestas.Count = 0 Then Return
                          caja.Text = respuestas.Dequeue()
                          CType(w.AcceptButton, Button).PerformClick()
                      End Sub
            Dim m As New FormMenuPpal
            m.Show()
            GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(m.ButtonVerUsuario, {EventArgs.Empty})
            Assert.DoesNotContain(d.Vistos, Function(v) v.Contains("consulta123"))
            m.Dispose()
        End Using
    End Sub

End Class
