''' <summary>
''' Lets the user pick an XML file from the Configuration folder and swap it in as the active
''' classes.xml. On load, the captions are set in German or English through lang and the combo box
''' is filled with the folder's candidate files. The exchange button uses File.Replace to move the
''' chosen file's contents into classes.xml and save the previous classes.xml under the typed
''' postfix. It then rebuilds the list and calls InitXML10(10). Success or failure is only reported
''' in lblInfo, and exceptions are never rethrown.
''' </summary>
Public Class frmCLASSADMIN

    Private Sub frmCLASSADMIN_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        InitLanguage()
        UpdateClassList()
        Info(lang("Wähle vorhandene Klassendatei aus", "Select available class"))

    End Sub
    Private Sub InitLanguage()
        Me.Text = lang("Multi Klassen Verwaltung", "Multi Classes Administration")
        lblSelect.Text = lang("Wählen Sie eine vorhandene Klasse aus:", "Select an available class:")
        lblPostfix.Text = lang("Aktuelle Klasse wird mit 'postfix' gesichert:", "Actual class will be saved with 'postfix':")
        btnExchangeNow.Text = lang("Klasse sichern && aktualisieren", "Save class && actualize")
    End Sub
    Private Sub UpdateClassList()

        cboClasses.Items.Clear()

        Dim myDirInfo As IO.DirectoryInfo
        Dim myFileInfo As IO.FileInfo
        Dim myDir As String = MyFile(1).path & "Configuration\"       ' every file is inside of configuration directory

        myDirInfo = New IO.DirectoryInfo(myDir)
        Dim myFilesInfo As IO.FileInfo() = myDirInfo.GetFiles("*.xml")  ' get all BMX Classes with xml
        For Each myFileInfo In myFilesInfo
            With myFileInfo
                ' The check ignores case, so classes.xml itself and earlier backups such as
                ' "classes - A.xml" are listed too.
                If LCase(Strings.Left(.Name, 1)) = "c" Then
                    cboClasses.Items.Add(.Name)
                End If
            End With
        Next
    End Sub

    Private Sub Info(msg As String)
        lblInfo.Text = "  " & msg
    End Sub


    Private Sub btnExchangeNow_Click(sender As Object, e As EventArgs) Handles btnExchangeNow.Click


        Try
            ' File.Replace does not map "\" under Mono, so the folder ends in the system's separator.
            Dim Configdir As String = MyFile(1).path & "Configuration" & IO.Path.DirectorySeparatorChar
            Dim ActualfileName As String = Configdir & "classes.xml"
            ' With the postfix "A", the old classes.xml is kept as "classes - A.xml".
            Dim NewfileName As String = Configdir & "classes - " & txtPostfix.Text & ".xml"
            Dim ExchangefileName As String = Configdir & cboClasses.Text

            ' The selected file takes the place of classes.xml, so afterwards it is gone under its
            ' own name.
            System.IO.File.Replace(ExchangefileName, ActualfileName, NewfileName)

            ' The list is rebuilt because the chosen file has disappeared and the backup file now
            ' exists.
            UpdateClassList()
            InitXML10(10)
            Info(lang("Klassendateien wurden erfolgreich gewechselt", "Class was changed successful"))


        Catch ex As Exception
            Info(lang("Fehler beim Austausch der Klassendateien - bitte Kontrolle durchführen", "Error while changing class files - please check this"))
        End Try


    End Sub
End Class
