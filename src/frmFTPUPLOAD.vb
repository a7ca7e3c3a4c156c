Imports System.Net
Imports System.IO
Public Class frmFTPUPLOAD

    Private Sub frmFTPUPLOAD_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Info(lang("Wähle Datei für den FTP-Upload", "Select File for Upload"))
        CreateFilelist()
    End Sub

   
    Private Sub Info(txt As String)
        rtfInfo.Text = txt
    End Sub

    Private Sub CreateFilelist()
        Dim di As IO.DirectoryInfo
        Dim diar1 As IO.FileInfo()
        Dim dra As IO.FileInfo
        'list the names of all files in the specified directory
        di = New IO.DirectoryInfo(MyFile(8).path)
        ' Only the top level of the data folder is searched, and only names ending in .pdf are
        ' offered. The list is never cleared, so it relies on Load running once per form.
        diar1 = di.GetFiles("*.pdf")
        For Each dra In diar1
            cboFiles.Items.Add(dra.Name)
        Next
    End Sub

    Private Sub btnUploadNow_Click(sender As System.Object, e As System.EventArgs) Handles btnUploadNow.Click
        ' The combo text is sent as typed, so a name not in the list is still tried and fails in
        ' the Catch below.
        UploadNow(cboFiles.Text)
    End Sub

    Private Sub UploadNow(fname As String)
        'FTP
        'http://bytes.com/topic/net/answers/294234-ftp-upload-file
        Try
            ' The URI of the file to be uploaded.
            Dim fileNameWithPath As String = MyFile(8).path & fname
            ' The URI of the FTP i.e. where the file is to be uploaded. Note ftp:// is required, FtpWebRequest will not recognize just the host name.
            Dim uriString As String = txtFTPServer.Text & "/web/www.raceresults.example/htdocs/ftp/" & fname
            '
            ' Create the FtpWebRequest and configure it. Requires
            ' System.Net and System.IO namespaces.
            '
            Dim reqFTP As FtpWebRequest
            reqFTP = CType(FtpWebRequest.Create(uriString), FtpWebRequest)
            reqFTP.Credentials = New NetworkCredential(txtUser.Text, txtPassword.Text)
            reqFTP.Method = WebRequestMethods.Ftp.UploadFile
            '
            ' Read the file content into a byte array
            Dim fileContents() As Byte = File.ReadAllBytes(fileNameWithPath)
            '
            ' Be sure to call GetRequestStream once and store the result, each call creates a new upload attempt to the 
            ' server and if you call it twice, you'll get an exception.
            Using Stream As System.IO.Stream = reqFTP.GetRequestStream()
                ' The whole file is held in memory and sent in one write.
                Stream.Write(fileContents, 0, fileContents.Length)
                '
                Stream.Close()
            End Using
            '
            cboFiles.Text = "--- done ---"
            Info("File " & fname & " was uploaded to FTP Server " & txtFTPServer.Text & " successfully")
        Catch ex As System.Exception
            cboFiles.Text = "!!! error !!!"
            ' The exception text is not shown, only the file name.
            Info("Error while uploading file " & fname & " to FTP Server")
        End Try
    End Sub

End Class
