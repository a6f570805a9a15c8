' Lists the documents linked to one class and opens the chosen one in its editor form. On load, a
' stored procedure fills the grid and the header boxes show the class id and name, so the caller
' must set KeyBuscar, Obra, mNombreClase and wtipo before the form is shown. The Doc button picks
' an editor from the row's TipoDoc and wtipo, then passes the keys to it through the shared
' VELTEVIK_ values. Option Compare Text makes every = string test case-insensitive, so "dt"
' matches "DT".
Option Compare Text

Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports Infragistics.Excel
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars


Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormGClasesDoc
    Public KeyBuscar As String
    Public Obra As String
    Public mNombreClase As String

    ''' <summary>
    ''' Chooses the editor when TipoDoc is neither aTipoBod(9) nor aTipoBod(10); a value other than
    ''' "DT", "SR", "OC" or "OC-EP" opens nothing.
    ''' </summary>
    Public wtipo As String

    Private Sub FormGRecursosDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Buscar()
    End Sub

    Private Sub Buscar()
        Dim mdt As New DataTable
        Dim mAdapter As SqlDataAdapter

        ' Only the command is disposed here; the shared Conn stays as Abre_Coneccion left it.
        Using Cmd As New SqlCommand
            Try
                Abre_Coneccion(False)
                Cmd.Connection = Conn

                Cmd.CommandText = "TORVEREX_compocdetalle_VerClases"
                Cmd.CommandType = CommandType.StoredProcedure
                ' Setting SqlDbType after AddWithValue sends varchar instead of the nvarchar that
                ' a String value would be given.
                Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente).SqlDbType = SqlDbType.VarChar
                Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa).SqlDbType = SqlDbType.VarChar

                Cmd.Parameters.AddWithValue("@Obra", Obra).SqlDbType = SqlDbType.VarChar

                Cmd.Parameters.AddWithValue("@IdClase", KeyBuscar).SqlDbType = SqlDbType.VarChar

                mAdapter = New SqlDataAdapter(Cmd)

                mAdapter.Fill(mdt)

                ' Seleccionar reads the TipoDoc and IdCabeza columns by name, so the procedure's
                ' result must include both.
                DGVBuscar.DataSource = mdt

                TxtIdClase.Text = KeyBuscar
                TxtNombreClase.Text = mNombreClase

            Catch ex As Exception
                ' A failure shows the message and skips the assignments above, so the grid and
                ' text boxes keep their earlier contents.
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    Private Sub ButtonDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDoc.Click
        Seleccionar()

    End Sub
    Private Sub Seleccionar()
        ' Nothing opens unless a current cell exists and is selected.
        If Not IsNothing(DGVBuscar.CurrentCell) Then

            If DGVBuscar.CurrentCell.Selected Then

                ' This test comes before any wtipo branch, so these two document types always open
                ' FormEBodSalida whatever wtipo holds.
                If DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoBod(9) Or _
                   DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoBod(10) Then

                    ' The document forms take no constructor arguments. They get the document only
                    ' through the VELTEVIK_ shared values assigned just before ShowDialog.
                    Dim f1 As New FormEBodSalida
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual3 = ""
                    ' ShowDialog blocks until the editor closes; the grid is not reloaded
                    ' afterwards.
                    f1.ShowDialog()


                ElseIf wtipo = "DT" Then
                    ' Unlike the SR and OC branches, this branch also passes TipoDoc in
                    ' VELTEVIK_LlaveActual2, but it leaves VELTEVIK_LlaveActual3 with its previous
                    ' value.
                    Dim f As New FormECompraDoc
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value
                    f.ShowDialog()

                ElseIf wtipo = "SR" Then
                    Dim f As New FormECompraSR
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    f.ShowDialog()

                ElseIf wtipo = "OC" Then
                    ' For example, with wtipo "OC", a row with TipoDoc "O.Compra" opens
                    ' FormECompraOC and any other TipoDoc opens FormEBodSalida, with that type
                    ' passed in VELTEVIK_LlaveActual2.
                    If DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = "O.Compra" Then
                        Dim f As New FormECompraOC
                        VELTEVIK_AccionActual = "Editar"
                        VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                        KeyBuscar = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                        f.ShowDialog()
                    Else
                        Dim f1 As New FormEBodSalida
                        VELTEVIK_AccionActual = "Editar"
                        VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_LlaveActual2 = DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_LlaveActual3 = ""
                        KeyBuscar = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                        f1.ShowDialog()
                    End If

                ElseIf wtipo = "OC-EP" Then
                    ' Works like the OC branch, adding "Asignacion EP" rows, which open
                    ' FormEEPAsignacion.
                    If DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = "O.Compra" Then
                        Dim f As New FormECompraOC
                        VELTEVIK_AccionActual = "Editar"
                        VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                        KeyBuscar = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                        f.ShowDialog()
                    Else
                        If DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = "Asignacion EP" Then
                            Dim f As New FormEEPAsignacion
                            VELTEVIK_AccionActual = "Editar"
                            VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                            KeyBuscar = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                            f.ShowDialog()
                        Else
                            Dim f1 As New FormEBodSalida
                            VELTEVIK_AccionActual = "Editar"
                            VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                            VELTEVIK_LlaveActual2 = DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value
                            VELTEVIK_LlaveActual3 = ""
                            KeyBuscar = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                            f1.ShowDialog()
                        End If
                    End If

                End If

            End If

        End If

    End Sub

End Class
