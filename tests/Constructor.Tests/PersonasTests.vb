Imports Constructor

' Personas, the first menu entry: a person saved in FormEPersonas (the edit screen FormBPersonas
' opens for Chile) is found again by FormBPersonas' search, and its RUT is checked by Chile's rule unless the person is of
' another country; another country's screen (FormEPersonasM) says a wrong identifier once.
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

End Class
