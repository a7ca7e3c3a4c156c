Imports System.IO

'''<summary>
'''  USB Laufwerke durchsuchen
'''</summary>
Public Class clsUSB

    ''' <summary>
    ''' Ereignis wird aufgerufen, wenn eine neue Datei gefunden wurde
    ''' </summary>
    ''' <param name="FileName">gefundene Datei</param>
    ''' <param name="IsEqual">Dateiname entspricht dem gesuchten Namen</param>
    Event CurrentFile(ByVal FileName As String, ByVal IsEqual As Boolean)

    Private m_FileName As String
    Private m_Log As Boolean
    Private m_Drives As String()
    Private m_sw As System.IO.StreamWriter
    Private m_Abort As Boolean

    ''' <summary>
    ''' Abbrechen
    ''' </summary>
    Public Sub Abort()
        ' Only sets a flag. The search stops before the next file or subdirectory, so the event
        ' for the current file still finishes.
        m_Abort = True
    End Sub
    ''' <summary>
    ''' USB Laufwerke durchsuchen
    ''' </summary>
    ''' <param name="FileName">gesuchter Dateiname</param>
    ''' <param name="Drives">Laufwerke (ABCDEF...)</param>
    ''' <param name="Log">Log (bmx.bak) schreiben</param>
    Sub New(ByVal FileName As String, ByVal Drives As String(), ByVal Log As Boolean)
        m_FileName = FileName
        m_Log = Log
        m_Drives = Drives
    End Sub
    ''' <summary>
    ''' Suche starten
    ''' </summary>
    Public Sub Search()
        Try
            ' Cleared here so that a new Search after an Abort runs again.
            m_Abort = False
            If m_Log = True Then
                ' The relative path puts bmx.bak in the current working directory, and False
                ' overwrites the log from the previous run.
                m_sw = New StreamWriter("bmx.bak", False)
            End If
            Dim D As String
            For Each D In m_Drives
                Search(D)
                ' Exit Sub inside Try still runs the Finally block, so the log is closed on abort.
                If m_Abort = True Then Exit Sub
            Next
        Finally
            If m_sw IsNot Nothing Then m_sw.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Log schreiben
    ''' </summary>
    ''' <param name="CurrentFile">aktuelle Datei</param>
    Private Sub Log(ByVal CurrentFile As String)
        If Not m_Log Then Exit Sub
        m_sw.WriteLine(CurrentFile)
    End Sub
    ''' <summary>
    ''' Vergleich durchführen und ggf ins Ereignisfenster melden.
    ''' </summary>
    ''' <param name="CurrentItem">gefundene Datei</param>
    Private Sub IsEqual(ByVal CurrentItem As String)
        ' Compares only the file name part, ignoring case. The event fires for every file, and the
        ' flag marks whether it matches.
        RaiseEvent CurrentFile(CurrentItem, m_FileName.ToUpper.Equals(Path.GetFileName(CurrentItem).ToUpper))
    End Sub
    ''' <summary>
    ''' Dateien durchsuchen
    ''' </summary>
    ''' <param name="Dir">zu durchsuchendes Verzeichnis</param>
    Private Sub SearchFile(ByVal Dir As String)
        Dim F As String
        ' Files of a directory are reported before its subdirectories are entered.
        For Each F In Directory.GetFiles(Dir)
            Log(F)
            IsEqual(F)
            If m_Abort Then Exit Sub
        Next
    End Sub
    ''' <summary>
    ''' rekursive Suche
    ''' </summary>
    ''' <param name="Dir">Verzeichnis</param>
    Private Sub Search(ByVal Dir As String)
        Dim D As String
        ' An error while listing this directory, such as a drive that is not ready or access
        ' denied, skips the rest of this directory without stopping the search.
        Try
            SearchFile(Dir)
            For Each D In Directory.GetDirectories(Dir)
                ' Errors inside one subdirectory are swallowed so its siblings are still searched.
                Try
                    If m_Abort Then Exit Sub
                    Search(D)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

End Class
