''' <summary>
''' Holds shared result tables: aResultClasses has one row per result entry with rel, stage class
''' names and a Ja/Nein flag, and aResultDatas holds the matching data lines. Both setters write the
''' row at iLimResultClassIndex without advancing it, so the caller moves the index.
''' </summary>
Module modResultsV2

    Public aResultClasses(100, 7) As String             'rel,cl_mot/can/fin4,cl_fin4/fin2/fin14,cl_fin2,cl_fin1,cl_fin 4: 1=single;0=double,sep_res
    Public aResultDatas(100, 64, 52) As String          '37='ranking'
    Public iLimResultClassIndex As Integer = 0          'Indicates the number of results in array
    Public iActResultDataIndex As Integer = 0           'Indicates the actual line number of aResultDatas

    Public Sub SetResultClass(rel As String, cl As String, sepres As Boolean)
        aResultClasses(iLimResultClassIndex, 1) = rel
        aResultClasses(iLimResultClassIndex, 2) = cl
        ' A single class fills columns 2 and 3 with the same name and blanks the later stage
        ' columns.
        aResultClasses(iLimResultClassIndex, 3) = cl
        aResultClasses(iLimResultClassIndex, 4) = ""
        aResultClasses(iLimResultClassIndex, 5) = ""
        aResultClasses(iLimResultClassIndex, 6) = ""
        If sepres Then aResultClasses(iLimResultClassIndex, 7) = "Ja" Else aResultClasses(iLimResultClassIndex, 7) = "Nein"
    End Sub

    Public Sub SetResultClasses(rel As String, cl() As String, sepres As Boolean)
        Dim i As Integer

        aResultClasses(iLimResultClassIndex, 1) = rel
        ' cl needs at least five elements, which land in columns 2 to 6.
        For i = 0 To 4
            aResultClasses(iLimResultClassIndex, i + 2) = cl(i)
        Next
        If sepres Then aResultClasses(iLimResultClassIndex, 7) = "Ja" Else aResultClasses(iLimResultClassIndex, 7) = "Nein"
    End Sub

    ''' <summary>
    ''' Blanks every cell of both tables, including index 0 (101×65×53 strings for aResultDatas),
    ''' but leaves both index counters unchanged.
    ''' </summary>
    Public Sub ClearGlobalResultsArrays()
        Dim i As Integer
        Dim ix As Integer
        Dim iy As Integer

        For i = 0 To 100
            For ix = 0 To 7
                aResultClasses(i, ix) = ""
            Next ix
        Next i

        For i = 0 To 100
            For ix = 0 To 64
                For iy = 0 To 52
                    aResultDatas(i, ix, iy) = ""
                Next iy
            Next ix
        Next i
    End Sub
End Module
