''' <summary>
''' Data object of the program: language, units and the surface resistances Rsi (ri) and Rse (re),
''' always in SI (m2·°C/W). Read from My.Settings when first used and written back on exit.
''' </summary>
Module GLO

    Public lang As String = My.Settings.lang
    Public units As String = My.Settings.units
    Public ri As Double = My.Settings.separacion
    Public re As Double = My.Settings.Separacion_Cerramientos

    Public Sub vGuardar()
        My.Settings.lang = lang
        My.Settings.units = units
        My.Settings.separacion = ri
        My.Settings.Separacion_Cerramientos = re
    End Sub

End Module
