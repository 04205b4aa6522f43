' Main window of a tool that computes thermal results for a layered wall from layer data copied to
' the clipboard. On load it takes the language and the two surface resistances from GLO, asking
' for the language through Form2 when GLO.lang is "i", and on close it writes the resistances back
' to GLO in SI units. Calculate parses the surface resistances and converts them to SI. It then
' chains the exterior surface matrix, each clipboard layer's transfer matrix and the interior
' surface matrix, and shows U, admittance, decrement and lag through clsRespuestaTermica.
' MostrarMensajes runs after every language or unit change to relabel menus and unit captions from
' the two halves of kvIdiomas, and the form's own labels minimize it, close it and drag it.
Option Explicit On
Option Strict On

Imports System.Globalization

Public Class Form1

    Friend kCte As clsCte

    ''' <summary>
    ''' Twelve Spanish entries are followed by their twelve English counterparts in the same order,
    ''' so adding half the length (12) to an index gives the English text; for example, index 9 plus
    ''' 12 reaches ErrInputData. Adding an entry to one half without the other shifts every English
    ''' index.
    ''' </summary>
    Private kvIdiomas As String() = {"IdDatosEntrada", "IdCalculos", "IdAyuda", "Opciones", "IdIdioma", "IdUnidadesSI", _
                                     "IdUnidadesImperiales", "IdAcercaDe", "IdCalcular", "ErrDatosEntrada", "msgInfoClipBoard", "IdUso", _
                                     "IdInputData", "IdCalculations", "IdHelp", "Options", "IdLanguage", "IdSIUnits", _
                                     "IdImperialUnits", "IdAbout", "IdCalculate", "ErrInputData", "msgInfoClipBoardEn", "IdUsage"}   'Por cada idioma guardar los mensajes en orden
    Private kiPosicionInicioMsgsEspañol As Integer = 0
    Private kiGrosor As Integer = 0
    ''' <summary>
    ''' Period in seconds passed to clsRespuestaTermica, set to 86400 (24 × 3600) in
    ''' kCargaVariables.
    ''' </summary>
    Private ksegdia As Integer
    ''' <summary>
    ''' Multiplying an imperial resistance by this gives SI, and dividing an SI resistance gives
    ''' imperial; since U is the inverse of a resistance, multiplying an SI U or admittance by it
    ''' gives the imperial figure.
    ''' </summary>
    Private Const kdblFactorImperial As Double = 0.176110184 'ft2·°F·h/Btu en m2·°C/W
    Private kcadTemporal As String
    Private kbtxtBHasFocus As Boolean = False

    Private kcadBBuscada As String = String.Empty 'Cadena que almacena la cadena buscada por el botón de búsqueda del menú
    ''' <summary>
    ''' Drag state shared by the MouseDown and MouseMove handlers.
    ''' </summary>
    Private mPoint As Point = New Point
    Private clientToolTitleLeft As Integer
    Private clientToolTitleTop As Integer

    Private Sub MostrarMensajes()

        'Traducir los mensajes
        Dim ipos As Integer = 0
        Dim iOffset As Integer
        ' 24 entries halve to 12, the first index of the English block.
        iOffset = CInt(kvIdiomas.Length / 2)
        If (GLO.lang = "en") Then ipos = iOffset

        GroupBox1.Text = kvIdiomas(0 + ipos)
        GroupBox2.Text = kvIdiomas(1 + ipos)
        mnAyuda.Text = kvIdiomas(2 + ipos)
        mnOpciones.Text = kvIdiomas(3 + ipos)
        miIdioma.Text = kvIdiomas(4 + ipos)
        mnacerca.Text = kvIdiomas(7 + ipos)
        mnuso.Text = kvIdiomas(11 + ipos)
        ' The units menu item names the system a click switches to, so imperial mode shows the SI
        ' entry (5) and metric mode the imperial one (6).
        If GLO.units = "i" Then
            miUnidades.Text = kvIdiomas(5 + ipos)
            Label1.Text = "U (Btu/ft2 · h · °F):"
            Label2.Text = "Admitancia (Btu/ft2 · h · °F):"
            Label7.Text = "(ft2 · °F · hr/Btu)"
            Label8.Text = "(ft2 · °F · hr/Btu)"
        Else
            miUnidades.Text = kvIdiomas(6 + ipos)
            Label1.Text = "U (W/m2 · °C):"
            Label2.Text = "Admitancia (W/m2 · °C):"
            Label7.Text = "(m2·°C/W)"
            Label8.Text = "(m2·°C/W)"
        End If
        Button2.Text = kvIdiomas(8 + ipos)

        'Hacer invisible el menú del CTE si estamos en inglés.
        If GLO.lang = "en" Then
            mnCTE.Visible = False
        Else
            mnCTE.Visible = True
        End If

    End Sub

    Friend Sub kCalcularMat()

        ' A failed check only shows the about window; the calculation still goes ahead afterwards.
        If (Not clsComprobaciones.bComprueba()) Then
            kComprobacionesIncorrecta()
        End If

        Dim kRespuesta As clsRespuestaTermica
        Dim dblFactor As Double
        Dim kMatriz As clsMatriz
        Dim ipos As Integer
        Dim vCapas As String()
        Dim kCapa As clsCapa
        Dim dblRTotal As Double
        Dim kRse, kRsi As clsResistenciaSuperficial
        Dim dblRse, dblRsi As Double
        Dim kClipBoard As String
        Dim iOffset As Integer = CInt(kvIdiomas.Length / 2)
        ipos = 0
        If (GLO.lang = "en") Then ipos = iOffset

        Try
            ' Both boxes are parsed with the current culture, the same form the Validated handlers
            ' write back; a failure in either shows the input-data error from the active half and
            ' leaves the results untouched.
            dblRse = Double.Parse(txtRse.Text, CultureInfo.CurrentCulture.NumberFormat)
            dblRsi = Double.Parse(txtRsi.Text, CultureInfo.CurrentCulture.NumberFormat)
        Catch ex As Exception
            MsgBox(kvIdiomas(9 + ipos), MsgBoxStyle.Critical, "Error")
            Return
        End Try

        ' From here on all resistances are SI; the imperial factor is applied again only to the
        ' displayed U and admittance.
        If GLO.units = "i" Then
            dblRse *= kdblFactorImperial
            dblRsi *= kdblFactorImperial
        End If

        kRse = New clsResistenciaSuperficial(dblRse)
        kRsi = New clsResistenciaSuperficial(dblRsi)
        ' The total starts with both surface resistances and each layer adds its own, so U is 1 /
        ' (Rse + sum of layers + Rsi).
        dblRTotal = dblRse + dblRsi

        kClipBoard = My.Computer.Clipboard.GetText()
        ' Layer data is accepted only when the clipboard text contains the word Mathematica;
        ' otherwise the clipboard-info message is shown and the results stay as they were.
        If (Not kClipBoard.Contains("Mathematica")) Then
            MsgBox(kvIdiomas(10 + ipos), MsgBoxStyle.Information)
            Return
        End If

        kMatriz = New clsMatriz
        Dim iCapa As Integer
        ' Because the text contains "Mathematica", at least one non-empty piece survives the
        ' split, so the loop runs at least once and its first pass replaces the empty clsMatriz
        ' created above.
        vCapas = kClipBoard.Split(New String() {"SEPARADOR_CAPAS"}, StringSplitOptions.RemoveEmptyEntries)
        For iCapa = 0 To vCapas.Length - 1
            kCapa = New clsCapa(vCapas(iCapa))
            ' The chain is built in the order exterior surface, layers in clipboard order, then
            ' the interior surface after the loop.
            If iCapa = 0 Then
                kMatriz = kRse.Matriz() * kCapa.MatrizTransferencia()
                dblRTotal += kCapa.Resistencia()
            Else
                kMatriz *= kCapa.MatrizTransferencia()
                dblRTotal += kCapa.Resistencia()
            End If
        Next
        kMatriz *= kRsi.Matriz()

        ' 1 / dblRTotal is U in SI; with Rse 0.04, Rsi 0.13 and one layer of 1.83, the total is
        ' 2.0 and U is 0.5 W/m2·°C.
        kRespuesta = New clsRespuestaTermica(kMatriz, ksegdia, 1 / dblRTotal)

        dblFactor = 1
        If GLO.units = "i" Then
            dblFactor = kdblFactorImperial
        End If

        ' In imperial mode the same 2.0 m2·°C/W total gives 0.176110184 / 2 ≈ 0.09 Btu/ft2·h·°F.
        ' Each result is rounded to two decimals, and any comma becomes a dot, so the boxes show a
        ' dot in every culture.
        txtU.Text = CStr(Math.Round(dblFactor / dblRTotal, 2)).Replace(","c, "."c)
        txtAdmitancia.Text = CStr(Math.Round(dblFactor * kRespuesta.Admitancia.Magnitude, 2)).Replace(","c, "."c)
        ' Decrement is a ratio and gets no unit factor; the lag is shown with the sign of Desfase
        ' reversed.
        txtDecremento.Text = CStr(Math.Round(kRespuesta.Decremento, 2)).Replace(","c, "."c)
        txtLag.Text = CStr(Math.Round(-kRespuesta.Desfase, 2)).Replace(","c, "."c)

    End Sub

    ''' <summary>
    ''' Runs on form activation. It sets the designer's green on the title areas, and the
    ''' Deactivate handler below turns them gray.
    ''' </summary>
    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        'Colorear áreas alrededor del formulario
        lbltitulo.BackColor = Color.FromArgb(168, 198, 67)
        lblminimizar.BackColor = Color.FromArgb(168, 198, 67)
        MenuStrip1.BackColor = Color.FromArgb(168, 198, 67)
        lblcerrar.BackColor = Color.FromArgb(168, 198, 67)
        Button2.BackColor = Color.FromArgb(168, 198, 67)

    End Sub

    Private Sub Form1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

        'Colorear áreas alrededor del formulario
        lbltitulo.BackColor = Color.Gray
        lblminimizar.BackColor = Color.Gray
        MenuStrip1.BackColor = Color.Gray
        lblcerrar.BackColor = Color.Gray
        Button2.BackColor = Color.Gray

    End Sub

    Private Sub Form1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'Guardar valores de RSI y RSE
        If (txtRsi.Text <> String.Empty) Then

            ' A box that does not hold a number stops the saving there, so it keeps its last saved
            ' value, and so does Rse when Rsi is the bad one.
            Try
                ' GLO holds SI values, which kCargaVariables divides by the factor for imperial
                ' boxes, so imperial text is multiplied back here. An empty Rsi box skips saving
                ' both values.
                If GLO.units = "i" Then
                    GLO.ri = Double.Parse(txtRsi.Text, CultureInfo.CurrentCulture.NumberFormat) * kdblFactorImperial
                    GLO.re = Double.Parse(txtRse.Text, CultureInfo.CurrentCulture.NumberFormat) * kdblFactorImperial
                Else
                    GLO.ri = Double.Parse(txtRsi.Text, CultureInfo.CurrentCulture.NumberFormat)
                    GLO.re = Double.Parse(txtRse.Text, CultureInfo.CurrentCulture.NumberFormat)
                End If
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub kCargaVariables(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        If (Not clsComprobaciones.bComprueba()) Then
            kComprobacionesIncorrecta()
        End If
        'Si empezamos el programa leyendo el registro por primera vez, nos fijamos en el idioma del objeto de datos y traducimos las palabras aquí.
        If (GLO.lang = "i") Then
            Dim formIdioma As Form2 = New Form2
            ' The dialog opens with the button for the system's culture language already selected:
            ' Spanish for es and English for any other language.
            If (CultureInfo.CurrentCulture.TwoLetterISOLanguageName = "es") Then
                formIdioma.rbEspanol.Checked = True
            Else
                formIdioma.rbEnglish.Checked = True
            End If
            formIdioma.ShowDialog()


            ' However Form2 is closed, lang ends as es unless the English button is checked, so
            ' the "i" value does not outlast the first load.
            GLO.lang = "es"

            If formIdioma.rbEnglish.Checked Then
                GLO.lang = "en"
            End If
        End If

        'Asignar valores del objeto de datos a variables globales.
        txtRsi.Text = CStr(Math.Round(GLO.ri, 3))
        txtRse.Text = CStr(Math.Round(GLO.re, 3))
        ksegdia = 24 * 3600

        If (GLO.units = "i") Then
            ' In imperial mode, the saved SI values are converted for the boxes. For example,
            ' 0.123 / 0.176110184 gives 0.698.
            txtRsi.Text = CStr(Math.Round(GLO.ri / kdblFactorImperial, 3))
            txtRse.Text = CStr(Math.Round(GLO.re / kdblFactorImperial, 3))
        End If

        ' Runs after the language is settled, so the labels match it.
        MostrarMensajes()
        kbtxtBHasFocus = False

    End Sub

    Private Sub kCambiarIdioma(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miIdioma.Click
        'Cambiar español -> inglés o viceversa
        If (GLO.lang = "es") Then
            ' Any value other than es switches to es.
            GLO.lang = "en"
        Else
            GLO.lang = "es"
        End If
        MostrarMensajes()
    End Sub

    Private Sub kCambiarUnidades(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miUnidades.Click

        Dim kClipBoard As String
        Dim dblValor As Double

        ' A box that does not hold a number leaves the units as they are, with Calculate's message.
        If Not Double.TryParse(txtRsi.Text, NumberStyles.Float Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture.NumberFormat, dblValor) _
            OrElse Not Double.TryParse(txtRse.Text, NumberStyles.Float Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture.NumberFormat, dblValor) Then
            MsgBox(kvIdiomas(9 + If(GLO.lang = "en", CInt(kvIdiomas.Length / 2), 0)), MsgBoxStyle.Critical, "Error")
            Return
        End If

        'Hacer la conversión de metro a pies o de pies a metros
        If (GLO.units = "m") Then
            GLO.units = "i"
            txtRsi.Text = CStr(Math.Round(Double.Parse(txtRsi.Text, CultureInfo.CurrentCulture.NumberFormat) / kdblFactorImperial, 3))
            txtRse.Text = CStr(Math.Round(Double.Parse(txtRse.Text, CultureInfo.CurrentCulture.NumberFormat) / kdblFactorImperial, 3))
        Else
            GLO.units = "m"
            txtRsi.Text = CStr(Math.Round(Double.Parse(txtRsi.Text, CultureInfo.CurrentCulture.NumberFormat) * kdblFactorImperial, 3))
            txtRse.Text = CStr(Math.Round(Double.Parse(txtRse.Text, CultureInfo.CurrentCulture.NumberFormat) * kdblFactorImperial, 3))
        End If

        MostrarMensajes()

        ' Results are recalculated only when layer data is still on the clipboard, so they appear
        ' in the new units without pressing Calculate.
        kClipBoard = My.Computer.Clipboard.GetText()
        If (kClipBoard.Contains("Mathematica")) Then
            kCalcularMat()
        End If

    End Sub

    Private Sub kMatCte(ByVal sender As Object, ByVal e As EventArgs) Handles mnCTE.Click
        Dim openFileDialog_cte As OpenFileDialog
        openFileDialog_cte = New OpenFileDialog
        openFileDialog_cte.Filter = "CTE (*.cte)|*.cte"
        openFileDialog_cte.Title = "Abrir archivo del CTE"

        'si el usuario da a ok
        If (openFileDialog_cte.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            'si filename no está vacío
            If (openFileDialog_cte.FileName <> String.Empty) Then
                ' A new clsCte is built for each file and given the resource path, then the chosen
                ' file; vSalvaXml is then called with that path before clsDatosCte.Leer reads the
                ' same path into tabla_aux.datos.
                kCte = New clsCte
                kCte.vAgregarDato(My.Resources.KPathPIgnor)
                kCte.vAgregarDato(openFileDialog_cte.FileName)
                kCte.vSalvaXml(openFileDialog_cte.FileName)
                tabla_aux.datos = clsDatosCte.Leer(openFileDialog_cte.FileName)
                lbltitulo.Text = IO.Path.GetFileName(openFileDialog_cte.FileName)
                ' SeleccionCerramientos opens modally, owned by this form, only after
                ' tabla_aux.datos is filled; Using disposes it when it closes.
                Using dialogo As New SeleccionCerramientos
                    dialogo.ShowDialog(Me)
                End Using
            End If
        End If
    End Sub

    Private Sub ktxtRsi_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRsi.TextChanged

    End Sub

    Private Sub ktxtRse_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRse.TextChanged

    End Sub

    Private Sub ktxtRse_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRse.Validated
        Try
            ' Comma or dot is accepted as the decimal mark: "0,13" is read with the invariant
            ' culture as 0.13 and written back by CStr in the current culture, so later
            ' current-culture parses accept it. Unreadable text is left as typed.
            txtRse.Text = CStr(Double.Parse(txtRse.Text.Replace(","c, "."c), CultureInfo.InvariantCulture))
        Catch ex As Exception
        End Try
        kbtxtBHasFocus = True
    End Sub

    Private Sub ktxtRsi_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRsi.Validated
        Try
            ' Same normalization as for Rse.
            txtRsi.Text = CStr(Double.Parse(txtRsi.Text.Replace(","c, "."c), CultureInfo.InvariantCulture))
        Catch ex As Exception
        End Try
        kbtxtBHasFocus = True
    End Sub

    ''' <summary>
    ''' Shows Form3's default instance modally, titled with the current About menu text; used both
    ''' for a failed check and for the About menu.
    ''' </summary>
    Private Sub kComprobacionesIncorrecta()

        Form3.Text = mnacerca.Text
        Form3.ShowDialog()

    End Sub

    Private Sub kVentanaAcercaDe(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnacerca.Click
        kComprobacionesIncorrecta()
    End Sub

    Private Sub kMinimizar(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblminimizar.Click
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, GroupBox2.MouseDown, GroupBox1.MouseDown, lbltitulo.MouseDown

        'Almacenar la posición del puntero del ratón
        clientToolTitleLeft = MousePosition.X - Me.Location.X
        clientToolTitleTop = MousePosition.Y - Me.Location.Y

        'Cambiar el cursor del ratón
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.SizeAll

    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, GroupBox2.MouseMove, GroupBox1.MouseMove, lbltitulo.MouseMove

        'Mover el formulario.
        If (e.Button = MouseButtons.Left) Then
            ' Subtracting the offset keeps the grabbed point under the pointer: a form at (100,
            ' 100) pressed at (130, 110) stores 30 and 10, and a pointer at (200, 150) puts the
            ' form at (170, 140). MousePosition is in screen coordinates, so one handler serves
            ' the form, both group boxes and the title label.
            mPoint = MousePosition
            mPoint.X = mPoint.X - clientToolTitleLeft
            mPoint.Y = mPoint.Y - clientToolTitleTop
            Me.Location = mPoint
        End If

    End Sub

    Private Sub klblminimizar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblminimizar.MouseEnter

        'El color del texto del minimizar y el botón de salir cambian al pasar el puntero por encima
        lblminimizar.ForeColor = Color.White

    End Sub

    Private Sub klblminimizar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblminimizar.MouseLeave

        lblminimizar.ForeColor = Color.Black

    End Sub

    Private Sub klblcerrar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblcerrar.MouseEnter

        'El color del texto del minimizar y el botón de salir cambian al pasar el puntero por encima
        lblcerrar.ForeColor = Color.White

    End Sub

    Private Sub klblcerrar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblcerrar.MouseLeave

        lblcerrar.ForeColor = Color.Black

    End Sub

    Private Sub kCerrar(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblcerrar.Click

        'Cerrar la aplicación
        Me.Close()
        Application.Exit()

    End Sub

    Private Sub kMostrarAyuda(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuso.Click

        'Mostrar archivo de ayuda por defecto para el sistema.
        Help.ShowHelp(Me, Application.StartupPath & "\files\Eco.mat.chm", HelpNavigator.TableOfContents)

    End Sub

    Private Sub KCalcularClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        kCalcularMat()
    End Sub

End Class
