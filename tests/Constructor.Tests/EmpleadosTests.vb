Imports Constructor

' Personas > Empleado (FormEPersonasEmpl): a person is employed in a work once; a second employment of
' the same person, contract type and work, with the same ficha number, is refused by the checks
' TORVEREX_mperempleados_ChequeaRepiteObra / _ChequeaRepiteFicha.
Public Class EmpleadosTests

    <Fact>
    Public Sub EmpleadoEnObra_NoSeRepite()
        Iniciar()
        Using d As New Dialogos
            For vez As Integer = 1 To 2
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 901
                VELTEVIK_LlaveActual2 = 0
                VELTEVIK_LlaveActual3 = "Persona"
                Using e As New FormEPersonasEmpl
                    e.Show()
                    e.TxtObra.Text = "OBRA1"
                    e.ComboTipoContrato.SelectedIndex = 0
                    e.TxtNroFichaObra.Text = "7"
                    e.ButtonGrabar.PerformClick()
                End Using
            Next
            Assert.Equal({"MessageBoxForm: ATENCION. Empleado ya esta en Obra. Nº de Ficha ya existe en Obra."}, d.Vistos)
        End Using
    End Sub

End Class
