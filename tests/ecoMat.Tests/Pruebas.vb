Imports ecoMat

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One test a job of JOBS.md, each through Form1 as the program joins it. The licence check fails
''' on every copy here, so each start and each calculation first shows the About window, which
''' the Usuario closes.
''' </summary>
Public Class Pruebas

    ''' <summary>
    ''' Four layers as the calculation reads them: a first "Mathematica" line as marker, then each
    ''' layer's thickness, conductivity, density and specific heat, with SEPARADOR_CAPAS lines
    ''' between layers. With Rsi 0.13 and Rse 0.04, R = 0.13 + 0.02632 + 0.13529 + 1.42857 + 0.02632
    ''' + 0.04 = 1.7865, so U = 0.56.
    ''' </summary>
    Private Const CAPAS As String = "Mathematica" & vbLf & "0.015 0.57 1150 1000" & vbLf & "SEPARADOR_CAPAS" & vbLf & _
        "0.115 0.85 1800 1000" & vbLf & "SEPARADOR_CAPAS" & vbLf & "0.05 0.035 30 1450" & vbLf & "SEPARADOR_CAPAS" & vbLf & "0.015 0.57 1150 1000"

    ''' <summary>
    ''' Sets the data object before the window is built, so each test starts Form1 from known
    ''' language, units and surface resistances in SI.
    ''' </summary>
    Private Shared Function Abrir(ByVal lang As String, ByVal units As String, Optional ByVal ri As Double = 0.13, Optional ByVal re As Double = 0.04) As Form1
        GLO.lang = lang
        GLO.units = units
        GLO.ri = ri
        GLO.re = re
        Dim f As New Form1
        f.Show()
        Return f
    End Function

    Private Shared Function Resultados(ByVal f As Form1) As String
        ' Boxes that hold nothing leave only the separating spaces, which is why the failing cases
        ' trim before comparing with "".
        Return String.Join(" ", f.txtU.Text, f.txtAdmitancia.Text, f.txtDecremento.Text, f.txtLag.Text)
    End Function

    ''' <summary>The build output, where ecoMat.exe and its files folder lie.</summary>
    Private Shared Function Carpeta() As String
        Return AppDomain.CurrentDomain.BaseDirectory
    End Function

    Private Shared Function RutaEjemplo() As String
        ' The copy goes to a new folder named by a fresh GUID because the record is written beside
        ' the chosen file, so each test gets its own .xml and the shipped example is left
        ' unchanged.
        Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "ecoMat-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(sDir)
        IO.File.Copy(IO.Path.Combine(Carpeta(), "files", "ejemplo.cte"), IO.Path.Combine(sDir, "ejemplo.cte"))
        Return IO.Path.Combine(sDir, "ejemplo.cte")
    End Function

    <Fact>
    Public Sub Arranque_MuestraAcercaDe_YGuardaAlSalir()
        GLO.lang = "es"
        GLO.ri = 0.2
        Using u As New Usuario()
            Dim principal As Form1 = Nothing
            Dim mostrado As String = Nothing
            ' Application.Run blocks the test until the main window closes, so this timer does the
            ' work inside that message loop once Form1 is visible.
            Dim cierre As New Timer With {.Interval = 300}
            AddHandler cierre.Tick, Sub()
                                        principal = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
                                        If principal IsNot Nothing AndAlso principal.Visible Then
                                            cierre.Stop()
                                            ' Keeps what the window showed at start, which comes
                                            ' from GLO.ri set above.
                                            mostrado = principal.txtRsi.Text
                                            principal.txtRsi.Text = "0.25"
                                            ' An Rse that is not a number must close with no error.
                                            principal.txtRse.Text = "abc"
                                            principal.Close()
                                        End If
                                    End Sub
            cierre.Start()
            ' Zeroing the stored value first means the 0.25 read later can only come from the save
            ' made at shutdown.
            Global.ecoMat.My.MySettings.Default.separacion = 0
            ' Notes an error that a window event lets out, and ends the run as Mono does then.
            Dim fallos As New List(Of Exception)
            Dim anotar As Threading.ThreadExceptionEventHandler = Sub(s, e)
                                                                      fallos.Add(e.Exception)
                                                                      Application.Exit()
                                                                  End Sub
            ' Added just around the run and removed after, so later tests are not ended by it.
            AddHandler Application.ThreadException, anotar
            Global.ecoMat.My.MyProject.Application.Run(New String() {})
            RemoveHandler Application.ThreadException, anotar
            Assert.Empty(fallos)
            ' The first dialog seen is the About window, since the licence check fails at start.
            Assert.Equal("Form3:IdAcercaDe", u.Vistos(0))
            Assert.Equal("0.2", mostrado)
            Assert.Equal(0.25, Global.ecoMat.My.MySettings.Default.separacion)
            ' Reload reads the stored settings again, so the second check shows the value was
            ' written out and not only held in memory.
            Global.ecoMat.My.MySettings.Default.Reload()
            Assert.Equal(0.25, Global.ecoMat.My.MySettings.Default.separacion)
        End Using
    End Sub

    <Fact>
    Public Sub PrimerArranque_PreguntaIdioma()
        Dim preseleccion As String = Nothing
        ' Answers the language dialog by choosing Spanish, after noting which option it showed
        ' first.
        Using u As New Usuario(Sub(d)
                                   Dim idioma = TryCast(d, Form2)
                                   If idioma Is Nothing Then Return
                                   preseleccion = If(idioma.rbEspanol.Checked, "es", "en")
                                   idioma.rbEspanol.Checked = True
                                   idioma.Button1.PerformClick()
                               End Sub)
            ' "i" is the stored default for the language, as asserted below, and it makes Form1
            ' ask for one.
            Dim f = Abrir("i", "m")
            ' The preselected language follows the current culture: Spanish when its two-letter
            ' code is "es", English otherwise.
            Assert.Equal(If(Globalization.CultureInfo.CurrentCulture.TwoLetterISOLanguageName = "es", "es", "en"), preseleccion)
            Assert.Equal("es", GLO.lang)
            Assert.Equal("IdDatosEntrada", f.GroupBox1.Text)
            Assert.Equal("i", Global.ecoMat.My.MySettings.Default.Properties("lang").DefaultValue)
            Assert.Equal("m", Global.ecoMat.My.MySettings.Default.Properties("units").DefaultValue)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Calcular_CapasDelPortapapeles()
        Using u As New Usuario()
            Dim f = Abrir("es", "m")
            Clipboard.SetText(CAPAS)
            f.Button2.PerformClick()
            Assert.Equal("0.56 1.34 0.51 5.87", Resultados(f))
            ' One About window at start and one before the calculation, with no error message
            ' between them.
            Assert.Equal(2, u.Vistos.Count)

            ' Layer order counts: with the insulation outside, U stays while the admittance rises.
            Clipboard.SetText(CAPAS.Replace("0.115 0.85 1800 1000", "X").Replace("0.05 0.035 30 1450", "0.115 0.85 1800 1000").Replace("X", "0.05 0.035 30 1450"))
            f.Button2.PerformClick()
            ' U stays 0.56 because the sum of resistances does not depend on order, while
            ' admittance, decrement and lag change because the layer matrices are multiplied in
            ' order.
            Assert.Equal("0.56 4.87 0.33 6.43", Resultados(f))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Calcular_SinMarcaOValoresMalos_Avisa()
        Using u As New Usuario()
            Dim f = Abrir("es", "m")
            Clipboard.SetText(CAPAS.Replace("Mathematica", ""))
            f.Button2.PerformClick()
            ' Without the marker no result is written, and the message shown is a warning, not one
            ' titled Error.
            Assert.Equal("", Resultados(f).Trim())
            Assert.StartsWith("MessageBox", u.Vistos.Last())
            Assert.False(u.Vistos.Last().EndsWith(":Error"))

            Clipboard.SetText(CAPAS)
            ' A surface resistance that is not a number stops the calculation with an Error
            ' message and no results.
            f.txtRsi.Text = "abc"
            f.Button2.PerformClick()
            Assert.Contains(u.Vistos, Function(v) v.EndsWith(":Error"))
            Assert.Equal("", Resultados(f).Trim())
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Idioma_CambiaTextosYOcultaCte()
        Using u As New Usuario()
            Dim f = Abrir("es", "m")
            ' Each click switches language; in English the CTE menu is hidden, and switching back
            ' shows it again.
            f.miIdioma.PerformClick()
            Assert.Equal("IdInputData IdCalculate IdHelp", String.Join(" ", f.GroupBox1.Text, f.Button2.Text, f.mnAyuda.Text))
            Assert.False(f.mnCTE.Visible)
            f.miIdioma.PerformClick()
            Assert.Equal("IdDatosEntrada IdCalcular IdAyuda", String.Join(" ", f.GroupBox1.Text, f.Button2.Text, f.mnAyuda.Text))
            Assert.True(f.mnCTE.Visible)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Unidades_ConvierteYRecalcula()
        Using u As New Usuario()
            Dim f = Abrir("es", "m")
            Clipboard.SetText(CAPAS)
            f.miUnidades.PerformClick()
            ' 0.13 and 0.04 m2·°C/W times 5.678 give 0.738 and 0.227 ft2·°F·hr/Btu.
            Assert.Equal("0.738 0.227", f.txtRsi.Text & " " & f.txtRse.Text)
            Assert.Equal("(ft2 · °F · hr/Btu)", f.Label8.Text)
            ' The results are recalculated in the new units: U 0.56 × 0.1761 ≈ 0.10 and admittance
            ' 1.34 × 0.1761 ≈ 0.24, while decrement and lag have no units and stay 0.51 and 5.87.
            Assert.Equal("0.1 0.24 0.51 5.87", Resultados(f))
            f.miUnidades.PerformClick()
            Assert.Equal("0.13 0.04", f.txtRsi.Text & " " & f.txtRse.Text)
            Assert.Equal("0.56 1.34 0.51 5.87", Resultados(f))

            ' A box that is not a number keeps the units and shows the error.
            f.txtRse.Text = "abc"
            ' With Rse "abc" the switch fails: units stay metric, both boxes keep their text and
            ' an Error message is shown.
            f.miUnidades.PerformClick()
            Assert.Equal("m", GLO.units)
            Assert.Equal("0.13 abc", f.txtRsi.Text & " " & f.txtRse.Text)
            Assert.EndsWith(":Error", u.Vistos.Last())
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Cerrar_GuardaEnSI_YSeVuelveAMostrar()
        Using u As New Usuario()
            Dim f = Abrir("es", "i", 0.123, 0.055)
            ' 0.123 / 0.176110184 = 0.698 in imperial units.
            Assert.Equal("0.698", f.txtRsi.Text)
            f.txtRsi.Text = "0.8"
            ' The close label turns the shown imperial value back into SI in GLO: 0.8 ×
            ' 0.176110184 = 0.1409.
            Usuario.Lanzar(f.lblcerrar, "OnClick")
            Assert.Equal(0.8 * 0.176110184, GLO.ri, 9)
            ' Opening again from the saved SI values must show the same 0.8, so the two
            ' conversions undo each other.
            Dim g = Abrir("es", "i", GLO.ri, GLO.re)
            Assert.Equal("0.8", g.txtRsi.Text)
            g.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Cte_GuardaRegistroYAbreCerramientos()
        Dim sFichero As String = RutaEjemplo()
        Dim lista As String = Nothing
        ' Answers two dialogs: the closure list, by picking the first entry, and the open-file
        ' dialog, by typing the path into its editable combo box and pressing Open.
        Using u As New Usuario(Sub(d)
                                   If TypeOf d Is SeleccionCerramientos Then
                                       Dim s = DirectCast(d, SeleccionCerramientos)
                                       lista = String.Join("|", s.lstCerramientos.Items.Cast(Of String)())
                                       s.lstCerramientos.SelectedIndex = 0
                                       s.OK_Button.PerformClick()
                                   ElseIf d.Text = "Abrir archivo del CTE" Then
                                       Dim controles = Todos(d)
                                       controles.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = sFichero
                                       controles.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                                   End If
                               End Sub)
            Dim f = Abrir("es", "m")
            f.mnCTE.PerformClick()
            Dim registro As String = IO.File.ReadAllText(IO.Path.ChangeExtension(sFichero, ".xml"))
            ' The record lists the "files" entry and the full path of the opened file.
            Assert.Contains("<string>files</string>", registro)
            Assert.Contains("<string>" & sFichero & "</string>", registro)
            Assert.Equal("ejemplo.cte", f.lbltitulo.Text)
            Assert.Equal("Fachada de ladrillo|Muro de hormigon", lista)
            ' Each clipboard row starts with a tab, then ID, thickness in millimetres,
            ' conductivity, 7.69 and 25 (the inverses of 0.13 and 0.04) and the material, and ends
            ' with CRLF.
            Assert.StartsWith(vbTab & "ENL" & vbTab & "15" & vbTab & "1.3" & vbTab & "7.69" & vbTab & "25" & vbTab & "Enfoscado de cemento" & vbCrLf, Clipboard.GetText())
            ' The table window is shown with one row per clipboard line, four here.
            Assert.Equal(4, Global.ecoMat.My.MyProject.Forms.tabla_aux.grdCapas.Rows.Count)
            Assert.True(Global.ecoMat.My.MyProject.Forms.tabla_aux.Visible)
            Global.ecoMat.My.MyProject.Forms.tabla_aux.Close()
            f.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Walks nested containers depth first, each control followed by all its descendants, so
    ''' controls inside panels are found too.
    ''' </summary>
    Private Shared Function Todos(ByVal c As Control) As List(Of Control)
        Dim lista As New List(Of Control)
        For Each hijo As Control In c.Controls
            lista.Add(hijo)
            lista.AddRange(Todos(hijo))
        Next
        Return lista
    End Function

    <Fact>
    Public Sub Cerramiento_AlRevesConLaCasilla_YCancelarNoCambiaNada()
        ' Loads the example straight into the table window, so the closure dialog works without
        ' the file dialog.
        Global.ecoMat.My.MyProject.Forms.tabla_aux.datos = clsDatosCte.Leer(RutaEjemplo())
        Using d As New SeleccionCerramientos
            d.Show()
            d.lstCerramientos.SelectedItem = "Muro de hormigon"
            d.chksuelo.Checked = True
            d.OK_Button.PerformClick()
        End Using
        Dim filas = Clipboard.GetText().Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        ' With the box checked the layers come in reverse, so the plaster comes before the
        ' concrete.
        Assert.Equal(vbTab & "YES" & vbTab & "15" & vbTab & "0.57" & vbTab & "7.69" & vbTab & "25" & vbTab & "Enlucido de yeso", filas(0))
        Assert.Equal(vbTab & "HOR" & vbTab & "200" & vbTab & "1.63" & vbTab & "7.69" & vbTab & "25" & vbTab & "Hormigon armado", filas(1))
        ' The grid's first cell has no leading tab, because Cargar_Tabla drops the first character
        ' of each row.
        Assert.Equal("YES", Global.ecoMat.My.MyProject.Forms.tabla_aux.grdCapas.Rows(0).Cells(0).Value)

        Using d As New SeleccionCerramientos
            d.Show()
            d.lstCerramientos.SelectedIndex = 0
            d.Cancel_Button.PerformClick()
            Assert.Equal(DialogResult.Cancel, d.DialogResult)
        End Using
        ' After Cancel the clipboard still holds the two rows from the accepted dialog.
        Assert.Equal(2, Clipboard.GetText().Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Length)
        Global.ecoMat.My.MyProject.Forms.tabla_aux.Close()
    End Sub

    <Fact>
    Public Sub Ayuda_FicheroJuntoAlPrograma()
        Using u As New Usuario()
            Dim f = Abrir("es", "m")
            f.mnuso.PerformClick()
            ' Help looks for its file in the files folder beside the program.
            Assert.True(IO.File.Exists(IO.Path.Combine(Carpeta(), "files", "Eco.mat.chm")))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AcercaDe_TituladoConElMenu()
        Using u As New Usuario()
            Dim f = Abrir("en", "m")
            f.mnacerca.PerformClick()
            ' In English the About window takes its title from the English key.
            Assert.Equal("Form3:IdAbout", u.Vistos.Last())
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Ventana_MinimizaArrastraYColorea()
        Using u As New Usuario()
            Dim f = Abrir("es", "m")
            Dim inicio As Point = f.Location
            Cursor.Position = New Point(inicio.X + 10, inicio.Y + 10)
            ' Pressing at (10, 10) and moving to (60, 40) must shift the window by (50, 30).
            Usuario.Lanzar(f.lbltitulo, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
            Cursor.Position = New Point(inicio.X + 60, inicio.Y + 40)
            Usuario.Lanzar(f.lbltitulo, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 60, 40, 0))
            Assert.Equal(New Point(inicio.X + 50, inicio.Y + 30), f.Location)

            ' Losing focus greys the title bar; getting it back gives the menu bar its green
            ' colour.
            Usuario.Lanzar(f, "OnDeactivate")
            Assert.Equal(Color.Gray, f.lbltitulo.BackColor)
            Usuario.Lanzar(f, "OnActivated")
            Assert.Equal(Color.FromArgb(168, 198, 67), f.MenuStrip1.BackColor)

            f.Close()
            ' Without a window manager X keeps no window state, so the label is tried on a form not yet shown.
            Dim g As New Form1
            Usuario.Lanzar(g.lblminimizar, "OnClick")
            Assert.Equal(FormWindowState.Minimized, g.WindowState)
        End Using
    End Sub

    <Fact>
    Public Sub Numeros_ComaOPuntoEnLaCulturaActual()
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Using u As New Usuario()
            Dim f = Abrir("es", "m")
            ' The culture is changed after the window is open, and the number typed with a dot and
            ' the one typed with a comma must both be shown with the culture's comma on
            ' validation.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
            Try
                f.txtRsi.Text = "0.25"
                Usuario.Lanzar(f.txtRsi, "OnValidated")
                f.txtRse.Text = "0,5"
                Usuario.Lanzar(f.txtRse, "OnValidated")
                Assert.Equal("0,25 0,5", f.txtRsi.Text & " " & f.txtRse.Text)
            Finally
                ' Restored even if an assertion fails, so other tests keep the runner's culture.
                Threading.Thread.CurrentThread.CurrentCulture = cultura
            End Try
            f.Close()
        End Using
    End Sub

End Class
