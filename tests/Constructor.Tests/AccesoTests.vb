Imports Constructor

' The start of the main program: sign-in (FormAcceso through Control_Acceso against the
' database stand-in), then the company and work (FormParametros).
Public Class AccesoTests

    <Fact>
    Public Sub Ingreso_UsuarioSembrado_EligeEmpresaYObra()
        Using d As New Dialogos
            Dim f = Ingresar("demo123")
            Assert.True(f.DialogResult = DialogResult.OK, String.Join(" | ", d.Vistos))
            Assert.Equal("ADMIN", VELTEVIK_Usuario)
            f.Dispose()

            Dim p = ElegirEmpresaYObra()
            Assert.Equal("EMP1", p.TxtEmpresa.Text)
            Assert.Contains("OBRA1", p.ComboObra.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("Obra"))))
            Assert.Equal(DialogResult.OK, p.DialogResult)
            Assert.Equal("OBRA1", VELTEVIK_Obra)
            ' The user's project (Venta Inmob. > Tesoreria asks for one).
            Assert.Equal("P1", VELTEVIK_Proyecto)
            Assert.Empty(d.Vistos)
            p.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub Ingreso_ClaveErronea_EsRechazado()
        Using d As New Dialogos
            Dim f = Ingresar("otra")
            Assert.NotEqual(DialogResult.OK, f.DialogResult)
            Assert.Contains(d.Vistos, Function(v) v.Contains("Usuario o Clave incorrecta"))
            f.Dispose()
        End Using
    End Sub

    ' Under Mono the sign-in opened shorter by its title bar than its other forms (fixed dialog, no control box), with
    ' Aceptar and Cancelar cut at the bottom edge: the user sees and clicks the whole buttons.
    <Fact>
    Public Sub Acceso_MuestraSusBotonesEnteros()
        Using f As New FormAcceso
            f.Show()
            Assert.True(f.ClientRectangle.Contains(f.OK.Bounds), f.ClientSize.ToString() & " " & f.OK.Bounds.ToString())
            Assert.True(f.ClientRectangle.Contains(f.Cancel.Bounds), f.ClientSize.ToString() & " " & f.Cancel.Bounds.ToString())
        End Using
    End Sub

    ' Opciones' Grabar saves the settings: under Mono it wrote the stored connection empty, and the next start, reading
    ' them again, asked for it (Coneccion a Datos) instead of the sign-in.
    <Fact>
    Public Sub Opciones_Grabar_GuardaLaConeccion()
        Iniciar()
        Dim s = Constructor.My.MySettings.Default
        Dim coneccion = Function() {s.TORVEREX_DireccionBD, s.TORVEREX_NombreBD, s.TORVEREX_UsuarioBD, s.TORVEREX_ClaveBD}
        Dim antes = coneccion()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            Using f As New FormOpciones
                f.Show()
                f.ButtonEditar.PerformClick()
                f.ButtonGrabar.PerformClick()
            End Using
        End Using
        s.Reload()
        Assert.Equal(antes, coneccion())
    End Sub

End Class
