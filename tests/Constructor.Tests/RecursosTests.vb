Imports System.Data.SqlClient
Imports System.Reflection
Imports Constructor

' Recursos, the menu entry that opens FormBRecursos: a stored resource is shown in its grid after
' Buscar, and a double click on its row opens FormERecursos (the edit screen FormBRecursos opens
' for Chile), as a dialog, on that resource. The resource is stored by an INSERT.
Public Class RecursosTests

    <Fact>
    Public Sub RecursoGrabado_SeBuscaYSeAbreConDobleClick()
        Iniciar()
        Using d As New Dialogos
            Using c As New SqlConnection(VELTEVIK_Coneccion)
                c.Open()
                Dim cmd As New SqlCommand("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, Clase, TipoCosto, ConStock, Vigente, BienServ, Comprable, Vendible, Receta) VALUES (@Cliente, @Empresa, @IdRecurso, @IdRec, @Nombre, @Unidad, @Clase, @TipoCosto, @ConStock, @Vigente, @BienServ, @Comprable, @Vendible, @Receta)", c)
                cmd.Parameters.AddWithValue("@Cliente", "DEMO")
                cmd.Parameters.AddWithValue("@Empresa", "EMP1")
                cmd.Parameters.AddWithValue("@IdRecurso", 9101L)
                cmd.Parameters.AddWithValue("@IdRec", "REC-T01")
                cmd.Parameters.AddWithValue("@Nombre", "Cemento Especial 25 kg")
                cmd.Parameters.AddWithValue("@Unidad", "SACO")
                cmd.Parameters.AddWithValue("@Clase", "MAT")
                cmd.Parameters.AddWithValue("@TipoCosto", aTipoCosto(0))
                cmd.Parameters.AddWithValue("@ConStock", "Si")
                cmd.Parameters.AddWithValue("@Vigente", "Si")
                cmd.Parameters.AddWithValue("@BienServ", "Bien")
                cmd.Parameters.AddWithValue("@Comprable", "Si")
                cmd.Parameters.AddWithValue("@Vendible", "No")
                cmd.Parameters.AddWithValue("@Receta", "No")
                cmd.ExecuteNonQuery()
            End Using

            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual6 = ""
            VELTEVIK_LlaveActual8 = ""
            Using b As New FormBRecursos
                b.Show()
                b.TxtIdRec.Text = "REC-T01"
                b.ButtonBuscar.PerformClick()
                Dim filas = Sesion.Filas(b.DGVBuscar)
                Assert.Single(filas)
                Assert.Equal("Cemento Especial 25 kg", CStr(filas(0).Cells("Nombre").Value))
                Assert.Empty(d.Vistos)

                ' The double click: the first click makes the row current, the second raises the
                ' grid's DoubleClick. The edit screen is read as it shows, before it is closed.
                Dim codigo As String = Nothing, nombre As String = Nothing
                d.AlVer = Sub(f)
                              Dim r = TryCast(f, FormERecursos)
                              If r IsNot Nothing Then codigo = r.TxtIdRec.Text : nombre = r.TxtNombre.Text
                          End Sub
                b.DGVBuscar.CurrentCell = filas(0).Cells("IdRec")
                GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(b.DGVBuscar, New Object() {EventArgs.Empty})
                Assert.Equal("REC-T01", codigo)
                Assert.Equal("Cemento Especial 25 kg", nombre)
                Assert.Equal(New String() {"FormERecursos"}, d.Vistos.Select(Function(v) v.Split(":"c)(0)).ToArray())
            End Using
        End Using
    End Sub

End Class
