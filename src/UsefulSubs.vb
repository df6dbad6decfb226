''' <summary>
''' Encodes a string as one three-digit decimal group per character, holding that character's eight
''' bits in reversed order, followed by a three-digit checksum of the plain text. Decoding reverses
''' the bits of each group and recomputes the checksum, returning "Data Error" on a mismatch.
''' </summary>
Module UsefulSubs

    Public Function SimpleEncrypt(ByVal source As String) As String
        Dim output As String = ""
        Dim tmp As String
        Dim t As Integer
        Dim i As Integer
        Dim ch As Integer
        Dim cs As String
        For i = 1 To Len(source)
            ch = Asc(Mid(source, i, 1))
            t = 0
            ' Bit 1 maps to 128, bit 2 to 64, and so on, so "A" (65, bits 1 and 64) becomes 128 +
            ' 2 = 130, written "130".
            If ch And 1 Then t = 128
            If ch And 2 Then t = t + 64
            If ch And 4 Then t = t + 32
            If ch And 8 Then t = t + 16
            If ch And 16 Then t = t + 8
            If ch And 32 Then t = t + 4
            If ch And 64 Then t = t + 2
            If ch And 128 Then t = t + 1
            output = output & t.ToString("000")   'convert to three character string
        Next i
        cs = CalcCheckSum(source).ToString("000")
        tmp = output & cs     'create initial line
        Return tmp
    End Function

    Public Function SimpleDecrypt(ByVal code As String) As String
        Dim output As String = ""
        Dim t As Integer
        Dim i As Integer
        Dim ch As Integer
        Dim cs As Integer
        On Error GoTo decrypterror

        ' Input shorter than three characters makes Left fail, which jumps to decrypterror and
        ' returns Nothing.
        cs = Val(Right(code, 3))      'extract checksum
        code = Left(code, Len(code) - 3)
        For i = 1 To Len(code) Step 3
            ch = Val(Mid(code, i, 3))   'convert character to number
            t = 0
            ' Reversing the bits again restores the character, so 130 maps back to 65.
            If ch And 1 Then t = 128
            If ch And 2 Then t = t + 64
            If ch And 4 Then t = t + 32
            If ch And 8 Then t = t + 16
            If ch And 16 Then t = t + 8
            If ch And 32 Then t = t + 4
            If ch And 64 Then t = t + 2
            If ch And 128 Then t = t + 1
            output = output & Chr(t)
        Next i

        If cs = CalcCheckSum(output) Then     'check against file checksum
            SimpleDecrypt = output
        Else
            SimpleDecrypt = "Data Error"
        End If

decrypterror:
        On Error GoTo 0
    End Function

    Public Function CalcCheckSum(ByVal source As String) As Byte
        Dim sum As Integer
        Dim ch As Byte
        Dim i As Integer

        sum = 0

        For i = 1 To Len(source)
            ch = Asc(Mid(source, i, 1))
            sum = sum + ch
            ' Subtracting 255 keeps the sum within 0 to 255 so it fits the Byte result; for
            ' example, 200 + 100 = 300 becomes 45.
            If sum > 255 Then
                sum = sum - 255     'handle roll-overs
            End If
        Next i
        Return sum
    End Function

End Module
