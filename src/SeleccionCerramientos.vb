''' <summary>
''' Lists the grouped enclosures held in tabla_aux.datos and, on OK, puts the layers of the selected
''' one on the clipboard as tab-separated rows. Load fills lstCerramientos with each enclosure name.
''' OK matches the list text against those names, walks that enclosure's element names and, for each
''' grouped element with the same ID, appends one row. Cancel only sets the dialog result and
''' closes.
''' </summary>
Public Class SeleccionCerramientos

    Private Sub SeleccionCerramiento(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Cleared first because each row is appended to the clipboard's current text.
        My.Computer.Clipboard.Clear()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Dim i, hasta, ii, desde, paso, k As Integer
        Dim texto As String

        texto = lstCerramientos.Text 'Para leer de la lista de elementos el cerramiento seleccionado
        desde = 0
        paso = 1

        ' If no name matches, the clipboard stays empty, yet tabla_aux.Cargar_Tabla still runs.
        For i = 0 To tabla_aux.datos.Cerramientos_Agrupados.Count - 1
            If tabla_aux.datos.Cerramientos_Agrupados(i).Nombre_Cerramiento = texto Then
                hasta = tabla_aux.datos.Cerramientos_Agrupados(i).Nombres_Elementos.Count - 1
                ' Checked reverses the walk: with four elements, ii runs 3, 2, 1, 0 instead of 0
                ' to 3.
                If chksuelo.Checked Then 'Mira si se pone el suelo
                    desde = tabla_aux.datos.Cerramientos_Agrupados(i).Nombres_Elementos.Count - 1
                    hasta = 0
                    paso = -1
                End If
                For ii = desde To hasta Step paso

                    Dim nombre_elemento As String = tabla_aux.datos.Cerramientos_Agrupados(i).Nombres_Elementos(ii)
                    For k = 0 To tabla_aux.datos.Elementos_Agrupados.Count - 1
                        If tabla_aux.datos.Elementos_Agrupados(k).ID_Elemento = nombre_elemento Then
                            ' Separation is scaled by 1000, so 0.25 becomes 250, and decimal
                            ' commas become dots.
                            My.Computer.Clipboard.SetText(My.Computer.Clipboard.GetText() & vbTab & nombre_elemento & vbTab & CStr(1000.0# * tabla_aux.datos.Cerramientos_Agrupados(i).Separacion_Elemento(ii)).Replace(","c, "."c) & vbTab & tabla_aux.datos.Elementos_Agrupados(k).Lambda.ToString().Replace(","c, "."c) & vbTab & tabla_aux.datos.Elementos_Agrupados(k).h_interior.ToString().Replace(","c, "."c) & vbTab & tabla_aux.datos.Elementos_Agrupados(k).h_exterior.ToString().Replace(","c, "."c) & vbTab & tabla_aux.datos.Elementos_Agrupados(k).Material & vbNewLine)

                        End If
                    Next k

                Next ii

            End If

        Next i
        ' Runs only after every row is on the clipboard.
        tabla_aux.Cargar_Tabla()
        Me.Close()
    End Sub

    Private Sub CancelarSeleccion(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SeleccionCerramientos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each cerramiento As clsCerramiento In tabla_aux.datos.Cerramientos_Agrupados
            lstCerramientos.Items.Add(cerramiento.Nombre_Cerramiento)
        Next
    End Sub

    Private Sub lstCerramientos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCerramientos.SelectedIndexChanged

    End Sub


    Private Sub chksuelo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chksuelo.CheckedChanged

    End Sub
End Class
