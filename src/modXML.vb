''' <summary>
''' Keeps an in-memory string table for each XML data file the program uses, stored in the shared
''' MyXML array and addressed by the index constants below. Each InitXMLn routine fills one slot
''' with file paths, a row capacity, a column count and the ordered column headers and widths, and
''' some of them load their file at once through ReadXML. ReadXML turns each element that has
''' attributes into a row by matching attribute names to headers. WriteXML writes rows 0..limrows
''' back as Entry elements and drops rows whose ID cell is "DEL". ShowXML and InitGridDataView copy
''' a table into a DataGridView whose row 0 holds the headers, and the per-event tables take their
''' file names from the selected row of the events table, which CreateDBFilenames recomputes.
''' </summary>
Module modXML

#Region "Structure"

    ''' <summary>
    ''' One loaded table. data is indexed (row, column), with rows 0..maxrows and columns
    ''' 0..maxcols. header and length hold one entry per column, so a layout needs exactly maxcols +
    ''' 1 AddDatabaseCell calls. limrows is the index of the last filled row, or -1 when the table
    ''' is empty, and the read, show, write and ID loops stop there rather than at maxrows.
    ''' </summary>
    Public Structure MyXMLS
        Public filename As String      ' Name of File
        Public path As String          ' Pathname of File
        Public fullname As String      ' Complete Filename
        Public csvfullname As String  ' Name of CSV
        ''' <summary>
        ''' Highest row index. ReDim creates maxrows + 1 rows, so 200 gives rows 0..200, and ReadXML
        ''' fails once a file holds more entries than that.
        ''' </summary>
        Public maxrows As Integer      ' Max Rows for Array
        ''' <summary>
        ''' ReadXML and ShowXML set this to -1. For the events table, GetFilenameFromEvent and
        ''' CreateDBFilenames read the row it points to as the selected event.
        ''' </summary>
        Public actrow As Integer       ' Actual Row in Array
        ''' <summary>
        ''' Index of the last row holding data, -1 for none. ReadXML sets it from the number of
        ''' entries read, and WriteXML sets it from the number of rows kept.
        ''' </summary>
        Public limrows As Integer      ' Limited Actual Row in Array
        Public maxcols As Integer      ' Max Cols for Array
        ''' <summary>
        ''' Starts at -1 so that the first AddDatabaseCell call fills column 0. After setup it
        ''' equals maxcols, and ShowXML resets it to 0.
        ''' </summary>
        Public actcol As Integer       ' Actual Col in Array
        Public data As String(,)       ' Field-Array
        Public header As String()      ' Header of Fields
        ''' <summary>
        ''' Declared as String but filled with Integer widths by AddDatabaseCell, which VB converts
        ''' implicitly. ShowXML and InitGridDataView convert these back when they set grid column
        ''' widths.
        ''' </summary>
        Public length As String()      ' Length of fields
        ''' <summary>
        ''' The form that shows this table. Every InitXML routine except InitXML46 sets it.
        ''' </summary>
        Public form As Form
    End Structure

    ''' <summary>
    ''' Upper bound 50 gives slots 0..50, enough for the largest index constant, 47. A slot holds no
    ''' arrays until its InitXML routine runs.
    ''' </summary>
    Public MyXML(50) As MyXMLS

#End Region

#Region "Constants"

    ''' <summary>
    ''' Each constant is a slot index into MyXML. Several are also reused in this module as plain
    ''' numbers: as column counts (maxcols) and as the Filename column index of the events table.
    ''' Changing a value therefore changes those uses too.
    ''' </summary>
    Public Const _rulebook_noofruns_std As Integer = 1
    Public Const _rulebook_noofruns_mm As Integer = 7
    Public Const _rulebook_transfer As Integer = 2
    Public Const _rulebook_startpositions As Integer = 3
    Public Const _rulebook_setlist As Integer = 4
    Public Const _rulebook_functionsofficials As Integer = 5
    Public Const _rulebook_qualified As Integer = 6

    ''' <summary>
    ''' _masterdata_classes (10) is also the column index of "Filename" in the events layout, which
    ''' GetFilenameFromEvent and CreateDBFilenames read.
    ''' </summary>
    Public Const _masterdata_classes As Integer = 10
    Public Const _masterdata_adressbook_riders As Integer = 11
    Public Const _masterdata_adressbook_officials As Integer = 12
    ''' <summary>
    ''' _race_classes (13) doubles as maxcols for the 14-column classes and rider address book
    ''' layouts.
    ''' </summary>
    Public Const _race_classes As Integer = 13

    Public Const _registration_events As Integer = 20
    Public Const _registration_riders As Integer = 21
    Public Const _registration_teammanagers As Integer = 22

    Public Const _startlist_classes As Integer = 30
    Public Const _startlist_runs As Integer = 31

    Public Const _racelist As Integer = 32
    Public Const _resultmotos As Integer = 33

    Public Const _racelist_MM As Integer = 34
    ''' <summary>
    ''' _racelist_MM_Detail (35) is also maxcols for both 36-column runs rule layouts.
    ''' </summary>
    Public Const _racelist_MM_Detail As Integer = 35

    Public Const _racecertificates As Integer = 40
    Public Const _endresults As Integer = 41
    ''' <summary>
    ''' _personalplan (42) also serves as maxcols of the 43-column start list runs layout.
    ''' </summary>
    Public Const _personalplan As Integer = 42
    Public Const _racereport As Integer = 43
    Public Const _invoice As Integer = 44
    Public Const _check_double_plates As Integer = 45
    Public Const _languages As Integer = 46
    Public Const _double_plates As Integer = 47

    ' Names the standard start lists use for the events, runs and race tables
    Public Const ORGSET As Integer = _registration_events
    Public Const MOTORUN As Integer = _startlist_runs
    Public Const MOTORESULT As Integer = _racelist

#End Region

    ''' <summary>
    ''' Builds every table layout in a fixed order. The events table is set up and read before the
    ''' per-event tables, because InitXML21 onward build their file names from its selected row.
    ''' Tables with their own editing form also get an empty grid sized to the table's capacity; the
    ''' per-event tables and languages get no grid here.
    ''' </summary>
    Public Sub InitXML()

        Try

            ' Each layout is built before its grid is sized, because InitGridDataView reads
            ' maxcols, header and length from the slot.
            InitXML1(_rulebook_noofruns_std)                              '_rulebook_noofruns_std
            InitGridDataView(frmRBRUNS, frmRBRUNS.dgvData, _rulebook_noofruns_std)

            InitXML7(_rulebook_noofruns_mm)                               '_rulebook_noofruns_mm
            InitGridDataView(frmRBRUNSMM, frmRBRUNSMM.dgvData, _rulebook_noofruns_mm)

            InitXML2(_rulebook_transfer)                                  '_rulebook_transfer
            InitGridDataView(frmRBTRANSFER, frmRBTRANSFER.dgvData, _rulebook_transfer)

            InitXML3(_rulebook_startpositions)                            '_rulebook_startpositions
            InitGridDataView(frmRBSTARTPOSITIONS, frmRBSTARTPOSITIONS.dgvData, _rulebook_startpositions)

            InitXML4(_rulebook_setlist)                                   '_rulebook_setlist
            InitGridDataView(frmRBSETLIST, frmRBSETLIST.dgvData, _rulebook_setlist)

            InitXML5(_rulebook_functionsofficials)                        '_rulebook_functionsofficials
            InitGridDataView(frmRBOFFICIALS, frmRBOFFICIALS.dgvData, _rulebook_functionsofficials)

            InitXML6(_rulebook_qualified)                                 '_rulebook_qualified
            InitGridDataView(frmRBQUALIFIED, frmRBQUALIFIED.dgvData, _rulebook_qualified)


            InitXML10(_masterdata_classes)                                '_masterdata_classes
            InitGridDataView(frmMDCLASSES, frmMDCLASSES.dgvData, _masterdata_classes)

            InitXML11(_masterdata_adressbook_riders)                      '_masterdata_adressbook_riders
            InitGridDataView(frmMDABRIDERS, frmMDABRIDERS.dgvData, _masterdata_adressbook_riders)

            InitXML12(_masterdata_adressbook_officials)                   '_masterdata_adressbook_officials
            InitGridDataView(frmMDABOFFICIALS, frmMDABOFFICIALS.dgvData, _masterdata_adressbook_officials)

            ' The race classes reuse the classes grid. Both layouts have the same 14 headers and
            ' widths and 500 as maxrows, so this second call leaves that grid with the same
            ' columns and 501 rows.
            InitXML13(_race_classes)                                      '_race_classes
            InitGridDataView(frmMDCLASSES, frmMDCLASSES.dgvData, _race_classes)


            ' Must come before InitXML21 to InitXML41, whose file names are taken from the
            ' Filename column of the events table.
            InitXML20(_registration_events)                               '_registration_events
            InitGridDataView(frmREEVENTS, frmREEVENTS.dgvData, _registration_events)

            InitXML21(_registration_riders)                               '_registration_riders

            InitXML22(_registration_teammanagers)                         '_registration_teammanagers


            InitXML30(_startlist_classes)                                 '_startlist_classes

            InitXML31(_startlist_runs)                                    '_startlist_runs

            InitXML32(_racelist)                                          '_racelist

            InitXML40(_racecertificates)                                  '_racecertificates

            InitXML41(_endresults)                                        '_endresults


            InitXML46(_languages)                                         '_languages


        Catch ex As Exception
            ' Each InitXMLn catches and logs its own errors, so one failing table does not stop
            ' the remaining tables from being set up.
            LogError(Err, "modXML", "InitXML")
        End Try

    End Sub

    ''' <summary>
    ''' Standard runs rules: 36 columns in up to 201 rows, loaded from Rules\runsstd.xml. The
    ''' columns are ID, Riders, Track, 16 motos and 17 finals.
    ''' </summary>
    Private Sub InitXML1(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = "runsstd.xml"
                ' MyFile(_root).path is a plain string prefix, so it must end with a separator for
                ' "Rules\" to join correctly.
                .path = MyFile(_root).path & "Rules\"
                .fullname = .path & .filename
                CheckPath(.path)
                ' The CSV path sits in Export\ under the same root as the Rules, Configuration and
                ' Database folders.
                .csvfullname = MyFile(_root).path & "Export\runsstd.csv"
                .maxrows = 200
                .actrow = 0
                ' _racelist_MM_Detail is used here only as the number 35: columns 0..35 hold the
                ' 36 headers added below.
                .maxcols = _racelist_MM_Detail
                .actcol = -1
                ' Fresh arrays replace any earlier contents, so rerunning this routine discards
                ' loaded data before ReadXML fills it again.
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                ' The order of these calls fixes the column positions in data and in the grid.
                ' ReadXML matches by header name, so reordering moves columns without mixing up
                ' which attribute lands under which header.
                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Riders", 50)
                AddDatabaseCell(MyXML(index), "Track", 50)
                AddDatabaseCell(MyXML(index), "Moto1", 50)
                AddDatabaseCell(MyXML(index), "Moto2", 50)
                AddDatabaseCell(MyXML(index), "Moto3", 50)
                AddDatabaseCell(MyXML(index), "Moto4", 50)
                AddDatabaseCell(MyXML(index), "Moto5", 50)
                AddDatabaseCell(MyXML(index), "Moto6", 50)
                AddDatabaseCell(MyXML(index), "Moto7", 50)
                AddDatabaseCell(MyXML(index), "Moto8", 50)
                AddDatabaseCell(MyXML(index), "Fin4_1", 50)
                AddDatabaseCell(MyXML(index), "Fin4_2", 50)
                AddDatabaseCell(MyXML(index), "Fin4_3", 50)
                AddDatabaseCell(MyXML(index), "Fin4_4", 50)
                AddDatabaseCell(MyXML(index), "Fin2_1", 50)
                AddDatabaseCell(MyXML(index), "Fin2_2", 50)
                AddDatabaseCell(MyXML(index), "Fin1_A", 50)
                AddDatabaseCell(MyXML(index), "Fin1_B", 50)
                AddDatabaseCell(MyXML(index), "Fin1_P", 50)
                AddDatabaseCell(MyXML(index), "Moto9", 50)
                AddDatabaseCell(MyXML(index), "Moto10", 50)
                AddDatabaseCell(MyXML(index), "Moto11", 50)
                AddDatabaseCell(MyXML(index), "Moto12", 50)
                AddDatabaseCell(MyXML(index), "Moto13", 50)
                AddDatabaseCell(MyXML(index), "Moto14", 50)
                AddDatabaseCell(MyXML(index), "Moto15", 50)
                AddDatabaseCell(MyXML(index), "Moto16", 50)
                AddDatabaseCell(MyXML(index), "Fin8_1", 50)
                AddDatabaseCell(MyXML(index), "Fin8_2", 50)
                AddDatabaseCell(MyXML(index), "Fin8_3", 50)
                AddDatabaseCell(MyXML(index), "Fin8_4", 50)
                AddDatabaseCell(MyXML(index), "Fin8_5", 50)
                AddDatabaseCell(MyXML(index), "Fin8_6", 50)
                AddDatabaseCell(MyXML(index), "Fin8_7", 50)
                AddDatabaseCell(MyXML(index), "Fin8_8", 50)

                ' Marks the table as empty; ReadXML sets it again from the file.
                .limrows = -1
                .form = frmRBRUNS

                ' Runs last because it needs fullname, the headers to match attribute names
                ' against, and the arrays sized above.
                ReadXML(index)

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML1")
        End Try
    End Sub

    ''' <summary>
    ''' The same 36-column layout as InitXML1, loaded from Rules\runsmm.xml and shown on
    ''' frmRBRUNSMM.
    ''' </summary>
    Private Sub InitXML7(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = "runsmm.xml"
                .path = MyFile(_root).path & "Rules\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\runsmm.csv"
                .maxrows = 200
                .actrow = 0
                ' Also 35, so this table has the same column count as the standard runs table.
                .maxcols = _racelist_MM_Detail
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Riders", 50)
                AddDatabaseCell(MyXML(index), "Track", 50)
                AddDatabaseCell(MyXML(index), "Moto1", 50)
                AddDatabaseCell(MyXML(index), "Moto2", 50)
                AddDatabaseCell(MyXML(index), "Moto3", 50)
                AddDatabaseCell(MyXML(index), "Moto4", 50)
                AddDatabaseCell(MyXML(index), "Moto5", 50)
                AddDatabaseCell(MyXML(index), "Moto6", 50)
                AddDatabaseCell(MyXML(index), "Moto7", 50)
                AddDatabaseCell(MyXML(index), "Moto8", 50)
                AddDatabaseCell(MyXML(index), "Fin4_1", 50)
                AddDatabaseCell(MyXML(index), "Fin4_2", 50)
                AddDatabaseCell(MyXML(index), "Fin4_3", 50)
                AddDatabaseCell(MyXML(index), "Fin4_4", 50)
                AddDatabaseCell(MyXML(index), "Fin2_1", 50)
                AddDatabaseCell(MyXML(index), "Fin2_2", 50)
                AddDatabaseCell(MyXML(index), "Fin1_A", 50)
                AddDatabaseCell(MyXML(index), "Fin1_B", 50)
                AddDatabaseCell(MyXML(index), "Fin1_P", 50)
                AddDatabaseCell(MyXML(index), "Moto9", 50)
                AddDatabaseCell(MyXML(index), "Moto10", 50)
                AddDatabaseCell(MyXML(index), "Moto11", 50)
                AddDatabaseCell(MyXML(index), "Moto12", 50)
                AddDatabaseCell(MyXML(index), "Moto13", 50)
                AddDatabaseCell(MyXML(index), "Moto14", 50)
                AddDatabaseCell(MyXML(index), "Moto15", 50)
                AddDatabaseCell(MyXML(index), "Moto16", 50)
                AddDatabaseCell(MyXML(index), "Fin8_1", 50)
                AddDatabaseCell(MyXML(index), "Fin8_2", 50)
                AddDatabaseCell(MyXML(index), "Fin8_3", 50)
                AddDatabaseCell(MyXML(index), "Fin8_4", 50)
                AddDatabaseCell(MyXML(index), "Fin8_5", 50)
                AddDatabaseCell(MyXML(index), "Fin8_6", 50)
                AddDatabaseCell(MyXML(index), "Fin8_7", 50)
                AddDatabaseCell(MyXML(index), "Fin8_8", 50)

                .limrows = -1
                .form = frmRBRUNSMM

                ReadXML(index)

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML7")
        End Try
    End Sub

    ''' <summary>
    ''' Transfer rules: 12 columns in up to 101 rows, from Rules\transfer.xml.
    ''' </summary>
    Private Sub InitXML2(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = "transfer.xml"
                .path = MyFile(_root).path & "Rules\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\transfer.csv"
                .maxrows = 100
                .actrow = 0
                ' _masterdata_adressbook_riders is used as the number 11: the 12 headers below
                ' take indexes 0..11.
                .maxcols = _masterdata_adressbook_riders
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                ' The second argument is the grid column width in pixels, applied by ShowXML and
                ' InitGridDataView; it does not limit the text length.
                AddDatabaseCell(MyXML(index), "NumOfRuns", 70)
                AddDatabaseCell(MyXML(index), "Track", 50)
                AddDatabaseCell(MyXML(index), "RunNumber", 70)
                AddDatabaseCell(MyXML(index), "Fin2_1a", 50)
                AddDatabaseCell(MyXML(index), "Fin2_1b", 50)
                AddDatabaseCell(MyXML(index), "Fin2_2a", 50)
                AddDatabaseCell(MyXML(index), "Fin2_2b", 50)
                AddDatabaseCell(MyXML(index), "Fin4_1", 50)
                AddDatabaseCell(MyXML(index), "Fin4_2", 50)
                AddDatabaseCell(MyXML(index), "Fin4_3", 50)
                AddDatabaseCell(MyXML(index), "Fin4_4", 50)

                .limrows = -1
                .form = frmRBTRANSFER

                ReadXML(index)

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML2")
        End Try
    End Sub

    ''' <summary>
    ''' Start positions: ID, Moto, Track and eight Startpos columns, 11 in all.
    ''' </summary>
    Private Sub InitXML3(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = "startpositions.xml"
                .path = MyFile(_root).path & "Rules\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\startpositions.csv"
                .maxrows = 100
                .actrow = 0
                ' 10 comes from _masterdata_classes, matching the 11 headers below.
                .maxcols = _masterdata_classes
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Moto", 70)
                AddDatabaseCell(MyXML(index), "Track", 50)
                AddDatabaseCell(MyXML(index), "Startpos1", 90)
                AddDatabaseCell(MyXML(index), "Startpos2", 90)
                AddDatabaseCell(MyXML(index), "Startpos3", 90)
                AddDatabaseCell(MyXML(index), "Startpos4", 90)
                AddDatabaseCell(MyXML(index), "Startpos5", 90)
                AddDatabaseCell(MyXML(index), "Startpos6", 90)
                AddDatabaseCell(MyXML(index), "Startpos7", 90)
                AddDatabaseCell(MyXML(index), "Startpos8", 90)

                .limrows = -1
                .form = frmRBSTARTPOSITIONS

                ReadXML(index)

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML3")
        End Try
    End Sub
    ''' <summary>
    ''' Set list: ID, Motos, Track, SetPosition and M1Pos..M8Pos, 12 columns with room for 501 rows.
    ''' </summary>
    Private Sub InitXML4(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = "setlist.xml"
                .path = MyFile(_root).path & "Rules\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\setlist.csv"
                .maxrows = 500
                .actrow = 0
                ' 11 is again borrowed from a table index constant.
                .maxcols = _masterdata_adressbook_riders
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Motos", 50)
                AddDatabaseCell(MyXML(index), "Track", 50)
                AddDatabaseCell(MyXML(index), "SetPosition", 90)
                AddDatabaseCell(MyXML(index), "M1Pos", 70)
                AddDatabaseCell(MyXML(index), "M2Pos", 70)
                AddDatabaseCell(MyXML(index), "M3Pos", 70)
                AddDatabaseCell(MyXML(index), "M4Pos", 70)
                AddDatabaseCell(MyXML(index), "M5Pos", 70)
                AddDatabaseCell(MyXML(index), "M6Pos", 70)
                AddDatabaseCell(MyXML(index), "M7Pos", 70)
                AddDatabaseCell(MyXML(index), "M8Pos", 70)

                .limrows = -1
                .form = frmRBSETLIST

                ReadXML(index)

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML4")
        End Try
    End Sub

    ''' <summary>
    ''' Officials' functions: the smallest layout, with two columns, so maxcols is the literal 1.
    ''' </summary>
    Private Sub InitXML5(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = "offfunctions.xml"
                .path = MyFile(_root).path & "Rules\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\offfunctions.csv"
                .maxrows = 500
                .actrow = 0
                .maxcols = 1
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Function", 200)

                .limrows = -1
                .form = frmRBOFFICIALS

                ReadXML(index)

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML5")
        End Try
    End Sub

    ''' <summary>
    ''' Qualification rules: ID, Track and RidersRel, then a Qual/Riders pair for each of eight
    ''' motos, four Fin4 runs and two Fin2 runs. That makes 3 + 2 x 14 = 31 columns.
    ''' </summary>
    Private Sub InitXML6(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = "qual.xml"
                .path = MyFile(_root).path & "Rules\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\qual.csv"
                .maxrows = 500
                .actrow = 0
                ' 30 from _startlist_classes, the highest index of those 31 columns.
                .maxcols = _startlist_classes
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Track", 70)
                AddDatabaseCell(MyXML(index), "RidersRel", 70)
                AddDatabaseCell(MyXML(index), "QualM1", 70)
                AddDatabaseCell(MyXML(index), "RidersM1", 70)
                AddDatabaseCell(MyXML(index), "QualM2", 70)
                AddDatabaseCell(MyXML(index), "RidersM2", 70)
                AddDatabaseCell(MyXML(index), "QualM3", 70)
                AddDatabaseCell(MyXML(index), "RidersM3", 70)
                AddDatabaseCell(MyXML(index), "QualM4", 70)
                AddDatabaseCell(MyXML(index), "RidersM4", 70)
                AddDatabaseCell(MyXML(index), "QualM5", 70)
                AddDatabaseCell(MyXML(index), "RidersM5", 70)
                AddDatabaseCell(MyXML(index), "QualM6", 70)
                AddDatabaseCell(MyXML(index), "RidersM6", 70)
                AddDatabaseCell(MyXML(index), "QualM7", 70)
                AddDatabaseCell(MyXML(index), "RidersM7", 70)
                AddDatabaseCell(MyXML(index), "QualM8", 70)
                AddDatabaseCell(MyXML(index), "RidersM8", 70)
                AddDatabaseCell(MyXML(index), "QualF4_1", 70)
                AddDatabaseCell(MyXML(index), "RidersF4_1", 70)
                AddDatabaseCell(MyXML(index), "QualF4_2", 70)
                AddDatabaseCell(MyXML(index), "RidersF4_2", 70)
                AddDatabaseCell(MyXML(index), "QualF4_3", 70)
                AddDatabaseCell(MyXML(index), "RidersF4_3", 70)
                AddDatabaseCell(MyXML(index), "QualF4_4", 70)
                AddDatabaseCell(MyXML(index), "RidersF4_4", 70)
                AddDatabaseCell(MyXML(index), "QualF2_1", 70)
                AddDatabaseCell(MyXML(index), "RidersF2_1", 70)
                AddDatabaseCell(MyXML(index), "QualF2_2", 70)
                AddDatabaseCell(MyXML(index), "RidersF2_2", 70)

                .limrows = -1
                .form = frmRBQUALIFIED

                ReadXML(index)

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML6")
        End Try
    End Sub

    ''' <summary>
    ''' Class master data: 14 columns read from Configuration\classes.xml, in the same order as the
    ''' race classes layout of InitXML13.
    ''' </summary>
    Public Sub InitXML10(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = "classes.xml"
                .path = MyFile(_root).path & "Configuration\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\classes.csv"
                .maxrows = 500
                .actrow = 0
                ' 13 from _race_classes, matching the 14 headers below.
                .maxcols = _race_classes
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Class", 150)
                AddDatabaseCell(MyXML(index), "AgeFrom", 70)
                AddDatabaseCell(MyXML(index), "AgeTo", 70)
                AddDatabaseCell(MyXML(index), "License", 70)
                AddDatabaseCell(MyXML(index), "GirlsBonus", 90)
                AddDatabaseCell(MyXML(index), "SepResults", 90)
                AddDatabaseCell(MyXML(index), "MinRiders", 90)
                AddDatabaseCell(MyXML(index), "Gender", 70)
                AddDatabaseCell(MyXML(index), "OpenClass", 90)
                AddDatabaseCell(MyXML(index), "SortNo", 70)
                AddDatabaseCell(MyXML(index), "StartFee", 70)
                AddDatabaseCell(MyXML(index), "Cruiser", 70)
                AddDatabaseCell(MyXML(index), "C16inch", 70)

                .limrows = -1
                .form = frmMDCLASSES

                ReadXML(index)

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML10")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same 14-column class layout as InitXML10 for Database\raceclasses.xml but does
    ''' not read the file. limrows stays -1 until ReadXML is called for this slot, and
    ''' CreateDBFilenames later points the slot at a per-event RACECLS file.
    ''' </summary>
    Public Sub InitXML13(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = "raceclasses.xml"
                .path = MyFile(_root).path & "Database\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\raceclasses.csv"
                .maxrows = 500
                .actrow = 0
                .maxcols = _race_classes
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Class", 150)
                AddDatabaseCell(MyXML(index), "AgeFrom", 70)
                AddDatabaseCell(MyXML(index), "AgeTo", 70)
                AddDatabaseCell(MyXML(index), "License", 70)
                AddDatabaseCell(MyXML(index), "GirlsBonus", 90)
                AddDatabaseCell(MyXML(index), "SepResults", 90)
                AddDatabaseCell(MyXML(index), "MinRiders", 90)
                AddDatabaseCell(MyXML(index), "Gender", 70)
                AddDatabaseCell(MyXML(index), "OpenClass", 90)
                AddDatabaseCell(MyXML(index), "SortNo", 70)
                AddDatabaseCell(MyXML(index), "StartFee", 70)
                AddDatabaseCell(MyXML(index), "Cruiser", 70)
                AddDatabaseCell(MyXML(index), "C16inch", 70)

                .limrows = -1
                .form = frmMDCLASSES

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML13")
        End Try
    End Sub


    ''' <summary>
    ''' Rider address book: 14 columns with room for 5001 riders. This capacity ties with the
    ''' certificates table as the largest in the module.
    ''' </summary>
    Private Sub InitXML11(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = "riders.xml"
                .path = MyFile(_root).path & "Configuration\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\riders.csv"
                .maxrows = 5000
                .actrow = 0
                ' 13 from _race_classes, for the 14 headers below.
                .maxcols = _race_classes
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Lastname", 130)
                AddDatabaseCell(MyXML(index), "Firstname", 130)
                AddDatabaseCell(MyXML(index), "StartNo", 70)
                AddDatabaseCell(MyXML(index), "License", 70)
                AddDatabaseCell(MyXML(index), "DateOfBirth", 90)
                AddDatabaseCell(MyXML(index), "Nation", 70)
                AddDatabaseCell(MyXML(index), "Club", 150)
                AddDatabaseCell(MyXML(index), "Gender", 70)
                AddDatabaseCell(MyXML(index), "LicNumber", 90)
                AddDatabaseCell(MyXML(index), "CodeUCI", 110)
                AddDatabaseCell(MyXML(index), "IssuedOn", 70)
                AddDatabaseCell(MyXML(index), "StepUp", 70)
                AddDatabaseCell(MyXML(index), "BarCode", 130)

                .limrows = -1
                .form = frmMDABRIDERS

                ReadXML(index)

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML11")
        End Try
    End Sub

    ''' <summary>
    ''' Official address book: 13 columns, read from Configuration\officials.xml.
    ''' </summary>
    Private Sub InitXML12(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = "officials.xml"
                .path = MyFile(_root).path & "Configuration\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\officials.csv"
                .maxrows = 500
                .actrow = 0
                ' 12 from _masterdata_adressbook_officials, for the 13 headers below.
                .maxcols = _masterdata_adressbook_officials
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Lastname", 130)
                AddDatabaseCell(MyXML(index), "Firstname", 130)
                AddDatabaseCell(MyXML(index), "Nation", 70)
                AddDatabaseCell(MyXML(index), "License", 70)
                AddDatabaseCell(MyXML(index), "LicType", 90)
                AddDatabaseCell(MyXML(index), "LicNumber", 70)
                AddDatabaseCell(MyXML(index), "CodeUCI", 150)
                AddDatabaseCell(MyXML(index), "IssuedOn", 70)
                AddDatabaseCell(MyXML(index), "Club", 140)
                AddDatabaseCell(MyXML(index), "Phone", 140)
                AddDatabaseCell(MyXML(index), "Email", 140)
                AddDatabaseCell(MyXML(index), "Barcode", 130)

                .limrows = -1
                .form = frmMDABOFFICIALS

                ReadXML(index)

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML12")
        End Try
    End Sub

    ''' <summary>
    ''' Event table, the source of every per-event file name: 51 columns read from
    ''' Database\events.xml. Its selected row, actrow, supplies the Filename value that the
    ''' registration, start list, race, result and certificate tables are named after.
    ''' </summary>
    Private Sub InitXML20(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = "events.xml"
                .path = MyFile(_root).path & "Database\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\events.csv"
                .maxrows = 1000
                .actrow = 0
                ' 50 as a literal: the headers below run from ID at 0 to OptStartPositions at 50.
                .maxcols = 50
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Event", 150)
                AddDatabaseCell(MyXML(index), "Organisation", 150)
                AddDatabaseCell(MyXML(index), "Location", 70)
                AddDatabaseCell(MyXML(index), "Date", 50)
                AddDatabaseCell(MyXML(index), "Track", 50)
                AddDatabaseCell(MyXML(index), "OeRVNo", 70)
                AddDatabaseCell(MyXML(index), "StartTraining", 80)
                AddDatabaseCell(MyXML(index), "StartRace", 80)
                AddDatabaseCell(MyXML(index), "StartOpen", 80)
                ' Index 10 when counting ID as 0. GetFilenameFromEvent and CreateDBFilenames read
                ' this column through _masterdata_classes, so inserting a column before it would
                ' shift that lookup.
                AddDatabaseCell(MyXML(index), "Filename", 80)
                AddDatabaseCell(MyXML(index), "CC", 170)
                AddDatabaseCell(MyXML(index), "CA", 170)
                AddDatabaseCell(MyXML(index), "RL", 170)
                AddDatabaseCell(MyXML(index), "STA", 170)
                AddDatabaseCell(MyXML(index), "BR1", 170)
                AddDatabaseCell(MyXML(index), "BR2", 170)
                AddDatabaseCell(MyXML(index), "BR3", 170)
                AddDatabaseCell(MyXML(index), "BR4", 170)
                AddDatabaseCell(MyXML(index), "BR5", 170)
                AddDatabaseCell(MyXML(index), "HZR", 170)
                AddDatabaseCell(MyXML(index), "ZR2", 170)
                AddDatabaseCell(MyXML(index), "ZR3", 170)
                AddDatabaseCell(MyXML(index), "ZR4", 170)
                AddDatabaseCell(MyXML(index), "ZR5", 170)
                AddDatabaseCell(MyXML(index), "RES1", 170)
                AddDatabaseCell(MyXML(index), "RES2", 170)
                AddDatabaseCell(MyXML(index), "ADM1", 170)
                AddDatabaseCell(MyXML(index), "ADM2", 170)
                AddDatabaseCell(MyXML(index), "VS1", 170)
                AddDatabaseCell(MyXML(index), "VS2", 170)
                AddDatabaseCell(MyXML(index), "SPR", 170)
                AddDatabaseCell(MyXML(index), "ESP", 170)
                AddDatabaseCell(MyXML(index), "RES3", 170)
                AddDatabaseCell(MyXML(index), "RES4", 170)
                AddDatabaseCell(MyXML(index), "Medical", 170)
                AddDatabaseCell(MyXML(index), "TimeStart", 170)
                AddDatabaseCell(MyXML(index), "TimeEnd", 170)
                AddDatabaseCell(MyXML(index), "TimeCeremony", 170)
                AddDatabaseCell(MyXML(index), "ForgottenLics", 170)
                AddDatabaseCell(MyXML(index), "TrackOK", 170)
                AddDatabaseCell(MyXML(index), "PersonalPlan", 170)
                AddDatabaseCell(MyXML(index), "RegistrationList", 170)
                AddDatabaseCell(MyXML(index), "ResultList", 170)
                AddDatabaseCell(MyXML(index), "Penalties", 170)
                AddDatabaseCell(MyXML(index), "Injuries", 170)
                AddDatabaseCell(MyXML(index), "Remarks", 170)
                AddDatabaseCell(MyXML(index), "MixedMotos", 50)
                AddDatabaseCell(MyXML(index), "OpenWithCruiser", 50)
                AddDatabaseCell(MyXML(index), "FullGates", 50)
                AddDatabaseCell(MyXML(index), "OptStartPositions", 50)

                .limrows = -1
                .form = frmREEVENTS

                ReadXML(index)

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML20")
        End Try
    End Sub

    ''' <summary>
    ''' Registration list for the selected event. The file name is the event's Filename value plus
    ''' REG.xml, taken at the moment this routine runs. The table is laid out here but not read.
    ''' </summary>
    Public Sub InitXML21(ByVal index As Integer)
        Try
            With MyXML(index)

                ' GetFilenameFromEvent returns "?" when the events table's actrow is -1, as
                ' ReadXML leaves it, giving "?REG.xml" until CreateDBFilenames replaces the names.
                .filename = GetFilenameFromEvent() & "REG.xml"
                .path = MyFile(_root).path & "Database\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\" & GetFilenameFromEvent() & "REG.csv"
                .maxrows = 1000
                .actrow = 0
                ' 24 is the top index of 25 columns: 13 rider columns, SetPos, AgeGroup, Age, four
                ' Class/DoClass pairs and Barcode.
                .maxcols = 24
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Lastname", 130)
                AddDatabaseCell(MyXML(index), "Firstname", 130)
                AddDatabaseCell(MyXML(index), "StartNo", 70)
                AddDatabaseCell(MyXML(index), "License", 70)
                AddDatabaseCell(MyXML(index), "DateOfBirth", 90)
                AddDatabaseCell(MyXML(index), "Nation", 70)
                AddDatabaseCell(MyXML(index), "Club", 150)
                AddDatabaseCell(MyXML(index), "Gender", 70)
                AddDatabaseCell(MyXML(index), "LicNumber", 90)
                AddDatabaseCell(MyXML(index), "CodeUCI", 110)
                AddDatabaseCell(MyXML(index), "IssuedOn", 70)
                AddDatabaseCell(MyXML(index), "StepUp", 70)
                AddDatabaseCell(MyXML(index), "SetPos", 70)
                AddDatabaseCell(MyXML(index), "AgeGroup", 70)
                AddDatabaseCell(MyXML(index), "Age", 70)
                AddDatabaseCell(MyXML(index), "Class1", 90)
                AddDatabaseCell(MyXML(index), "DoClass1", 50)
                AddDatabaseCell(MyXML(index), "Class2", 90)
                AddDatabaseCell(MyXML(index), "DoClass2", 50)
                AddDatabaseCell(MyXML(index), "Class3", 90)
                AddDatabaseCell(MyXML(index), "DoClass3", 50)
                AddDatabaseCell(MyXML(index), "Class4", 90)
                AddDatabaseCell(MyXML(index), "DoClass4", 70)
                AddDatabaseCell(MyXML(index), "Barcode", 90)

                .limrows = -1
                .form = frmRERIDERS

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML21")
        End Try
    End Sub

    ''' <summary>
    ''' Team managers of the selected event: 8 columns, named with the event plus TM.xml, and not
    ''' read here.
    ''' </summary>
    Public Sub InitXML22(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = GetFilenameFromEvent() & "TM.xml"
                .path = MyFile(_root).path & "Database\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\" & GetFilenameFromEvent() & "TM.csv"
                .maxrows = 100
                .actrow = 0
                .maxcols = 7
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Lastname", 130)
                AddDatabaseCell(MyXML(index), "Firstname", 130)
                AddDatabaseCell(MyXML(index), "Club", 150)
                AddDatabaseCell(MyXML(index), "Nation", 70)
                AddDatabaseCell(MyXML(index), "Phone", 120)
                AddDatabaseCell(MyXML(index), "Email", 150)
                AddDatabaseCell(MyXML(index), "License", 70)

                .limrows = -1
                .form = frmRETEAMMANAGERS

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML22")
        End Try
    End Sub

    ''' <summary>
    ''' Start list classes for the selected event: 7 columns, named with the event plus cls.xml.
    ''' CreateDBFilenames later uses CLS or OCLS instead.
    ''' </summary>
    Public Sub InitXML30(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = GetFilenameFromEvent() & "cls.xml"
                .path = MyFile(_root).path & "Database\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\" & GetFilenameFromEvent() & "cls.csv"
                .maxrows = 300
                .actrow = 0
                .maxcols = 6
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Class", 230)
                AddDatabaseCell(MyXML(index), "ClassChecked", 70)
                AddDatabaseCell(MyXML(index), "NumOfRiders", 130)
                AddDatabaseCell(MyXML(index), "MinRiders", 130)
                AddDatabaseCell(MyXML(index), "Relation", 130)
                AddDatabaseCell(MyXML(index), "Remark", 130)

                ' Unlike the other tables, limrows starts at 23 here. ReadXML resets it to -1
                ' before counting, so this value only lasts until the file is read.
                .limrows = 23
                .form = frmSLSTARTLISTMOTOS

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML30")
        End Try
    End Sub

    ''' <summary>
    ''' Start list runs: 43 columns. They hold ID, Relation, Classes, four class names, a
    ''' RunNo/RidersOn pair for each of 8 motos and 9 final runs (four Fin4, two Fin2, and Fin1 A, B
    ''' and P), RelationMixed and RidersPerRelation.
    ''' </summary>
    Public Sub InitXML31(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = GetFilenameFromEvent() & "runs.xml"
                .path = MyFile(_root).path & "Database\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\" & GetFilenameFromEvent() & "runs.csv"
                .maxrows = 300
                .actrow = 0
                ' 42 from _personalplan, the highest of those 43 column indexes.
                .maxcols = _personalplan
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Relation", 70)
                AddDatabaseCell(MyXML(index), "Classes", 230)
                AddDatabaseCell(MyXML(index), "Class1", 130)
                AddDatabaseCell(MyXML(index), "Class2", 130)
                AddDatabaseCell(MyXML(index), "Class3", 130)
                AddDatabaseCell(MyXML(index), "Class4", 130)
                AddDatabaseCell(MyXML(index), "RunNoMoto1", 70)
                AddDatabaseCell(MyXML(index), "RidersOnMoto1", 70)
                AddDatabaseCell(MyXML(index), "RunNoMoto2", 70)
                AddDatabaseCell(MyXML(index), "RidersOnMoto2", 70)
                AddDatabaseCell(MyXML(index), "RunNoMoto3", 70)
                AddDatabaseCell(MyXML(index), "RidersOnMoto3", 70)
                AddDatabaseCell(MyXML(index), "RunNoMoto4", 70)
                AddDatabaseCell(MyXML(index), "RidersOnMoto4", 70)
                AddDatabaseCell(MyXML(index), "RunNoMoto5", 70)
                AddDatabaseCell(MyXML(index), "RidersOnMoto5", 70)
                AddDatabaseCell(MyXML(index), "RunNoMoto6", 70)
                AddDatabaseCell(MyXML(index), "RidersOnMoto6", 70)
                AddDatabaseCell(MyXML(index), "RunNoMoto7", 70)
                AddDatabaseCell(MyXML(index), "RidersOnMoto7", 70)
                AddDatabaseCell(MyXML(index), "RunNoMoto8", 70)
                AddDatabaseCell(MyXML(index), "RidersOnMoto8", 70)
                AddDatabaseCell(MyXML(index), "RunNoFin4_1", 70)
                AddDatabaseCell(MyXML(index), "RidersOnFin4_1", 70)
                AddDatabaseCell(MyXML(index), "RunNoFin4_2", 70)
                AddDatabaseCell(MyXML(index), "RidersOnFin4_2", 70)
                AddDatabaseCell(MyXML(index), "RunNoFin4_3", 70)
                AddDatabaseCell(MyXML(index), "RidersOnFin4_3", 70)
                AddDatabaseCell(MyXML(index), "RunNoFin4_4", 70)
                AddDatabaseCell(MyXML(index), "RidersOnFin4_4", 70)
                AddDatabaseCell(MyXML(index), "RunNoFin2_1", 70)
                AddDatabaseCell(MyXML(index), "RidersOnFin2_1", 70)
                AddDatabaseCell(MyXML(index), "RunNoFin2_2", 70)
                AddDatabaseCell(MyXML(index), "RidersOnFin2_2", 70)
                AddDatabaseCell(MyXML(index), "RunNoFin1_A", 70)
                AddDatabaseCell(MyXML(index), "RidersOnFin1_A", 70)
                AddDatabaseCell(MyXML(index), "RunNoFin1_B", 70)
                AddDatabaseCell(MyXML(index), "RidersOnFin1_B", 70)
                AddDatabaseCell(MyXML(index), "RunNoFin1_P", 70)
                AddDatabaseCell(MyXML(index), "RidersOnFin1_P", 70)
                AddDatabaseCell(MyXML(index), "RelationMixed", 70)
                AddDatabaseCell(MyXML(index), "RidersPerRelation", 70)

                .limrows = -1
                .form = frmSLSTARTLISTMOTOS

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML31")
        End Try
    End Sub

    ''' <summary>
    ''' Race list for the selected event: 56 columns, named with the event plus RACE.xml. They cover
    ''' the rider data, moto and final run numbers, start positions, results, places, points and
    ''' remarks, then Barcode and three S-Block fields.
    ''' </summary>
    Public Sub InitXML32(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = GetFilenameFromEvent() & "RACE.xml"
                .path = MyFile(_root).path & "Database\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\" & GetFilenameFromEvent() & "RACE.csv"
                .maxrows = 1000
                .actrow = 0
                ' 55 as a literal, the index of S-Block3.
                .maxcols = 55
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Lastname", 130)
                AddDatabaseCell(MyXML(index), "Firstname", 130)
                AddDatabaseCell(MyXML(index), "StartNo", 70)
                AddDatabaseCell(MyXML(index), "License", 70)
                AddDatabaseCell(MyXML(index), "DateOfBirth", 90)
                AddDatabaseCell(MyXML(index), "Nation", 70)
                AddDatabaseCell(MyXML(index), "Club", 150)
                AddDatabaseCell(MyXML(index), "Gender", 70)
                AddDatabaseCell(MyXML(index), "LicNumber", 90)
                AddDatabaseCell(MyXML(index), "CodeUCI", 110)
                AddDatabaseCell(MyXML(index), "IssuedOn", 70)
                AddDatabaseCell(MyXML(index), "StepUp", 70)
                AddDatabaseCell(MyXML(index), "SetPos", 70)
                AddDatabaseCell(MyXML(index), "AgeGroup", 70)
                AddDatabaseCell(MyXML(index), "Age", 70)
                AddDatabaseCell(MyXML(index), "Relation", 70)
                AddDatabaseCell(MyXML(index), "Class", 90)
                AddDatabaseCell(MyXML(index), "MotoRunNo", 70)
                AddDatabaseCell(MyXML(index), "MotoPos", 70)
                AddDatabaseCell(MyXML(index), "StartPos", 70)
                AddDatabaseCell(MyXML(index), "ResMoto1", 70)
                AddDatabaseCell(MyXML(index), "ResMoto2", 70)
                AddDatabaseCell(MyXML(index), "ResMoto3", 70)
                AddDatabaseCell(MyXML(index), "PtsMotos", 70)
                AddDatabaseCell(MyXML(index), "PlcMotos", 70)
                AddDatabaseCell(MyXML(index), "RemMoto1", 70)
                AddDatabaseCell(MyXML(index), "RemMoto2", 70)
                AddDatabaseCell(MyXML(index), "RemMoto3", 70)
                AddDatabaseCell(MyXML(index), "SPoMoto1", 70)
                AddDatabaseCell(MyXML(index), "SPoMoto2", 70)
                AddDatabaseCell(MyXML(index), "SPoMoto3", 70)
                AddDatabaseCell(MyXML(index), "F4RunNo", 70)
                AddDatabaseCell(MyXML(index), "F4SPos", 70)
                AddDatabaseCell(MyXML(index), "F4Plc", 70)
                AddDatabaseCell(MyXML(index), "F4Rem", 70)
                AddDatabaseCell(MyXML(index), "F2RunNo", 70)
                AddDatabaseCell(MyXML(index), "F2SPos", 70)
                AddDatabaseCell(MyXML(index), "F2Plc", 70)
                AddDatabaseCell(MyXML(index), "F2Rem", 70)
                AddDatabaseCell(MyXML(index), "F1PRunNo", 70)
                AddDatabaseCell(MyXML(index), "F1BRunNo", 70)
                AddDatabaseCell(MyXML(index), "F1ARunNo", 70)
                AddDatabaseCell(MyXML(index), "F1SPos", 70)
                AddDatabaseCell(MyXML(index), "F1PPlc", 70)
                AddDatabaseCell(MyXML(index), "F1BPlc", 70)
                AddDatabaseCell(MyXML(index), "F1APlc", 70)
                AddDatabaseCell(MyXML(index), "F1PRem", 70)
                AddDatabaseCell(MyXML(index), "F1BRem", 70)
                AddDatabaseCell(MyXML(index), "F1ARem", 70)
                AddDatabaseCell(MyXML(index), "Place", 70)
                AddDatabaseCell(MyXML(index), "PtsSum", 70)
                AddDatabaseCell(MyXML(index), "Barcode", 90)
                ' Header text becomes an XML attribute name in WriteXML; a hyphen is allowed there
                ' because it is not the first character.
                AddDatabaseCell(MyXML(index), "S-Block1", 50)
                AddDatabaseCell(MyXML(index), "S-Block2", 50)
                AddDatabaseCell(MyXML(index), "S-Block3", 50)

                .limrows = -1
                .form = frmSLSTARTLISTMOTOS

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML32")
        End Try
    End Sub
    ''' <summary>
    ''' End results: 6 columns, named with the event plus RES.xml, and not read here.
    ''' </summary>
    Public Sub InitXML41(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = GetFilenameFromEvent() & "RES.xml"
                .path = MyFile(_root).path & "Database\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\" & GetFilenameFromEvent() & "RES.csv"
                .maxrows = 1000
                .actrow = 0
                .maxcols = 5
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Class", 130)
                AddDatabaseCell(MyXML(index), "Place", 130)
                AddDatabaseCell(MyXML(index), "Name", 130)
                AddDatabaseCell(MyXML(index), "Club", 130)
                AddDatabaseCell(MyXML(index), "Relation", 70)

                .limrows = -1
                .form = frmRESULTS

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML41")
        End Try
    End Sub

    ''' <summary>
    ''' Certificate text items: 7 columns (ID, Text, Font, FontSize, Top, Center, WithPoint) with up
    ''' to 5001 rows, named with the event plus CERT.xml.
    ''' </summary>
    Public Sub InitXML40(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = GetFilenameFromEvent() & "CERT.xml"
                .path = MyFile(_root).path & "Database\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\" & GetFilenameFromEvent() & "CERT.csv"
                .maxrows = 5000
                .actrow = 0
                .maxcols = 6
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Text", 130)
                AddDatabaseCell(MyXML(index), "Font", 130)
                AddDatabaseCell(MyXML(index), "FontSize", 70)
                AddDatabaseCell(MyXML(index), "Top", 70)
                AddDatabaseCell(MyXML(index), "Center", 70)
                AddDatabaseCell(MyXML(index), "WithPoint", 70)

                .limrows = -1
                .form = frmRACECERTIFICATES

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML40")
        End Try
    End Sub

    ''' <summary>
    ''' Language table: 9 columns (ID, Menu, Index and six language codes), read at once from
    ''' Configuration\languages.xml. It sets neither limrows nor form; limrows comes from ReadXML,
    ''' which resets it before counting.
    ''' </summary>
    Public Sub InitXML46(ByVal index As Integer)
        Try
            With MyXML(index)

                .filename = "languages.xml"
                .path = MyFile(_root).path & "Configuration\"
                .fullname = .path & .filename
                CheckPath(.path)
                .csvfullname = MyFile(_root).path & "Export\languages.csv"
                .maxrows = 1000
                .actrow = 0
                .maxcols = 8
                .actcol = -1
                ReDim .data(.maxrows, .maxcols)
                ReDim .header(.maxcols)
                ReDim .length(.maxcols)

                AddDatabaseCell(MyXML(index), "ID", 50)
                AddDatabaseCell(MyXML(index), "Menu", 50)
                AddDatabaseCell(MyXML(index), "Index", 50)
                AddDatabaseCell(MyXML(index), "DE", 50)
                AddDatabaseCell(MyXML(index), "EN", 50)
                AddDatabaseCell(MyXML(index), "SL", 50)
                AddDatabaseCell(MyXML(index), "HU", 50)
                AddDatabaseCell(MyXML(index), "IT", 50)
                AddDatabaseCell(MyXML(index), "UK", 50)

                ReadXML(index)

            End With
        Catch ex As Exception
            LogError(Err, "modXML", "InitXML46")
        End Try
    End Sub

    ''' <summary>
    ''' Appends one column definition: actcol moves to the next free slot, and the header and width
    ''' go there. ByRef is needed because MyXMLS is a structure, and ByVal would change a copy and
    ''' leave MyXML(index) untouched. A call beyond maxcols + 1 columns throws an index error, which
    ''' the caller's Try logs, skipping the rest of that setup including ReadXML.
    ''' </summary>
    Private Sub AddDatabaseCell(ByRef oxml As MyXMLS, ByVal sheadertext As String, ByVal icelllength As Integer)
        oxml.actcol = oxml.actcol + 1
        oxml.header(oxml.actcol) = sheadertext
        oxml.length(oxml.actcol) = icelllength
    End Sub

    ''' <summary>
    ''' Loads fullname into data. Each element with at least one attribute becomes the next row, and
    ''' each attribute goes under the column whose header has the same name. Attributes with no
    ''' matching header are ignored. The root Entries element written by WriteXML has no attributes,
    ''' so it adds no row. Example: a file with three Entry elements leaves limrows at 2.
    ''' </summary>
    Public Sub ReadXML(ByVal idx As Integer)
        Dim icol As Integer
        Dim oTextReader As Xml.XmlTextReader = Nothing
        Try
            ' Counting restarts at -1 so the first element with attributes lands in row 0. data
            ' itself is not cleared, so a cell the file omits keeps whatever the array already
            ' held.
            MyXML(idx).limrows = -1
            oTextReader = New Xml.XmlTextReader(MyXML(idx).fullname)
            ' With no resolver, external resources referenced from the file are not loaded.
            oTextReader.XmlResolver = Nothing
            With oTextReader
                Do While .Read
                    Select Case .NodeType
                        Case Xml.XmlNodeType.Element
                            If .AttributeCount > 0 Then
                                MyXML(idx).limrows = MyXML(idx).limrows + 1         ' Zeile limitieren
                                While .MoveToNextAttribute
                                    ' Every attribute is compared with every header. An attribute
                                    ' name that appears twice in the header list fills both
                                    ' columns.
                                    For icol = 0 To MyXML(idx).maxcols
                                        If MyXML(idx).header(icol) = .Name Then
                                            ' A row past maxrows throws here. limrows already
                                            ' counts that row, and the catch closes the reader and
                                            ' reports the table index.
                                            MyXML(idx).data(MyXML(idx).limrows, icol) = .Value
                                        End If
                                    Next icol
                                End While
                            End If
                    End Select
                Loop
                .Close()
                ' -1 means no row is selected after a load; for the events table this makes
                ' GetFilenameFromEvent return "?" until a row is chosen.
                MyXML(idx).actrow = -1
            End With
        Catch ex As Exception
            ' Any failure, including one while opening the file, ends here. The reader is closed
            ' if it exists, the error is logged, and the table index is shown.
            If oTextReader IsNot Nothing Then oTextReader.Close()
            LogError(Err, "modXML", "ReadXML")
            MsgBox("Error while reading xml file (" & idx & ")", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Fills a grid with the loaded rows. Grid row 0 gets the headers and widths, and data row r
    ''' goes to grid row r + 1, with one grid column per header in layout order.
    ''' </summary>
    Public Sub ShowXML(ByRef oForm As Form, ByRef oDGV As DataGridView, ByVal idx As Integer)
        Dim icol As Integer, irow As Integer
        With oForm
            oDGV.ColumnCount = MyXML(idx).maxcols + 1
            ' The last row must not be the grid's add row: Mono drops the values set into it.
            oDGV.AllowUserToAddRows = False
            ' Example: with limrows 2 that is the header plus 3 data rows, 4 grid rows in all; an
            ' empty table (-1) shows only the header row.
            oDGV.RowCount = MyXML(idx).limrows + 2                  ' Header + Add Row
            For icol = 0 To MyXML(idx).maxcols
                oDGV.Columns(icol).Width = MyXML(idx).length(icol)
                oDGV.Item(icol, 0).Value = MyXML(idx).header(icol)
            Next icol
            For irow = 0 To MyXML(idx).limrows
                For icol = 0 To MyXML(idx).maxcols
                    oDGV.Item(icol, irow + 1).Value = MyXML(idx).data(irow, icol)
                Next icol
            Next irow
        End With
        ' Clears the row selection and resets actcol, which pointed at the last column after
        ' setup.
        MyXML(idx).actrow = -1
        MyXML(idx).actcol = 0
    End Sub

    ''' <summary>
    ''' Saves rows 0..limrows to fullname as indented UTF-16 XML, one Entry element per row and one
    ''' attribute per header, under a root Entries element. This is the shape ReadXML reads back.
    ''' Rows whose ID cell is "DEL" are left out, and the kept rows are compacted in memory.
    ''' </summary>
    Public Sub WriteXML(ByVal idx As Integer)
        Dim icol As Integer, irow As Integer, ilimitedrow As Integer
        Dim oUnicodeEncoder As Text.UnicodeEncoding
        Dim oTextWriter As Xml.XmlTextWriter
        Try
            oUnicodeEncoder = New Text.UnicodeEncoding
            ' XmlTextWriter creates the file, or overwrites it if it exists, using the Unicode
            ' (UTF-16) encoding.
            oTextWriter = New Xml.XmlTextWriter(MyXML(idx).fullname, oUnicodeEncoder)
            ilimitedrow = -1
            With oTextWriter
                .Formatting = Xml.Formatting.Indented
                .Indentation = 4
                .WriteStartDocument()
                .WriteStartElement("Entries")
                For irow = 0 To MyXML(idx).limrows
                    ' Example: limrows 3 with row 1 marked "DEL" writes rows 0, 2 and 3, moves
                    ' them to rows 0, 1 and 2, and sets limrows to 2.
                    If Not MyXML(idx).data(irow, 0) = "DEL" Then
                        ilimitedrow = ilimitedrow + 1
                        .WriteStartElement("Entry")
                        For icol = 0 To MyXML(idx).maxcols
                            ' The header text is the attribute name, so headers must be valid XML
                            ' names, and the same text is what ReadXML matches on.
                            .WriteAttributeString(MyXML(idx).header(icol), MyXML(idx).data(irow, icol))
                            ' ilimitedrow never exceeds irow, so copying down in place only
                            ' overwrites rows that have already been written or dropped.
                            MyXML(idx).data(ilimitedrow, icol) = MyXML(idx).data(irow, icol)
                        Next icol
                        .WriteEndElement()
                    End If
                Next irow
                ' The kept rows are moved up in data as they are written, so rows 0..limrows
                ' match the file.
                MyXML(idx).limrows = ilimitedrow
                .Close()
            End With
        Catch ex As Exception
            LogError(Err, "modXML", "WriteXML")
            MsgBox("Error while writing xml file", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub


    ''' <summary>
    ''' Prepares an empty grid for a table: one column per header with its width, headers in row 0,
    ''' and maxrows + 1 rows so the grid matches the table's capacity rather than its loaded rows.
    ''' On Error Resume Next skips any failing line and carries on with the next one.
    ''' </summary>
    Public Sub InitGridDataView(ByRef oform As Form, ByRef odgv As DataGridView, ByVal idx As Integer)
        On Error Resume Next
        Dim icol As Integer
        With oform
            ' Example: the classes table, with maxrows 500, gets 501 grid rows.
            odgv.RowCount = MyXML(idx).maxrows + 1
            odgv.ColumnCount = MyXML(idx).maxcols + 1
            For icol = 0 To MyXML(idx).maxcols
                odgv.Columns(icol).Width = MyXML(idx).length(icol)
                odgv.Item(icol, 0).Value = MyXML(idx).header(icol)
            Next icol
        End With
    End Sub

    ''' <summary>
    ''' Next free ID for a table: the highest value in column 0 over rows 0..limrows, plus one.
    ''' Example: IDs 3, "DEL" and 7 give "8", and an empty table (limrows -1) gives "1".
    ''' </summary>
    Public Function FindUniqueID(ByVal dbidx As Integer) As String
        Dim row As Integer, high As Integer
        Dim sreturn As String = "99999"
        Try
            high = 0
            With MyXML(dbidx)
                For row = 0 To .limrows
                    ' This is an implicit string-to-integer conversion. An empty cell counts as 0,
                    ' rows marked "DEL" are skipped, and any other text ID throws and sends the
                    ' result to "99999".
                    If .data(row, 0) = "DEL" Then Continue For
                    Dim iValue As Integer = .data(row, 0)
                    If iValue > high Then
                        high = iValue
                    End If
                Next row
            End With
            ' Returned as text because IDs are stored as strings in data.
            FindUniqueID = CStr(high + 1)
        Catch ex As Exception
            LogError(Err, "modXML", "FindUniqueID")
            FindUniqueID = sreturn
        End Try
    End Function

    ''' <summary>
    ''' Reads the Filename cell (column 10, through _masterdata_classes) of the selected events row.
    ''' If actrow is -1 or otherwise out of range, the index throws and "?" is returned.
    ''' </summary>
    Private Function GetFilenameFromEvent() As String
        Dim result As String = "?"
        Try
            With MyXML(_registration_events)
                result = .data(.actrow, _masterdata_classes)
            End With
            GetFilenameFromEvent = result
        Catch ex As Exception
            GetFilenameFromEvent = result
        End Try
    End Function

    ''' <summary>
    ''' Points the per-event tables at files named after the selected event's Filename cell,
    ''' choosing the "O" variants when OpenClass is set. Only names and paths change: no file is
    ''' read, CheckPath is not called, and loaded data stays in memory. Here filename holds just the
    ''' event name, and the suffix appears only in fullname and csvfullname. Example: an event named
    ''' E1 gives the riders table &lt;root&gt;Database\E1REG.xml.
    ''' </summary>
    Public Sub CreateDBFilenames()
        Dim sEventFilename As String
        Try
            With MyXML(_registration_events)
                ' This has no fallback: with actrow -1 the index throws, the catch logs it, and no
                ' table is renamed.
                sEventFilename = .data(.actrow, _masterdata_classes)
            End With

            ' Riders and team managers use the same files whatever OpenClass says.
            With MyXML(_registration_riders)
                .filename = sEventFilename
                .path = MyFile(_root).path & "Database\"
                .fullname = .path & .filename & "REG.xml"
                .csvfullname = MyFile(_root).path & "Export\" & .filename & "REG.csv"
            End With
            With MyXML(_registration_teammanagers)
                .filename = sEventFilename
                .path = MyFile(_root).path & "Database\"
                .fullname = .path & .filename & "TM.xml"
                .csvfullname = MyFile(_root).path & "Export\" & .filename & "TM.csv"
            End With
            ' OpenClass chooses between two sets of files (CLS or OCLS), so open and standard
            ' class data of one event are kept apart.
            With MyXML(_startlist_classes)
                If OpenClass Then
                    .filename = sEventFilename
                    .path = MyFile(_root).path & "Database\"
                    .fullname = .path & .filename & "OCLS.xml"
                    .csvfullname = MyFile(_root).path & "Export\" & .filename & "OCLS.csv"
                Else
                    .filename = sEventFilename
                    .path = MyFile(_root).path & "Database\"
                    .fullname = .path & .filename & "CLS.xml"
                    .csvfullname = MyFile(_root).path & "Export\" & .filename & "CLS.csv"
                End If
            End With

            ' Race classes move from raceclasses.xml to a per-event RACECLS file, with no open
            ' variant.
            With MyXML(_race_classes)
                .filename = sEventFilename
                .path = MyFile(_root).path & "Database\"
                .fullname = .path & .filename & "RACECLS.xml"
                .csvfullname = MyFile(_root).path & "Export\" & .filename & "RACECLS.csv"
            End With

            ' Runs follow the same pattern, RUNS or ORUNS.
            With MyXML(_startlist_runs)
                If OpenClass Then
                    .filename = sEventFilename
                    .path = MyFile(_root).path & "Database\"
                    .fullname = .path & .filename & "ORUNS.xml"
                    .csvfullname = MyFile(_root).path & "Export\" & .filename & "ORUNS.csv"
                Else
                    .filename = sEventFilename
                    .path = MyFile(_root).path & "Database\"
                    .fullname = .path & .filename & "RUNS.xml"
                    .csvfullname = MyFile(_root).path & "Export\" & .filename & "RUNS.csv"
                End If
            End With

            ' The race list uses RACE or ORACE; the RACE name matches the one InitXML32 gives.
            With MyXML(_racelist)
                If OpenClass Then
                    .filename = sEventFilename
                    .path = MyFile(_root).path & "Database\"
                    .fullname = .path & .filename & "ORACE.xml"
                    .csvfullname = MyFile(_root).path & "Export\" & .filename & "ORACE.csv"
                Else
                    .filename = sEventFilename
                    .path = MyFile(_root).path & "Database\"
                    .fullname = .path & .filename & "RACE.xml"
                    .csvfullname = MyFile(_root).path & "Export\" & .filename & "RACE.csv"
                End If
            End With

            ' End results use RES or ORES.
            With MyXML(_endresults)
                If OpenClass Then
                    .filename = sEventFilename
                    .path = MyFile(_root).path & "Database\"
                    .fullname = .path & .filename & "ORES.xml"
                    .csvfullname = MyFile(_root).path & "Export\" & .filename & "ORES.csv"
                Else
                    .filename = sEventFilename
                    .path = MyFile(_root).path & "Database\"
                    .fullname = .path & .filename & "RES.xml"
                    .csvfullname = MyFile(_root).path & "Export\" & .filename & "RES.csv"
                End If
            End With

            ' Certificates use CERT or OCERT; CERT matches the name InitXML40 gives.
            With MyXML(_racecertificates)
                If OpenClass Then
                    .filename = sEventFilename
                    .path = MyFile(_root).path & "Database\"
                    .fullname = .path & .filename & "OCERT.xml"
                    .csvfullname = MyFile(_root).path & "Export\" & .filename & "OCERT.csv"
                Else
                    .filename = sEventFilename
                    .path = MyFile(_root).path & "Database\"
                    .fullname = .path & .filename & "CERT.xml"
                    .csvfullname = MyFile(_root).path & "Export\" & .filename & "CERT.csv"
                End If
            End With


        Catch ex As Exception
            LogError(Err, "modXML", "CreateDBFilenames")
        End Try
    End Sub

End Module
