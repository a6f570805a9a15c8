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

    ' A new employment of another person (Personas > Empleado) opens blank, not with the first person's work and ficha.
    <Fact>
    Public Sub EmpleadoNuevo_NoTraeElDeOtraPersona()
        Iniciar()
        Using d As New Dialogos
            For Each per In {903, 904}
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = per
                VELTEVIK_LlaveActual2 = 0
                VELTEVIK_LlaveActual3 = "Persona"
                Using e As New FormEPersonasEmpl
                    e.Show()
                    Assert.Equal(" 0", e.TxtObra.Text & " " & e.TxtNroFichaObra.Text)
                    e.TxtObra.Text = "OBRA1"
                    e.ComboTipoContrato.SelectedIndex = 0
                    e.TxtNroFichaObra.Text = CStr(per)
                    e.ButtonGrabar.PerformClick()
                End Using
            Next
        End Using
    End Sub

    ' A person employed in the work under Tratos and under Fijo (Personas > Empleado): Remuneraciones' line
    ' (FormERemuneraEdit, by his RUT) takes his Fijo employment's ficha.
    <Fact>
    Public Sub EmpleadoFijo_EsElQueTomaRemuneraciones()
        Iniciar()
        Ejecuta("INSERT INTO mpersonas (Cliente1, Empresa, IdPer, Rut, Nombre, Empleado, Vigente) VALUES (@c, @e, 905, '19050000-4', 'Obrero 905', 'Si', 'Si')")
        Using d As New Dialogos
            For Each tipo In {0, 1}
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 905 : VELTEVIK_LlaveActual2 = 0 : VELTEVIK_LlaveActual3 = "Persona"
                Using e As New FormEPersonasEmpl
                    e.Show()
                    e.TxtObra.Text = VELTEVIK_Obra
                    e.ComboTipoContrato.SelectedIndex = tipo
                    e.TxtNroFichaObra.Text = CStr(951 + tipo)
                    e.ButtonGrabar.PerformClick()
                End Using
            Next
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 0
            Using r As New FormERemuneraEdit
                r.Show()
                r.TxtRut.Text = "19050000-4"
                GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(r.TxtRut, {EventArgs.Empty})
                Assert.Equal("952", r.TxtNroFichaObra.Text)
            End Using
        End Using
    End Sub

End Class
