' Seeds one resource row straight into mrecursos, opens FormERecursos in edit mode on it and
' presses Duplicar while the prompt is answered automatically. It then checks that the screen
' shows the new code with the copied name, and that the original row keeps its name.
Imports System.Data.SqlClient
Imports Constructor

' Duplicar on FormERecursos: the resource is copied under the code typed in the prompt, and the
' screen then shows the copy (TORVEREX_mrecursos_duplicar's rule).
Public Class DuplicarTests

    <Fact>
    Public Sub Recurso_SeDuplicaConElCodigoNuevo()
        Iniciar()
        Using c As New SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            Dim cmd As New SqlCommand("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad) VALUES (@Cliente, @Empresa, 9301, 'REC-D01', 'Arena fina', 'M3')", c)
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.ExecuteNonQuery()
        End Using
        Using d As New Dialogos
            ' The prompt: its text box takes the new code, its OK button accepts it.
            d.AlVer = Sub(f)
                          ' Walks the prompt's whole control tree with an explicit stack, so
                          ' controls nested inside containers are found as well.
                          Dim todos As New List(Of Control)
                          Dim pila As New Stack(Of Control)(New Control() {f})
                          While pila.Count > 0
                              Dim x = pila.Pop()
                              todos.Add(x)
                              For Each h As Control In x.Controls
                                  pila.Push(h)
                              Next
                          End While
                          todos.OfType(Of TextBox)().First().Text = "REC-D02"
                          ' The OK button is chosen by its DialogResult, not by its position in
                          ' the tree.
                          todos.OfType(Of Button)().First(Function(b) b.DialogResult = DialogResult.OK).PerformClick()
                      End Sub
            ' The form reads these globals when it opens, so they must be set before FormERecursos
            ' is created.
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = "REC-D01"
            Using r As New FormERecursos
                r.Show()
                r.ButtonDuplicar.PerformClick()
                Assert.Equal("REC-D02", r.TxtIdRec.Text)
                Assert.Equal("Arena fina", r.TxtNombre.Text)
            End Using
            ' Reads REC-D01 back, so the original row must still exist beside the copy.
            Assert.Equal("Arena fina", Nombre_de_Recurso("REC-D01"))
        End Using
    End Sub
End Class
