Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Namespace My
    Module Global_x
        Structure Errors
            Dim ID As Integer
            Dim MSG As String
        End Structure
        ''' <summary>
        ''' Bounds run 0 to 500, so the array holds 501 entries.
        ''' </summary>
        Public MyErrorArray(500) As Errors ' Public Error Array For All Forms And Modules
        Public MyErrorIndex As Integer 'Index Into The Array Point To The Next "Empty" Element

        Public MyCon As OleDbConnection
        Public MyAdapter As OleDbDataAdapter
        Public MyCMD As OleDbCommand
        Public MyReader As OleDbDataReader
        Public MyDS As DataSet
        Public MyRS As ADODB.Recordset
        Public fp As StreamWriter   ' Get all Login Information
        Public FA_NUM, sName, sVERSION, SENGINE, LOG_DIR, LOG_NAME, LOG_NOTE, sSQLStr, sNote As String
        Public fp_LNum, nCount As Integer
        Public BATCH_NUMBER As Object
        Public sPAY_FREQ As New VariantType
        Public sPAY_PRD As New VariantType
        Public Sub ERROR_LOG(ByVal MyErrorModule As String, _
                             ByVal MyErrorSub As String, _
                             ByVal MyErrorNumber As Integer, _
                             ByVal MyErrorDescription As String, _
                             Optional ByVal MyFilename As String = "")
            ' Write Out Parameters To Database
            ' Note Use Strings To Avoid An Error If There Is Null Data Passed.
            ' This Way Error Recording Will Not Get Skipped.
            Dim ActiveModule As String = MyErrorModule
            Dim ActiveSub As String = MyErrorSub
            Dim ErrorString As String = CStr(MyErrorNumber)
            Dim ErrorDescription As String = CStr(MyErrorDescription)
            Dim SQLString As String
            Dim CMD As OleDbCommand
            Dim StatementCount As Integer
            Dim SQLStatement(3) As String
            Dim ErrorFilename As String = MyFilename

            ' Do Not Duplicate Errors In Error Entry
            If Len(MyErrorModule) < 2 Then
                MyErrorModule = ErrorFilename
            End If
            If Len(MyErrorSub) < 2 Then
                MyErrorSub = "GENERAL"
            End If
            If MyErrorNumber < 0 Then
                MyErrorNumber = 999
            End If
            'produce SQL INSERT with updated status

            SQLString = "INSERT INTO tblerrors (ERR_NUM,ERR_DESC,ERR_PROG_NAME,ERR_PROC_NAME)" & _
                           "VALUES(" & Chr(39) & ErrorString & Chr(39) & _
                                    Chr(44) & Chr(39) & ErrorDescription & Chr(39) & _
                                    Chr(44) & Chr(39) & MyErrorModule & Chr(39) & _
                                    Chr(44) & Chr(39) & MyErrorSub & Chr(39) & ")"


        End Sub

        ''' <summary>
        ''' Returns True if the file exists at the given path, then in the Config folder beside
        ''' "bin", then in the root of drive C:, checked in that order.
        ''' </summary>
        Function CheckIniFile(ByVal sINI_NAME As String) As Boolean
            Dim sIniFile As String = ""
            Dim sINIDIR As String = ""
            Dim index As Integer
            If Not File.Exists(sINI_NAME) Then
                ' need to check in application dir this assignment will pick up the directory
                sIniFile = AppDomain.CurrentDomain.BaseDirectory
                ' The base directory must contain "bin". InStr is 1-based and returns 0 when "bin"
                ' is absent, which makes the Substring length -1 and throws. Example:
                ' "C:\App\bin\Debug\" gives 8, keeping "C:\App\".
                index = InStr(sIniFile, "bin")
                sINIDIR = sIniFile.Substring(0, index - 1) & "Config\"
                sIniFile = sINIDIR & sINI_NAME
                ' If NOT found in the App directory (for release version) try looking at PC Root. 
                'This is for development
                If Not File.Exists(sIniFile) Then
                    sIniFile = "C:\" & sINI_NAME
                    If Not File.Exists(sIniFile) Then
                        CheckIniFile = False
                        Exit Function
                    Else
                        CheckIniFile = True
                    End If
                End If
                If Not File.Exists(sIniFile) Then
                    ' Check that file has been found
                    CheckIniFile = False
                    Exit Function
                End If
                CheckIniFile = True
            Else
                CheckIniFile = True
            End If
        End Function
        ''' <summary>
        ''' The given name is not tried as a path by itself. Only the Config folder and then the
        ''' drive C: root are searched.
        ''' </summary>
        Function ReadINIFile(ByVal sINI_NAME As String) As Boolean
            Dim sIniFile As String = ""
            Dim sINIDIR As String = ""
            Dim IniFileTemp, Mytemp As String
            Dim MyCon As String

            Dim index As Integer
            ReadINIFile = False


            ' need to check in application dir this assignment will pick up the directory
            sIniFile = AppDomain.CurrentDomain.BaseDirectory
            ' Same "bin" rule as in CheckIniFile. Without "bin" in the path this throws.
            index = InStr(sIniFile, "bin")
            sINIDIR = sIniFile.Substring(0, index - 1) & "Config\"
            sIniFile = sINIDIR & sINI_NAME

            ' If NOT found in the App directory (for release version) try looking at PC Root. 
            'This is for development
            If Not File.Exists(sIniFile) Then
                sIniFile = "C:\" & sINI_NAME
                If Not File.Exists(sIniFile) Then
                    MsgBox("INI FILE COULD NOT BE FOUND")
                    Exit Function
                End If
            End If
            If Not File.Exists(sIniFile) Then
                ' Check that file has been found

                MsgBox("INI FILE COULD NOT BE FOUND")
                Exit Function
            End If
            ReadFile(sIniFile)
            ReadINIFile = True


        End Function

        Sub ReadFile(ByVal sINI_NAME As String)
            Dim index As Integer
            ' Open file and read each line into a string and then stick in an array and then just read the array attpart by part 

            Dim reader As StreamReader = New StreamReader(sINI_NAME)
            Dim NextLine As String
            ' Holds at most 20 lines, so a longer file throws IndexOutOfRangeException.
            Dim LineArray(19) As String
            Dim count As Integer
            Do While reader.EndOfStream = False
                NextLine = reader.ReadLine
                LineArray(count) = NextLine
                count = count + 1
            Loop
            reader.Close()

            ' NOW TAKE EACH LINE AND PARSE FOR THE Information we need from ini file 

            For count = 0 To 5 'several empty lines in file
                ' find = sign and take to the right as the value we are looking for to connect
                index = InStr(LineArray(count), "=")
                Select Case count

                    Case 0
                        sVERSION = LineArray(count).Substring(index)
                    Case 1
                        sName = LineArray(count).Substring(index)
                    Case 2
                        Dim MyFileLine As String = (LineArray(count).Substring(index))
                        Dim myStrings() As String
                        ' The value needs a comma, e.g. "C:\Logs,race.log". Without one,
                        ' myStrings(1) throws.
                        myStrings = MyFileLine.Split(",".ToCharArray())
                        LOG_DIR = myStrings(0)
                        LOG_NAME = myStrings(1)
                    Case 3
                        LOG_NOTE = LineArray(count).Substring(index)
                    Case 4
                        sSQLStr = LineArray(count).Substring(index)




                    Case 5
                        sNote = LineArray(count).Substring(index)


                End Select
            Next


        End Sub


        Public Function db_ConnectToSQL(ByVal FA_Num As String) As Boolean
            ' This function connects to the database with the connection string read from the INI file.
            ' It is set up to pickup the INI file in the Config Directory and read in the Data 
            ' needed for the connection. 

            MyCon = New OleDbConnection
            MyCon.ConnectionString = sSQLStr
            Try
                MyCon.Open()
                ' This Date value is replaced straight away by GET_BATCH_NUMBER. The batch number
                ' is set only after Open succeeds.
                BATCH_NUMBER = New Date()
                Call GET_BATCH_NUMBER()

            Catch ex As Exception
                MsgBox(" Data Connection Failed - ", MsgBoxStyle.ApplicationModal, "System Error")
                MyCon = Nothing
                Exit Function
            End Try
            db_ConnectToSQL = True

        End Function
        Public Function NEED_TO_COMMIT(ByVal SQLStr As String) As Boolean
            ' DETERMINES WHEN AN SQL STATEMENT NEEDS TO BE COMMITED TO THE DB
            Dim Trans As String = Mid(SQLStr, 1, 6)
            If Trans = "INSERT" Or Trans = "UPDATE" Or Trans = "DELETE" Then
                NEED_TO_COMMIT = True

            Else
                NEED_TO_COMMIT = False

            End If

        End Function
        Public Sub CLOSE_DB_CONNECTION()
            ' Exceptions are swallowed, so this may be called when MyCon is already Nothing.
            Try
                MyCon.Close()
                MyCon = Nothing
            Catch
            End Try
        End Sub


        Sub GET_BATCH_NUMBER()
            BATCH_NUMBER = "QS001"
        End Sub
    End Module
End Namespace
