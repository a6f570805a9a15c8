Imports System.Reflection
Imports Constructor

' Screens whose own handlers (Load, buttons) now reach their events: the employee file sets itself up
' on opening, the line editor of an electronic sales document saves a line under its header, and
' Bodega > Informes prints its report through the Crystal stand-in with the screen's parameters.
Public Class ManejadoresTests

    <Fact>
    Public Sub FichaEmpleado_SeArmaAlAbrir()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using f As New FormERemFicha
                f.Show()
                Assert.Equal(CStr(Year(VELTEVIK_Fecha)), f.TxtAno.Text)
                Assert.Equal(12, f.ComboMes.Items.Count)
                Assert.Equal(CStr(Month(VELTEVIK_Fecha)), f.ComboMes.Text)
                Assert.Equal(2, f.ComboSexo.Items.Count)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub LineaDte_SeGrabaBajoSuCabeza()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using f As New FormDTEVentaDocE
                f.Show()
                f.ComboTipoDoc.SelectedValue = "33"
                f.TxtIdPer.Text = 1
                f.TxtRut.Text = "77000111-5"
                f.TxtNombre.Text = "Ferreteria Norte"
                f.ButtonGrabar.PerformClick()
                ' The editor opens modal from Nueva linea; it is filled as a user does (the price is
                ' worked out when its box loses focus) and saved.
                d.AlVer = Sub(w)
                              Dim m = TryCast(w, FormDTEVentaDocEEditM)
                              If m Is Nothing Then Return
                              m.TxtIdRec.Text = "FIE01"
                              m.TxtNombre.Text = "Fierro 8 mm"
                              m.TxtUnidad.Text = "UN"
                              m.TxtCantidad.Text = 4
                              m.TxtPrecioMoneda.Text = 2500
                              GetType(Control).GetMethod("OnLostFocus", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m.TxtPrecioMoneda, New Object() {EventArgs.Empty})
                              Using d2 As New Dialogos
                                  m.ButtonGrabar.PerformClick()
                              End Using
                          End Sub
                f.ButtonRecNueva.PerformClick()
                Assert.Equal(1, f.DGVRecursos.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                Assert.Equal("Fierro 8 mm", CStr(f.DGVRecursos.Item("nmbitem", 0).Value))
                Assert.Equal(10000D, CDec(f.DGVRecursos.Item("montoitem", 0).Value))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub InformeBodega_ImprimirEntregaLosParametros()
        Iniciar()
        Dim informe As String = ""
        Using d As New Dialogos
            Dim m As New FormMenuPpal
            m.Show()
            d.AlVer = Sub(w)
                          Dim b = TryCast(w, FormInfBodega)
                          If b Is Nothing Then Return
                          b.ComboTipo1.SelectedIndex = 0
                          Using d2 As New Dialogos
                              d2.AlVer = Sub(v) informe = Textos(v)
                              b.ButtonImprimir1.PerformClick()
                          End Using
                      End Sub
            m.InformesToolStripMenuItem3.PerformClick()
            m.Dispose()
        End Using
        Assert.Contains("Inf_BodResumido", informe)
        Assert.Contains("@Obra = " & VELTEVIK_Obra, informe)
        Assert.Contains("@Desde = " & CDate("01-01-2000").ToString(), informe)
    End Sub

End Class
