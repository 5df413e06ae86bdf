' Reads and writes one binary value, a 4-byte Single or a 2-byte Int16, at an absolute offset in
' an existing file. Each helper requires a non-empty path to an existing file, opens it with
' FileMode.Open and seeks from the start. Exceptions are caught and shown in a message box instead
' of being thrown, so writers simply return and readers return 0.
Imports System.IO

Public Class HexPatcher

    Public Shared Sub Write_Single(strFilepath As String, lngOffset As Long, sngValue As Single)

        If (strFilepath.Length > 0 AndAlso File.Exists(strFilepath)) Then
            Try

                Dim objFileStream As New FileStream(strFilepath, FileMode.Open)
                ' Bounds check against the current stream length; when it fails, the file is
                ' opened and closed but left unchanged.
                If (objFileStream.Length >= lngOffset) Then
                    Dim objBinaryWriter As New BinaryWriter(objFileStream)
                    objBinaryWriter.BaseStream.Seek(lngOffset, SeekOrigin.Begin)
                    ' BinaryWriter writes the Single as four little-endian bytes, overwriting
                    ' whatever is at the offset; the file length grows only if the value runs past
                    ' the end.
                    objBinaryWriter.Write(sngValue)
                    ' Closing the writer also closes the FileStream, so the later Close on the
                    ' stream has nothing left to do on this path; on the Else path it is the only
                    ' close.
                    objBinaryWriter.Close()
                Else
                    MsgBox(GlobalVars.Error_OffsetOutsideFile, MsgBoxStyle.Exclamation)
                End If
                objFileStream.Close()

            Catch ex As Exception
                MsgBox(String.Format(GlobalVars.Error_ThrownException, ex.Message), MsgBoxStyle.Critical)
            End Try
        End If

    End Sub

    Public Shared Sub Write_Short(strFilepath As String, lngOffset As Long, intValue As Int16)

        If (strFilepath.Length > 0 AndAlso File.Exists(strFilepath)) Then
            Try

                Dim objFileStream As New FileStream(strFilepath, FileMode.Open)
                If (objFileStream.Length >= lngOffset) Then
                    Dim objBinaryWriter As New BinaryWriter(objFileStream)
                    objBinaryWriter.BaseStream.Seek(lngOffset, SeekOrigin.Begin)
                    objBinaryWriter.Write(intValue)
                    objBinaryWriter.Close()
                Else
                    MsgBox(GlobalVars.Error_OffsetOutsideFile, MsgBoxStyle.Exclamation)
                End If
                objFileStream.Close()

            Catch ex As Exception
                MsgBox(String.Format(GlobalVars.Error_ThrownException, ex.Message), MsgBoxStyle.Critical)
            End Try
        End If

    End Sub

    Public Shared Function Read_Single(strFilepath As String, lngOffset As Long) As Single

        If (strFilepath.Length > 0 AndAlso File.Exists(strFilepath)) Then
            Try

                ' Using disposes the stream even when Seek or ReadSingle throws, for example
                ' EndOfStreamException when fewer than 4 bytes follow the offset.
                Using objFileStream As New FileStream(strFilepath, FileMode.Open)
                    Dim objBinaryReader As New BinaryReader(objFileStream)
                    objBinaryReader.BaseStream.Seek(lngOffset, SeekOrigin.Begin)
                    Dim sngValue As Single = objBinaryReader.ReadSingle()
                    objBinaryReader.Close()
                    objFileStream.Close()

                    ' Returning inside Using still disposes the stream; when the path check fails
                    ' or an exception is caught, execution reaches End Function and the caller
                    ' gets 0.
                    Return sngValue
                End Using

            Catch ex As Exception
                MsgBox(String.Format(GlobalVars.Error_ThrownException, ex.Message), MsgBoxStyle.Critical)
            End Try
        End If

    End Function

    Public Shared Function Read_Short(strFilepath As String, lngOffset As Long) As Int16

        If (strFilepath.Length > 0 AndAlso File.Exists(strFilepath)) Then
            Try

                Using objFileStream As New FileStream(strFilepath, FileMode.Open)
                    Dim objBinaryReader As New BinaryReader(objFileStream)
                    objBinaryReader.BaseStream.Seek(lngOffset, SeekOrigin.Begin)
                    Dim intValue As Int16 = objBinaryReader.ReadInt16()
                    objBinaryReader.Close()
                    objFileStream.Close()

                    Return intValue
                End Using

            Catch ex As Exception
                MsgBox(String.Format(GlobalVars.Error_ThrownException, ex.Message), MsgBoxStyle.Critical)
            End Try
        End If

    End Function

End Class
