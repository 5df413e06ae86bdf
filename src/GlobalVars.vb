''' <summary>
''' Holds the tool's fixed text and the file offsets it patches, as shared read-only fields that
''' other classes read directly. Strings with {0} are templates for String.Format, and HexPatcher
''' shows Error_OffsetOutsideFile and Error_ThrownException in message boxes. Several strings are
''' built by concatenating earlier fields. This works because shared field initializers run in
''' declaration order, so a field may only use fields declared above it.
''' </summary>
Public Class GlobalVars

#Region "-=[ General ]=-"

    ''' <summary>
    ''' Begins AboutText, which is assembled from this field and Version when the class is first
    ''' initialized.
    ''' </summary>
    Public Shared ReadOnly Form_Title As String = "Dredd Vs Death Custom Resolution Tool"
    Public Shared ReadOnly Copyright_Text As String = "Created by Jan 'Kestrel' Doorn (2015)"
    Public Shared ReadOnly Version As String = "0.3.0 beta"

    ''' <summary>
    ''' These are the expected file names for the executable and its settings file, and they also
    ''' appear in the error and help texts built further down.
    ''' </summary>
    Public Shared ReadOnly Filename_ExeFile As String = "Dredd.exe"
    Public Shared ReadOnly Filename_SettingsFile As String = "save0.dsg"

    ''' <summary>
    ''' Size limit for the settings file; the trailing comment gives the unit as kilobytes, so 1024
    ''' means 1,048,576 bytes if it is compared against a length in bytes.
    ''' </summary>
    Public Shared ReadOnly MaxSize_SettingsFile As Integer = 1024 ' KB

    ' --------------- SETTINGS.DSG --------------- '

    Public Shared ReadOnly Offset_SettingsFile_Resolution_Horizontal As Long = &H88
    ''' <summary>
    ''' Byte offsets inside the settings file for the wanted width and height; they sit 4 bytes
    ''' apart (0x88 and 0x8C), so each value owns one 4-byte slot.
    ''' </summary>
    Public Shared ReadOnly Offset_SettingsFile_Resolution_Vertical As Long = &H8C

    ' --------------- STEAM/GOG.EXE --------------- '

    Public Shared ReadOnly Offset_SteamAndGogExe_FOV1 As Long = &H1EA01CL
    ''' <summary>
    ''' Four consecutive 4-byte slots in the executable, at 0x1EA01C, 0x1EA020, 0x1EA024 and
    ''' 0x1EA028, each wide enough for one Single as written by HexPatcher.Write_Single; the L
    ''' suffix types the literals as Long to match the Long offset parameters.
    ''' </summary>
    Public Shared ReadOnly Offset_SteamAndGogExe_FOV2 As Long = &H1EA020L
    Public Shared ReadOnly Offset_SteamAndGogExe_FOV3 As Long = &H1EA024L
    Public Shared ReadOnly Offset_SteamAndGogExe_FOV4 As Long = &H1EA028L

    ''' <summary>
    ''' Offset of the aspect-ratio value in the same executable, well past the FOV block; all
    ''' offsets count from the start of the file because HexPatcher seeks from SeekOrigin.Begin.
    ''' </summary>
    Public Shared ReadOnly Offset_SteamAndGogExe_AR As Long = &H213D14L

    ' --------------- MESSAGES --------------- '

    Public Shared ReadOnly Message_CustomResEnabled As String = "Custom resolution '{0}' has been enabled"
    ''' <summary>
    ''' Like the resolution message above, these take one argument through String.Format, which
    ''' replaces {0} with the value just applied.
    ''' </summary>
    Public Shared ReadOnly Message_CustomFovEnabled As String = "Custom fov '{0}' has been enabled"
    Public Shared ReadOnly Message_CustomArEnabled As String = "Custom aspect ratio '{0}' has been enabled"

    ' --------------- ERROR MESSAGES --------------- '

    Public Shared ReadOnly Error_ThrownException As String = "An error occured: " & Environment.NewLine & Environment.NewLine & "{0}"
    ''' <summary>
    ''' HexPatcher shows this when the target offset is greater than the file length, and in that
    ''' case it writes nothing.
    ''' </summary>
    Public Shared ReadOnly Error_OffsetOutsideFile As String = "Can not apply patch. The given offset is not within the bounds of the file."
    Public Shared ReadOnly Error_FileDoesNotExist As String = "The chosen file does not exist"
    Public Shared ReadOnly Error_PleaseChooseSettingsFile As String = "Please choose your Dredd Vs Death settings file"
    Public Shared ReadOnly Error_InvalidWantedResolution As String = "Please enter valid numbers for the resolution you want"
    Public Shared ReadOnly Error_PleaseChooseExeFile As String = "Please choose your Dredd Vs Death executable"
    Public Shared ReadOnly Error_InvalidWantedFov As String = "Please enter a valid number for the FOV you want (1 to 359)"
    ''' <summary>
    ''' Despite its name, the text reports that the current resolution could not be read and asks
    ''' for a profile to be created, so it covers a missing or unreadable resolution rather than a
    ''' rejected input.
    ''' </summary>
    Public Shared ReadOnly Error_InvalidWantedAr As String = "Could not read current resolution. Please start the game and create a profile first."

    ''' <summary>
    ''' Filename_SettingsFile must stay declared above this field. If it came after, it would still
    ''' be Nothing here, the concatenation would treat it as an empty string, and the message would
    ''' lose the file name.
    ''' </summary>
    Public Shared ReadOnly Error_IncorrectSettingsFile As String = "The file you have chosen is not the Dredd Vs Death settings file " & _
                                                                   "(correct filename is '" & Filename_SettingsFile & "')"
    ''' <summary>
    ''' The pieces on the continuation lines join with no separator, so each piece that ends
    ''' mid-sentence carries its own trailing space.
    ''' </summary>
    Public Shared ReadOnly Error_IncorrectFilesize As String = "You have chosen the incorrect file. The Dredd Vs Death settings file is " & _
                                                               "located in the root install folder of the game (correct filename is '" & Filename_SettingsFile & "' and " & _
                                                               "filesize is +- 650 bytes)"
    ''' <summary>
    ''' Relies on Filename_ExeFile being declared earlier, for the same initialization-order reason
    ''' as the settings-file message.
    ''' </summary>
    Public Shared ReadOnly Error_IncorrectExeFile As String = "The file you have chosen is not the Dredd Vs Death executable " & _
                                                              "(correct filename is '" & Filename_ExeFile & "')"

    ' --------------- HELP FILE --------------- '

    Public Shared ReadOnly HelpText As String = "Step 1: Start the game and create a profile." & Environment.NewLine & Environment.NewLine & _
                                                "Step 2: Change the ingame settings to your likings. It is best to change " & _
                                                   "everything you want now, because changing anything after applying this fix " & _
                                                   "might revert the game back to the original non-widescreen resolution " & _
                                                   "(though I haven't tested if this is really the case)." & Environment.NewLine & Environment.NewLine & _
                                                "Step 3a: To enable a custom resolution, select the Dredd Vs Death settings file in this tool. This file " & _
                                                   "is called '" & Filename_SettingsFile & "' (filesize is +- 656 bytes) and is located in " & _
                                                   "the root install folder of the game." & Environment.NewLine & Environment.NewLine & _
                                                "Step 3b: Type in the resolution you want the game to run in, and press the 'Enable custom resolution' button." & Environment.NewLine & Environment.NewLine & _
                                                "Step 4a: To enable a custom FOV and/or aspect ratio, select the Dredd Vs Death executable in this tool. This file " & _
                                                   "is called '" & Filename_ExeFile & " and is also located in " & _
                                                   "the root install folder of the game." & Environment.NewLine & Environment.NewLine & _
                                                "Step 4b: Type in the FOV you want the game to run in, and press the 'Enable custom FOV' button." & Environment.NewLine & Environment.NewLine & _
                                                "Step 4c: To enable a custom aspect ratio, press the 'Enable custom aspect ratio' button. The " & _
                                                   "custom aspect ratio will be based on the current resolution the game is set to run " & _
                                                   "in." & Environment.NewLine & Environment.NewLine & _
                                                "Step 5: Run the game and check if the fixes worked. Keep in mind that the game will always start in 800x600, " & _
                                                   "but as soon as you load your profile the game will automatically switch to the " & _
                                                   "resolution you chose in this tool." & Environment.NewLine & Environment.NewLine & Environment.NewLine & _
                                                "PS: This FOV/Aspect Ratio fixes have been tested with the latest Steam and GOG versions of the game. " & _
                                                   "These fixes might work with an updated retail exe (version 1.0.1), " & _
                                                   "but this has not been tested." & Environment.NewLine & Environment.NewLine & _
                                                "PPS: The tool creates a backup of the settings file and game executable before patching!" & Environment.NewLine & Environment.NewLine & _
                                                "PPPS: If patching seems to fail, simply replace the settings file and/or executable with the backups, and try again."

    ' --------------- ABOUT FILE --------------- '

    Public Shared ReadOnly AboutText As String = Form_Title & Environment.NewLine & Environment.NewLine & _
                                                 "Version: " & Version & Environment.NewLine & Environment.NewLine & _
                                                 "Created by Jan 'Kestrel' Doorn" & Environment.NewLine & Environment.NewLine & _
                                                 "Special thanks to:" & Environment.NewLine & _
                                                 "* Ivo Marten for helping with finding out where the game stores the FOV and aspect ratio values" & Environment.NewLine & _
                                                 "* PepperMint for his help with testing the fixes" & Environment.NewLine & _
                                                 "* Rebellion for creating a fun, oldskool shooter based on the amazing '2000 AD' comic series"

#End Region

End Class
