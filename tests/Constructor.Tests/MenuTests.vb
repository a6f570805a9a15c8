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

    <Fact>
    Public Sub Novedades_MuestraLaVersionDelPrograma()
        Iniciar()
        Using d As New Dialogos
            Dim titulo As String = Nothing
            d.AlVer = Sub(f) If TypeOf f Is FormAdminENovedades Then titulo = CType(f, FormAdminENovedades).Label1.Text
            Dim m As New FormMenuPpal
            m.Show()
            ' The button sits on a panel the menu keeps hidden, so its click is raised directly.
            GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(m.ButtonNovedades, {EventArgs.Empty})
            Assert.EndsWith(VELTEVIK_Version, titulo)
            m.Dispose()
        End Using
    End Sub

End Class
