' Stand-in for the ADODB COM library (ActiveX Data Objects), which is not to be had here.
' My.Global_x declares a variable of type ADODB.Recordset; nothing uses its members.
Namespace Global.ADODB
    Public Class Recordset
    End Class
End Namespace
