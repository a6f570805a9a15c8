Partial Public Class FormVentaNVporFacturar
    Inherits System.Windows.Forms.Form

    Private WithEvents Grilla2 As Constructor.Grilla


    Private Sub FormVentaNVporFacturar_Activated(sender As Object, e As EventArgs)


    End Sub

    Private Sub FormBCompraOCRecursosMultDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Copies the session's country and current action into this form before Inicia_campos runs, so
    ''' those fields already hold their values when it does.
    ''' </summary>
    Private Sub FormBCompraOCRecursosMultDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' These are copied once at load, so a later change to VELTEVIK_CodPais or VELTEVIK_Pais does not
        ' reach an open form.
        idpais = VELTEVIK_CodPais
        npais = VELTEVIK_Pais
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Starts every load with no selected record, so nothing carries over from an earlier use
        ' of the same instance.
        KeyBuscar = 0
        Inicia_campos()

    End Sub

    Private Sub ButtonBuscar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonBuscar.Click
        BuscarNVporFacturar()
    End Sub

End Class
