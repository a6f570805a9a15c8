Imports Constructor

' The procedures of other verbs than save/search/delete, through the screens that call them: the
' period check, the sums of a document's lines, the password change, the profiles' rights rows.
Public Class ReglasTests

    Private Shared Function Filas(ByVal g As DataGridView) As List(Of DataGridViewRow)
        Return g.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).ToList()
    End Function

    ' Periodos Contables: the current month's period is created, a second one is refused; then the
    ' Vouchers entry opens and a two-line voucher is saved and listed with its totals.
    <Fact>
    Public Sub Periodo_AbreVouchersYUnVoucherSuma()
        Iniciar()
        Using d As New Dialogos
            For vez As Integer = 1 To 2
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                Using p As New FormEPeriodos
                    p.Show()
                    p.ButtonGrabar.PerformClick()
                End Using
            Next
            Assert.Equal(New String() {"MessageBoxForm: Periodo ya existe."}, d.Vistos.ToArray())

            d.Vistos.Clear()
            Dim m As New FormMenuPpal
            m.Show()
            m.VouchersToolStripMenuItem1.PerformClick()
            Assert.Empty(d.Vistos)
            Dim b As FormBContMov = Application.OpenForms.OfType(Of FormBContMov)().Single()
            Dim lineas As Integer = 0

            d.AlVer = Sub(f)
                          Dim l = TryCast(f, FormEContMovEdit)
                          If l Is Nothing Then Return
                          lineas += 1
                          Dim primera As Boolean = lineas = 1
                          l.TxtCuenta.Text = If(primera, "1101", "2101")
                          l.TxtGlosa.Text = "Aporte"
                          l.TxtDebe.Text = If(primera, "1500", "0")
                          l.TxtHaber.Text = If(primera, "0", "1500")
                          l.ButtonGrabar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = "Editable"
            Using v As New FormEContMov
                v.Show()
                v.ComboTipoMovto.Text = aTipoMovto(0)
                v.TxtGlosa.Text = "Aporte de capital"
                v.ButtonGrabar.PerformClick()
                v.ButtonRecNueva.PerformClick()
                Assert.Equal(2, Filas(v.DGVCuentas).Count)
                Assert.Equal(1500.0, CDbl(v.TxtTotalDebe.Text))
                Assert.Equal(1500.0, CDbl(v.TxtTotalHaber.Text))
            End Using
            b.ButtonBuscar.PerformClick()
            Dim r = Filas(b.DGVBuscar).Single()
            Assert.Equal(1500.0, CDbl(r.Cells("totaldebe").Value))
            Assert.Equal(1500.0, CDbl(r.Cells("totalhaber").Value))
            b.Close()
            m.Dispose()
        End Using
    End Sub

End Class
