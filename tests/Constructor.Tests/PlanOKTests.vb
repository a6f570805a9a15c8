Imports System.Data.SqlClient
Imports System.Xml.Linq
Imports Constructor

' Vouchers Masivos 2 (FormEContPagoM4, tab VI): the payments of a business come from the PlanOK
' service of the company's Admin_PlanOK row (the ServiciosWeb stand-in, whose planok.txt holds
' business 7, and business 9 with a payment code past 32767), are saved and listed in the treasury
' grid; the payments the screen turns into vouchers are marked on the service, whose next listing
' shows the mark.
Public Class PlanOKTests

    Private Shared Function Buscar(ByVal f As FormEContPagoM4, Optional ByVal negocio As String = "7") As List(Of DataGridViewRow)
        f.Tab.SelectedTab = f.TabPageVI
        f.TxtCodProy.Text = negocio
        f.BuscartesoreriaB.PerformClick()
        Return Filas(f.DGVTesoVI)
    End Function

    <Fact>
    Public Sub PagosDelNegocio_SeListanConSuMontoYQuedanMarcados()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = 0
            Using f As New FormEContPagoM4
                f.Show()
                Dim filas = Buscar(f)
                Assert.Empty(d.Vistos)
                ' The company's payments of the business, not those of another company.
                Assert.Equal({"101", "102", "103"}, filas.Select(Function(r) CStr(r.Cells("NroMovtoT").Value)).OrderBy(Function(x) x).ToArray())
                Dim pago = filas.First(Function(r) CStr(r.Cells("NroMovtoT").Value) = "102")
                Assert.Equal(250000D, CDec(pago.Cells("Monto").Value))
                Assert.Equal("Luis Perez Mora", pago.Cells("RazonSocial").Value)
                Assert.Equal(3, Buscar(f).Count)
            End Using
        End Using

        ' The mark the voucher step sends for an "Ingreso" payment, and the listing that follows.
        GetWsDataPlanOK_MarcaPagos(VELTEVIK_Cliente, VELTEVIK_Empresa, "102", "1")
        Dim pagos = XDocument.Parse(GetWsDataPlanOK_ListaPagos(VELTEVIK_Cliente, VELTEVIK_Empresa, "7")).Descendants("pago")
        Assert.Equal("1", pagos.First(Function(p) p.Element("codigo_pago").Value = "102").Element("tipo_accion").Value)
        Assert.Equal("", pagos.First(Function(p) p.Element("codigo_pago").Value = "101").Element("tipo_accion").Value)
    End Sub

    ' Business 9's payment code and business number are past 32767 (a Short's largest): the payment is saved
    ' and listed with both, and the listing shows no error.
    <Fact>
    Public Sub CodigoDePagoGrande_SeGuardaYSeLista()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = 0
            Using f As New FormEContPagoM4
                f.Show()
                Dim pago = Buscar(f, "9").Single()
                Assert.Empty(d.Vistos)
                Assert.Equal(40001L, CLng(pago.Cells("NroMovtoT").Value))
                Assert.Equal(40002, CInt(pago.Cells("NroAdmin").Value))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ClaveIncorrecta_MuestraElErrorDelPrograma()
        Iniciar()
        Clave("otra")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Buscar"
                VELTEVIK_LlaveActual = 0
                Using f As New FormEContPagoM4
                    f.Show()
                    Buscar(f)
                End Using
                Assert.Contains("Error al consumir el API de planOK: Servidor Remoto No Disponible", String.Join(" | ", d.Vistos))
            End Using
        Finally
            Clave("demo-planok")
        End Try
    End Sub

    Private Shared Sub Clave(ByVal valor As String)
        Using c As New SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            Dim cmd As New SqlCommand("UPDATE Admin_PlanOK SET POKApiKey = @Key WHERE Cliente = @Cliente AND Empresa = @Empresa", c)
            cmd.Parameters.AddWithValue("@Key", valor)
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class
