''' <summary>
''' Shared globals: an integer, a 101-slot integer array (0 to 100) and a flag.
''' </summary>
Module modDOUBLEPLATES

    Public iDoublePlates As Integer
    Public aDoublePlates(100) As Integer
    Public bDoublePlates As Boolean

End Module
