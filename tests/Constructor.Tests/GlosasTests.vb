Imports Constructor

' The shared code-table screen FormBGlosas (Monedas, Formas de Pago, Mutuales... each menu entry gives
' its list number): an entry saved in one list is listed there, not in another, and is handed back
' to the caller when chosen.
Public Class GlosasTests

    Private Shared Function Abrir(ByVal lista As Integer, ByVal accion As String) As FormBGlosas
        VELTEVIK_AccionActual = accion
        VELTEVIK_LlaveActual = lista
        Dim f As New FormBGlosas
        f.Show()
        Return f
    End Function

    Private Shared Function Nombres(ByVal f As FormBGlosas) As List(Of String)
        Return Filas(f.DGVBuscar).Select(Function(r) CStr(r.Cells("Nombre").Value)).ToList()
    End Function

    <Fact>
    Public Sub Glosa_SeGrabaEnSuListaYSeDevuelveAlElegirla()
        Iniciar()
        Using d As New Dialogos
            Using f = Abrir(12, "Buscar")
                f.ButtonNuevo.PerformClick()
                f.TxtCodigo.Text = "USD"
                f.TxtNombre.Text = "Dolar"
                f.TxtValor.Text = "1020,5"
                f.ButtonGrabar.PerformClick()
                Assert.Contains("Dolar", Nombres(f))
                f.DGVBuscar.CurrentCell = f.DGVBuscar.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Nombre").Value) = "Dolar").Cells("Nombre")
                Assert.Equal("1020,5", f.DGVBuscar.CurrentRow.Cells("Valor").FormattedValue)
            End Using
            Using otra = Abrir(13, "Buscar")
                Assert.DoesNotContain("Dolar", Nombres(otra))
            End Using

            VELTEVIK_varstr1 = ""
            Using f = Abrir(12, "Seleccionar")
                f.DGVBuscar.CurrentCell = f.DGVBuscar.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Nombre").Value) = "Dolar").Cells("Nombre")
                f.ButtonSeleccionar.PerformClick()
            End Using
            Assert.Equal("Dolar", VELTEVIK_varstr1)
            Assert.Equal(1020.5, VELTEVIK_varnum1)
            Assert.Equal("USD", VELTEVIK_varstr4)
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' A budget's Categoría combo lists the categories (list 65, written in the exec), not a payment
    ' term (list 13).
    <Fact>
    Public Sub Categorias_DelPresupuestoSonLasDeSuLista()
        Iniciar()
        Using d As New Dialogos
            For Each g In {New With {.Lista = 65, .Nombre = "Edificacion 35"}, New With {.Lista = 13, .Nombre = "60 dias 35"}}
                Using f = Abrir(g.Lista, "Buscar")
                    f.ButtonNuevo.PerformClick()
                    f.TxtCodigo.Text = g.Nombre.Substring(0, 3)
                    f.TxtNombre.Text = g.Nombre
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = ""
            Using p As New FormEPresupuesto
                p.Show()
                Dim categorias = p.ComboCategoria.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("Nombre"))).ToList()
                Assert.Contains("Edificacion 35", categorias)
                Assert.DoesNotContain("60 dias 35", categorias)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Tesorería's bank list (FormVITesoreriaE2, list 1 written in the exec) holds the banks saved in their list
    ' (FormBGlosas1), not the electronic document types of list 14.
    <Fact>
    Public Sub Bancos_DeTesoreriaSonLosDeSuLista()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = 1
            Using g As New FormBGlosas1
                g.Show()
                g.TxtCodigo.Text = "B69"
                g.TxtNombre.Text = "Banco 69"
                g.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 0 : VELTEVIK_LlaveActual4 = 1 : VELTEVIK_LlaveActual8 = 0
            Using t As New FormVITesoreriaE2
                t.Show()
                Dim bancos = t.CmbBanco.Items.Cast(Of Object)().Select(Function(x) CStr(x)).ToList()
                Assert.Contains("Banco 69", bancos)
                Assert.DoesNotContain("Factura Electronica", bancos)
            End Using
        End Using
    End Sub

End Class
