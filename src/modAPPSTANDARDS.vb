''' <summary>
''' Public colour fields for the standard and client application views, administration, and the
''' standard and mixed moto displays.
''' </summary>
Module modAPPSTANDARDS

    Public _col_application_std As Color = Color.LightSeaGreen
    Public _col_application_cli As Color = Color.LightCyan
    Public _col_administration As Color = Color.LightGray
    Public _col_standard_motos As Color = Color.LightCoral
    Public _col_mixed_motos As Color = Color.LightSkyBlue

End Module
