' Lists the audit notes of one document key, or of one text entry when desde is "Otros", and lets
' the user add and delete their own manual notes. Load copies the shared VELTEVIK keys into the
' text boxes and fields. Inicia_campos then sets up the grid, and Llena_Campos fills it from one
' of two stored procedures. Saving and deleting both call Llena_Campos again so the grid shows the
' stored rows. Option Compare Text makes string tests such as desde <> "Otros" ignore case.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Shows the notes of one document, or of one text entry when opened from "Otros". The opener must
''' set the VELTEVIK_LlaveActual values, and for electronic documents xmodo, xtipodte and xfolio, before
''' Load runs.
''' </summary>
Public Class FormEAuditoria
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' xmodo "LBR" makes Llena_Campos replace xfolio with a looked-up Trackid, and desde "Otros"
    ''' switches every query and save to Idtex.
    ''' </summary>
    Public xmodo, xfolio, xtipodte, desde, Idtex As String

    Private Sub FormEAuditoria_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub FormEAuditoria_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEAuditoria_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Inicializo el Tipo de Acción Actual
        MOD_AccionActual = VELTEVIK_AccionActual
        'Codigo
        TxtTipoDoc.Text = VELTEVIK_LlaveActual
        'Llave de la carpeta
        TxtNroDoc.Text = VELTEVIK_LlaveActual2
        'Origen del formulario
        desde = VELTEVIK_LlaveActual3
        'Supuesto Id del texto
        Idtex = VELTEVIK_LlaveActual4
        ' Inicia_campos runs after the text boxes are filled because it reads TxtTipoDoc to decide
        ' whether the electronic panel is shown.
        Inicia_campos()
        Llena_Campos()
    End Sub

    Private Sub Inicia_campos()
        TxtNotas.Text = ""

        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False


        ' Any other document type keeps the grid height and panel visibility set in the designer.
        If TxtTipoDoc.Text = "DOC.DTE" Or TxtTipoDoc.Text = "LBR.ELE" Then
            DGVRecursos.Height = 100
            PanelSII.Visible = True
        End If
    End Sub
    Private Sub Llena_Campos()
        If desde <> "Otros" Then
            Abre_Coneccion(False)
            Dim ad As New SqlDataAdapter("exec TORVEREX_mauditoria_buscar @cliente,@empresa,@tipodoc,@nrodoc", Conn)
            ' Concatenating with "" turns a Nothing value into an empty string, so the parameter
            ' always gets a string.
            ad.SelectCommand.Parameters.AddWithValue("@cliente", "" & VELTEVIK_Cliente)
            ad.SelectCommand.Parameters.AddWithValue("@empresa", "" & VELTEVIK_Empresa)
            ad.SelectCommand.Parameters.AddWithValue("@tipodoc", TxtTipoDoc.Text)
            ad.SelectCommand.Parameters.AddWithValue("@nrodoc", TxtNroDoc.Text)
            Dim objBindingSource As New BindingSource()
            Dim dataTable As New DataTable

            ad.Fill(dataTable)
            objBindingSource.DataSource = dataTable
            ' BindingSource.DataSource hands back the DataTable, so the grid is bound to the table
            ' itself.
            DGVRecursos.DataSource = objBindingSource.DataSource
            Cierra_Coneccion()

            DGVRecursos.Refresh()

            ' If the header query returns no row, xfolio keeps the value the opener set. A null
            ' Trackid becomes "", which fails IsNumeric below and skips the history.
            If xmodo = "LBR" Then
                Abre_Coneccion(False)
                Dim sqlcomm As New SqlCommand
                sqlcomm.CommandText = String.Format("exec TORVEREX_FE_librocabeza_editar @nrodoc")
                sqlcomm.Parameters.AddWithValue("@nrodoc", TxtNroDoc.Text)
                sqlcomm.Connection = Conn
                Dim dr As SqlDataReader = sqlcomm.ExecuteReader()
                If dr.Read() Then
                    xfolio = IIf(System.DBNull.Value.Equals(dr("Trackid")), "", dr("Trackid"))
                End If

                dr.Close()
                Cierra_Coneccion()
            End If

            'Seccion de Fact. Electronica
            If TxtTipoDoc.Text = "DOC.DTE" And IsNumeric(xfolio) Or TxtTipoDoc.Text = "LBR.ELE" And IsNumeric(xfolio) Then
                ' And binds tighter than Or, so this runs only for "DOC.DTE" or "LBR.ELE" with a
                ' numeric xfolio. For example, "LBR.ELE" with folio "123" passes, but "" does not.
                Dim objBindingSource2 As New BindingSource()
                Dim dstable As New DataTable
                ' Any error from the history call is swallowed, and DGVSII keeps whatever it
                ' showed before.
                Try
                    dstable = ClaseFacturador.DTE_Historial(xmodo, xtipodte, xfolio)
                    objBindingSource2.DataSource = dstable
                    DGVSII.DataSource = objBindingSource2.DataSource
                    DGVSII.Refresh()
                Catch ex As Exception

                End Try

            End If
        Else
            Abre_Coneccion(False)
            ' This branch looks up notes by Idtex instead of the document number and never loads
            ' electronic history.
            Dim ad As New SqlDataAdapter("exec TORVEREX_mauditoriatex_buscar @cliente,@empresa,@tipodoc,@idtex", Conn)
            ad.SelectCommand.Parameters.AddWithValue("@cliente", "" & VELTEVIK_Cliente)
            ad.SelectCommand.Parameters.AddWithValue("@empresa", "" & VELTEVIK_Empresa)
            ad.SelectCommand.Parameters.AddWithValue("@tipodoc", TxtTipoDoc.Text)
            ad.SelectCommand.Parameters.AddWithValue("@idtex", "" & Idtex)
            Dim objBindingSource As New BindingSource()
            Dim dataTable As New DataTable

            ad.Fill(dataTable)
            objBindingSource.DataSource = dataTable
            DGVRecursos.DataSource = objBindingSource.DataSource
            Cierra_Coneccion()

            DGVRecursos.Refresh()
        End If
    End Sub
    Private Sub Grabar()
        If desde <> "Otros" Then

            ' Val takes the leading number, so "12A" gives 12 and text with no digits gives 0. The
            ' action "Manual" is what the delete check later requires.
            Graba_Notas(TxtTipoDoc.Text, CLng(Val(TxtNroDoc.Text)), "Manual", TxtNotas.Text)

        Else

            Graba_NotasText(TxtTipoDoc.Text, Idtex, "Manual", TxtNotas.Text)
        End If


    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
        ' The box is cleared and the grid reloaded so the new note appears at once.
        TxtNotas.Text = ""
        Llena_Campos()
    End Sub

    Private Sub ButtonEliminar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEliminar.Click
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        If Not IsNothing(DGVRecursos.CurrentCell) Then

            ' A current cell can exist without being selected, so both states are checked before
            ' reading the row.
            If DGVRecursos.CurrentCell.Selected Then
                ' Only rows the current user added by hand may be deleted. The result set must
                ' include the Accion, Usuario and IdAuditoria columns.
                If DGVRecursos.Item("Accion", DGVRecursos.CurrentCell.RowIndex).Value = "Manual" And DGVRecursos.Item("Usuario", DGVRecursos.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then

                    Abre_Coneccion(False)
                    Dim sqlcomm As SqlCommand
                    sqlcomm = New SqlCommand("TORVEREX_mauditoria_Eliminar", Conn)
                    sqlcomm.CommandType = CommandType.StoredProcedure

                    Dim ParIdAuditoria As New SqlClient.SqlParameter("@idauditoria", SqlDbType.BigInt)
                    ParIdAuditoria.Value = DGVRecursos.Item("IdAuditoria", DGVRecursos.CurrentCell.RowIndex).Value

                    sqlcomm.Parameters.Add(ParIdAuditoria)

                    Try
                        ' If the delete fails, the error is shown, but the connection is still
                        ' closed and the grid reloaded.
                        sqlcomm.ExecuteReader()
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                    Cierra_Coneccion()
                    Llena_Campos()
                Else
                    MsgBox("Solo se pueden eliminar las notas agregadas por el usuario.")
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    Private Sub ButtonAyuda_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' This overwrites VELTEVIK_LlaveActual after Load has already copied it into TxtTipoDoc,
        ' so the open form is unaffected.
        VELTEVIK_LlaveActual = "FormEAuditoria"
        f.Show()
    End Sub
End Class
