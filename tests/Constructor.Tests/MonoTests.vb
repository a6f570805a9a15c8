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

End Class
