' Provides start-list helpers: splitting run/position codes, checking whether a rider in table 32
' dropped out of a stage, and choosing the track type. TrackType is shared state that getTrackType
' sets from table 20.
Imports BMX_Race.modCHECKENTRIES

Module modSTARTLISTS

    Public TrackType As String = "A"

    ''' <summary>
    ''' Returns the part after the first slash, converted by CInt0, so 3/5 gives 5 and 1/2/3 passes
    ''' 2/3 on.
    ''' </summary>
    Public Function getSPosFromMixedMotos(rs As String) As Integer
        Dim c As String
        Dim i As Integer
        Dim l As Integer
        Dim b As Boolean = False
        Dim s As String

        s = ""
        l = Len(rs)
        For i = 1 To l
            c = Mid(rs, i, 1)
            If b = True Then s = s & c
            If c = "/" Then b = True
        Next i
        getSPosFromMixedMotos = CInt0(s)
    End Function

    ''' <summary>
    ''' Returns the part before the first slash, so 3/5 gives 3; without a slash, the whole string
    ''' is converted.
    ''' </summary>
    Public Function getRunFromMixedMotos(rs As String) As Integer
        Dim c As String
        Dim i As Integer
        Dim l As Integer
        Dim b As Boolean = True
        Dim s As String

        s = ""
        l = Len(rs)
        For i = 1 To l
            c = Mid(rs, i, 1)
            If c = "/" Then b = False
            If b = True Then s = s & c
        Next i
        getRunFromMixedMotos = CInt0(s)
    End Function


    ''' <summary>
    ''' A rider is out when any of the moto columns 26 to 28 holds exactly DNS or DSQ; the match is
    ''' case-sensitive.
    ''' </summary>
    Public Function outInMotos(idx As Integer) As Boolean
        outInMotos = False

        With MyXML(32)
            If .data(idx, 26) = "DNS" Or .data(idx, 26) = "DSQ" Or .data(idx, 27) = "DNS" Or .data(idx, 27) = "DSQ" Or .data(idx, 28) = "DNS" Or .data(idx, 28) = "DSQ" Then
                outInMotos = True
            End If
        End With
    End Function 'outInMotos

    Public Function outInFin4(idx As Integer) As Boolean
        outInFin4 = False

        With MyXML(32)
            If .data(idx, 35) = "DNS" Or .data(idx, 35) = "DSQ" Then
                outInFin4 = True
            End If
        End With
    End Function 'outInFin4

    Public Function outInFin2(idx As Integer) As Boolean
        outInFin2 = False

        With MyXML(32)
            If .data(idx, 39) = "DNS" Or .data(idx, 39) = "DSQ" Then
                outInFin2 = True
            End If
        End With
    End Function 'outInFin2

    ''' <summary>
    ''' Same test over columns 47 to 49; the single-column checks above use columns 35 and 39.
    ''' </summary>
    Public Function outInFin1(idx As Integer) As Boolean
        outInFin1 = False

        With MyXML(32)
            If .data(idx, 47) = "DNS" Or .data(idx, 47) = "DSQ" Or .data(idx, 48) = "DNS" Or .data(idx, 48) = "DSQ" Or .data(idx, 49) = "DNS" Or .data(idx, 49) = "DSQ" Then
                outInFin1 = True
            End If
        End With
    End Function 'outInFin1

    Public Sub getTrackType()

        Try
            With MyXML(20)
                ' Reads column 5 of the current row; any value not starting with b or B counts as
                ' A.
                If LCase(Left(.data(.actrow, 5), 1)) = "b" Then
                    TrackType = "B"
                Else
                    TrackType = "A"
                End If
            End With
        Catch ex As Exception
            ' On an error, TrackType keeps its previous value.
            LogError(Err, "modStartlists", "getTrackType")
            MsgBox("Error while searching for track type", vbExclamation, "Error")
        End Try
    End Sub

End Module
