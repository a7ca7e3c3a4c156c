' Builds the application's fixed file locations and logs errors to one of them. InitFiles must run
' before LogError or any other use of MyFile, because it fills each entry's path and fullname. The
' root entry's path comes from NetworkPath in client mode. Otherwise it is found by locating the
' BMX_Race folder in the executable's directory. Every other entry copies the root path, so the
' root is filled first. CheckPath creates a directory when it is missing.
Option Explicit On

Module modFILES

    ''' <summary>
    ''' fullname is path, filename, a dot and extension joined together, so path must already end
    ''' with a backslash.
    ''' </summary>
    Public Structure MyFiles
        Dim filename As String
        Dim extension As String
        Dim path As String
        Dim fullname As String
    End Structure

    ''' <summary>
    ''' Indices into MyFile, one per well-known file.
    ''' </summary>
    Public Const _root As Integer = 0
    Public Const _errors As Integer = 1
    Public Const _history As Integer = 2
    Public Const _about As Integer = 3
    Public Const _documentation As Integer = 4
    Public Const _license As Integer = 5
    Public Const _licenseNew As Integer = 6
    Public Const _version As Integer = 7
    Public Const _ftp As Integer = 8
    Public Const _update As Integer = 9

    ''' <summary>
    ''' Sixteen slots (0 to 15), of which InitFiles fills only 0 to 9; slots 10 to 15 keep default
    ''' field values.
    ''' </summary>
    Public MyFile(15) As MyFiles
    ''' <summary>
    ''' Executable directory, set as a side effect whenever either root path function runs.
    ''' </summary>
    Public AppPath As String

    ''' <summary>
    ''' bClientMode and NetworkPath must be set before this runs, since the root path chosen here is
    ''' copied into every other entry.
    ''' </summary>
    Public Sub InitFiles()
        With MyFile(_root)
            .filename = ""
            .extension = ""
            If bClientMode Then
                .path = NetworkPath
            Else
                .path = GetRootPath1()
            End If
            ' With an empty filename and extension, the root fullname is the path followed by a
            ' lone dot, e.g. 'C:\Apps\BMX_Race\.'.
            .fullname = .path & .filename & "." & .extension
        End With
        With MyFile(_errors)
            .filename = "errors"
            .extension = "txt"
            .path = MyFile(_root).path
            .fullname = .path & .filename & "." & .extension
        End With
        With MyFile(_history)
            .filename = "history"
            .extension = "rtf"
            ' The subfolder is appended to the root path, which must end in a backslash for the
            ' result to be a valid folder.
            .path = MyFile(_root).path + "Documentation\"
            .fullname = .path & .filename & "." & .extension
        End With
        With MyFile(_about)
            .filename = "about"
            .extension = "rtf"
            .path = MyFile(_root).path + "Documentation\"
            .fullname = .path & .filename & "." & .extension
        End With
        With MyFile(_documentation)
            .filename = "doc_1"
            .extension = "rtf"
            .path = MyFile(_root).path + "Documentation\"
            .fullname = .path & .filename & "." & .extension
        End With
        With MyFile(_license)
            .filename = "bmx"
            .extension = "lic"
            .path = MyFile(_root).path + "Configuration\"
            .fullname = .path & .filename & "." & .extension
        End With
        ' Same folder as the license entry, but with filename and extension swapped: lic.bmx
        ' instead of bmx.lic.
        With MyFile(_licenseNew)
            .filename = "lic"
            .extension = "bmx"
            .path = MyFile(_root).path + "Configuration\"
            .fullname = .path & .filename & "." & .extension
        End With
        With MyFile(_version)
            .filename = "version"
            .extension = "app"
            .path = MyFile(_root).path + "Configuration\"
            .fullname = .path & .filename & "." & .extension
        End With
        With MyFile(_ftp)
            .filename = "ftp"
            .extension = "pdf"
            .path = MyFile(_root).path + "ftp\"
            .fullname = .path & .filename & "." & .extension
        End With
        With MyFile(_update)
            .filename = "BMX_Race_Updates"
            .extension = "exe"
            .path = MyFile(_root).path + "BMX_Race_Updates\bin\Release\"
            .fullname = .path & .filename & "." & .extension
        End With
    End Sub
    Public Sub LogError(ByRef oerror As ErrObject, ByVal smodule As String, ByVal sfunction As String)
        ' Any failure while writing the log is ignored, so a logging problem does not raise a
        ' second error to the caller.
        On Error Resume Next
        ' Produces one line such as '<timestamp> | Error: <description> {modFILES/InitFiles}'.
        Dim sText As String = Now.ToString & " | Error: " & oerror.Description & " {" & smodule & "/" & sfunction & "}"
        ' File number 1 is fixed; append mode keeps earlier entries, and the file is closed
        ' straight after the write.
        FileOpen(1, MyFile(_errors).fullname, OpenMode.Append, OpenAccess.Write)
        PrintLine(1, sText)
        FileClose(1)
    End Sub
    ''' <summary>
    ''' Returns the executable directory up to and including its second backslash, e.g.
    ''' 'C:\Apps\BMX_Race\bin' gives 'C:\Apps\'.
    ''' </summary>
    Private Function GetRootPath() As String
        Dim stmp As String
        Dim sRoot As String
        Dim bFound As Boolean
        Dim i, iPos, iLen As Integer
        AppPath = My.Application.Info.DirectoryPath
        stmp = AppPath
        bFound = False
        iLen = Len(stmp)
        sRoot = ""
        iPos = 0
        For i = 1 To iLen
            stmp = Mid(AppPath, i, 1)
            ' The character is appended before the backslash count is checked, so the second
            ' backslash itself is kept.
            If Not bFound Then sRoot += stmp
            If stmp = "\" Then iPos += 1
            If iPos = 2 Then bFound = True
        Next
        Return sRoot
    End Function
    ''' <summary>
    ''' Returns the executable directory cut just after the first 'BMX_Race\' it contains.
    ''' </summary>
    Private Function GetRootPath1() As String
        Dim i, iLen, iPos As Integer
        Dim stmp As String
        AppPath = My.Application.Info.DirectoryPath
        stmp = AppPath
        iLen = Len(AppPath)
        For i = 1 To iLen - 9
            If Mid(stmp, i, 9) = "BMX_Race\" Then
                ' i is where the 9-character match starts, so i + 8 is its backslash; for
                ' 'C:\Apps\BMX_Race\bin', i = 9 and iPos = 17, giving 'C:\Apps\BMX_Race\'.
                iPos = i + 8
                Exit For
            End If
        Next i
        ' If nothing matched, iPos keeps its default of 0 and an empty string is returned, which
        ' makes every derived path relative.
        Return Left(stmp, iPos)
    End Function

    ''' <summary>
    ''' Creates sPath, including any missing parent folders, only when it does not already exist.
    ''' </summary>
    Public Sub CheckPath(ByVal sPath As String)
        If Not My.Computer.FileSystem.DirectoryExists(sPath) Then
            My.Computer.FileSystem.CreateDirectory(sPath)
        End If
    End Sub


End Module
