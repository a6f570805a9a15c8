' Shows one document's history as a read-only view: the caller sets rut, tipodte, folio and
' glosadoc before the form loads, Load builds the header from them and fills the grid, and
' ButtonEditar repeats the query.
Option Compare Text
Public Class FormDTEHistorialSII
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object

    Public rut As String
    Public tipodte As String
    Public folio As String
    Public glosadoc As String

    Private Sub FormOpciones_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call ClearMemory()
    End Sub
    Private Sub FormOpciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual

        '---------------------
        ' INICIALIZA CAMPOS
        '---------------------
        Call Inicia_campos()

        '---------------------
        ' LLENA CAMPOS
        '---------------------
        Call Llena_Campos()

        '---------------------
        ' ACTIVA CAMPOS
        '---------------------
        Call Activa_Campos(3)

    End Sub
    Private Sub Inicia_campos()

        Label3.Text = ""
        Label1.Text = ""


        ' With glosadoc "Factura", folio "120" and rut "1-9", the header reads "Factura 120 - RUT
        ' 1-9".
        Label3.Text = glosadoc + " " + folio + " - RUT " + rut

        ' Autoselecciona fila completa
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

    End Sub
    Private Sub Activa_Campos(ByVal n As Integer)

        LblAccion.Text = "Vista"

    End Sub
    Private Sub Llena_Campos()

        Dim DAT_historial As DataSet
        Dim BIND_historial As BindingSource

        DAT_historial = New DataSet
        BIND_historial = New BindingSource

        Try

            Cursor = Cursors.WaitCursor
            DAT_historial = ClaseFacturador.DTE_OBTENERhistorial(rut, tipodte, folio)

            If DAT_historial.Tables.Count > 0 Then
                ' Table 0, row 0 holds the response; only code "15" binds table 1 to the grid,
                ' while any other code shows descResp in Label1. A table 0 without rows throws and
                ' ends in the catch message.
                If DAT_historial.Tables(0).Rows(0)("codResp").ToString = "15" Then
                    BIND_historial.DataSource = DAT_historial.Tables(1)
                    DGVBuscar.DataSource = BIND_historial.DataSource
                Else
                    Label1.Text = DAT_historial.Tables(0).Rows(0)("descResp").ToString
                End If
            End If



        Catch ex As Exception
            MsgBox("No Es Posible Cargar Datos :" + ex.Message)
        Finally
            ' Runs whether the query succeeds or throws, so the wait cursor never stays.
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click

        ' Clearing Label1 first stops an earlier response description from staying on screen after
        ' a successful reload.
        Label1.Text = ""
        Call Llena_Campos()

    End Sub

End Class
