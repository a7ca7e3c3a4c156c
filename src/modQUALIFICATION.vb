''' <summary>
''' Returns how many riders qualify from motos or finals; the track letter is compared
''' case-insensitively.
''' </summary>
Module modQUALIFICATION

    Public Function GetQualifiedRacersFromMotos(ByVal track As String, ByVal riders As Integer, ByVal ridersperrun As Integer) As Integer
        Dim rtn As Integer = 0
        Select Case LCase(track)
            Case "a"
                If riders >= 1 And riders <= 8 Then rtn = riders
                ' Example: track "a" with 9 riders and 5 riders per run gives 4. Rider counts of 0
                ' or less give 0.
                If riders = 9 Then rtn = ridersperrun - 1
                If riders >= 10 Then rtn = 4
            Case Else
                If riders >= 1 And riders <= 6 Then rtn = riders
                If riders = 7 Then rtn = ridersperrun - 1
                If riders >= 8 Then rtn = 3
        End Select
        Return rtn
    End Function

    Public Function GetQualifiedRacersFromFinals(ByVal track As Integer) As Integer
        Dim rtn As Integer = 0
        Select Case track
            ' Here track is a number: 8 gives 4, and any other value gives 3.
            Case 8
                rtn = 4
            Case Else
                rtn = 3

        End Select
        Return rtn
    End Function
End Module
