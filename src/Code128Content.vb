''' <summary>
''' CODE128 Content object
''' </summary>
Public Class Code128Content

    Private mCodeList As Integer()

    ''' <summary>
    ''' Create a Code 128 content from a string of ASCII data.
    ''' String can be safely encoded as CODE128 content 
    ''' (only ascii chars 32 to 127) can be encoded
    ''' </summary>
    ''' <param name="AsciiData">String data to be encoded</param>
    Public Sub New(ByVal AsciiData As String)

        ' Codes are computed once here, and Codes hands out this same array, not a copy.
        Me.mCodeList = StringToCode128(AsciiData)
    End Sub

    ''' <summary>
    ''' Dynamic codes as int array
    ''' </summary>
    Public ReadOnly Property Codes() As Integer()
        Get
            Return Me.mCodeList
        End Get
    End Property

    ''' <summary>
    ''' Build a code128 content string of this kind based on ascii values only 
    ''' (between 32 and 127 allowed).
    ''' Final check code is added.
    ''' </summary>
    ''' <param name="AsciiData">string data to be encoded with code 128</param>
    ''' <returns>codes including start code, check code and stop code</returns>
    ''' <remarks>Start codes are inserted if necessary in case of switching
    ''' from a codeset to another as well as the final check code computed
    ''' from the resulting content</remarks>
    Private Function StringToCode128(ByVal AsciiData As String) As Integer()
        Dim ints As Integer()
        ' ASCII encoding turns characters above 127 into '?'.
        Dim bytes As Byte() = System.Text.Encoding.ASCII.GetBytes(AsciiData)
        Dim codeValues As List(Of Integer)
        Dim ccs As CodeSet  'Current code set
        Dim checkSum As Integer


        ' In this piece of code we scan two chars ahead to detect a suitable
        ' start code set.
        Dim ccsa As CodeSetAllowed = If(bytes.Length > 0, Code128Code.CodesetAllowedForChar(bytes(0)), CodeSetAllowed.CodeAorB)
        Dim ncsa As CodeSetAllowed = If(bytes.Length > 1, Code128Code.CodesetAllowedForChar(bytes(1)), CodeSetAllowed.CodeAorB)
        ccs = GetBestStartSet(ccsa, ncsa)

        ' Capacity covers the start code, one code per character, the check code and the stop
        ' code. Code set switches can add more.
        codeValues = New List(Of Integer)(bytes.Length + 3)
        codeValues.Add(Code128Code.StartCodeForCodeSet(ccs))

        ' convert each char into its code
        For chPos As Integer = 0 To bytes.Length - 1
            Dim peekAheadAscii As Integer
            Dim ch As Integer = bytes(chPos)
            ' -1 marks that there is no next character.
            peekAheadAscii = If(bytes.Length > chPos + 1, bytes(chPos + 1), -1)
            codeValues.AddRange(
                Code128Code.CodesForChar(ch, peekAheadAscii, ccs))
        Next

        ' calcul de la somme de contrôle
        checkSum = codeValues(0)
        ' The start code has weight 1, and each following code is weighted by its position.
        ' Example: 104, 33, 34 gives 104 + 33 + 2*34 = 205, and 205 mod 103 = 102.
        For i As Integer = 1 To codeValues.Count - 1
            checkSum += i * codeValues(i)
        Next
        ' The check value is in 0..102 and is added after the sum, so neither it nor the stop code
        ' is weighted.
        codeValues.Add(checkSum Mod 103)
        codeValues.Add(Code128Code.StopCode())

        ints = codeValues.ToArray()
        Return ints
    End Function

    ''' <summary>
    ''' Get the best code set to be used of character set to be encoded,
    ''' knowing the subset of code sets allowed by the the previous and 
    ''' the next characters.
    ''' Both character sets parameters have to be consistent.
    ''' </summary>
    ''' <param name="csa1">
    ''' Codeset allowed by the previous character to be encoded 
    ''' </param>
    ''' <param name="csa2">
    ''' Codeset allowed by the next character to be encoded 
    ''' </param>
    ''' <returns>
    ''' Best code set for these 2 chars
    ''' </returns>
    Private Function GetBestStartSet(ByVal csa1 As CodeSetAllowed, ByVal csa2 As CodeSetAllowed) As CodeSet
        Dim i As Integer = 0

        ' The main idea here is to count the advantage for the 2
        ' characters code set in favor or count disadvantage (-1)
        ' if the code is missing from the code table.
        i += If(csa1 = CodeSetAllowed.CodeA, 1, 0)
        i += If(csa1 = CodeSetAllowed.CodeB, -1, 0)
        i += If(csa2 = CodeSetAllowed.CodeA, 1, 0)
        i += If(csa2 = CodeSetAllowed.CodeB, -1, 0)

        ' A tie, including both CodeAorB, chooses B. Example: CodeA followed by CodeAorB scores 1
        ' and chooses A.
        Return If(i <= 0, CodeSet.CodeB, CodeSet.CodeA)
    End Function

End Class
