' On load, the form takes document parameters and current keys from ModuloConstructor, picks the
' guide document type, then runs field setup, header fill, search and field fill in that order,
' and sizes itself by document class; closing calls ModuloConstructor.ClearMemory.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FormECompraDocEdit
    Inherits System.Windows.Forms.Form

    Private Sub FormECompraDocEdit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormECompraDocEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ModuloConstructor.ClearMemory()
    End Sub

    Private Sub FormECompraDocEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtParDoc = ModuloConstructor.ParamObtenerDocumentos
        MOD_AccionActual = "Seleccionar"
        MOD_LlaveActual = ModuloConstructor.VELTEVIK_LlaveActual
        MOD_LlaveActual2 = ModuloConstructor.VELTEVIK_LlaveActual2

        xclasedoc = ModuloConstructor.VELTEVIK_LlaveActual3
        TxtIdDetalle.Text = ModuloConstructor.VELTEVIK_LlaveActual
        For Each Fila As DataRow In dtParDoc.Rows
            ' If several rows have esGuia "Si" and Libro "LCG", the last one's TipoDoc wins; with
            ' none, xtipodoc keeps its earlier value.
            If Fila("esGuia") = "Si" And Fila("Libro") = "LCG" Then
                xtipodoc = Fila("TipoDoc")
            End If

        Next
        KeyBuscar = 0
        Inicia_campos()
        Inicia_Usuario()
        ModuloConstructor.Chequea_Existencia_Cuentas()
        Llena_Cabeza()
        ModuloConstructor.SetATipoDoc(dtParDoc, wtipodoc, objTipoDoc)
        Buscar()
        ' Fields and user setup are initialised a second time after Buscar, just before
        ' Llena_Campos fills them.
        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()
        ' Under Option Compare Text this match ignores case; the "DesdeGuía" class gets the wider
        ' 1204-pixel form.
        If xclasedoc = "DesdeGuía" Then
            Me.Size = New System.Drawing.Size(1204, 636)
        Else
            Me.Size = New System.Drawing.Size(673, 636)
        End If

    End Sub
End Class
