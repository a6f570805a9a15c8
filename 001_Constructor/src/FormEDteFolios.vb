' ButtonCargarCAF runs five checks, and each can stop the upload: a type is selected, the file
' exists, the CAF nodes are found, the type matches, and the range is free. Only then is the file
' sent and the grid reloaded. Load binds the document types from ParamObtenerDocumentosDTE and
' shows the folios of the first type; a committed type change or ButtonBuscar reloads them.
' Tipo_Elegido is the shared guard, and an empty result means no type is selected. Option Compare
' Text makes the type comparison with the file case-insensitive.
Option Compare Text

Imports System.Xml

''' <summary>
''' Folio ranges (CAF) of the electronic sales documents. The grid shows the ranges of the chosen
''' document type (ClaseFacturador.TraeFolios); Cargar CAF reads an authorization file, refuses a
''' range already in use (ClaseFacturador.validacaf1) and sends the file to the DTE service
''' (ClaseFacturador.DTE_ActualizarCAFVIGENTE).
''' </summary>
Public Class FormEDteFolios
    Public MOD_LlaveActual As Object

    Private Sub FormEDteFolios_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEDteFolios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_LlaveActual = VELTEVIK_LlaveActual
        TxtArchivo.Text = ""
        DGVFolios.ReadOnly = True
        Try
            With ComboTipoDoc
                ' If the list cannot be loaded, the message is shown and Buscar below finds no
                ' selection and clears the grid.
                .DataSource = ParamObtenerDocumentosDTE()
                .DisplayMember = "TipoDoc"
                .ValueMember = "CodigoDoc"
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Without N4 level 3 from Valida_Usuario, the ranges can be viewed but no CAF can be
        ' loaded.
        If Not Valida_Usuario("N4", 3) Then
            ButtonCargarCAF.Enabled = False
        End If
        Buscar()
    End Sub

    Private Function Tipo_Elegido() As String
        ' Checked before SelectedValue is read, so a combo with no selection or no value gives ""
        ' instead of an exception.
        If ComboTipoDoc.SelectedIndex < 0 OrElse IsNothing(ComboTipoDoc.SelectedValue) Then Return ""
        Return ComboTipoDoc.SelectedValue.ToString
    End Function

    Private Sub Buscar()
        If Tipo_Elegido() = "" Then
            DGVFolios.DataSource = Nothing
            Return
        End If
        DGVFolios.DataSource = ClaseFacturador.TraeFolios(Tipo_Elegido())
        DGVFolios.Refresh()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted is raised only by a user's choice, not by the binding at load,
    ''' which runs Buscar on its own.
    ''' </summary>
    Private Sub ComboTipoDoc_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoDoc.SelectionChangeCommitted
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonArchivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonArchivo.Click
        OpenFileDialog1.Filter = "Archivo CAF (*.xml)|*.xml|Todos (*.*)|*.*"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TxtArchivo.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub ButtonCargarCAF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCargarCAF.Click
        If Tipo_Elegido() = "" Then
            MsgBox("Debe seleccionar Tipo de Documento.")
            Return
        End If
        If TxtArchivo.Text = "" OrElse Not IO.File.Exists(TxtArchivo.Text) Then
            MsgBox("Debe seleccionar Archivo CAF.")
            Return
        End If
        Try
            ' Read as ISO-8859-1; this same text is later sent unchanged to the service.
            Dim Texto As String = IO.File.ReadAllText(TxtArchivo.Text, System.Text.Encoding.GetEncoding("ISO-8859-1"))
            Dim Doc As New XmlDocument
            Doc.LoadXml(Texto)
            ' The authorization states its document type and its range of folios.
            Dim NodoTD As XmlNode = Doc.SelectSingleNode("//CAF/DA/TD")
            Dim NodoD As XmlNode = Doc.SelectSingleNode("//CAF/DA/RNG/D")
            Dim NodoH As XmlNode = Doc.SelectSingleNode("//CAF/DA/RNG/H")
            ' The // paths find the nodes anywhere in the document. If any one is missing, the
            ' file is refused.
            If NodoTD Is Nothing Or NodoD Is Nothing Or NodoH Is Nothing Then
                MsgBox("Archivo no corresponde a un CAF.")
                Return
            End If
            ' The CAF's trimmed type must equal the selected CodigoDoc as text, so a file for
            ' another type is refused before the range check.
            If NodoTD.InnerText.Trim <> Tipo_Elegido() Then
                MsgBox("El CAF es de tipo " & NodoTD.InnerText.Trim & ", no del tipo seleccionado.")
                Return
            End If
            ' The type is passed as a number through Val and the range ends as trimmed text. A
            ' False from validacaf1 stops the upload.
            If Not ClaseFacturador.validacaf1(Val(Tipo_Elegido()), NodoD.InnerText.Trim, NodoH.InnerText.Trim) Then
                MsgBox("El rango de folios " & NodoD.InnerText.Trim & " - " & NodoH.InnerText.Trim & " ya esta en uso.")
                Return
            End If
            Me.Cursor = Cursors.WaitCursor
            ' Finally restores the cursor even when the upload throws. The outer Catch then
            ' reports the error, and the path is kept.
            Try
                ClaseFacturador.DTE_ActualizarCAFVIGENTE(Tipo_Elegido(), Texto)
            Finally
                Me.Cursor = Cursors.Default
            End Try
            TxtArchivo.Text = ""
            ' Clearing the path and reloading show the new range, and a second click now asks for
            ' a file instead of sending the same one again.
            Buscar()
        Catch ex As Exception
            MsgBox("No es posible cargar CAF : " & ex.Message)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
