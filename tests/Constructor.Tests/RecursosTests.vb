Imports System.Reflection
Imports Constructor

' Recursos, the menu entry that opens FormBRecursos: a resource saved by Nuevo (FormERecursos, its code
' box open, a class of the last level) is shown in its grid after Buscar by its code, and a double click
' on its row opens FormERecursos (the edit screen FormBRecursos opens for Chile), as a dialog, on it; its
' Stock Crítico tab keeps the resources ticked with their stock, open orders and what is left to order; its Tipo Uso
' lists the resources to buy or to sell. The other countries' screen (FormERecursosM) reopens a resource with its SAT
' codes' descriptions.
Public Class RecursosTests

    <Fact>
    Public Sub RecursoGrabado_SeBuscaYSeAbreConDobleClick()
        Iniciar()
        Using d As New Dialogos
            Ejecuta("INSERT INTO mrecclases (Cliente, Empresa, Clase, Nombre, Imputable) VALUES (@c, @e, '0902001', 'Aridos RN', 'Si')")
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = ""
            Using r As New FormERecursos
                r.Show()
                Assert.True(r.TxtIdRec.Enabled)
                r.TxtIdRec.Text = "REC-T01"
                r.TxtNombre.Text = "Cemento Especial 25 kg"
                r.TxtUnidad.Text = "SACO"
                r.TxtClase.Text = "0902001"
                r.ButtonGrabar.PerformClick()
            End Using

            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual6 = ""
            VELTEVIK_LlaveActual8 = ""
            Using b As New FormBRecursos
                b.Show()
                b.TxtIdRec.Text = "REC-T01"
                b.ButtonBuscar.PerformClick()
                Dim filas = Sesion.Filas(b.DGVBuscar)
                Assert.Single(filas)
                Assert.Equal("Cemento Especial 25 kg", CStr(filas(0).Cells("Nombre").Value))
                Assert.Empty(d.Vistos)

                ' The double click: the first click makes the row current, the second raises the
                ' grid's DoubleClick. The edit screen is read as it shows, before it is closed.
                Dim codigo As String = Nothing, nombre As String = Nothing
                d.AlVer = Sub(f)
                              Dim r = TryCast(f, FormERecursos)
                              If r IsNot Nothing Then codigo = r.TxtIdRec.Text : nombre = r.TxtNombre.Text
                          End Sub
                b.DGVBuscar.CurrentCell = filas(0).Cells("IdRec")
                GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(b.DGVBuscar, New Object() {EventArgs.Empty})
                Assert.Equal("REC-T01", codigo)
                Assert.Equal("Cemento Especial 25 kg", nombre)
                Assert.Equal(New String() {"FormERecursos"}, d.Vistos.Select(Function(v) v.Split(":"c)(0)).ToArray())
            End Using
        End Using
    End Sub

    ' Tipo Uso: of a resource saved to buy alone and one saved to sell alone (FormERecursos' Comprable and Vendible boxes),
    ' Comprable lists the first and Vendible the second.
    <Fact>
    Public Sub TipoUso_ListaLosComprablesOLosVendibles()
        Iniciar()
        Using d As New Dialogos
            For Each compra In {True, False}
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = ""
                Using r As New FormERecursos
                    r.Show()
                    r.TxtIdRec.Text = If(compra, "REC-C76", "REC-V76")
                    r.TxtNombre.Text = If(compra, "Compra uso 76", "Venta uso 76")
                    r.TxtUnidad.Text = "UN"
                    r.TxtClase.Text = "0902001"
                    r.CHKComprable.Checked = compra
                    r.CHKVendible.Checked = Not compra
                    r.ButtonGrabar.PerformClick()
                End Using
            Next
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual6 = ""
            VELTEVIK_LlaveActual8 = ""
            Using b As New FormBRecursos
                b.Show()
                b.TxtNombre.Text = "uso 76"
                Dim listados As New List(Of String)
                For Each uso In {aComboTipoUsoRec(0), aComboTipoUsoRec(1)}
                    b.ComboTipoUso.Text = uso
                    b.ButtonBuscar.PerformClick()
                    listados.Add(String.Join(", ", Sesion.Filas(b.DGVBuscar).Select(Function(f) CStr(f.Cells("Nombre").Value))))
                Next
                Assert.Equal({"Compra uso 76", "Venta uso 76"}, listados)
            End Using
        End Using
    End Sub

    ' The resources picker of the line editors (FormBRecursos, the "?" of a Solicitud de Recursos line, FormECompraSREdit)
    ' hands the line the resource picked with its code, name, unit and cost type; a resource stored without a cost type
    ' is picked too, its cost type empty.
    <Fact>
    Public Sub RecursoSinTipoCosto_SeEligeEnLaLineaDeSolicitud()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, ConStock, Vigente, Comprable) VALUES (@c, @e, 4731, 'E4731', 'Yeso 4731', 'SACO', 'No', 'Si', 'Si')")
        Using d As New Dialogos
            d.AlVer = Sub(f)
                          Dim r = TryCast(f, FormBRecursos)
                          If r Is Nothing Then Return
                          r.TxtIdRec.Text = "E4731"
                          r.ButtonBuscar.PerformClick()
                          r.DGVBuscar.CurrentCell = Sesion.Filas(r.DGVBuscar).Single().Cells("IdRec")
                          r.ButtonSeleccionar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 0 : VELTEVIK_LlaveActual3 = "FP-Fuera de Ppto."
            VELTEVIK_varstr4 = Nothing
            Using l As New FormECompraSREdit
                l.Show()
                l.ButtonAyudaRecurso.PerformClick()
                Assert.Equal("E4731 Yeso 4731 SACO", l.TxtIdRec.Text & " " & l.TxtNombre.Text & " " & l.TxtUnidad.Text)
            End Using
            Assert.Equal("", VELTEVIK_varstr4)
            Assert.Equal(New String() {"FormBRecursos"}, d.Vistos.Select(Function(v) v.Split(":"c)(0)).ToArray())
        End Using
    End Sub

    ' Ventas > Productos: Productos opens the sales products list (FormVRecursosB), Clase the class
    ' tree (FormVRecursosClaseE) and Unidad the product units (FormBGlosas, list 51). A product saved
    ' with the list's edit screen (FormVRecursosE) is found by its code in a sales note line
    ' (FormVNotaVentaRECR reads it when the code box loses focus).
    <Fact>
    Public Sub ProductoDeVenta_SeAbreDesdeElMenuYSeEncuentraEnLaNotaDeVenta()
        Iniciar()
        Using d As New Dialogos
            Dim lista As Integer
            d.AlVer = Sub(f) If TypeOf f Is FormBGlosas Then lista = CType(f, FormBGlosas).MOD_Tipo
            Using m As New FormMenuPpal
                m.Show()
                m.ProductosToolStripMenuItem2.PerformClick()
                m.ClaseToolStripMenuItem.PerformClick()
                m.UnidadToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal(New String() {"FormVRecursosB", "FormVRecursosClaseE", "FormBGlosas"}, d.Vistos.Select(Function(v) v.Split(":"c)(0)).ToArray())
            Assert.Equal(51, lista)

            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = ""
            Using e As New FormVRecursosE
                e.Show()
                e.TxtIdRec.Text = "PV-T37"
                e.TxtNombre.Text = "Ventana aluminio"
                e.TxtUnidad.Text = "UN"
                e.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = 0
            Using l As New FormVNotaVentaRECR
                l.Show()
                l.TxtIdRec.Text = "PV-T37"
                GetType(Control).GetMethod("OnLostFocus", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(l.TxtIdRec, New Object() {EventArgs.Empty})
                Assert.Equal("Ventana aluminio", l.TxtNombre.Text)
                Assert.Equal("UN", l.TxtUnidad.Text)
            End Using
        End Using
    End Sub

    ' Recursos > Stock Crítico: E6110 ticked in the list is kept as a critical resource of the work once, with its 4 in the
    ' work's stores and the 10 its open order brings; a minimum of 20 typed leaves 6 to order; Eliminar takes it out.
    <Fact>
    Public Sub StockCritico_GuardaLosMarcadosConStockYPedidos()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, ConStock, Vigente) VALUES (@c, @e, 6110, 'E6110', 'Clavos 6110', 'KG', 'Si', 'Si')")
        Ejecuta("INSERT INTO bodsalidacabeza (Cliente, Empresa, Obra, IdBCabeza, TipoBod, NroBodObra, FEmision) VALUES (@c, @e, @o, 6110, 'Devolucion Bodega', 611, '2026-03-02')")
        Ejecuta("INSERT INTO bodsalidadetalle (IdBDetalle, IdBCabeza, IdRec, Cantidad, Bodega) VALUES (6110, 6110, 'E6110', 4, 'BOD61')")
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, EstadoOC) VALUES (@c, @e, @o, 6110, 611, 'Emitida')")
        Ejecuta("INSERT INTO compocdetalle (IdODetalle, IdOCabeza, IdRec, Cantidad, Factor, Precio, SubTot) VALUES (6110, 6110, 'E6110', 10, 1, 1000, 10000)")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual6 = ""
            VELTEVIK_LlaveActual8 = ""
            Using b As New FormBRecursos
                b.Show()
                Dim critico = Function() Filas(b.DGVStockCritico).Where(Function(r) CStr(r.Cells("IdRecursoStock").Value) = "E6110").
                                  Select(Function(r) String.Join(" ", {r.Cells("NombreSC").Value, CDbl(r.Cells("StockMinimo").Value), CDbl(r.Cells("CantidadStock").Value), CDbl(r.Cells("CantidadOC").Value), CDbl(r.Cells("APedir").Value)})).ToArray()
                b.TxtIdRec.Text = "E6110"
                b.ButtonBuscar.PerformClick()
                For Each vez In {1, 2}
                    Filas(b.DGVBuscar).Single().Cells("Sel").Value = True
                    b.ButtonInsertarSelec.PerformClick()
                Next
                Assert.Equal({"Clavos 6110 0 4 10 0"}, critico())
                b.TabRecursos.SelectedTab = b.TabStockCritico
                Dim fila = Filas(b.DGVStockCritico).Single(Function(r) CStr(r.Cells("IdRecursoStock").Value) = "E6110")
                b.DGVStockCritico.CurrentCell = fila.Cells("StockMinimo")
                fila.Cells("StockMinimo").Value = 20
                Assert.Equal({"Clavos 6110 20 4 10 6"}, critico())
                Filas(b.DGVStockCritico).Single(Function(r) CStr(r.Cells("IdRecursoStock").Value) = "E6110").Cells("SelStock").Value = True
                b.ButtonEliminarStock.PerformClick()
                Assert.Empty(critico())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Recursos of a company in Mexico (FormERecursosM): a saleable resource saved with its SAT product and unit codes,
    ' picked from their catalogs, reopens with the codes and their descriptions. A text typed in a catalog finds the rows
    ' whose code or description holds it, not the others.
    <Fact>
    Public Sub RecursoMexico_ReabreConLasDescripcionesSAT()
        Iniciar()
        For Each orden In {"INSERT INTO MMX_CFDI_ClaveProdServ (Codigo, Descripcion) VALUES ('72144770', 'Casas 4770'), ('72144771', 'Bodegas 4771')",
                           "INSERT INTO MMX_CFDI_ClaveUnidad (Codigo, Descripcion) VALUES ('U47', 'Unidad 4770'), ('U48', 'Unidad 4771')"}
            Using c As New SqlClient.SqlConnection(VELTEVIK_ConexionAdm)
                c.Open()
                Dim cmd As New SqlClient.SqlCommand(orden, c)
                cmd.ExecuteNonQuery()
            End Using
        Next
        Dim hallados As New List(Of String)
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim b = TryCast(w, FormBProductosMX)
                          If b Is Nothing Then Return
                          b.TxtBuscar.Text = If(b.MOD_LlaveActual = 98, "u47", "casas 47")
                          b.ButtonBuscar.PerformClick()
                          hallados.Add(String.Join(" ", Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("Codigo").Value)).Where(Function(c) c.StartsWith("U4") OrElse c.StartsWith("7214477"))))
                          b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("Codigo").Value) = If(b.MOD_LlaveActual = 98, "U47", "72144770")).Cells("Codigo")
                          b.ButtonSeleccionar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = ""
            Using r As New FormERecursosM
                r.Show()
                r.TxtIdRec.Text = "REC-M4770"
                r.TxtNombre.Text = "Casa 4770"
                r.TxtUnidad.Text = "UN"
                r.TxtClase.Text = "0902001"
                r.CHKVendible.Checked = True
                r.btnCodigo.PerformClick()
                r.btnUnidad.PerformClick()
                r.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = "REC-M4770"
            Using r As New FormERecursosM
                r.Show()
                Assert.Equal({"72144770 Casas 4770", "U47 Unidad 4770"}, {r.txtCodProducto.Text & " " & r.txtDesProduto.Text, r.txtCodUnidad.Text & " " & r.txtDesUnidad.Text})
            End Using
        End Using
        Assert.Equal({"72144770", "U47"}, hallados)
    End Sub

    ' Clases de Recursos: Eliminar of a class a resource is of, reached in the tree after clicking another (as the arrow
    ' keys move to it): refused as in use, the class stays.
    <Fact>
    Public Sub ClaseRecurso_EnUsoNoSeElimina()
        Iniciar()
        Ejecuta("INSERT INTO mrecclases (Cliente, Empresa, Clase, Nombre, Cuenta, Imputable) VALUES (@c, @e, '7400000', 'Libre 74', '', 'No'), (@c, @e, '7500000', 'Usada 75', '', 'No')")
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRec, Nombre, Clase) VALUES (@c, @e, 'R7501', 'Recurso 75', '7500000')")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Buscar"
                Using f As New FormERecursosClase
                    f.Show()
                    Dim nodo = Function(c As String) f.TreeView1.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text.StartsWith(c & "/"))
                    f.TreeView1.SelectedNode = nodo("7400000")
                    GetType(TreeView).GetMethod("OnNodeMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic).
                        Invoke(f.TreeView1, {New TreeNodeMouseClickEventArgs(nodo("7400000"), MouseButtons.Left, 1, 0, 0)})
                    f.TreeView1.SelectedNode = nodo("7500000")
                    f.ButtonEliminar.PerformClick()
                    Assert.Contains(f.TreeView1.Nodes.Cast(Of TreeNode)(), Function(n) n.Text.StartsWith("7500000/"))
                End Using
                Assert.Contains("MessageBoxForm: El registro esta en uso. No se puede eliminar.", d.Vistos)
            End Using
        Finally
            Ejecuta("DELETE FROM mrecursos WHERE Cliente = @c AND Empresa = @e AND IdRec = 'R7501'")
            Ejecuta("DELETE FROM mrecclases WHERE Cliente = @c AND Empresa = @e AND Clase = '7500000'")
            Ejecuta("DELETE FROM mrecclases WHERE Cliente = @c AND Empresa = @e AND Clase = '7400000'")
        End Try
    End Sub

    ' Utilidades > Reparar Factor de Unidades with the factor the lookup proposed erased (the box is editable): refused
    ' with its message, as a factor of 0 is.
    <Fact>
    Public Sub ReparaFactor_SinFactorSeRehusa()
        Iniciar()
        Using d As New Dialogos
            Using f As New FormUtilGenerales
                f.Show()
                f.TabControl1.SelectedTab = f.TabPage4
                f.TxtIdRec4.Text = "R7601"
                f.TxtUnidadRec4.Text = "m3"
                f.TxtUnidad4.Text = "kg"
                f.TxtFactor4.Text = ""
                f.ButtonGrabar4.PerformClick()
            End Using
            Assert.Equal({"MessageBoxForm: Factor NO puede ser cero."}, d.Vistos)
        End Using
    End Sub

End Class
