' Edits one detail line of an advance record: on load it reads its keys from the shared VELTEVIK_
' globals, fills the supplier from the parent advance, then overwrites the fields with the stored
' detail when the detail key is nonzero. Saving validates the input and sends every field to a
' stored procedure, which returns the detail id through an output parameter. The supplier and
' document lookup dialogs exchange data through the same globals: values are set before ShowDialog
' and read back afterwards. Option Compare Text makes the string comparisons in this file
' case-insensitive.
Option Compare Text
Public Class FormEDocAnticipoDet

  ''' <summary>
  ''' Copied from VELTEVIK_AccionActual at load; within this file it is only assigned, never read.
  ''' </summary>
  Public MOD_AccionActual As String
  Public wcambio As Long
  Public wIdAnticipo As Long
  Public widper As Long
  Public wmoneda As String

  Private Sub FormEDocAnticipoDet_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

  End Sub

  Private Sub FormEDocAnticipoDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ClearMemory()
  End Sub

  Private Sub FormEDocAnticipoDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    ' The shared VELTEVIK_ values are read here before any lookup dialog on this form overwrites them.
    MOD_AccionActual = VELTEVIK_AccionActual
    TxtIdAnticipoDet.Text = VELTEVIK_LlaveActual
    TxtIdAnticipo.Text = VELTEVIK_LlaveActual2
    Me.Inicia_campos()
    Me.Llena_CamposCabeza()
    Inicia_Usuario()
    Me.Llena_Campos()

  End Sub

  ''' <summary>
  ''' Resets the fields so a new detail starts with zeros, then fills the type list with twenty
  ''' aTipoDoc entries (indexes 0 to 16 and 39 to 41).
  ''' </summary>
  Private Sub Inicia_campos()
    TxtIdPer.Text = 0
    TxtRut.Text = ""
    TxtNombre.Text = ""
    ComboTipoDoc.Text = ""
    TxtNroDoc.Text = 0
    TxtTotalDoc.Text = 0
    TxtMonto.Text = 0

    ComboTipoDoc.Items.Clear()
    ComboTipoDoc.Items.Add(aTipoDoc(0))
    ComboTipoDoc.Items.Add(aTipoDoc(1))
    ComboTipoDoc.Items.Add(aTipoDoc(2))
    ComboTipoDoc.Items.Add(aTipoDoc(3))
    ComboTipoDoc.Items.Add(aTipoDoc(4))
    ComboTipoDoc.Items.Add(aTipoDoc(5))
    ComboTipoDoc.Items.Add(aTipoDoc(6))
    ComboTipoDoc.Items.Add(aTipoDoc(7))
    ComboTipoDoc.Items.Add(aTipoDoc(8))
    ComboTipoDoc.Items.Add(aTipoDoc(9))
    ComboTipoDoc.Items.Add(aTipoDoc(10))
    ComboTipoDoc.Items.Add(aTipoDoc(11))
    ComboTipoDoc.Items.Add(aTipoDoc(12))
    ComboTipoDoc.Items.Add(aTipoDoc(13))
    ComboTipoDoc.Items.Add(aTipoDoc(14))
    ComboTipoDoc.Items.Add(aTipoDoc(15))
    ComboTipoDoc.Items.Add(aTipoDoc(16))
    ComboTipoDoc.Items.Add(aTipoDoc(39))
    ComboTipoDoc.Items.Add(aTipoDoc(40))
    ComboTipoDoc.Items.Add(aTipoDoc(41))
    ' Selecting index 0 replaces the empty text set above, so a new detail starts with the first
    ' listed type.
    ComboTipoDoc.SelectedIndex = 0

  End Sub

  ''' <summary>
  ''' Val returns 0 for empty or non-numeric text, so a new detail (key 0) skips the query and keeps
  ''' the values from the parent.
  ''' </summary>
  Private Sub Llena_Campos()
    Dim Tabla As New DataSet
    If Val(TxtIdAnticipoDet.Text) <> 0 Then
      Abre_Coneccion()
      Dim comm As SqlClient.SqlCommand = New SqlClient.SqlCommand()
      comm.CommandText = "exec TORVEREX_docanticipodet_editar @IdAnticipoDet"
      comm.Parameters.AddWithValue("@IdAnticipoDet", TxtIdAnticipoDet.Text)
      comm.Connection = Conn
      Dim dr As SqlClient.SqlDataReader
      dr = comm.ExecuteReader()
      If dr.Read() Then
        ' IIf evaluates both branches, so dr() is read even for null columns; null values become
        ' empty text.
        TxtIdPer.Text = IIf(DBNull.Value.Equals(dr("IdPer")), "", dr("IdPer"))
        TxtRut.Text = IIf(DBNull.Value.Equals(dr("Rut")), "", dr("Rut"))
        TxtNombre.Text = IIf(DBNull.Value.Equals(dr("Nombre")), "", dr("Nombre"))
        TxtIdCabeza.Text = IIf(DBNull.Value.Equals(dr("IdCabeza")), "", dr("IdCabeza"))
        ComboTipoDoc.Text = IIf(DBNull.Value.Equals(dr("TipoDoc")), "", dr("TipoDoc"))
        TxtNroDoc.Text = IIf(DBNull.Value.Equals(dr("NroDoc")), "", dr("NroDoc"))
        TxtTotalDoc.Text = IIf(DBNull.Value.Equals(dr("TotalDoc")), "", dr("TotalDoc"))
        TxtMonto.Text = IIf(DBNull.Value.Equals(dr("Monto")), "", dr("Monto"))
        'formato
        TxtTotalDoc.Text = CDbl(TxtTotalDoc.Text).ToString("N2")
        TxtMonto.Text = CDbl(TxtMonto.Text).ToString("N2")
      End If
      dr.Close()
      Cierra_Coneccion()
    End If
  End Sub

  ''' <summary>
  ''' Looks up the parent advance by client, company and advance id; If(x, "") sends empty text when
  ''' a global is Nothing.
  ''' </summary>
  Private Sub Llena_CamposCabeza()
    Abre_Coneccion()
    Dim comm As SqlClient.SqlCommand = New SqlClient.SqlCommand()
    comm.CommandText = "exec TORVEREX_docanticipo_editar @Cliente,@Empresa,@IdAnticipo"
    comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
    comm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
    comm.Parameters.AddWithValue("@IdAnticipo", TxtIdAnticipo.Text)
    comm.Connection = Conn
    Dim dr As SqlClient.SqlDataReader
    dr = comm.ExecuteReader()
    If dr.Read() Then
      TxtIdPer.Text = IIf(DBNull.Value.Equals(dr("IdPer")), "", dr("IdPer"))
      TxtRut.Text = IIf(DBNull.Value.Equals(dr("Rut")), "", dr("Rut"))
      TxtNombre.Text = IIf(DBNull.Value.Equals(dr("Nombre")), "", dr("Nombre"))
    End If
    dr.Close()
    Cierra_Coneccion()
  End Sub

  ''' <summary>
  ''' Checks run in order: supplier, then type, then amount. A non-numeric amount such as "abc" gets
  ''' its own message, and "0" is rejected as zero; negative amounts pass.
  ''' </summary>
  Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

    If Val(TxtIdPer.Text) = 0 Then
      MsgBox("Debe agregar Proveedor.")
      Exit Sub
    End If

    If ComboTipoDoc.Text = "" Then
      MsgBox("Debe agregar Tipo de Documento Valido.")
      Exit Sub
    End If

    If IsNumeric(TxtMonto.Text) Then
      If CDbl(TxtMonto.Text) = 0 Then
        MsgBox("Debe agregar Monto distinto de 0.")
        Exit Sub
      End If
    Else
      MsgBox("Monto No es un numero valido.")
      Exit Sub
    End If

    Grabar()

  End Sub

  Private Sub Grabar()

    Try
      Abre_Coneccion()
      Dim comm As SqlClient.SqlCommand = New SqlClient.SqlCommand("TORVEREX_docanticipodet_Grabar", Conn)
      comm.CommandType = CommandType.StoredProcedure

      ' A new detail sends 0 here, taken from the empty key through Val.
      Dim paramidanticipodet As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdAnticipoDet", SqlDbType.BigInt)
      paramidanticipodet.Value = Val(TxtIdAnticipoDet.Text)
      comm.Parameters.Add(paramidanticipodet)

      Dim paramidanticipo As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdAnticipo", SqlDbType.BigInt)
      paramidanticipo.Value = Val(TxtIdAnticipo.Text)
      comm.Parameters.Add(paramidanticipo)

      Dim paramidper As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdPer", SqlDbType.BigInt)
      paramidper.Value = Val(TxtIdPer.Text)
      comm.Parameters.Add(paramidper)

      Dim paramidcabeza As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdCabeza", SqlDbType.BigInt)
      paramidcabeza.Value = Val(TxtIdCabeza.Text)
      comm.Parameters.Add(paramidcabeza)

      Dim paramtipodoc As SqlClient.SqlParameter = New SqlClient.SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
      paramtipodoc.Value = ComboTipoDoc.Text
      comm.Parameters.Add(paramtipodoc)

      Dim paramnrodoc As SqlClient.SqlParameter = New SqlClient.SqlParameter("@NroDoc", SqlDbType.BigInt)
      paramnrodoc.Value = Val(TxtNroDoc.Text)
      comm.Parameters.Add(paramnrodoc)

      Dim paramtotaldoc As SqlClient.SqlParameter = New SqlClient.SqlParameter("@TotalDoc", SqlDbType.Money)
      ' Unlike the ids, the amounts go through CDbl, so the N2-formatted text is parsed in the
      ' current culture.
      paramtotaldoc.Value = CDbl(TxtTotalDoc.Text)
      comm.Parameters.Add(paramtotaldoc)

      Dim parammonto As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Monto", SqlDbType.Money)
      parammonto.Value = CDbl(TxtMonto.Text)
      comm.Parameters.Add(parammonto)

      ' The procedure reports the saved detail's id through this output parameter.
      Dim paramoutanticipodet As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdAnticipoDetAct", SqlDbType.BigInt)
      paramoutanticipodet.Direction = ParameterDirection.Output
      comm.Parameters.Add(paramoutanticipodet)

      Dim dr As SqlClient.SqlDataReader
      dr = comm.ExecuteReader()
      ' SqlClient fills output parameters only after the reader is closed, so this Close must come
      ' before reading paramoutanticipodet.Value.
      dr.Close()
      Cierra_Coneccion()

      ' On success the form closes; on any exception the message is shown, the connection is
      ' closed and the form stays open for correction.
      TxtIdAnticipoDet.Text = paramoutanticipodet.Value
      Me.Close()

    Catch ex As Exception
      MsgBox(ex.ToString)
      Cierra_Coneccion()
    End Try

  End Sub

  Private Sub Inicia_Usuario()
    ' Without the right from Valida_Usuario only saving is blocked; the lookups and editing stay
    ' available.
    If Valida_Usuario("F26", 3) = False Then
      ButtonGrabar.Enabled = False
    End If
  End Sub

  ''' <summary>
  ''' The document lookup needs both a type and a supplier before it opens.
  ''' </summary>
  Private Sub ButtonAyudaNroDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaNroDoc.Click

    Dim F As New FormBCompraDoc

    If ComboTipoDoc.Text = "" Then
      MsgBox("Debe seleccionar Tipo de Documento.")
      Exit Sub
    End If

    ' The document lookup is filtered by type and supplier, passed through VELTEVIK_LlaveActual and
    ' VELTEVIK_LlaveActual2.
    If Val(TxtIdPer.Text) = 0 Then
      MsgBox("Debe seleccionar Proveedor.")
      Exit Sub
    End If

    ' The return slots are zeroed first, so if the dialog does not set them, the document fields
    ' are written back as 0.
    VELTEVIK_varnum1 = 0
    VELTEVIK_varnum3 = 0
    VELTEVIK_varnum4 = 0

    VELTEVIK_AccionActual = "Seleccionar"
    VELTEVIK_LlaveActual = ComboTipoDoc.Text
    VELTEVIK_LlaveActual2 = Val(TxtIdPer.Text)
    VELTEVIK_LlaveActual3 = ""
    VELTEVIK_LlaveActual4 = aEstadoDoc(1)
    F.ShowDialog()

    ' The results are copied without any check, which links the detail to the chosen document's
    ' header id, number and total.
    TxtIdCabeza.Text = VELTEVIK_varnum1
    TxtNroDoc.Text = VELTEVIK_varnum3
    TxtTotalDoc.Text = VELTEVIK_varnum4

  End Sub

  ''' <summary>
  ''' Opens the person lookup filtered to "Proveedor", with the current Rut passed in LlaveActual3.
  ''' </summary>
  Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click

    Dim F As New FormBPersonas

    ' Cleared first so that when the dialog sets nothing, the supplier id becomes 0 and Rut and
    ' name become empty.
    VELTEVIK_varnum1 = 0
    VELTEVIK_varstr1 = ""
    VELTEVIK_varstr2 = ""
    VELTEVIK_AccionActual = "Seleccionar"
    VELTEVIK_LlaveActual = "Proveedor"
    VELTEVIK_LlaveActual3 = TxtRut.Text
    F.ShowDialog()

    TxtIdPer.Text = VELTEVIK_varnum1
    TxtRut.Text = VELTEVIK_varstr1
    TxtNombre.Text = VELTEVIK_varstr2

  End Sub

  ''' <summary>
  ''' Runs when the Rut box loses focus. An empty Rut skips everything; otherwise the Rut is
  ''' normalised by ChequeaRut and the supplier is resolved from the database.
  ''' </summary>
  Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus

    If TxtRut.Text = "" Then
      Exit Sub
    End If
    'formatea el huevo del rut
    Dim TextRut As String
    TextRut = ChequeaRut(TxtRut.Text)
    TxtRut.Text = TextRut
    'chequea rut existe en la base de datos
    Abre_Coneccion()
    Dim comm As SqlClient.SqlCommand = New SqlClient.SqlCommand()
    comm.CommandText = "exec TORVEREX_mpersonas_editar @Cliente,@Empresa,'',@Rut"
    comm.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
    comm.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
    comm.Parameters.AddWithValue("@Rut", TxtRut.Text)
    comm.Connection = Conn
    Dim dr As SqlClient.SqlDataReader
    dr = comm.ExecuteReader()
    ' The previous supplier id is kept to detect a change, because the linked document belongs to
    ' the earlier supplier.
    Dim wIdPerAnt As String = TxtIdPer.Text
    If dr.Read() Then
      TxtIdPer.Text = IIf(DBNull.Value.Equals(dr("IdPer")), "", dr("IdPer"))
      TxtNombre.Text = IIf(DBNull.Value.Equals(dr("Nombre")), "", dr("Nombre"))
      ' For example, if the previous id was 15 and the Rut now resolves to 22, the document link
      ' and total are reset to 0; if it resolves to 15 again, they are kept.
      If Val(TxtIdPer.Text) <> Val(wIdPerAnt) Then
        TxtIdCabeza.Text = 0
        TxtNroDoc.Text = 0
        TxtTotalDoc.Text = 0
      End If
    Else
      ' An unknown Rut clears the supplier id and name but leaves the typed Rut in the box, so
      ' saving is then refused by the supplier check.
      MsgBox("Proveedor No existe.")
      TxtIdPer.Text = 0
      TxtNombre.Text = ""
    End If
    dr.Close()
    Cierra_Coneccion()

  End Sub

  Private Sub ButtonAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
    Dim F As New FormAAyuda

    VELTEVIK_LlaveActual = "FormEDocAnticipoDet"
    ' Opened without blocking; VELTEVIK_LlaveActual tells the help form which screen called it.
    F.Show()
  End Sub

End Class
