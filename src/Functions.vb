''' <summary>
''' Makes a one-time backup of a file and converts Single values to and from 8-digit hex text.
''' CreateBackup copies only when the .bak file is absent, so the first backup is never overwritten.
''' ConvertSingleToHex emits the bytes last to first, two digits each, and ConvertHexToSingle
''' reverses that order.
''' </summary>
Public Class Functions

    Public Shared Sub CreateBackup(strFilename As String)

        Dim strBackupFilename As String = strFilename & ".bak"

        If (Not IO.File.Exists(strBackupFilename)) Then
            Dim bytInput As Byte() = IO.File.ReadAllBytes(strFilename)
            IO.File.WriteAllBytes(strBackupFilename, bytInput)
        End If

    End Sub

    Public Shared Function ConvertHexToSingle(strHexValue As String) As Single

        Dim sngOutput As Single

        Try
            Dim intByteIndex As Int32
            Dim bytBuff(3) As Byte
            Dim intCharIndex As Int32
            intByteIndex = 0

            ' Pairs at 6, 4, 2 and 0 fill bytes 0 to 3, so "3F800000" gives 00 00 80 3F, which
            ' reads as 1.0 on little-endian hardware; characters past the eighth are ignored.
            For intCharIndex = 6 To 0 Step -2
                bytBuff(intByteIndex) = Byte.Parse(strHexValue.Substring(intCharIndex, 2), Globalization.NumberStyles.HexNumber)
                intByteIndex += 1
            Next intCharIndex

            sngOutput = BitConverter.ToSingle(bytBuff, 0)

        Catch ex As Exception
            Throw New FormatException("The supplied hex value is either empty or in an incorrect format. Use the following format: 00000000", ex)
        End Try


        Return sngOutput
    End Function

    Public Shared Function ConvertSingleToHex(sngInput As Single) As String

        Dim Hex_Output As String = String.Empty
        Dim bytBuff() As Byte = BitConverter.GetBytes(sngInput)

        For i As Int32 = bytBuff.GetUpperBound(0) To 0 Step -1
          'Is needed if byte < 16 decimal/0x10 HEX.
            If Hex(bytBuff(i)).Length = 1 Then Hex_Output &= "0"
            Hex_Output &= Hex(bytBuff(i))
        Next

        Return Hex_Output
    End Function

End Class
