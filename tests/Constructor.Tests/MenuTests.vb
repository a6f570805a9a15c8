Imports Constructor

' The menu: FormMenuPpal opens after the sign-in, enables each entry by the options the user holds
' (the seed grants ADMIN every code, CONSULTA Personas, B1, alone) and opens the entry's screen.
Public Class MenuTests

    <Fact>
    Public Sub Menu_HabilitaLoPermitidoYAbrePersonas()
        Iniciar()
        Using d As New Dialogos
            Dim m As New FormMenuPpal
            m.Show()
            Assert.True(m.ObrasToolStripMenuItem2.Enabled)
            Assert.True(m.PrestamosAPersonasToolStripMenuItem1.Enabled)
            m.PersonasToolStripMenuItem1.PerformClick()
            Assert.Contains(d.Vistos, Function(v) v.StartsWith("FormBPersonas"))
            m.Dispose()

            Try
                Ingresar("consulta123", "CONSULTA").Dispose()
                m = New FormMenuPpal
                m.Show()
                Assert.True(m.PersonasToolStripMenuItem1.Enabled)
                Assert.False(m.PrestamosAPersonasToolStripMenuItem1.Enabled)
                m.Dispose()
            Finally
                Ingresar("demo123").Dispose()
            End Try
        End Using
    End Sub

End Class
