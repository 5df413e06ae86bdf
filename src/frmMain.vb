Imports System.IO

Public Class frmMain
    ''' <summary>
    ''' The wanted-resolution boxes are prefilled from the primary screen last, after the file
    ''' values have been read.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        'set application title and version:
        Me.Text = GlobalVars.Form_Title &  " - " & GlobalVars.Version 'use "&" instead of "+" to add strings together (this prevents problems when concatenating strings and numbers)

        'set copyright:
        lblCopyright.Text = GlobalVars.Copyright_Text

        'init file pickers:
        initFilePickers()

        'read current values from giles:
        ReadCurrentValues_SettingsFile()
        ' The settings and exe paths must already be in their text boxes, so initFilePickers has
        ' to run first. Otherwise both reads find an empty path and exit.
        ReadCurrentValues_ExeFile()

        'read current screen resolution:
        ReadCurrentScreenResolution()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        MsgBox(GlobalVars.HelpText, vbInformation)
    End Sub

    Private Sub btnAbout_Click(sender As Object, e As EventArgs) Handles btnAbout.Click
        MsgBox(GlobalVars.AboutText, vbInformation)
    End Sub

    Private Sub btnCustomRes_Apply_Click(sender As Object, e As EventArgs) Handles btnCustomRes_Apply.Click
        Dim strFile As String = txtCustomRes_SettingsFile.Text 'location of the settings file
        Dim sWantedResHorizontal As Short = 0 'wanted resolution for in the settings file
        Dim sWantedResVertical As Short = 0

        If (strFile.Length <= 0) Then 'if no settings file is selected
            'show error:
            MsgBox(GlobalVars.Error_PleaseChooseSettingsFile, vbExclamation)

        ElseIf (Not File.Exists(strFile)) Then 'if file does not exist
            'show error:
            MsgBox(GlobalVars.Error_FileDoesNotExist, vbExclamation)

        Else
            'read fields:
            Short.TryParse(txtCustomRes_WantedResolution_Horizontal.Text, sWantedResHorizontal)
            ' TryParse leaves 0 when the text is empty, non-numeric or above 32767. The check
            ' below then rejects it, so nothing is written.
            Short.TryParse(txtCustomRes_WantedResolution_Vertical.Text, sWantedResVertical)

            If (sWantedResHorizontal <= 0 Or sWantedResVertical <= 0) Then 'if values are invalid:
                MsgBox(GlobalVars.Error_InvalidWantedResolution, vbExclamation)
            Else 'patch file


                'create backup:
                Functions.CreateBackup(strFile)

                'patch settings file:
                HexPatcher.Write_Short(strFile, GlobalVars.Offset_SettingsFile_Resolution_Horizontal, sWantedResHorizontal)
                ' The backup is taken before either write, and both values go to fixed offsets in
                ' the settings file.
                HexPatcher.Write_Short(strFile, GlobalVars.Offset_SettingsFile_Resolution_Vertical, sWantedResVertical)

                'show message:
                Dim strMessage As String = String.Format(GlobalVars.Message_CustomResEnabled, sWantedResHorizontal & "x" & sWantedResVertical)
                ' The label is refreshed from the file afterwards, so it shows what was actually
                ' written.
                MsgBox(strMessage, vbExclamation)

                'read new values:
                ReadCurrentValues_SettingsFile()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The picker is a SaveFileDialog with CheckFileExists on and OverwritePrompt off, so it acts
    ''' as an open dialog for an existing file.
    ''' </summary>
    Private Sub btnCustomRes_ChooseSettingsFile_Click(sender As Object, e As EventArgs) Handles btnCustomRes_ChooseSettingsFile.Click

        'try to show open file dialog):
        If (sfdChooseProfile.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            'filename selected:
            Dim strFilename As String = sfdChooseProfile.FileName

            Dim strActualFilename As String = IO.Path.GetFileName(strFilename).ToLower()
            ' Both names are lowercased, so the filename match ignores case.
            If (Not strActualFilename = GlobalVars.Filename_SettingsFile.ToLower()) Then 'profile should be "save0.dsg"!
                MsgBox(GlobalVars.Error_IncorrectSettingsFile, vbExclamation)

            Else
                'check filesize:
                Dim objFile As New FileInfo(strFilename)

                ' A file whose size equals MaxSize_SettingsFile is rejected as well.
                If (objFile.Length >= GlobalVars.MaxSize_SettingsFile) Then 'filesize too big
                    MsgBox(GlobalVars.Error_IncorrectFilesize, vbExclamation)

                Else
                    'set filename (in textbox):
                    txtCustomRes_SettingsFile.Text = strFilename

                    ReadCurrentValues_SettingsFile()
                End If
            End If
        End If
    End Sub

    Private Sub txtCustomRes_WantedResolution_Horizontal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCustomRes_WantedResolution_Horizontal.KeyPress
        'only allow numbers:
        CheckKey(e)
    End Sub

    Private Sub txtCustomRes_WantedResolution_Vertical_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCustomRes_WantedResolution_Vertical.KeyPress
        'only allow numbers:
        CheckKey(e)
    End Sub

    ''' <summary>
    ''' Unlike the settings picker, this one checks only the filename, not the file size.
    ''' </summary>
    Private Sub btnCustomFovAr_ChooseExeFile_Click(sender As Object, e As EventArgs) Handles btnCustomFovAr_ChooseExeFile.Click
        'try to show open file dialog):
        If (sfdChooseExe.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            'filename selected:
            Dim strFilename As String = sfdChooseExe.FileName

            Dim strActualFilename As String = IO.Path.GetFileName(strFilename).ToLower()
            If (Not strActualFilename = GlobalVars.Filename_ExeFile.ToLower()) Then 'file should be "Dredd.exe"!
                MsgBox(GlobalVars.Error_IncorrectExeFile, vbExclamation)

            Else
                'set filename (in textbox):
                txtCustomFovAr_ExeFile.Text = strFilename
                ReadCurrentValues_ExeFile()
            End If
        End If
    End Sub

    Public Sub btnCustomFovAr_Apply_Fov_Click(sender As Object, e As EventArgs) Handles btnCustomFovAr_Apply_Fov.Click
        Dim strFile As String = txtCustomFovAr_ExeFile.Text 'location of the patch file
        Dim sngFov As Single = 0 'wanted FOV

        If (strFile.Length <= 0) Then 'if no exe file is selected
            'show error:
            MsgBox(GlobalVars.Error_PleaseChooseExeFile, vbExclamation)
        ElseIf (Not File.Exists(strFile)) Then 'if file does not exist
            'show error:
            MsgBox(GlobalVars.Error_FileDoesNotExist, vbExclamation)

        Else
            'read fields:
            Single.TryParse(txtCustomFovAr_WantedFov.Text, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, sngFov)

            ' An unparsable FOV becomes 0, so the accepted range is strictly between 0 and 360.
            If (sngFov <= 0 Or sngFov >= 360) Then 'if values are invalid:
                MsgBox(GlobalVars.Error_InvalidWantedFov, vbExclamation)

            Else 'patch file
                'create backup:
                Functions.CreateBackup(strFile)

                'patch exe with new FOV:
                HexPatcher.Write_Single(strFile, GlobalVars.Offset_SteamAndGogExe_FOV1, sngFov)
                ' The same FOV value goes to all four offsets. The displayed FOV is read back from
                ' FOV4 only.
                HexPatcher.Write_Single(strFile, GlobalVars.Offset_SteamAndGogExe_FOV2, sngFov)
                HexPatcher.Write_Single(strFile, GlobalVars.Offset_SteamAndGogExe_FOV3, sngFov)
                HexPatcher.Write_Single(strFile, GlobalVars.Offset_SteamAndGogExe_FOV4, sngFov)

                'show message:
                Dim strMessage As String = String.Format(GlobalVars.Message_CustomFovEnabled, sngFov)
                MsgBox(strMessage, vbExclamation)

                'read new values:
                ReadCurrentValues_ExeFile()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The aspect ratio comes from the resolution already stored in the settings file, not from the
    ''' wanted-resolution boxes. Apply the resolution first, then the aspect ratio.
    ''' </summary>
    Public Sub btnCustomFovAr_Apply_Ar_Click(sender As Object, e As EventArgs) Handles btnCustomFovAr_Apply_Ar.Click
        Dim strFile As String = txtCustomFovAr_ExeFile.Text 'location of the patch file
        Dim strSettingsFile As String = txtCustomRes_SettingsFile.Text 'location of the settings file

        If (strFile.Length <= 0) Then 'if no exe file is selected
            MsgBox(GlobalVars.Error_PleaseChooseExeFile, vbExclamation) 'show error
        ElseIf (Not File.Exists(strFile)) Then 'if file does not exist
            MsgBox(GlobalVars.Error_FileDoesNotExist, vbExclamation) 'show error
        Else

            'read resolution:
            Dim wResX As Short = HexPatcher.Read_Short(strSettingsFile, GlobalVars.Offset_SettingsFile_Resolution_Horizontal)
            ' This reads the path chosen in the resolution section, so the settings file must be
            ' selected there.
            Dim wResY As Short = HexPatcher.Read_Short(strSettingsFile, GlobalVars.Offset_SettingsFile_Resolution_Vertical)

            ' Both values must be positive before dividing. VB's / gives a fractional result, e.g.
            ' 1920 / 1080 = 1.7777778, which is stored as a Single.
            If (wResX <= 0 Or wResY <= 0) Then 'if values are invalid:
                MsgBox(GlobalVars.Error_InvalidWantedAr, vbExclamation)
            Else
                'create backup:
                Functions.CreateBackup(strFile)

                'calculate ar:
                Dim sngAspectRatio As Single = wResX / wResY

                'patch exe with new AR:
                HexPatcher.Write_Single(strFile, GlobalVars.Offset_SteamAndGogExe_AR, sngAspectRatio)

                'show message:
                Dim strMessage As String = String.Format(GlobalVars.Message_CustomArEnabled, sngAspectRatio)
                MsgBox(strMessage, vbExclamation)

                'read new val:
                ReadCurrentValues_ExeFile()
            End If
        End If
    End Sub

    Private Sub txtCustomFovAr_WantedFov_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCustomFovAr_WantedFov.KeyPress
        'only allow numbers and a "." (this is a float in the .exe):
        CheckKey(e, True)
    End Sub

    ''' <summary>
    ''' Both dialogs start in the current working directory. The path boxes are prefilled only when
    ''' the expected file already exists there.
    ''' </summary>
    Private Sub initFilePickers()
        'set inital dirs:
        Dim strCurrentDir As String = Directory.GetCurrentDirectory()

        sfdChooseProfile.InitialDirectory = strCurrentDir
        sfdChooseExe.InitialDirectory = strCurrentDir

        'check if settings file exists:
        Dim strSettingsFile As String = strCurrentDir & "\" & GlobalVars.Filename_SettingsFile
        If (File.Exists(strSettingsFile)) Then
            txtCustomRes_SettingsFile.Text = strSettingsFile
        End If

        'check if target exe file exists:
        Dim strExeFile As String = strCurrentDir & "\" & GlobalVars.Filename_ExeFile
        If (File.Exists(strExeFile)) Then
            txtCustomFovAr_ExeFile.Text = strExeFile
        End If
    End Sub

    Private Sub ReadCurrentValues_SettingsFile()
        'read current resolution from settings file:
        Dim strTargetSettingsFile As String = txtCustomRes_SettingsFile.Text 'location of the settings file
        ' With no path set, the label keeps its previous text ("..." at startup).
        If (strTargetSettingsFile.Length <= 0) Then
            Exit Sub
        End If
        ' A path to a missing file also leaves the label unchanged.
        If (File.Exists(strTargetSettingsFile)) Then 'if file exists
            'read current resolution values:
            Dim wResHorSettingsFile As Short = HexPatcher.Read_Short(strTargetSettingsFile, GlobalVars.Offset_SettingsFile_Resolution_Horizontal)
            Dim wResVerSettingsFile As Short = HexPatcher.Read_Short(strTargetSettingsFile, GlobalVars.Offset_SettingsFile_Resolution_Vertical)

            'show current resolution value on screen:
            lblCustomRes_CurrentResolution.Text = wResHorSettingsFile & "x" & wResVerSettingsFile
        End If
    End Sub


    ''' <summary>
    ''' Only FOV4 is shown. After an Apply all four FOV offsets hold the same value.
    ''' </summary>
    Private Sub ReadCurrentValues_ExeFile()
        'read and show current aspect ratio and FOV from exe file:
        Dim strTargetExeFile As String = txtCustomFovAr_ExeFile.Text 'location of the exe file
        If (strTargetExeFile.Length <= 0) Then
            Exit Sub
        End If

        If (File.Exists(strTargetExeFile)) Then 'if file exists
            'read current Fov:
            Dim sngFov As Single = HexPatcher.Read_Single(strTargetExeFile, GlobalVars.Offset_SteamAndGogExe_FOV4)
            Dim sngAr As Single = HexPatcher.Read_Single(strTargetExeFile, GlobalVars.Offset_SteamAndGogExe_AR)

            'show current FOV and AR value on screen:
            lblCustomFovAr_CurrentFov.Text = sngFov
            lblCustomFovAr_CurrentAspectRatio.Text = sngAr
        End If
    End Sub

    ''' <summary>
    ''' Any error reading the screen is ignored, and the fields keep whatever they held.
    ''' </summary>
    Private Sub ReadCurrentScreenResolution()
        Try
            txtCustomRes_WantedResolution_Horizontal.Text = Screen.PrimaryScreen.Bounds.Width
            txtCustomRes_WantedResolution_Vertical.Text = Screen.PrimaryScreen.Bounds.Height
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Typed keys are limited to backspace (8) and digits 48 to 57, plus "." (46) when boolAllowDot
    ''' is True. Setting Handled drops the key.
    ''' </summary>
    Private Sub CheckKey(e As KeyPressEventArgs, Optional boolAllowDot As Boolean = False)
        'only allow numbers and backspace (it is also possible to allow to, for example, type text)
        'You can find all key codes (for the ASC function) here: http://stackoverflow.com/a/19288074
        If (Asc(e.KeyChar) <> 8) Then 'if it's not a backspace
            ' This filter sees only typed characters, so the Apply handlers still parse and
            ' range-check the text.
            If (Not ((Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57))) Then 'and if it's not a number...
                If (Not (boolAllowDot And Asc(e.KeyChar) = 46)) Then 'and if it's not a dot (it normally won't be allowed
                    e.Handled = True
                End If
            End If
        End If
    End Sub

End Class
