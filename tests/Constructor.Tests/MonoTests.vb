Imports Constructor

' Screens that stopped only under Mono: a grid column looked up by name in another letter case
' (Mono's DataGridView finds columns with their case) and a DateTimePicker given its date as text
' (Mono's picker reads only the format it shows).
Public Class MonoTests

    <Fact>
    Public Sub Mov2_CargaConLaColumnaRutNombrada()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = "Editable"
            Using f As New FormEContMov
                f.Show()
                Assert.Equal(VELTEVIK_NombreID, f.DGVCuentas.Columns("Rut").HeaderText)
                Assert.Equal(DateAdd(DateInterval.Year, 10, Today), f.DTPFechaFin.Value)
                Assert.Empty(d.Vistos)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Agenda_AbreConSuRangoDeFechas()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            Using f As New FormVentaSeguimientoBAct
                f.Show()
                Assert.Equal(New Date(Year(VELTEVIK_Fecha) - 1, 1, 1), f.DTPAgendadoDesde.Value)
                Assert.Equal(New Date(Year(VELTEVIK_Fecha) + 2, 1, 1), f.DTPHasta.Value)
                Assert.True(f.ButtonEditar.Enabled)
                Assert.Empty(d.Vistos)
            End Using
        End Using
    End Sub

    ' Ingreso de Maquinaria (FormEMaq): the intake and return dates are saved as the pickers' text
    ' (VarChar(10)) and set back as text when the machine is opened again, so the pickers show the
    ' short date.
    <Fact>
    Public Sub Maquinaria_ReabreConSusFechas()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = ""
            Dim id As String
            Using f As New FormEMaq
                f.Show()
                f.DTPFIngreso.Value = New Date(2026, 9, 14)
                ' The return date is on its own tab, which the user opens to give it.
                f.TabControl1.SelectedTab = f.TabPage4
                f.DTPFechaDevol.Value = New Date(2026, 10, 2)
                f.ButtonGrabar.PerformClick()
                id = f.TxtIdMaq.Text
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using f As New FormEMaq
                f.Show()
                Assert.Equal(New Date(2026, 9, 14), f.DTPFIngreso.Value.Date)
                Assert.Equal(New Date(2026, 10, 2), f.DTPFechaDevol.Value.Date)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

End Class
