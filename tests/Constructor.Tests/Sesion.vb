Imports Constructor

''' <summary>
''' Test helper: the main program's start up to the menu, as Inicio.Main runs it, with the seeded
''' client, user, company and work of the database stand-in.
''' </summary>
Public Module Sesion

    Public Function Ingresar(ByVal clave As String, Optional ByVal usuario As String = "ADMIN") As FormAcceso
        Lee_Coneccion()
        Dim f As New FormAcceso
        f.Show()
        f.TxtCliente.Text = "DEMO"
        f.TxtUsuario.Text = usuario
        f.TxtClave.Text = clave
        f.OK.PerformClick()
        Return f
    End Function

    Public Function ElegirEmpresaYObra() As FormParametros
        Dim p As New FormParametros
        p.Show()
        p.ButtonAyudaEmpresa.PerformClick()
        p.OK.PerformClick()
        Return p
    End Function

    ''' <summary>The rows of a grid, without the line for a new row.</summary>
    Public Function Filas(ByVal g As DataGridView) As List(Of DataGridViewRow)
        Return g.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).ToList()
    End Function

    ''' <summary>Signs in and chooses the company and work once for the tests that need a session.</summary>
    Public Sub Iniciar()
        If VELTEVIK_Obra <> "" Then Return
        Using d As New Dialogos
            Ingresar("demo123").Dispose()
            ElegirEmpresaYObra().Dispose()
        End Using
    End Sub

End Module
