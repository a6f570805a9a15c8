Imports Constructor

' Estados de Pago: the contract types are those of the formats Configura Contrato uploads, and a new
' payment contract, with the contractor picked for it, is saved under the company and listed by
' Administracion EP; its Asignación's Enviar ends with its message (the client's supplier-portal
' setting, admin_Cliente's CONTROL1, holds none: no invitation is sent).
Public Class EstadosPagoTests

    <Fact>
    Public Sub Contrato_TomaElTipoDelFormatoSeListaYSeEnvia()
        Iniciar()
        Dim plantilla As String = IO.Path.Combine(IO.Path.GetTempPath(), "SubcontratoG.docx")
        IO.File.WriteAllText(plantilla, "plantilla")
        Using d As New Dialogos
            ' The upload screen with the Word file chosen, as its file dialog leaves it.
            d.AlVer = Sub(f)
                          Dim s = TryCast(f, FormVISubirFormatosEdit)
                          If s Is Nothing Then Return
                          s.Archivo.FileName = plantilla
                          s.TxtArchivo.Text = plantilla
                          s.ButtonGrabar.PerformClick()
                      End Sub
            VELTEVIK_LlaveActual2 = "EPago"
            Using c As New FormVIConfigFormatos
                c.Show()
                c.ButtonNuevo.PerformClick()
                Assert.Contains("SubcontratoG.docx", Filas(c.DGVBuscar).Select(Function(r) CStr(r.Cells("NombreArchivo").Value)))
            End Using

            ' Adm. EP > Nuevo: the basic data, then the contractor picked from Personas.
            Dim id As Long, tipo As String = ""
            d.AlVer = Sub(f)
                          Dim p = TryCast(f, FormBPersonas)
                          If p IsNot Nothing Then
                              p.ButtonBuscar.PerformClick()
                              p.DGVBuscar.CurrentCell = Filas(p.DGVBuscar).First(Function(r) CStr(r.Cells("Nombre").Value) = "Proveedor Demo").Cells("Nombre")
                              p.ButtonSeleccionar.PerformClick()
                          End If
                          Dim e = TryCast(f, FormEEPDatosBasicos)
                          If e IsNot Nothing Then
                              tipo = e.ComboTipoContrato.Text
                              e.ButtonEditar.PerformClick()
                              e.TxtEspecialidad.Text = "Moldajes G"
                              e.ButtonGrabar.PerformClick()
                              id = Val(e.TxtIdEPAdmin.Text)
                          End If
                      End Sub
            ' The contract screen as Administracion EP's Nuevo opens it (shown here without holding the test).
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using a As New FormEEPAdmin
                a.Show()
                Application.DoEvents()
                Assert.Equal({"EPago", "Proveedor Demo"}, {tipo, a.TxtNombre.Text})
            End Using
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBEPAdmin
                b.Show()
                b.ButtonBuscar.PerformClick()
                Dim fila = Filas(b.DGVBuscar).Single(Function(r) CLng(r.Cells("IdEPAdmin").Value) = id)
                Assert.Equal("Proveedor Demo", CStr(fila.Cells("Nombre").Value))
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))

            ' Adm. EP > Asignación > Enviar.
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using a As New FormEEPAsignacion
                a.Show()
                a.ButtonEnviar.PerformClick()
            End Using
            Assert.Equal("MessageBoxForm: Proceso terminado.", d.Vistos.Last())
        End Using
    End Sub

End Class
