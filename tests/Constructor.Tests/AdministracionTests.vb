Imports Constructor

' Administracion: the company's settings saved by Decimales and Opciones are what the screens that use
' them read back; Opciones' country is picked from the countries' list; a country's flag is its own.
Public Class AdministracionTests

    ' Decimales: the decimals given to a budget field are those an area's total shows.
    <Fact>
    Public Sub Decimales_SeAplicanAlCampo()
        Iniciar()
        Using d As New Dialogos
            Using f As New FormBDecimales
                f.Show()
                Dim fila = Filas(f.DGVBuscar).Single(Function(r) CStr(r.Cells("Campo").Value) = "Can_ObraPresupArea_Total")
                f.DGVBuscar.CurrentCell = fila.Cells("NombreVisible")
                fila.Cells("Cantidad").Value = 3
            End Using
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 9303
            Using f As New FormEPresupuestoAreaEdit
                f.Show()
                Assert.Equal("0,000", f.TxtTotal.Text)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Opciones, Nota de Venta: a section hidden there shows so when the options reopen and is hidden on
    ' a sales note; the other sections keep theirs (the order number's stays hidden).
    <Fact>
    Public Sub Opciones_SeccionDeNotaDeVentaSeOculta()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            Using f As New FormOpciones
                f.Show()
                f.ButtonEditar.PerformClick()
                f.comboPago.SelectedIndex = 1
                f.ButtonGrabar.PerformClick()
            End Using
            Using f As New FormOpciones
                f.Show()
                Assert.Equal({1, 1}, {f.comboPago.SelectedIndex, f.ComboRefOc.SelectedIndex})
            End Using
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = "" : VELTEVIK_LlaveActual3 = ""
            Using n As New FormVNotaVentaE
                n.Show()
                Assert.Equal({False, False, True}, {n.pnpagowp.Visible, n.pnNroOC.Visible, n.pnflete.Visible})
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Opciones (layout written for this project): the title, tabs, buttons and captions the user reads name
    ' what the fields hold, not the controls (FormOpciones, ButtonGrabar, TabPage1, Label58...), each beside
    ' the field it names.
    <Fact>
    Public Sub Opciones_MuestraSusRotulos()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            Using f As New FormOpciones
                f.Show()
                Dim propios As New List(Of String)
                Dim sinRotulo As New List(Of String)
                Dim recorre As Action(Of Control) = Sub(c)
                                                        If c.Name <> "" AndAlso Not TypeOf c Is TextBoxBase AndAlso Not TypeOf c Is ComboBox AndAlso c.Text = c.Name Then propios.Add(c.Name)
                                                        ' A list of choices has its caption just left of it on its row.
                                                        If TypeOf c Is ComboBox AndAlso Not TypeOf c.Parent.Controls.Cast(Of Control)().Where(Function(l) l.Right <= c.Left AndAlso l.Top <= c.Top + 10 AndAlso l.Bottom >= c.Top + 10).OrderBy(Function(l) l.Right).LastOrDefault() Is Label Then sinRotulo.Add(c.Name)
                                                        For Each h As Control In c.Controls
                                                            recorre(h)
                                                        Next
                                                    End Sub
                recorre(f)
                Assert.Empty(propios)
                Assert.Empty(sinRotulo)
                Assert.Equal({"Grabar", "Editar", "Coneccion"}, {f.ButtonGrabar.Text, f.ButtonEditar.Text, f.ButtonConeccion.Text})
                ' Each caption stands just left of the field it names: the first control to its right on its row.
                Dim alLado As Func(Of Control, String) = Function(r) r.Parent.Controls.Cast(Of Control)().Where(Function(c) c.Left > r.Left AndAlso c.Top <= r.Top + 10 AndAlso c.Bottom >= r.Top + 10).OrderBy(Function(c) c.Left).Select(Function(c) c.Name).FirstOrDefault()
                Assert.Equal({"ComboConNiv", "TxtConNiv3", "TxtDefNombrePartida", "ButtonConeccion", "TxtUbicDoctoPredet", "TxtBodCentral", "ComboExigeObraInfBodega", "ComboStockNegativo"},
                             {f.Label21, f.Label18, f.Label64, f.Label63, f.Label71, f.Label57, f.LabelExigeObra, f.Label56}.Select(alLado))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Opciones, Nota de Venta, Ctas.Ctes. Integrales (layout written for this project): an account saved there
    ' shows under captions naming what the list answers for it, its company and name among them.
    <Fact>
    Public Sub Opciones_CtaCteIntegralMuestraLoGrabado()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            Using f As New FormOpciones
                f.Show()
                f.TabControlOpc.SelectedTab = f.TabNotaDeVenta
                f.ButtonEditar.PerformClick()
                f.ButtonCCINuevo.PerformClick()
                f.txtCC.Text = "1101001" : f.txtNombreCC.Text = "Caja Pesos"
                f.ButtonCCIgrabar.PerformClick()
                Dim fila = Filas(f.DGVCCIntegrales).Last()
                Assert.Equal({"Cliente DEMO", "IDCC " & fila.Cells("IDCC").Value, "Empresa EMP1", "NCuenta 1101001", "Nombre Caja Pesos"},
                             f.DGVCCIntegrales.Columns.Cast(Of DataGridViewColumn)().OrderBy(Function(c) c.DisplayIndex).Select(Function(c) c.HeaderText & " " & fila.Cells(c.Index).Value))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Decimales: a field's decimals typed in its cell, 2 changed to 3, and Enter are saved and listed, the screen going on.
    <Fact>
    Public Sub Decimales_SeEscribenEnSuCelda()
        Iniciar()
        Using d As New Dialogos
            Using f As New FormBDecimales
                f.Show()
                Dim fila = Function() Filas(f.DGVBuscar).Single(Function(r) CStr(r.Cells("Campo").Value) = "Can_ObraPresup_Imprevistos")
                f.DGVBuscar.CurrentCell = fila().Cells("Cantidad")
                f.DGVBuscar.BeginEdit(True)
                f.DGVBuscar.EditingControl.Text = "3"
                Tecla(f.DGVBuscar, Keys.Enter)
                Assert.Equal(3, CInt(fila().Cells("Cantidad").Value))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Opciones > País "?" (FormBPais) lists the seeded countries with their codes and currencies; Peru picked there is
    ' the company's country and currency on the screen.
    <Fact>
    Public Sub Opciones_PaisSeEligeDeLaLista()
        Iniciar()
        Dim paises As New List(Of String)
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim b = TryCast(w, FormBPais)
                          If b Is Nothing Then Return
                          paises.AddRange(Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("CodPais").Value & " " & r.Cells("NombrePais").Value & " " & r.Cells("NombreMoneda").Value)))
                          b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("CodPais").Value) = "PE").Cells("NombrePais")
                          b.ButtonSeleccionar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual6 = ""
            Using f As New FormOpciones
                f.Show()
                f.TabControlOpc.SelectedTab = f.TabPage2
                f.ButtonEditar.PerformClick()
                f.ButtonAyudaPais.PerformClick()
                Assert.Equal({"CL Chile Peso", "PE Peru Sol"}, paises)
                Assert.Equal({"Peru", "Sol"}, {f.TxtPais.Text, f.cbmonedaPais.Text})
            End Using
            Assert.Equal({"FormBPais: "}, d.Vistos.Select(Function(v) v.Substring(0, v.IndexOf(" ") + 1)))
        End Using
    End Sub

    ' A country's flag (FormECapturaImagen of Pais, which no menu opens) loaded for Peru is Peru's: reopened for Peru the
    ' screen shows it, for Chile none.
    <Fact>
    Public Sub Bandera_EsLaDelPaisQueLaGraba()
        Iniciar()
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "BanderaG82.png")
        Using b As New System.Drawing.Bitmap(4, 3)
            b.Save(archivo, System.Drawing.Imaging.ImageFormat.Png)
        End Using
        Using d As New Dialogos With {.Archivo = archivo}
            Dim abre = Function(pais As String) As FormECapturaImagen
                           VELTEVIK_LlaveActual = "Pais" : VELTEVIK_LlaveActual2 = pais
                           Dim f As New FormECapturaImagen
                           f.Show()
                           Return f
                       End Function
            Using f = abre("PE")
                f.ButtonCapturar.PerformClick()
            End Using
            Dim vistas = {"PE", "CL"}.Select(Function(p)
                                                 Using f = abre(p)
                                                     Return f.PictureFirmaDigital.Image IsNot Nothing
                                                 End Using
                                             End Function).ToArray()
            Assert.Equal({True, False}, vistas)
        End Using
    End Sub

    ' A flag captured for a country (FormECapturaImagen of Pais) is stored as the file's bytes, not one more.
    <Fact>
    Public Sub Bandera_SeGrabaConLosBytesDelArchivo()
        Iniciar()
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "BanderaUY.png")
        Using b As New System.Drawing.Bitmap(4, 3)
            b.Save(archivo, System.Drawing.Imaging.ImageFormat.Png)
        End Using
        Using d As New Dialogos With {.Archivo = archivo}
            VELTEVIK_LlaveActual = "Pais" : VELTEVIK_LlaveActual2 = "UY"
            Using f As New FormECapturaImagen
                f.Show()
                f.ButtonCapturar.PerformClick()
            End Using
        End Using
        Using c As New SqlClient.SqlConnection(VELTEVIK_ConexionAdm)
            c.Open()
            Dim cmd As New SqlClient.SqlCommand("SELECT Bandera FROM MPais WHERE CodPais = 'UY'", c)
            Assert.Equal(IO.File.ReadAllBytes(archivo), CType(cmd.ExecuteScalar(), Byte()))
        End Using
    End Sub

    ' Administración > Impuestos (FormBImpEspecifico) and the tax screen the lines read a tax's account from
    ' (FormEImpEspecifico, TORVEREX_mimpespecifico_Editar) share one table: a tax made in the menu's screen
    ' opens there with its account and percentage, one made there is picked in the menu's with its own.
    <Fact>
    Public Sub ImpuestoEspecifico_UnaTablaParaAmbasPantallas()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            Using f As New FormBImpEspecifico
                f.Show()
                f.TxtTipo.Text = "IE87A" : f.ComboRecupera.Text = "Si" : f.TxtPorcentaje.Text = "12,5" : f.TxtCuenta.Text = "2108701"
                f.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = ""
            Using f As New FormEImpEspecifico
                f.Show()
                f.TxtCodigo.Text = "IE87B" : f.TxtNombre.Text = "Ila 87" : f.TxtCuenta.Text = "2108702" : f.TxtPorc.Text = "10"
                f.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Ver" : VELTEVIK_LlaveActual = "IE87A"
            Using f As New FormEImpEspecifico
                f.Show()
                Assert.Equal("2108701 12,50 Si", f.TxtCuenta.Text & " " & f.TxtPorc.Text & " " & f.ComboRecuperaImp.Text)
            End Using
            Dim elegidos As New List(Of String)
            For Each tipo In {"IE87A", "IE87B"}
                VELTEVIK_AccionActual = "Seleccionar"
                Using f As New FormBImpEspecifico
                    f.Show()
                    f.DGVBuscar.CurrentCell = Filas(f.DGVBuscar).Single(Function(r) CStr(r.Cells("Tipo").Value) = tipo).Cells("Tipo")
                    f.ButtonSeleccionar.PerformClick()
                End Using
                elegidos.Add(VELTEVIK_varstr1 & " " & VELTEVIK_varstr2 & " " & VELTEVIK_varstr3 & " " & VELTEVIK_varnum1)
            Next
            Assert.Equal({"IE87A Si 2108701 12,5", "IE87B Si 2108702 10"}, elegidos.ToArray())
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' A tax stored without a percentage opens in its screen (FormEImpEspecifico) with its name, account and 0.
    <Fact>
    Public Sub ImpuestoEspecifico_SinPorcentajeAbreEnCero()
        Iniciar()
        Ejecuta("INSERT INTO mimpespecifico (Cliente, Empresa, Codigo, Nombre, Cuenta, RecuperaImp) VALUES (@c, @e, 'IE88A', 'Ila 88', '2108801', 'No')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Ver" : VELTEVIK_LlaveActual = "IE88A"
            Using f As New FormEImpEspecifico
                f.Show()
                Assert.Equal("Ila 88 2108801 0,00 No", f.TxtNombre.Text & " " & f.TxtCuenta.Text & " " & f.TxtPorc.Text & " " & f.ComboRecuperaImp.Text)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Opciones of a company whose VAT rate was never stored (IVA NULL) open with that box blank and the others shown.
    <Fact>
    Public Sub Opciones_AbrenConIvaSinGrabar()
        Iniciar()
        Ejecuta("UPDATE opciones SET IVA = NULL WHERE Cliente = @c AND Empresa = @e")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar"
                Using f As New FormOpciones
                    f.Show()
                    Assert.Equal({"", "0,00"}, {f.TxtIVA.Text, f.TxtRetencion.Text})
                End Using
                Assert.Empty(d.Vistos)
            End Using
        Finally
            Ejecuta("UPDATE opciones SET IVA = 19 WHERE Cliente = @c AND Empresa = @e")
        End Try
    End Sub

    ' A document type's settings read for a code no type has: none is read, and the reading ends without an error.
    <Fact>
    Public Sub TipoDoc_SinRegistroNoLeeNada()
        Iniciar()
        Dim t As New TipoDoc
        t.LlenaVariablesZ("NOHAY")
        Assert.Null(t.ZCodDoc)
    End Sub

    ' A tax being edited (FormEImpEspecifico, Editar) keeps the name typed when the code box, which can't change
    ' then, is entered and left: the name saved is the new one.
    <Fact>
    Public Sub ImpuestoEspecifico_EditarConservaLoEscritoAlSalirDelCodigo()
        Iniciar()
        Ejecuta("INSERT INTO mimpespecifico (Cliente, Empresa, Codigo, Nombre, Cuenta, Porc, RecuperaImp) VALUES (@c, @e, 'IE89A', 'Ila 89', '2108901', 5, 'Si')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Ver" : VELTEVIK_LlaveActual = "IE89A"
            Using f As New FormEImpEspecifico
                f.Show()
                f.ButtonEditar.PerformClick()
                f.TxtNombre.Text = "Ila 89 nueva"
                GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.TxtCodigo, {EventArgs.Empty})
                f.ButtonGrabar.PerformClick()
            End Using
            Assert.Empty(d.Vistos)
        End Using
        Assert.Equal("Ila 89 nueva", Ejecuta("SELECT Nombre FROM mimpespecifico WHERE Cliente = @c AND Empresa = @e AND Codigo = 'IE89A'"))
    End Sub

    ' A country's flag cleared with Borrar (FormECapturaImagen of Pais) is gone from the database: reopened, the screen
    ' shows none.
    <Fact>
    Public Sub Bandera_BorrarLaQuitaDelPais()
        Iniciar()
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "BanderaBO.png")
        Using b As New System.Drawing.Bitmap(4, 3)
            b.Save(archivo, System.Drawing.Imaging.ImageFormat.Png)
        End Using
        Using d As New Dialogos With {.Archivo = archivo}
            VELTEVIK_LlaveActual = "Pais" : VELTEVIK_LlaveActual2 = "BO"
            Using f As New FormECapturaImagen
                f.Show()
                f.ButtonCapturar.PerformClick()
                f.ButtonBorrar.PerformClick()
            End Using
            VELTEVIK_LlaveActual = "Pais" : VELTEVIK_LlaveActual2 = "BO"
            Using f As New FormECapturaImagen
                f.Show()
                Assert.Null(f.PictureFirmaDigital.Image)
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

End Class
