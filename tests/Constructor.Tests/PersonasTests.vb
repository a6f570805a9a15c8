Imports Constructor

' Personas, the first menu entry: a person saved in FormEPersonas (the edit screen FormBPersonas
' opens for Chile) is found again by FormBPersonas' search.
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
                e.TxtRut.Text = "76.123.456-7"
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
                b.TxtRut.Text = "76.123.456-7"
                b.ButtonBuscar.PerformClick()
                Dim filas = Sesion.Filas(b.DGVBuscar)
                Assert.Single(filas)
                Assert.Equal("Constructora Andina Ltda.", CStr(filas(0).Cells("RazonSocial").Value))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

End Class
