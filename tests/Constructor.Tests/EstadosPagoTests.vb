Imports Constructor

' Estados de Pago: the contract types are those of the formats Configura Contrato uploads, and a new
' payment contract is saved under the company and listed by Administracion EP.
Public Class EstadosPagoTests

    <Fact>
    Public Sub Contrato_TomaElTipoDelFormatoYSeLista()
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

            Dim id As Long
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using e As New FormEEPDatosBasicos
                e.Show()
                Assert.Equal("EPago", e.ComboTipoContrato.Text)
                Assert.Contains("SubcontratoG.docx", e.ComboBoxFormato.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("NombreArchivo"))))
                e.ButtonEditar.PerformClick()
                e.TxtEspecialidad.Text = "Moldajes G"
                e.ButtonGrabar.PerformClick()
                id = Val(e.TxtIdEPAdmin.Text)
            End Using
            Assert.NotEqual(0L, id)
            Using b As New FormBEPAdmin
                b.Show()
                b.ButtonBuscar.PerformClick()
                Assert.Contains(id, Filas(b.DGVBuscar).Select(Function(r) CLng(r.Cells("IdEPAdmin").Value)))
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

End Class
