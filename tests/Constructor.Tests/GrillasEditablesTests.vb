Imports Constructor

' The written screens whose grid is a table of records typed in place (AFP, Isapres, Variables,
' Aprobadores, Atribuciones de Usuarios): the grid holds a blank row to type into and Grabar saves
' the rows typed, with their decimal amounts read in the Chilean format; Obligadas, Config. Liquidacion and
' Centralizacion's Parametros too, whose Variable button fills the row in. A cell is
' typed into as the grid takes a user's edit: made current, put in edit mode, its editing control given
' the text, the edit ended.
Public Class GrillasEditablesTests

    Private Shared Sub Escribir(ByVal g As DataGridView, ByVal fila As Integer, ByVal columna As String, ByVal texto As String)
        g.CurrentCell = g.Rows(fila).Cells(columna)
        g.BeginEdit(True)
        If TypeOf g.EditingControl Is ComboBox Then
            CType(g.EditingControl, ComboBox).SelectedItem = texto
        Else
            g.EditingControl.Text = texto
        End If
        g.EndEdit()
    End Sub

    Private Shared Function Escritas(ByVal g As DataGridView) As List(Of DataGridViewRow)
        Return Filas(g).Where(Function(r) Not FilaEnBlanco(r)).ToList()
    End Function

    ' Remuneraciones > Parámetros del Mes > A.F.P.: an AFP's 10,58 % and 1,44 % are saved and
    ' handed back to a caller as such, not as 10 and 1.
    <Fact>
    Public Sub AFP_GuardaYDevuelveSusPorcentajesConDecimales()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            Using f As New FormBAFP
                f.Show()
                Dim n As Integer = f.DGVBuscar.Rows.Count - 1
                Escribir(f.DGVBuscar, n, "AFP", "Modelo T37")
                Escribir(f.DGVBuscar, n, "CodAfp", "34")
                Escribir(f.DGVBuscar, n, "PorcFondoAFP", "10,58")
                Escribir(f.DGVBuscar, n, "PorcAdicAFP", "1,44")
                f.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Seleccionar"
            Using f As New FormBAFP
                f.Show()
                f.DGVBuscar.CurrentCell = Filas(f.DGVBuscar).First(Function(r) CStr(r.Cells("AFP").Value) = "Modelo T37").Cells("AFP")
                f.ButtonSeleccionar.PerformClick()
            End Using
            Assert.Equal("Modelo T37", VELTEVIK_varstr1)
            Assert.Equal(10.58, VELTEVIK_varnum1)
            Assert.Equal(1.44, VELTEVIK_varnum2)
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Aprobadores Convenios de Compra: an approver typed as Anticipo Prov. / CONSULTA reopens as
    ' typed. Modelo de Cálculo > Variables: two variables typed one after the other reopen as typed
    ' (0,25 stays 0,25) and no blank variable is saved.
    <Fact>
    Public Sub AprobadorYVariables_EscritosSeReabrenComoSeEscribieron()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_LlaveActual = 2
            VELTEVIK_LlaveActual2 = "OBRA-T37"
            Using f As New FormBAprobadores
                f.Show()
                Escribir(f.DGVBuscar, 0, "TipoDoc", "Anticipo Prov.")
                Escribir(f.DGVBuscar, 0, "Usuario1", "CONSULTA")
                Escribir(f.DGVBuscar, 0, "Hasta1", "1000000")
                f.ButtonGrabar.PerformClick()
            End Using
            Using f As New FormBAprobadores
                f.Show()
                Dim filas = Escritas(f.DGVBuscar)
                Assert.Single(filas)
                Assert.Equal("Anticipo Prov.", CStr(filas(0).Cells("TipoDoc").Value))
                Assert.Equal("CONSULTA", CStr(filas(0).Cells("Usuario1").Value))
            End Using

            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual2 = 2031
            VELTEVIK_LlaveActual3 = 7
            Using f As New FormBRemVariables
                f.Show()
                For Each v In {New String() {"V01", "Gratificacion", "0,25"}, New String() {"V02", "Colacion", "1500"}}
                    Dim n As Integer = f.DGVBuscar.Rows.Count - 1
                    Escribir(f.DGVBuscar, n, "CodVar", v(0))
                    Escribir(f.DGVBuscar, n, "Nombre", v(1))
                    Escribir(f.DGVBuscar, n, "Valor", v(2))
                Next
                f.ButtonGrabar.PerformClick()
            End Using
            Using f As New FormBRemVariables
                f.Show()
                Dim filas = Sesion.Filas(f.DGVBuscar)
                Assert.Equal(New String() {"Gratificacion", "Colacion", ""}, filas.Select(Function(r) Convert.ToString(r.Cells("Nombre").Value)).ToArray())
                Assert.Equal(0.25D, CDec(filas(0).Cells("Valor").Value))
                Assert.Equal(1500D, CDec(filas(1).Cells("Valor").Value))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Remuneraciones > Variables Obligadas, Configuraciones > Liquidacion and Centralizar > Parámetros: a row
    ' typed into the grid's last line, its variable put in by the Variable button, reopens as one record.
    <Fact>
    Public Sub ObligadasLiquidacionYCentralizacion_GuardanLaFilaEscritaConSuVariable()
        Iniciar()
        ' Centralización's parameters are the company's, whatever the month: those another test saved are taken away.
        Ejecuta("DELETE FROM RemCentralizaPara WHERE Cliente = @c AND Empresa = @e")
        Ejecuta("INSERT INTO RemVaraibles (IdVariable, Cliente, Empresa, Ano, Mes, CodVar, Nombre) VALUES (9744, @c, @e, 2044, 6, 'V44', 'Sueldo base 44')")
        Using d As New Dialogos
            d.AlVer = Sub(v)
                          Dim b = TryCast(v, FormBRemVariables)
                          If b Is Nothing Then Return
                          b.TxtAno.Text = "2044" : b.ComboMes.Text = "6" : b.ButtonBuscar.PerformClick()
                          b.ButtonSeleccionar.PerformClick()
                      End Sub
            For Each pantalla In New Dictionary(Of String, Func(Of Form)) From {{"Descripcion", Function() New FormERemObligadas}, {"Seccion", Function() New FormERemConfigLiquidacion}, {"Cuenta", Function() New FormERemCentralizaPara}}
                VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual2 = 2044 : VELTEVIK_LlaveActual3 = 6
                Using f = pantalla.Value.Invoke()
                    f.Show()
                    Dim g = CType(f.Controls.Find("DGVBuscar", True)(0), DataGridView)
                    Escribir(g, g.Rows.Count - 1, pantalla.Key, "T44")
                    CType(f.Controls.Find("ButtonVariable", True)(0), Button).PerformClick()
                    CType(f.Controls.Find("ButtonGrabar", True)(0), Button).PerformClick()
                End Using
                Using f = pantalla.Value.Invoke()
                    f.Show()
                    Dim g = CType(f.Controls.Find("DGVBuscar", True)(0), DataGridView)
                    Assert.Equal({"T44 V44 Sueldo base 44", "  "}, Filas(g).Select(Function(r) r.Cells(pantalla.Key).Value & " " & r.Cells("CodVar").Value & " " & r.Cells("Nombre").Value).ToArray())
                End Using
            Next
            Assert.Equal(Enumerable.Repeat("FormBRemVariables: Variables", 3), d.Vistos)
        End Using
    End Sub

    ' Configuraciones > Liquidacion: Eliminar with the blank line to type into current says "Debe
    ' seleccionar un registro." and deletes nothing; Eliminar of a saved row deletes that row alone.
    <Fact>
    Public Sub ConfigLiquidacion_EliminarEnLaLineaEnBlancoNoBorraNada()
        Iniciar()
        For Each n In {1, 2}
            Ejecuta("INSERT INTO RemConfigLiquidacion (IdConfigLiquidacion, Cliente, Empresa, Ano, Mes, Seccion) VALUES (974" & n & ", @c, @e, 2046, 6, 'S" & n & "')")
        Next
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual2 = 2046 : VELTEVIK_LlaveActual3 = 6
            Using f As New FormERemConfigLiquidacion
                f.Show()
                For Each n In {2, 0}
                    f.DGVBuscar.CurrentCell = f.DGVBuscar.Rows(n).Cells("Seccion")
                    f.ButtonEliminar.PerformClick()
                Next
                Assert.Equal({"S2", ""}, Filas(f.DGVBuscar).Select(Function(r) Convert.ToString(r.Cells("Seccion").Value)).ToArray())
            End Using
            Assert.Equal({"MessageBoxForm: Debe seleccionar un registro.", "MessageBoxForm: ¿ Esta seguro de Eliminar ?"}, d.Vistos)
        End Using
    End Sub

End Class
