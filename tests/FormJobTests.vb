Imports System.Reflection

''' <summary>
''' Each job through a frmMain that the test shows, as the program does, on a settings file at 800x600
''' and an executable with FOV 55 and aspect ratio 1.5, made in a folder of the test's own.
''' </summary>
Public Class FormJobTests
    Implements IDisposable

    ''' <summary>
    ''' xunit builds a new instance for every test, so each test gets its own random folder under
    ''' the temp path and no test sees another's files or backups.
    ''' </summary>
    Private ReadOnly strFolder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    ''' <summary>
    ''' A subfolder that holds neither file, used as the working folder when a test must pick a file
    ''' through the save dialog rather than have the form find it in the working folder.
    ''' </summary>
    Private ReadOnly strElsewhere As String = Directory.CreateDirectory(Path.Combine(strFolder, "elsewhere")).FullName
    Private ReadOnly strSettingsFile As String = strFolder & "\" & GlobalVars.Filename_SettingsFile
    Private ReadOnly strExeFile As String = strFolder & "\" & GlobalVars.Filename_ExeFile
    ''' <summary>
    ''' Kept so Dispose can dispose of whichever form the test opened through Start.
    ''' </summary>
    Private frm As frmMain

    Public Sub New()
        ' An upper bound of 655 gives 656 zero bytes, with only the two Int16 resolution fields
        ' set, so the form reads back 800 and 600 from them.
        Dim bytSettings(655) As Byte
        BitConverter.GetBytes(800S).CopyTo(bytSettings, GlobalVars.Offset_SettingsFile_Resolution_Horizontal)
        BitConverter.GetBytes(600S).CopyTo(bytSettings, GlobalVars.Offset_SettingsFile_Resolution_Vertical)
        File.WriteAllBytes(strSettingsFile, bytSettings)

        ' The array is exactly long enough for the 4-byte aspect-ratio single to end at the last
        ' byte; CopyTo throws if any FOV offset plus 4 runs past that length.
        Dim bytExe(CInt(GlobalVars.Offset_SteamAndGogExe_AR) + 3) As Byte
        For Each lngOffset In FovOffsets()
            BitConverter.GetBytes(55.0F).CopyTo(bytExe, lngOffset)
        Next
        BitConverter.GetBytes(1.5F).CopyTo(bytExe, GlobalVars.Offset_SteamAndGogExe_AR)
        File.WriteAllBytes(strExeFile, bytExe)
    End Sub

    Private Function FovOffsets() As Long()
        Return {GlobalVars.Offset_SteamAndGogExe_FOV1, GlobalVars.Offset_SteamAndGogExe_FOV2, GlobalVars.Offset_SteamAndGogExe_FOV3, GlobalVars.Offset_SteamAndGogExe_FOV4}
    End Function

    ''' <summary>
    ''' The working directory is set before the form is made and shown, because the start-up test
    ''' expects the form to pick up both files from it.
    ''' </summary>
    Private Function Start(strWorkingFolder As String) As frmMain
        Directory.SetCurrentDirectory(strWorkingFolder)
        frm = New frmMain()
        frm.Show()
        Return frm
    End Function

    ''' <summary>
    ''' The form goes first, then the recursive delete removes the elsewhere subfolder and any .bak
    ''' files along with the two test files.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        frm?.Dispose()
        Directory.Delete(strFolder, True)
    End Sub

    <Fact>
    Public Sub StartShowsTheFilesInTheWorkingFolderAndTheScreenSize()
        Dim frm = Start(strFolder)

        Assert.Equal(GlobalVars.Form_Title & " - " & GlobalVars.Version, frm.Text)
        Assert.Equal(GlobalVars.Copyright_Text, frm.lblCopyright.Text)
        Assert.Equal(strSettingsFile, frm.txtCustomRes_SettingsFile.Text)
        Assert.Equal(strExeFile, frm.txtCustomFovAr_ExeFile.Text)
        Assert.Equal("800x600", frm.lblCustomRes_CurrentResolution.Text)
        Assert.Equal("55", frm.lblCustomFovAr_CurrentFov.Text)
        Assert.Equal("1.5", frm.lblCustomFovAr_CurrentAspectRatio.Text)
        ' The wanted-resolution boxes start at the primary screen's size, not at the settings
        ' file's 800x600.
        Assert.Equal(Screen.PrimaryScreen.Bounds.Width.ToString(), frm.txtCustomRes_WantedResolution_Horizontal.Text)
        Assert.Equal(Screen.PrimaryScreen.Bounds.Height.ToString(), frm.txtCustomRes_WantedResolution_Vertical.Text)
    End Sub

    <Fact>
    Public Sub HelpShowsTheHelpText()
        ' AddressOf evaluates Start(strFolder) when the delegate is built, before Answer starts
        ' its timer, so only the click runs while message boxes are being answered.
        Assert.Equal({GlobalVars.HelpText}, Answer(AddressOf Start(strFolder).btnHelp.PerformClick))
    End Sub

    <Fact>
    Public Sub AboutShowsTheAboutText()
        Assert.Equal({GlobalVars.AboutText}, Answer(AddressOf Start(strFolder).btnAbout.PerformClick))
    End Sub

    <Fact>
    Public Sub ChoosingTheSettingsFileChecksItsNameAndSize()
        Dim frm = Start(strElsewhere)
        Dim strTooBig As String = Path.Combine(strElsewhere, GlobalVars.Filename_SettingsFile)
        ' This file has the right name and exactly MaxSize_SettingsFile bytes, so only its size
        ' can get it rejected.
        File.WriteAllBytes(strTooBig, New Byte(GlobalVars.MaxSize_SettingsFile - 1) {})
        ' Passing sfdChooseProfile lets Answer type strFile into that dialog and press its button,
        ' returning whatever message boxes followed.
        Dim Choose = Function(strFile As String) Answer(AddressOf frm.btnCustomRes_ChooseSettingsFile.PerformClick, frm.sfdChooseProfile, strFile)

        ' The executable's path carries the wrong file name, so the name check refuses it before
        ' any size check.
        Assert.Equal({GlobalVars.Error_IncorrectSettingsFile}, Choose(strExeFile))
        Assert.Equal({GlobalVars.Error_IncorrectFilesize}, Choose(strTooBig))
        Assert.Equal("", frm.txtCustomRes_SettingsFile.Text)

        Assert.Empty(Choose(strSettingsFile))
        Assert.Equal(strSettingsFile, frm.txtCustomRes_SettingsFile.Text)
        Assert.Equal("800x600", frm.lblCustomRes_CurrentResolution.Text)
    End Sub

    <Fact>
    Public Sub EnablingACustomResolutionBacksUpAndWritesIt()
        Dim frm = Start(strFolder)
        Dim bytBefore As Byte() = File.ReadAllBytes(strSettingsFile)
        frm.txtCustomRes_WantedResolution_Horizontal.Text = ""
        frm.txtCustomRes_WantedResolution_Vertical.Text = "1080"

        ' One empty dimension is enough to refuse the apply: no backup is made and the settings
        ' bytes stay as they were.
        Assert.Equal({GlobalVars.Error_InvalidWantedResolution}, Answer(AddressOf frm.btnCustomRes_Apply.PerformClick))
        Assert.False(File.Exists(strSettingsFile & ".bak"))
        Assert.Equal(bytBefore, File.ReadAllBytes(strSettingsFile))

        frm.txtCustomRes_WantedResolution_Horizontal.Text = "1920"
        Assert.Equal({String.Format(GlobalVars.Message_CustomResEnabled, "1920x1080")}, Answer(AddressOf frm.btnCustomRes_Apply.PerformClick))
        ' The backup holds the bytes from before the write, so it is taken before patching.
        Assert.Equal(bytBefore, File.ReadAllBytes(strSettingsFile & ".bak"))
        Dim bytAfter As Byte() = File.ReadAllBytes(strSettingsFile)
        Assert.Equal(1920S, BitConverter.ToInt16(bytAfter, GlobalVars.Offset_SettingsFile_Resolution_Horizontal))
        Assert.Equal(1080S, BitConverter.ToInt16(bytAfter, GlobalVars.Offset_SettingsFile_Resolution_Vertical))
        Assert.Equal("1920x1080", frm.lblCustomRes_CurrentResolution.Text)
    End Sub

    <Fact>
    Public Sub ChoosingTheExecutableChecksItsName()
        Dim frm = Start(strElsewhere)
        Dim Choose = Function(strFile As String) Answer(AddressOf frm.btnCustomFovAr_ChooseExeFile.PerformClick, frm.sfdChooseExe, strFile)

        Assert.Equal({GlobalVars.Error_IncorrectExeFile}, Choose(strSettingsFile))
        Assert.Equal("", frm.txtCustomFovAr_ExeFile.Text)

        Assert.Empty(Choose(strExeFile))
        Assert.Equal(strExeFile, frm.txtCustomFovAr_ExeFile.Text)
        Assert.Equal("55", frm.lblCustomFovAr_CurrentFov.Text)
        Assert.Equal("1.5", frm.lblCustomFovAr_CurrentAspectRatio.Text)
    End Sub

    <Fact>
    Public Sub EnablingACustomFovBacksUpAndWritesAllFourSlots()
        Dim frm = Start(strFolder)
        Dim bytBefore As Byte() = File.ReadAllBytes(strExeFile)
        frm.txtCustomFovAr_WantedFov.Text = "360"

        ' 360 is refused outright, with no backup and an unchanged executable.
        Assert.Equal({GlobalVars.Error_InvalidWantedFov}, Answer(AddressOf frm.btnCustomFovAr_Apply_Fov.PerformClick))
        Assert.False(File.Exists(strExeFile & ".bak"))
        Assert.Equal(bytBefore, File.ReadAllBytes(strExeFile))

        frm.txtCustomFovAr_WantedFov.Text = "90.5"
        ' The message is formatted with the Single 90.5, and all four FOV slots must then hold it.
        Assert.Equal({String.Format(GlobalVars.Message_CustomFovEnabled, 90.5F)}, Answer(AddressOf frm.btnCustomFovAr_Apply_Fov.PerformClick))
        Assert.Equal(bytBefore, File.ReadAllBytes(strExeFile & ".bak"))
        Dim bytAfter As Byte() = File.ReadAllBytes(strExeFile)
        For Each lngOffset In FovOffsets()
            Assert.Equal(90.5F, BitConverter.ToSingle(bytAfter, lngOffset))
        Next
        Assert.Equal("90.5", frm.lblCustomFovAr_CurrentFov.Text)

        ' The typed dot is the decimal point even where the culture groups thousands with it.
        Dim ciBefore = Threading.Thread.CurrentThread.CurrentCulture
        ' Under de-DE the comma is the decimal mark and the dot groups thousands. If the dot were
        ' read by culture, "60.5" could become 605, so FOV1 holding 60.5 shows the input is read
        ' with a dot decimal.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            frm.txtCustomFovAr_WantedFov.Text = "60.5"
            Answer(AddressOf frm.btnCustomFovAr_Apply_Fov.PerformClick)
        Finally
            ' The culture is restored in Finally so later assertions and tests run under the
            ' original culture even if the click throws.
            Threading.Thread.CurrentThread.CurrentCulture = ciBefore
        End Try
        Assert.Equal(60.5F, BitConverter.ToSingle(File.ReadAllBytes(strExeFile), GlobalVars.Offset_SteamAndGogExe_FOV1))
    End Sub

    <Fact>
    Public Sub EnablingACustomAspectRatioTakesTheChosenSettingsFilesResolution()
        Dim frm = Start(strFolder)
        ' With no settings file named, the aspect ratio has nothing to be derived from, so the
        ' apply is refused and no backup is made.
        frm.txtCustomRes_SettingsFile.Text = ""

        Assert.Equal({GlobalVars.Error_InvalidWantedAr}, Answer(AddressOf frm.btnCustomFovAr_Apply_Ar.PerformClick))
        Assert.False(File.Exists(strExeFile & ".bak"))

        frm.txtCustomRes_SettingsFile.Text = strSettingsFile
        ' The aspect ratio comes from the settings file's resolution: 800 / 600 = 1.3333… as a
        ' Double, narrowed to Single to match what the form writes and formats.
        Dim sngAspectRatio As Single = CSng(800 / 600)
        Assert.Equal({String.Format(GlobalVars.Message_CustomArEnabled, sngAspectRatio)}, Answer(AddressOf frm.btnCustomFovAr_Apply_Ar.PerformClick))
        Assert.True(File.Exists(strExeFile & ".bak"))
        Assert.Equal(sngAspectRatio, BitConverter.ToSingle(File.ReadAllBytes(strExeFile), GlobalVars.Offset_SteamAndGogExe_AR))
        ' The label shows the Single's ToString under the current culture.
        Assert.Equal(sngAspectRatio.ToString(), frm.lblCustomFovAr_CurrentAspectRatio.Text)
    End Sub

    <Fact>
    Public Sub TypedKeysAreFilteredToDigitsAndADotForTheFov()
        Dim frm = Start(strFolder)
        ' Invoking the protected OnKeyPress raises the box's KeyPress handlers without a real
        ' keyboard; a handler that sets Handled is taken to mean that the key was filtered out.
        Dim onKeyPress As MethodInfo = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim Passes = Function(txt As TextBox, chrKey As Char)
                         Dim e As New KeyPressEventArgs(chrKey)
                         onKeyPress.Invoke(txt, {e})
                         Return Not e.Handled
                     End Function

        For Each txt In {frm.txtCustomRes_WantedResolution_Horizontal, frm.txtCustomRes_WantedResolution_Vertical, frm.txtCustomFovAr_WantedFov}
            Assert.True(Passes(txt, "7"c))
            ' Backspace, ChrW(8), must pass so that typed digits can be erased.
            Assert.True(Passes(txt, ChrW(8)))
            Assert.False(Passes(txt, "x"c))
            ' The dot passes only in the FOV box; both resolution boxes reject it.
            Assert.Equal(txt Is frm.txtCustomFovAr_WantedFov, Passes(txt, "."c))
        Next
    End Sub

End Class
