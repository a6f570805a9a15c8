Imports Constructor

''' <summary>
''' Test helper: the main program's start up to the menu, as Inicio.Main runs it, with the seeded
''' client, user, company and work of the database stand-in.
''' </summary>
Public Module Sesion

    Public Function Ingresar(ByVal clave As String, Optional ByVal usuario As String = "ADMIN") As FormAcceso
        Lee_Coneccion()
        Dim f As New FormAcceso
        f.Show()
        f.TxtCliente.Text = "DEMO"
        f.TxtUsuario.Text = usuario
        f.TxtClave.Text = clave
        f.OK.PerformClick()
        Return f
    End Function

    Public Function ElegirEmpresaYObra() As FormParametros
        Dim p As New FormParametros
        p.Show()
        p.ButtonAyudaEmpresa.PerformClick()
        p.OK.PerformClick()
        Return p
    End Function

    ''' <summary>What a report viewer shows: the text of its boxes.</summary>
    Public Function Textos(ByVal c As Control) As String
        Dim r As String = If(TypeOf c Is TextBox, c.Text, "")
        For Each x As Control In c.Controls
            r &= Textos(x)
        Next
        Return r
    End Function

    ''' <summary>The rows of a grid, without the line for a new row.</summary>
    Public Function Filas(ByVal g As DataGridView) As List(Of DataGridViewRow)
        Return g.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).ToList()
    End Function

    ''' <summary>A key pressed in the grid's cell being edited, as the cell's box receives it.</summary>
    Public Sub Tecla(ByVal g As DataGridView, ByVal t As Keys)
        Dim m = Message.Create(g.EditingControl.Handle, &H100, New IntPtr(t), IntPtr.Zero)
        g.EditingControl.PreProcessMessage(m)
        Application.DoEvents()
    End Sub

    ''' <summary>The session's month opened from Periodos Contables > Nuevo (it may be open already).</summary>
    Public Sub AbrePeriodo()
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        Using p As New FormEPeriodos
            p.Show()
            p.ButtonGrabar.PerformClick()
        End Using
    End Sub

    ''' <summary>Contabilidad > Parámetros Anuales of the session's year, every account the screen asks for, as a
    ''' user types them (the book's accounts the centralisation posts to: VAT credit, suppliers...).</summary>
    Public Sub ParametrosAnuales()
        VELTEVIK_AccionActual = "Editar"
        Using p As New FormEParametrosCont
            p.Show()
            p.ButtonEditar.PerformClick()
            For Each x In {New With {.Caja = p.TxTCuentaClientes, .Cuenta = "1104402"}, New With {.Caja = p.TxtCuentaProveedores, .Cuenta = "2104401"},
                           New With {.Caja = p.TxtCuentaBoletasCom, .Cuenta = "2104402"}, New With {.Caja = p.TxtCuentaIvaCredito, .Cuenta = "1104401"},
                           New With {.Caja = p.TxtCuentaIvaCreditoNR, .Cuenta = "5104402"}, New With {.Caja = p.TxtCuentaIvaRetCompras, .Cuenta = "2104403"},
                           New With {.Caja = p.TxtCuentaIvaDebito, .Cuenta = "2104404"}, New With {.Caja = p.TxtCuentaRemxPagar, .Cuenta = "2104405"},
                           New With {.Caja = p.TxtCuentaHonorxPagar, .Cuenta = "2104406"}, New With {.Caja = p.TxtCuentaRetHonorarios, .Cuenta = "2104407"},
                           New With {.Caja = p.TxtCuentaOtrasComxPagar, .Cuenta = "2104408"}, New With {.Caja = p.TxtCuentaResAcumulado, .Cuenta = "3104401"}}
                x.Caja.Text = x.Cuenta
            Next
            p.ButtonGrabar.PerformClick()
        End Using
    End Sub

    ''' <summary>Signs in and chooses the company and work once for the tests that need a session.</summary>
    Public Sub Iniciar()
        ' The fonts of the forms earlier tests left are finalized now, while no form is drawing: under Mono,
        ' libgdiplus 6.1 has aborted a run freeing a font's family in the finalizer as the test made another.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        If VELTEVIK_Obra <> "" Then Return
        Using d As New Dialogos
            Ingresar("demo123").Dispose()
            ElegirEmpresaYObra().Dispose()
        End Using
    End Sub

    ''' <summary>Runs a statement on the stand-in, its first value back; @c, @e and @o stand for the session's client,
    ''' company and work.</summary>
    Public Function Ejecuta(ByVal sql As String) As Object
        Using c As New SqlClient.SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            Dim cmd As New SqlClient.SqlCommand(sql, c)
            cmd.Parameters.AddWithValue("@c", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@e", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@o", VELTEVIK_Obra)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>A sales note of the seeded client (or the one given) saved from Notas de Venta > Nuevo; its number.</summary>
    Public Function NuevaNotaVenta(Optional ByVal idPer As String = "1") As String
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = ""
        VELTEVIK_LlaveActual3 = ""
        Using n As New FormVNotaVentaE
            n.Show()
            n.TxtIdPer.Text = idPer
            n.TxtRut.Text = "76.123.456-7"
            n.TxtFormaPago.Text = "Contado"
            n.TxtMoneda.Text = "Peso"
            n.TxtCambio.Text = "1"
            n.txtNombreDD.Text = "Obra Demo"
            n.ButtonGrabar.PerformClick()
            Return n.TxtIdOCabeza.Text
        End Using
    End Function

    ''' <summary>An advance to supplier 1 of the given number, text and amount saved from Anticipos Proveedores > Nuevo;
    ''' its IdAnticipo (its NroAnticipo in nro).</summary>
    Public Function NuevoAnticipo(ByVal numero As String, ByVal descripcion As String, ByVal monto As String, Optional ByRef nro As Long = 0) As String
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = "0"
        Using f As New FormEDocAnticipo
            f.Show()
            f.TxtIdResponsable.Text = "1"
            f.TxtIdPer.Text = "1"
            f.ComboTipo.Text = aTipoDocAnticipo(0)
            f.TxtNumero.Text = numero
            f.TxtDescripcion.Text = descripcion
            f.TxtMontoAnticipo.Text = monto
            f.TxtMontoPendiente.Text = monto
            f.TxtMontoPagado.Text = "0"
            f.ButtonGrabar.PerformClick()
            nro = CLng(f.TxtNroAnticipo.Text)
            Return f.TxtIdAnticipo.Text
        End Using
    End Function

    ''' <summary>Abrir/Cerrar I.Partida (FormBPresupuestoAreaPartida) of the budget given: the first item of its first
    ''' node selected twice, to reopen it and to close it again (the caller answers the questions).</summary>
    Public Sub ReabreYCierraPartida(ByVal idPpto As Object)
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = idPpto
        Using a As New FormBPresupuestoAreaPartida With {.MOD_desde = "Cerrar_Ini"}
            a.Show()
            a.TreeView1.SelectedNode = a.TreeView1.Nodes(0).Nodes(0)
            a.ButtonSeleccionar.PerformClick()
            a.ButtonSeleccionar.PerformClick()
        End Using
    End Sub

End Module
