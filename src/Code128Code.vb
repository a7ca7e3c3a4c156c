''' <summary>
''' Code set of Code 128 used while encoding (code set C is not used)
''' </summary>
Public Enum CodeSet
    CodeA
    CodeB
End Enum

''' <summary>
''' Code sets that hold a character
''' </summary>
Public Enum CodeSetAllowed
    CodeA
    CodeB
    CodeAorB
End Enum

''' <summary>
''' Code values of Code 128 for characters in code sets A and B
''' </summary>
''' <remarks>
''' Code set A: values 0-63 are ASCII 32-95, values 64-95 are ASCII 0-31.
''' Code set B: values 0-95 are ASCII 32-127.
''' </remarks>
Public NotInheritable Class Code128Code

    Private Const cSHIFT As Integer = 98
    Private Const cCODEB As Integer = 100    ' switch to code set B (in code set A)
    Private Const cCODEA As Integer = 101    ' switch to code set A (in code set B)
    Private Const cSTARTA As Integer = 103
    Private Const cSTARTB As Integer = 104
    Private Const cSTOP As Integer = 106

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Code sets that hold an ASCII character
    ''' </summary>
    ''' <param name="CharAscii">ASCII value of the character (0-127)</param>
    ''' <returns>CodeA for control characters (0-31), CodeB for 96-127, else CodeAorB</returns>
    Public Shared Function CodesetAllowedForChar(ByVal CharAscii As Integer) As CodeSetAllowed
        If CharAscii < 32 Then
            Return CodeSetAllowed.CodeA
        ElseIf CharAscii >= 96 Then
            Return CodeSetAllowed.CodeB
        Else
            Return CodeSetAllowed.CodeAorB
        End If
    End Function

    ''' <summary>
    ''' Start code of a code set
    ''' </summary>
    Public Shared Function StartCodeForCodeSet(ByVal cs As CodeSet) As Integer
        If cs = CodeSet.CodeA Then
            Return cSTARTA
        Else
            Return cSTARTB
        End If
    End Function

    ''' <summary>
    ''' Stop code
    ''' </summary>
    Public Shared Function StopCode() As Integer
        Return cSTOP
    End Function

    ''' <summary>
    ''' Codes for one character in the current code set
    ''' </summary>
    ''' <param name="CharAscii">ASCII value of the character to encode</param>
    ''' <param name="LookAheadAscii">ASCII value of the next character, -1 if there is none</param>
    ''' <param name="CurrCodeSet">current code set; changed when the code set is switched</param>
    ''' <returns>the code of the character, preceded by a Shift or a code set switch
    ''' when the character is not in the current code set</returns>
    ''' <remarks>A character missing from the current code set is shifted, unless the next
    ''' character also needs the other code set: then the code set is switched for good.</remarks>
    Public Shared Function CodesForChar(ByVal CharAscii As Integer, ByVal LookAheadAscii As Integer, ByRef CurrCodeSet As CodeSet) As Integer()
        Dim csa As CodeSetAllowed = CodesetAllowedForChar(CharAscii)
        Dim otherSet As CodeSet
        Dim otherAllowed As CodeSetAllowed

        If csa = CodeSetAllowed.CodeAorB _
           OrElse (csa = CodeSetAllowed.CodeA And CurrCodeSet = CodeSet.CodeA) _
           OrElse (csa = CodeSetAllowed.CodeB And CurrCodeSet = CodeSet.CodeB) Then
            Return New Integer() {CodeValueForChar(CharAscii, CurrCodeSet)}
        End If

        If CurrCodeSet = CodeSet.CodeA Then
            otherSet = CodeSet.CodeB
            otherAllowed = CodeSetAllowed.CodeB
        Else
            otherSet = CodeSet.CodeA
            otherAllowed = CodeSetAllowed.CodeA
        End If

        If LookAheadAscii >= 0 AndAlso CodesetAllowedForChar(LookAheadAscii) = otherAllowed Then
            ' the next character needs the other code set too: switch for good
            CurrCodeSet = otherSet
            Return New Integer() {If(otherSet = CodeSet.CodeA, cCODEA, cCODEB), CodeValueForChar(CharAscii, otherSet)}
        Else
            ' only this character is taken from the other code set
            Return New Integer() {cSHIFT, CodeValueForChar(CharAscii, otherSet)}
        End If
    End Function

    ''' <summary>
    ''' Code value of a character in a code set that holds it
    ''' </summary>
    Private Shared Function CodeValueForChar(ByVal CharAscii As Integer, ByVal cs As CodeSet) As Integer
        If cs = CodeSet.CodeA AndAlso CharAscii < 32 Then
            Return CharAscii + 64
        Else
            Return CharAscii - 32
        End If
    End Function

End Class
