Imports Constructor

' A grid screen (Grilla, the stand-in UltraGrid): FormGRecursosStockDetalle binds the rows of its
' procedure, its InitializeLayout handler names the columns, and the grid is left read-only.
Public Class GrillaTests

    <Fact>
    Public Sub DetalleStock_EnlazaYDaNombreALasColumnas()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_LlaveActual = "R001"
            Using f As New FormGRecursosStockDetalle
                f.Show()
                Dim columnas = f.Grilla.DisplayLayout.Bands(0).Columns
                Assert.Equal("Razon Social", columnas(2).Header.Caption)
                Assert.Equal("Nro.", columnas(4).Header.Caption)
                Assert.Equal(Infragistics.Win.DefaultableBoolean.False, f.Grilla.DisplayLayout.Override.AllowUpdate)
                Assert.Empty(d.Vistos)
            End Using
        End Using
    End Sub

    ' Balance por C.Resultado, Acercar (a button the designer hides): the balance bound to Grilla, whose
    ' InitializeLayout clears the band's summaries and then formats each numeric column's summary
    ' through its key.
    <Fact>
    Public Sub BalanceCR_AcercarFormateaElTotalDeCadaColumna()
        Iniciar()
        Using d As New Dialogos
            Using f As New FormGConBalanceCR
                f.Show()
                f.ButtomAcercar.Visible = True
                f.ButtomAcercar.PerformClick()
                Assert.Equal("{0:#,##0}", f.Grilla.DisplayLayout.Bands(0).Summaries("Debe").DisplayFormat)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

End Class
