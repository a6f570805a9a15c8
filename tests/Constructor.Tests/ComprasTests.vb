Imports Constructor

' Compras: a resource request saved twice stays one request found by its number, and a purchase plan
' is listed by Gestion de Compras within its dates.
Public Class ComprasTests

    <Fact>
    Public Sub SolicitudRecursos_ReGrabadaSeBuscaPorNumero()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Dim id, nro As String
            Using f As New FormECompraSR
                f.Show()
                f.TxtDescripcion.Text = "Solicitud G"
                f.ButtonGrabar.PerformClick()
                f.ButtonEditar.PerformClick()
                f.TxtDescripcion.Text = "Solicitud G revisada"
                f.ButtonGrabar.PerformClick()
                id = f.TxtIdSCabeza.Text
                nro = f.TxtNroSRObra.Text
            End Using
            Using b As New FormBCompraSR
                b.Show()
                b.ComboEstadoSR.SelectedIndex = 0
                b.TxtNumero.Text = nro
                b.ButtonBuscar.PerformClick()
                Dim lista = Filas(b.DGVBuscar)
                Assert.Equal(New String() {id}, lista.Select(Function(r) CStr(r.Cells("IdSCabeza").Value)).ToArray())
                Assert.Equal("Solicitud G revisada", CStr(lista(0).Cells("Descripcion").Value))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    <Fact>
    Public Sub GestionCompras_ListaElPlanGrabado()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = VELTEVIK_Obra
            VELTEVIK_LlaveActual3 = "Compras"
            Dim id As String
            Using f As New FormEComprasgestion
                f.Show()
                f.TxtDescripcion.Text = "Plan de compras G"
                f.ButtonGrabar.PerformClick()
                id = f.TxtIdAvance.Text
            End Using
            For Each tipo In {"Compras", "Consumos"}
                VELTEVIK_AccionActual = "Buscar"
                VELTEVIK_LlaveActual2 = tipo
                Using b As New FormBComprasGestion
                    b.Show()
                    Assert.Equal(tipo = "Compras", Filas(b.DGVBuscar).Any(Function(r) CStr(r.Cells("IdAvance").Value) = id))
                End Using
            Next
            Assert.Empty(d.Vistos)
        End Using
    End Sub

End Class
