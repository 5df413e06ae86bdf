''' <summary>
''' Runs the shared patch helpers directly against a temporary file, with each test instance getting
''' its own from Path.GetTempFileName. The tests cover hex-to-single conversion both ways, backups
''' that keep the first copy, and HexPatcher's little-endian reads and writes at an offset. They
''' also show that a missing file is never created and reads as zero. An offset past the end is
''' refused, and the message boxes it raises are collected through Answer.
''' </summary>
Public Class PatchRuleTests

    Private ReadOnly strFile As String = Path.GetTempFileName()

    <Fact>
    Public Sub HexConversionsGoBothWays()
        Assert.Equal(1.0F, Functions.ConvertHexToSingle("3F800000"))
        Assert.Equal("3F800000", Functions.ConvertSingleToHex(1.0F))
        Assert.Throws(Of FormatException)(Function() Functions.ConvertHexToSingle(""))
        Assert.Throws(Of FormatException)(Function() Functions.ConvertHexToSingle("3F80"))
    End Sub

    <Fact>
    Public Sub CreateBackupKeepsTheFirstBackup()
        File.WriteAllBytes(strFile, {1, 2, 3})
        Functions.CreateBackup(strFile)
        File.WriteAllBytes(strFile, {9})
        Functions.CreateBackup(strFile)

        Assert.Equal(New Byte() {1, 2, 3}, File.ReadAllBytes(strFile & ".bak"))
    End Sub

    <Fact>
    Public Sub HexPatcherWritesAndReadsLittleEndianAtTheOffsetOnly()
        File.WriteAllBytes(strFile, Enumerable.Repeat(CByte(&HAA), 12).ToArray())

        HexPatcher.Write_Short(strFile, 2, &H1234S)
        HexPatcher.Write_Single(strFile, 6, 1.0F)

        ' The short 0x1234 lands as 34 12 at offset 2, and 1.0F (3F800000) lands as 00 00 80 3F at
        ' offset 6. The AA bytes around them show that no other byte moved.
        Assert.Equal(New Byte() {&HAA, &HAA, &H34, &H12, &HAA, &HAA, 0, 0, &H80, &H3F, &HAA, &HAA}, File.ReadAllBytes(strFile))
        Assert.Equal(&H1234S, HexPatcher.Read_Short(strFile, 2))
        Assert.Equal(1.0F, HexPatcher.Read_Single(strFile, 6))
    End Sub

    <Fact>
    Public Sub HexPatcherLeavesAMissingFileAlone()
        File.Delete(strFile)

        HexPatcher.Write_Short(strFile, 0, 1)
        HexPatcher.Write_Single(strFile, 0, 1)

        Assert.False(File.Exists(strFile))
        Assert.Equal(0S, HexPatcher.Read_Short(strFile, 0))
    End Sub

    <Fact>
    Public Sub HexPatcherRefusesAnOffsetPastTheEndAndReadsZeroThere()
        File.WriteAllBytes(strFile, {1, 2, 3, 4})

        Assert.Equal({GlobalVars.Error_OffsetOutsideFile}, Answer(Sub() HexPatcher.Write_Single(strFile, 5, 1.0F)))
        Assert.Equal(New Byte() {1, 2, 3, 4}, File.ReadAllBytes(strFile))

        Dim sngRead As Single = -1
        Dim messages = Answer(Sub() sngRead = HexPatcher.Read_Single(strFile, 2))
        Assert.Equal(0.0F, sngRead)
        Assert.StartsWith(String.Format(GlobalVars.Error_ThrownException, ""), messages.Single())
    End Sub

End Class
