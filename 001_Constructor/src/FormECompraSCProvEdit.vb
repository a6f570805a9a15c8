' Edits one supplier's row in a quotation request. Load copies the shared keys into MOD_ fields,
' blanks the inputs and, for an existing row, fills them through Llena_Campos. The lookup button
' swaps values with FormBPersonas through the shared VELTEVIK_ variables. Save checks that a
' supplier is chosen and the header exists, sends every field to the save procedure, and closes
' the form only when that call succeeds.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' One supplier invited to a quotation request. VELTEVIK_LlaveActual brings the
''' IdSCotCabezaProv (0 for a new one) and VELTEVIK_LlaveActual2 the IdSCotCabeza.
''' </summary>
Public Class FormECompraSCProvEdit
    Public MOD_AccionActual As String
    ''' <summary>
    ''' After Load both hold Val results, so an empty or non-numeric shared key becomes 0 and is
    ''' treated as a new row or an unsaved header.
    ''' </summary>
    Public MOD_LlaveActual, MOD_LlaveActual2 As Object

    Private Sub FormECompraSCProvEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormECompraSCProvEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Copied because the supplier lookup overwrites the shared values.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = Val(VELTEVIK_LlaveActual & "")
        MOD_LlaveActual2 = Val(VELTEVIK_LlaveActual2 & "")
        LabelRut.Text = VELTEVIK_NombreID
        TxtIdPer.ReadOnly = True
        TxtRut.ReadOnly = True
        TxtNombre.ReadOnly = True
        ' A 0 here means no supplier yet, and ButtonGrabar refuses to save while Val of this text
        ' is 0.
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombre.Text = ""
        ' This shared currency is only a default. For an existing row, Llena_Campos replaces it,
        ' and a null column leaves it empty.
        TxtMonedaProv.Text = VELTEVIK_Moneda
        TxtAtiende.Text = ""
        TxtEMail.Text = ""
        TxtFonoAtiende.Text = ""
        Llena_Campos()
        ' The supplier of a saved row stays; only its contact data changes.
        ButtonAyudaProveedor.Enabled = (MOD_LlaveActual = 0)
    End Sub

    Private Sub Llena_Campos()
        ' A new row keeps the blank defaults from Load and never opens the connection.
        If MOD_LlaveActual = 0 Then Exit Sub
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_compsccabezaprov_editar @IdSCotCabezaProv", Conn)
        cmd.Parameters.AddWithValue("@IdSCotCabezaProv", MOD_LlaveActual)
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        ' With no matching row the Load defaults stay. Null columns become 0 for IdPer and an
        ' empty string for the text fields.
        If dr.Read Then
            TxtIdPer.Text = IIf(IsDBNull(dr("IdPer")), 0, dr("IdPer"))
            TxtRut.Text = IIf(IsDBNull(dr("Rut")), "", dr("Rut"))
            TxtNombre.Text = IIf(IsDBNull(dr("Nombre")), "", dr("Nombre"))
            TxtMonedaProv.Text = IIf(IsDBNull(dr("MonedaProv")), "", dr("MonedaProv"))
            TxtAtiende.Text = IIf(IsDBNull(dr("Atiende")), "", dr("Atiende"))
            TxtEMail.Text = IIf(IsDBNull(dr("Email_Atiende")), "", dr("Email_Atiende"))
            TxtFonoAtiende.Text = IIf(IsDBNull(dr("Fono_Atiende")), "", dr("Fono_Atiende"))
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonAyudaProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaProveedor.Click
        Dim f As New FormBPersonas
        ' These are reset first, so if the lookup closes without a choice varnum1 stays 0 and the
        ' current supplier is kept.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Proveedor"
        ' The current Rut is handed to the lookup through VELTEVIK_LlaveActual3.
        VELTEVIK_LlaveActual3 = TxtRut.Text
        f.ShowDialog()
        If VELTEVIK_varnum1 <> 0 Then
            TxtIdPer.Text = VELTEVIK_varnum1
            TxtRut.Text = VELTEVIK_varstr1
            TxtNombre.Text = VELTEVIK_varstr2
        End If
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If Val(TxtIdPer.Text) = 0 Then MsgBox("Debe seleccionar Proveedor.") : Exit Sub
        ' Both checks run before any connection opens. The supplier is checked first, then the
        ' header id.
        If MOD_LlaveActual2 = 0 Then MsgBox("Debe grabar primero la Solicitud de Cotización.") : Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_compsccabezaprov_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' A new row is sent with id 0. The header id and supplier are sent as BigInt, and the
            ' text fields go with fixed VarChar lengths.
            cmd.Parameters.Add("@IdSCotCabezaProv", SqlDbType.BigInt).Value = MOD_LlaveActual
            cmd.Parameters.Add("@IdSCotCabeza", SqlDbType.BigInt).Value = MOD_LlaveActual2
            cmd.Parameters.Add("@IdPer", SqlDbType.BigInt).Value = Val(TxtIdPer.Text)
            cmd.Parameters.Add("@MonedaProv", SqlDbType.VarChar, 10).Value = TxtMonedaProv.Text
            cmd.Parameters.Add("@Atiende", SqlDbType.VarChar, 60).Value = TxtAtiende.Text
            cmd.Parameters.Add("@Email_Atiende", SqlDbType.VarChar, 100).Value = TxtEMail.Text
            cmd.Parameters.Add("@Fono_Atiende", SqlDbType.VarChar, 30).Value = TxtFonoAtiende.Text
            Dim pAct As New SqlParameter("@IdSCotCabezaProvAct", SqlDbType.BigInt)
            pAct.Direction = ParameterDirection.Output
            cmd.Parameters.Add(pAct)
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' This is reached only after a successful save. An exception shows its text and leaves
            ' the form open with the values as entered.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
