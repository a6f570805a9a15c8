Imports Constructor

' Personas, the first menu entry: a person saved in FormEPersonas (the edit screen FormBPersonas
' opens for Chile) is found again by FormBPersonas' search, and its RUT is checked by Chile's rule unless the person is of
' another country, and its contacts are kept from there; a branch is of a type of Tipo de Sucursal; another country's
' screen (FormEPersonasM) says a wrong identifier once.
Public Class PersonasTests

    <Fact>
    Public Sub PersonaGrabada_SeEncuentraEnLaBusqueda()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = ""
            Using e As New FormEPersonas
                e.Show()
                e.TxtRut.Text = "76123456-0"
                e.TxtRazonSocial.Text = "Constructora Andina Ltda."
                e.TxtNombre.Text = "Andina"
                e.CheckBProveedor.Checked = True
                e.ButtonGrabar.PerformClick()
            End Using
            Assert.Empty(d.Vistos)

            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual3 = ""
            Using b As New FormBPersonas
                b.Show()
                b.TxtRut.Text = "76123456-0"
                b.ButtonBuscar.PerformClick()
                Dim filas = Sesion.Filas(b.DGVBuscar)
                Assert.Single(filas)
                Assert.Equal("Constructora Andina Ltda.", CStr(filas(0).Cells("RazonSocial").Value))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Personas with the company in Chile: Contactos opens the person's contacts to edit, where Nuevo adds two (each field
    ' asked in turn) to the person's branch, Editar renames the second and Eliminar deletes the first, as the other
    ' countries' screen does.
    <Fact>
    Public Sub PersonaChile_SusContactosSeAgreganEditanYEliminan()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = "20068072-3"
            Using e As New FormEPersonas
                e.Show()
                e.TxtRazonSocial.Text = "Constructora G72"
                e.ButtonGrabar.PerformClick()
            End Using
            Dim id As Long = VELTEVIK_LlaveActual5, abierta As String = ""
            Assert.Empty(d.Vistos)
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = id
            Using s As New FormEPersonasDir
                s.Show()
                s.TxtDescripcion.Text = "Casa Matriz G72"
                s.ButtonGrabar.PerformClick()
            End Using
            Dim sucursal = Ejecuta("SELECT Sucursal FROM mpersucursales WHERE IdPer = " & id)
            d.AlVer = Sub(w) If TypeOf w Is FormBContactos Then abierta = CType(w, FormBContactos).TxtIdPer.Text & " " & CType(w, FormBContactos).ButtonNuevo.Visible
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using e As New FormEPersonas
                e.Show()
                e.ButtonContactos.PerformClick()
            End Using
            Assert.Equal(id & " True", abierta)
            ' Each question of a contact (Mono's InputBox: one box and OK) answered in turn; Eliminar's confirmed.
            Dim respuestas As New Queue(Of String)({"Ana Soto", "Jefa", "", "", "ana@g72.cl", "Si", "Luis Rojas", "", "", "", "", "Si", "Luis Rojas P", "", "", "", "", "Si"})
            d.AlVer = Sub(w)
                          Dim caja = w.Controls.OfType(Of TextBox)().FirstOrDefault()
                          If caja Is Nothing Then w.DialogResult = DialogResult.Yes : Return
                          caja.Text = respuestas.Dequeue()
                          CType(w.AcceptButton, Button).PerformClick()
                      End Sub
            Using c As New FormBContactos
                c.Show()
                c.ButtonNuevo.PerformClick()
                c.ButtonNuevo.PerformClick()
                c.DGVBuscar.CurrentCell = Filas(c.DGVBuscar)(1).Cells("Contacto")
                c.ButtonEditar.PerformClick()
                c.DGVBuscar.CurrentCell = Filas(c.DGVBuscar)(0).Cells("Contacto")
                c.ButtonEliminar.PerformClick()
                Assert.Equal({"Luis Rojas P " & sucursal}, Filas(c.DGVBuscar).Select(Function(r) r.Cells("Contacto").Value & " " & r.Cells("Sucursal").Value))
            End Using
        End Using
    End Sub

    ' A person's branch screen offers the types of Tablas > Tipo de Sucursal (glosa 19), one added there included.
    <Fact>
    Public Sub Sucursal_OfreceLosTiposDeTipoDeSucursal()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = 19
            Using g As New FormBGlosas
                g.Show()
                g.ButtonNuevo.PerformClick()
                g.TxtCodigo.Text = "B"
                g.TxtNombre.Text = "Bodega G72"
                g.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = 1
            Using s As New FormEPersonasDir
                s.Show()
                Assert.Contains("Bodega G72", s.ComboTipoSucursal.Items.Cast(Of Object)().Select(Function(x) s.ComboTipoSucursal.GetItemText(x)))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Personas with the company in Chile (FormEPersonas): a RUT of a wrong check digit (11111111-2) says "Rut No valido." and is
    ' not saved, the right one (11111111-1) is; a person saved as of Peru (FormEPersonasM, DNI 4567890) is saved again there
    ' without Chile's check.
    <Fact>
    Public Sub PersonaChile_RutSeVerificaSalvoElDeOtroPais()
        Iniciar()
        Using d As New Dialogos
            Dim pais As String = VELTEVIK_Pais, peru As String
            VELTEVIK_Pais = "Peru"
            Try
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = ""
                Using f As New FormEPersonasM
                    f.Show()
                    f.comboDocIdentidad.SelectedIndex = 0
                    f.TxtRut.Text = "4567890"
                    f.TxtRazonSocial.Text = "Persona Lima 72"
                    f.ButtonGrabar.PerformClick()
                    peru = f.TxtIdPer.Text
                End Using
            Finally
                VELTEVIK_Pais = pais
            End Try
            For Each x In {({"Nuevo", "0", "11111111-2"}), ({"Nuevo", "0", "11111111-1"}), ({"Editar", peru, "4567890"})}
                VELTEVIK_AccionActual = x(0) : VELTEVIK_LlaveActual = x(1) : VELTEVIK_LlaveActual2 = ""
                Using e As New FormEPersonas
                    e.Show()
                    e.TxtRut.Text = x(2)
                    e.TxtRazonSocial.Text = "Persona " & x(2)
                    e.ButtonGrabar.PerformClick()
                    Assert.Equal(x(2) <> "11111111-2", Val(e.TxtIdPer.Text) <> 0)
                End Using
            Next
            Assert.Equal({"MessageBoxForm: Rut No valido."}, d.Vistos.ToArray())
        End Using
    End Sub

    ' ChequeaRut with the company in Chile while the database is out of reach: the person's country can't be read, so
    ' obtenerPaisCliente says its error and gives its default, Chile, whose rule refuses a wrong check digit (11111111-2).
    <Fact>
    Public Sub PaisNoLeido_RutSeVerificaComoChile()
        Iniciar()
        Using d As New Dialogos
            Dim coneccion As String = VELTEVIK_Coneccion, rut As String
            VELTEVIK_Coneccion = ""
            Try
                rut = ChequeaRut("11111111-2")
            Finally
                VELTEVIK_Coneccion = coneccion
            End Try
            Assert.Equal("", rut)
            Assert.Equal("MessageBoxForm: Rut No valido.", d.Vistos.Last())
        End Using
    End Sub

    ' Personas with the company in Peru (FormEPersonasM): a wrong DNI and a wrong RUC each say one message, VERIF_CI's.
    <Fact>
    Public Sub PersonaPeru_IdentificadorErradoDiceUnMensaje()
        Iniciar()
        Dim pais As String = VELTEVIK_Pais
        VELTEVIK_Pais = "Peru"
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                VELTEVIK_LlaveActual2 = ""
                Using f As New FormEPersonasM
                    f.Show()
                    f.TxtRazonSocial.Text = "Constructora Lima"
                    For Each tipo In {0, 1}
                        f.comboDocIdentidad.SelectedIndex = tipo
                        f.TxtRut.Text = "123"
                        f.ButtonGrabar.PerformClick()
                    Next
                End Using
                Assert.Equal({"MessageBoxForm: DNI no válido", "MessageBoxForm: RUC debe ser de 11 dígitos"}, d.Vistos.ToArray())
            End Using
        Finally
            VELTEVIK_Pais = pais
        End Try
    End Sub

    ' Ecuador: an identifier neither a cedula (10) nor a RUC (13), with a letter third (a passport, PAS123456), is given
    ' back by ChequeaRut as typed, with no message, as the screens that look a person up by it need.
    <Fact>
    Public Sub Ecuador_PasaporteVuelveComoSeEscribio()
        Iniciar()
        Dim pais As String = VELTEVIK_Pais
        VELTEVIK_Pais = "Ecuador"
        Try
            Using d As New Dialogos
                Assert.Equal("PAS123456", ChequeaRut("PAS123456"))
                Assert.Empty(d.Vistos)
            End Using
        Finally
            VELTEVIK_Pais = pais
        End Try
    End Sub

    ' Personas with the company in Mexico or in Panamá, spelt with its accent (FormEPersonasM): the CURP of someone born in
    ' 2000 or later, whose next-to-last character is a letter, and a Panamanian cédula are saved with no message.
    <Fact>
    Public Sub PersonaMexicoYPanama_SeGraban()
        Iniciar()
        Dim pais As String = VELTEVIK_Pais
        Try
            Using d As New Dialogos
                For Each caso As String() In New String()() {New String() {"Mexico", "GODE010203HDFRRNA5"}, New String() {"Panamá", "8-123-456"}}
                    VELTEVIK_Pais = caso(0)
                    VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = ""
                    Using f As New FormEPersonasM
                        f.Show()
                        f.comboDocIdentidad.SelectedIndex = 0
                        f.TxtRut.Text = caso(1)
                        f.TxtRazonSocial.Text = "Persona " & caso(1)
                        f.ButtonGrabar.PerformClick()
                        Assert.NotEqual(0, Val(f.TxtIdPer.Text))
                    End Using
                Next
                Assert.Empty(d.Vistos)
            End Using
        Finally
            VELTEVIK_Pais = pais
        End Try
    End Sub

    ' Personas with the company in Ecuador (FormEPersonas): a cédula of province 23 (2300000003) and a public entity's RUC whose
    ' check digit is 0 (1760001200001) are saved; a cédula of a wrong check digit (1700000002) says "Ruc No valido." and is not.
    <Fact>
    Public Sub PersonaEcuador_CedulaYRucSeVerifican()
        Iniciar()
        Using d As New Dialogos
            Dim pais As String = VELTEVIK_Pais
            VELTEVIK_Pais = "Ecuador"
            Try
                For Each rut In {"2300000003", "1700000002", "1760001200001"}
                    VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = ""
                    Using e As New FormEPersonas
                        e.Show()
                        e.TxtRut.Text = rut
                        e.TxtRazonSocial.Text = "Persona " & rut
                        e.ButtonGrabar.PerformClick()
                        Assert.Equal(rut <> "1700000002", Val(e.TxtIdPer.Text) <> 0)
                    End Using
                Next
            Finally
                VELTEVIK_Pais = pais
            End Try
            Assert.Equal({"MessageBoxForm: Ruc No valido."}, d.Vistos.ToArray())
        End Using
    End Sub
End Class
