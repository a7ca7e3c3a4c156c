''' <summary>
''' Public text fields for event details, header and footer lines, three headed text sections and
''' signature lines.
''' </summary>
Module modPERSONALPLAN
    Public pp_title As String
    Public pp_organisation As String
    Public pp_oervno As String
    Public pp_event As String
    Public pp_location As String
    Public pp_date As String

    Public pp_head(1) As String
    Public pp_foot(2) As String


    Public pp_line As String
    Public pp_lic_head, pp_proof_head, pp_speak_head As String
    ''' <summary>
    ''' Bounds are top indexes, so these arrays hold 14, 6 and 2 lines.
    ''' </summary>
    Public pp_lic_text(13), pp_proof_text(5), pp_speak_text(1) As String
    Public pp_signature, pp_signature_info As String

End Module
