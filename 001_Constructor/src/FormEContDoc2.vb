Imports System.Data.SqlClient
Imports System.String
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEContDoc2
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TxtIvaCom As System.Windows.Forms.TextBox
    Friend WithEvents TxtExentoCom As System.Windows.Forms.TextBox
    Friend WithEvents TxtNetoCom As System.Windows.Forms.TextBox
    Friend WithEvents ButtonVerCompra As System.Windows.Forms.Button

    ''' <summary>
    ''' These public fields can be set from outside the form with no checks. Code that reads them
    ''' must cope with values that were never assigned.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Typed Object, so any value, including Nothing, can be stored here. Code that reads it must
    ''' cast it to the type it expects.
    ''' </summary>
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Starts at 0 until a caller assigns it.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Starts as False for every new instance of the form.
    ''' </summary>
    Public WModif_Detalle As Boolean

    ''' <summary>
    ''' String fields start as Nothing, not an empty string, until something assigns them.
    ''' </summary>
    Public wtipolibro As String
    Public wcalendario As String
    Public wtipoVence As String

    ''' <summary>
    ''' Held as a String rather than a Boolean, so its meaning depends on the text it is compared
    ''' against. It stays Nothing until a caller assigns it.
    ''' </summary>
    Public xEsFElect As String

    ''' <summary>
    ''' Starts as False and changes only when this form's code sets it.
    ''' </summary>
    Dim booPeriodoLAuxiliar As Boolean


    ''' <summary>
    ''' The VAT breakdown (recoverable, common use, non-recoverable) applies to purchases only.
    ''' </summary>
    Private Sub Define_Totales()
        PanelIvas.Visible = (wtipolibro = "Compras")
    End Sub

    ''' <summary>
    ''' Adds up the VAT breakdown and warns when it differs from the document's VAT.
    ''' </summary>
    Private Sub SumaIvas()
        Suma_TotalIva()
        Dim Distinto As Boolean = (wtipolibro = "Compras") AndAlso CDbl(TxtTotalIva.Text) <> CDbl(TxtIva.Text)
        LblAvisoIva.Visible = Distinto
        LblAvisoIva2.Visible = Distinto
    End Sub

    ''' <summary>
    ''' A document whose VAT has no breakdown yet takes it all as recoverable.
    ''' </summary>
    Private Sub Ivas()
        If CDbl(TxtIvaRecuperable.Text) + CDbl(TxtIvaUsoComun.Text) + CDbl(txtIvaNRMonto.Text) = 0 Then
            TxtIvaRecuperable.Text = CDbl(TxtIva.Text).ToString("N0")
        End If
        SumaIvas()
    End Sub

    ''' <summary>
    ''' Total of the document from its amounts: fees are net of the retained tax; purchases and
    ''' sales add net, exempt, VAT and specific taxes, less the builders' credit and retained VAT.
    ''' </summary>
    Private Sub Calcula_Totales()
        Dim Neto As Double = CDbl(TxtNeto.Text)
        Dim Total As Double
        If wtipolibro = "Honorarios" Then
            Total = Neto + CDbl(TxtExento.Text) - CDbl(TxtIvaRet.Text)
        Else
            Total = Neto + CDbl(TxtExento.Text) + CDbl(TxtIva.Text) + CDbl(TxtEspecifico.Text) + CDbl(TxtEspecificoRecu.Text) - CDbl(TxtCredConstruc.Text) - CDbl(TxtIvaRet.Text)
        End If
        TxtTotal.Text = Total.ToString("N0")
        SumaIvas()
    End Sub

    ''' <summary>
    ''' Opens the line editor for a new line of this document and reloads the document after it.
    ''' </summary>
    Private Sub Nueva_Linea()
        Abre_Linea("Nuevo", 0)
    End Sub

    Private Sub EditarLinea()
        If IsNothing(DGVClases.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        KeyBuscar = DGVClases.Item("IdLibroDetalle", DGVClases.CurrentCell.RowIndex).Value
        Abre_Linea("Editar", KeyBuscar)
    End Sub

    Private Sub Abre_Linea(ByVal Accion As String, ByVal IdLibroDetalle As Long)
        Dim frm As Form
        If VELTEVIK_Pais = "Chile" Then
            frm = New FormEContDocEdit
        Else
            frm = New FormEContDocEditM
        End If
        VELTEVIK_AccionActual = Accion
        VELTEVIK_LlaveActual = IdLibroDetalle
        VELTEVIK_LlaveActual2 = TxtIdLibroCabeza.Text
        VELTEVIK_LlaveActual3 = wtipolibro
        VELTEVIK_LlaveActual4 = TxtDescripcion.Text
        frm.ShowDialog()
        If WModif_Detalle = True Then
            Graba_Notas("Libro Cont.", Val(TxtIdLibroCabeza.Text), "Modif.Rec.", "Modifica Recursos de " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " NroCorr:" + TxtNroCorr.Text)
            WModif_Detalle = False
        End If
        Llena_Campos()
        Calcula_Totales()
    End Sub

    ''' <summary>
    ''' Posts the document to the ledger with the accounting state given.
    ''' </summary>
    Private Sub Centralizar(ByVal EstadoCont As String)
        Dim comando As SqlCommand
        If VELTEVIK_Pais = "Chile" Then
            comando = New SqlCommand("TORVEREX_contlibrocabeza_centralizar", Conn)
        Else
            If Not TORVEREX_ValidaCuentasCentralizacion(Val(TxtIdLibroCabeza.Text), Year(VELTEVIK_Fecha)) Then
                MsgBox("Documento sin Configuracion de centralización.")
                Exit Sub
            End If
            comando = New SqlCommand("TORVEREX_contlibrocabeza_centralizarM", Conn)
        End If
        Abre_Coneccion(False)
        comando.Connection = Conn
        comando.CommandType = CommandType.StoredProcedure
        comando.Parameters.Add("@Idlibrocabeza", SqlDbType.BigInt).Value = Val(TxtIdLibroCabeza.Text)
        comando.Parameters.Add("@estadocont", SqlDbType.VarChar, 20).Value = EstadoCont
        comando.Parameters.Add("@tipodoc", SqlDbType.VarChar, 20).Value = ComboTipoDoc.Text
        Try
            comando.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
    End Sub

End Class
