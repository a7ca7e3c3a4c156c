' On load, reads the INI settings into shared module globals, then opens the database connection
' from them.
Imports System.Data.OleDb
Public Class frmAPPLICATION

    Private Sub frmAPPLICATION_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call My.Global_x.ReadINIFile("sms_peltera.ini")
        ' Must follow ReadINIFile, which sets the sSQLStr connection string used here.
        Call My.Global_x.db_ConnectToSQL("")

    End Sub
End Class
