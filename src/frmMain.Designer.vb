<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lblCustomRes_Title_SelectFile = New System.Windows.Forms.Label()
        Me.lblCustomRes_Title_NewRes = New System.Windows.Forms.Label()
        Me.lblCustomRes_Title_CurrentRes = New System.Windows.Forms.Label()
        Me.txtCustomRes_WantedResolution_Horizontal = New System.Windows.Forms.TextBox()
        Me.txtCustomRes_WantedResolution_Vertical = New System.Windows.Forms.TextBox()
        Me.lblCustomRes_X = New System.Windows.Forms.Label()
        Me.btnCustomRes_Apply = New System.Windows.Forms.Button()
        Me.sfdChooseProfile = New System.Windows.Forms.SaveFileDialog()
        Me.btnCustomRes_ChooseSettingsFile = New System.Windows.Forms.Button()
        Me.txtCustomRes_SettingsFile = New System.Windows.Forms.TextBox()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gbCustomResolution = New System.Windows.Forms.GroupBox()
        Me.lblCustomRes_CurrentResolution = New System.Windows.Forms.Label()
        Me.gbCustomFovAr = New System.Windows.Forms.GroupBox()
        Me.lblCustomFovAr_CurrentAspectRatio = New System.Windows.Forms.Label()
        Me.lblCustomFovAr_Title_NewAspecRatio = New System.Windows.Forms.Label()
        Me.lblCustomFovAr_Title_CurrentAspectRatio = New System.Windows.Forms.Label()
        Me.lblCustomFovAr_Title_PatchAspectRatio = New System.Windows.Forms.Label()
        Me.btnCustomFovAr_Apply_Ar = New System.Windows.Forms.Button()
        Me.lblCustomFovAr_CurrentFov = New System.Windows.Forms.Label()
        Me.lblCustomFovAr_Title_NewFov = New System.Windows.Forms.Label()
        Me.lblCustomFovAr_Title_SelectFile = New System.Windows.Forms.Label()
        Me.lblCustomFovAr_Title_CurrentFov = New System.Windows.Forms.Label()
        Me.btnCustomFovAr_ChooseExeFile = New System.Windows.Forms.Button()
        Me.lblCustomFovAr_Title_PatchFov = New System.Windows.Forms.Label()
        Me.txtCustomFovAr_ExeFile = New System.Windows.Forms.TextBox()
        Me.txtCustomFovAr_WantedFov = New System.Windows.Forms.TextBox()
        Me.btnCustomFovAr_Apply_Fov = New System.Windows.Forms.Button()
        Me.sfdChooseExe = New System.Windows.Forms.SaveFileDialog()
        Me.btnAbout = New System.Windows.Forms.Button()
        Me.gbCustomResolution.SuspendLayout()
        Me.gbCustomFovAr.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCustomRes_Title_SelectFile
        '
        Me.lblCustomRes_Title_SelectFile.AutoSize = True
        Me.lblCustomRes_Title_SelectFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomRes_Title_SelectFile.Location = New System.Drawing.Point(16, 29)
        Me.lblCustomRes_Title_SelectFile.Name = "lblCustomRes_Title_SelectFile"
        Me.lblCustomRes_Title_SelectFile.Size = New System.Drawing.Size(193, 13)
        Me.lblCustomRes_Title_SelectFile.TabIndex = 1
        Me.lblCustomRes_Title_SelectFile.Text = "Select your Dredd vs Death settings file"
        '
        'lblCustomRes_Title_NewRes
        '
        Me.lblCustomRes_Title_NewRes.AutoSize = True
        Me.lblCustomRes_Title_NewRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomRes_Title_NewRes.Location = New System.Drawing.Point(16, 106)
        Me.lblCustomRes_Title_NewRes.Name = "lblCustomRes_Title_NewRes"
        Me.lblCustomRes_Title_NewRes.Size = New System.Drawing.Size(80, 13)
        Me.lblCustomRes_Title_NewRes.TabIndex = 3
        Me.lblCustomRes_Title_NewRes.Text = "New resolution:"
        '
        'lblCustomRes_Title_CurrentRes
        '
        Me.lblCustomRes_Title_CurrentRes.AutoSize = True
        Me.lblCustomRes_Title_CurrentRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomRes_Title_CurrentRes.Location = New System.Drawing.Point(16, 83)
        Me.lblCustomRes_Title_CurrentRes.Name = "lblCustomRes_Title_CurrentRes"
        Me.lblCustomRes_Title_CurrentRes.Size = New System.Drawing.Size(92, 13)
        Me.lblCustomRes_Title_CurrentRes.TabIndex = 4
        Me.lblCustomRes_Title_CurrentRes.Text = "Current resolution:"
        '
        'txtCustomRes_WantedResolution_Horizontal
        '
        Me.txtCustomRes_WantedResolution_Horizontal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomRes_WantedResolution_Horizontal.Location = New System.Drawing.Point(111, 103)
        Me.txtCustomRes_WantedResolution_Horizontal.Name = "txtCustomRes_WantedResolution_Horizontal"
        Me.txtCustomRes_WantedResolution_Horizontal.Size = New System.Drawing.Size(50, 20)
        Me.txtCustomRes_WantedResolution_Horizontal.TabIndex = 2
        Me.txtCustomRes_WantedResolution_Horizontal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCustomRes_WantedResolution_Vertical
        '
        Me.txtCustomRes_WantedResolution_Vertical.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomRes_WantedResolution_Vertical.Location = New System.Drawing.Point(185, 103)
        Me.txtCustomRes_WantedResolution_Vertical.Name = "txtCustomRes_WantedResolution_Vertical"
        Me.txtCustomRes_WantedResolution_Vertical.Size = New System.Drawing.Size(50, 20)
        Me.txtCustomRes_WantedResolution_Vertical.TabIndex = 3
        Me.txtCustomRes_WantedResolution_Vertical.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCustomRes_X
        '
        Me.lblCustomRes_X.AutoSize = True
        Me.lblCustomRes_X.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomRes_X.Location = New System.Drawing.Point(167, 106)
        Me.lblCustomRes_X.Name = "lblCustomRes_X"
        Me.lblCustomRes_X.Size = New System.Drawing.Size(12, 13)
        Me.lblCustomRes_X.TabIndex = 6
        Me.lblCustomRes_X.Text = "x"
        '
        'btnCustomRes_Apply
        '
        Me.btnCustomRes_Apply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustomRes_Apply.Location = New System.Drawing.Point(275, 89)
        Me.btnCustomRes_Apply.Name = "btnCustomRes_Apply"
        Me.btnCustomRes_Apply.Size = New System.Drawing.Size(174, 34)
        Me.btnCustomRes_Apply.TabIndex = 4
        Me.btnCustomRes_Apply.Text = "Enable custom resolution"
        Me.btnCustomRes_Apply.UseVisualStyleBackColor = True
        '
        'sfdChooseProfile
        '
        Me.sfdChooseProfile.CheckFileExists = True
        Me.sfdChooseProfile.FileName = "save0.dsg"
        Me.sfdChooseProfile.OverwritePrompt = False
        '
        'btnCustomRes_ChooseSettingsFile
        '
        Me.btnCustomRes_ChooseSettingsFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustomRes_ChooseSettingsFile.Location = New System.Drawing.Point(424, 49)
        Me.btnCustomRes_ChooseSettingsFile.Name = "btnCustomRes_ChooseSettingsFile"
        Me.btnCustomRes_ChooseSettingsFile.Size = New System.Drawing.Size(25, 21)
        Me.btnCustomRes_ChooseSettingsFile.TabIndex = 1
        Me.btnCustomRes_ChooseSettingsFile.Text = "..."
        Me.btnCustomRes_ChooseSettingsFile.UseVisualStyleBackColor = True
        '
        'txtCustomRes_SettingsFile
        '
        Me.txtCustomRes_SettingsFile.BackColor = System.Drawing.Color.White
        Me.txtCustomRes_SettingsFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomRes_SettingsFile.Location = New System.Drawing.Point(19, 50)
        Me.txtCustomRes_SettingsFile.MaxLength = 1000
        Me.txtCustomRes_SettingsFile.Name = "txtCustomRes_SettingsFile"
        Me.txtCustomRes_SettingsFile.ReadOnly = True
        Me.txtCustomRes_SettingsFile.Size = New System.Drawing.Size(399, 20)
        Me.txtCustomRes_SettingsFile.TabIndex = 0
        Me.txtCustomRes_SettingsFile.TabStop = False
        '
        'lblCopyright
        '
        Me.lblCopyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.Location = New System.Drawing.Point(12, 409)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(259, 18)
        Me.lblCopyright.TabIndex = 70
        Me.lblCopyright.Text = "Created by Tom 'BelvoDex' Lormera (2015)"
        '
        'btnHelp
        '
        Me.btnHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.Location = New System.Drawing.Point(371, 402)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(50, 25)
        Me.btnHelp.TabIndex = 2
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'gbCustomResolution
        '
        Me.gbCustomResolution.Controls.Add(Me.lblCustomRes_CurrentResolution)
        Me.gbCustomResolution.Controls.Add(Me.lblCustomRes_Title_SelectFile)
        Me.gbCustomResolution.Controls.Add(Me.lblCustomRes_Title_NewRes)
        Me.gbCustomResolution.Controls.Add(Me.btnCustomRes_ChooseSettingsFile)
        Me.gbCustomResolution.Controls.Add(Me.lblCustomRes_Title_CurrentRes)
        Me.gbCustomResolution.Controls.Add(Me.txtCustomRes_SettingsFile)
        Me.gbCustomResolution.Controls.Add(Me.txtCustomRes_WantedResolution_Horizontal)
        Me.gbCustomResolution.Controls.Add(Me.btnCustomRes_Apply)
        Me.gbCustomResolution.Controls.Add(Me.txtCustomRes_WantedResolution_Vertical)
        Me.gbCustomResolution.Controls.Add(Me.lblCustomRes_X)
        Me.gbCustomResolution.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCustomResolution.Location = New System.Drawing.Point(12, 12)
        Me.gbCustomResolution.Name = "gbCustomResolution"
        Me.gbCustomResolution.Size = New System.Drawing.Size(465, 137)
        Me.gbCustomResolution.TabIndex = 0
        Me.gbCustomResolution.TabStop = False
        Me.gbCustomResolution.Text = "Custom Resolution"
        '
        'lblCustomRes_CurrentResolution
        '
        Me.lblCustomRes_CurrentResolution.AutoSize = True
        Me.lblCustomRes_CurrentResolution.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomRes_CurrentResolution.Location = New System.Drawing.Point(111, 83)
        Me.lblCustomRes_CurrentResolution.Name = "lblCustomRes_CurrentResolution"
        Me.lblCustomRes_CurrentResolution.Size = New System.Drawing.Size(19, 13)
        Me.lblCustomRes_CurrentResolution.TabIndex = 8
        Me.lblCustomRes_CurrentResolution.Text = "..."
        '
        'gbCustomFovAr
        '
        Me.gbCustomFovAr.Controls.Add(Me.lblCustomFovAr_CurrentAspectRatio)
        Me.gbCustomFovAr.Controls.Add(Me.lblCustomFovAr_Title_NewAspecRatio)
        Me.gbCustomFovAr.Controls.Add(Me.lblCustomFovAr_Title_CurrentAspectRatio)
        Me.gbCustomFovAr.Controls.Add(Me.lblCustomFovAr_Title_PatchAspectRatio)
        Me.gbCustomFovAr.Controls.Add(Me.btnCustomFovAr_Apply_Ar)
        Me.gbCustomFovAr.Controls.Add(Me.lblCustomFovAr_CurrentFov)
        Me.gbCustomFovAr.Controls.Add(Me.lblCustomFovAr_Title_NewFov)
        Me.gbCustomFovAr.Controls.Add(Me.lblCustomFovAr_Title_SelectFile)
        Me.gbCustomFovAr.Controls.Add(Me.lblCustomFovAr_Title_CurrentFov)
        Me.gbCustomFovAr.Controls.Add(Me.btnCustomFovAr_ChooseExeFile)
        Me.gbCustomFovAr.Controls.Add(Me.lblCustomFovAr_Title_PatchFov)
        Me.gbCustomFovAr.Controls.Add(Me.txtCustomFovAr_ExeFile)
        Me.gbCustomFovAr.Controls.Add(Me.txtCustomFovAr_WantedFov)
        Me.gbCustomFovAr.Controls.Add(Me.btnCustomFovAr_Apply_Fov)
        Me.gbCustomFovAr.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCustomFovAr.Location = New System.Drawing.Point(12, 155)
        Me.gbCustomFovAr.Name = "gbCustomFovAr"
        Me.gbCustomFovAr.Size = New System.Drawing.Size(465, 241)
        Me.gbCustomFovAr.TabIndex = 1
        Me.gbCustomFovAr.TabStop = False
        Me.gbCustomFovAr.Text = "Custom FOV / Aspect Ratio"
        '
        'lblCustomFovAr_CurrentAspectRatio
        '
        Me.lblCustomFovAr_CurrentAspectRatio.AutoSize = True
        Me.lblCustomFovAr_CurrentAspectRatio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomFovAr_CurrentAspectRatio.Location = New System.Drawing.Point(124, 187)
        Me.lblCustomFovAr_CurrentAspectRatio.Name = "lblCustomFovAr_CurrentAspectRatio"
        Me.lblCustomFovAr_CurrentAspectRatio.Size = New System.Drawing.Size(19, 13)
        Me.lblCustomFovAr_CurrentAspectRatio.TabIndex = 12
        Me.lblCustomFovAr_CurrentAspectRatio.Text = "..."
        '
        'lblCustomFovAr_Title_NewAspecRatio
        '
        Me.lblCustomFovAr_Title_NewAspecRatio.AutoSize = True
        Me.lblCustomFovAr_Title_NewAspecRatio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomFovAr_Title_NewAspecRatio.Location = New System.Drawing.Point(16, 210)
        Me.lblCustomFovAr_Title_NewAspecRatio.Name = "lblCustomFovAr_Title_NewAspecRatio"
        Me.lblCustomFovAr_Title_NewAspecRatio.Size = New System.Drawing.Size(250, 13)
        Me.lblCustomFovAr_Title_NewAspecRatio.TabIndex = 11
        Me.lblCustomFovAr_Title_NewAspecRatio.Text = "New aspect ratio will be based on current resolution"
        '
        'lblCustomFovAr_Title_CurrentAspectRatio
        '
        Me.lblCustomFovAr_Title_CurrentAspectRatio.AutoSize = True
        Me.lblCustomFovAr_Title_CurrentAspectRatio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomFovAr_Title_CurrentAspectRatio.Location = New System.Drawing.Point(16, 187)
        Me.lblCustomFovAr_Title_CurrentAspectRatio.Name = "lblCustomFovAr_Title_CurrentAspectRatio"
        Me.lblCustomFovAr_Title_CurrentAspectRatio.Size = New System.Drawing.Size(102, 13)
        Me.lblCustomFovAr_Title_CurrentAspectRatio.TabIndex = 8
        Me.lblCustomFovAr_Title_CurrentAspectRatio.Text = "Current aspect ratio:"
        '
        'lblCustomFovAr_Title_PatchAspectRatio
        '
        Me.lblCustomFovAr_Title_PatchAspectRatio.AutoSize = True
        Me.lblCustomFovAr_Title_PatchAspectRatio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomFovAr_Title_PatchAspectRatio.Location = New System.Drawing.Point(16, 164)
        Me.lblCustomFovAr_Title_PatchAspectRatio.Name = "lblCustomFovAr_Title_PatchAspectRatio"
        Me.lblCustomFovAr_Title_PatchAspectRatio.Size = New System.Drawing.Size(126, 13)
        Me.lblCustomFovAr_Title_PatchAspectRatio.TabIndex = 9
        Me.lblCustomFovAr_Title_PatchAspectRatio.Text = "2. Patch aspect ratio"
        '
        'btnCustomFovAr_Apply_Ar
        '
        Me.btnCustomFovAr_Apply_Ar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustomFovAr_Apply_Ar.Location = New System.Drawing.Point(275, 193)
        Me.btnCustomFovAr_Apply_Ar.Name = "btnCustomFovAr_Apply_Ar"
        Me.btnCustomFovAr_Apply_Ar.Size = New System.Drawing.Size(174, 34)
        Me.btnCustomFovAr_Apply_Ar.TabIndex = 4
        Me.btnCustomFovAr_Apply_Ar.Text = "Enable custom aspect ratio"
        Me.btnCustomFovAr_Apply_Ar.UseVisualStyleBackColor = True
        '
        'lblCustomFovAr_CurrentFov
        '
        Me.lblCustomFovAr_CurrentFov.AutoSize = True
        Me.lblCustomFovAr_CurrentFov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomFovAr_CurrentFov.Location = New System.Drawing.Point(124, 106)
        Me.lblCustomFovAr_CurrentFov.Name = "lblCustomFovAr_CurrentFov"
        Me.lblCustomFovAr_CurrentFov.Size = New System.Drawing.Size(19, 13)
        Me.lblCustomFovAr_CurrentFov.TabIndex = 7
        Me.lblCustomFovAr_CurrentFov.Text = "..."
        '
        'lblCustomFovAr_Title_NewFov
        '
        Me.lblCustomFovAr_Title_NewFov.AutoSize = True
        Me.lblCustomFovAr_Title_NewFov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomFovAr_Title_NewFov.Location = New System.Drawing.Point(16, 129)
        Me.lblCustomFovAr_Title_NewFov.Name = "lblCustomFovAr_Title_NewFov"
        Me.lblCustomFovAr_Title_NewFov.Size = New System.Drawing.Size(56, 13)
        Me.lblCustomFovAr_Title_NewFov.TabIndex = 6
        Me.lblCustomFovAr_Title_NewFov.Text = "New FOV:"
        '
        'lblCustomFovAr_Title_SelectFile
        '
        Me.lblCustomFovAr_Title_SelectFile.AutoSize = True
        Me.lblCustomFovAr_Title_SelectFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomFovAr_Title_SelectFile.Location = New System.Drawing.Point(16, 29)
        Me.lblCustomFovAr_Title_SelectFile.Name = "lblCustomFovAr_Title_SelectFile"
        Me.lblCustomFovAr_Title_SelectFile.Size = New System.Drawing.Size(385, 13)
        Me.lblCustomFovAr_Title_SelectFile.TabIndex = 1
        Me.lblCustomFovAr_Title_SelectFile.Text = "Select your Dredd vs Death exe file (tested with latest Steam and GOG versions)"
        '
        'lblCustomFovAr_Title_CurrentFov
        '
        Me.lblCustomFovAr_Title_CurrentFov.AutoSize = True
        Me.lblCustomFovAr_Title_CurrentFov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomFovAr_Title_CurrentFov.Location = New System.Drawing.Point(16, 106)
        Me.lblCustomFovAr_Title_CurrentFov.Name = "lblCustomFovAr_Title_CurrentFov"
        Me.lblCustomFovAr_Title_CurrentFov.Size = New System.Drawing.Size(68, 13)
        Me.lblCustomFovAr_Title_CurrentFov.TabIndex = 3
        Me.lblCustomFovAr_Title_CurrentFov.Text = "Current FOV:"
        '
        'btnCustomFovAr_ChooseExeFile
        '
        Me.btnCustomFovAr_ChooseExeFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustomFovAr_ChooseExeFile.Location = New System.Drawing.Point(424, 49)
        Me.btnCustomFovAr_ChooseExeFile.Name = "btnCustomFovAr_ChooseExeFile"
        Me.btnCustomFovAr_ChooseExeFile.Size = New System.Drawing.Size(25, 21)
        Me.btnCustomFovAr_ChooseExeFile.TabIndex = 1
        Me.btnCustomFovAr_ChooseExeFile.Text = "..."
        Me.btnCustomFovAr_ChooseExeFile.UseVisualStyleBackColor = True
        '
        'lblCustomFovAr_Title_PatchFov
        '
        Me.lblCustomFovAr_Title_PatchFov.AutoSize = True
        Me.lblCustomFovAr_Title_PatchFov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomFovAr_Title_PatchFov.Location = New System.Drawing.Point(16, 83)
        Me.lblCustomFovAr_Title_PatchFov.Name = "lblCustomFovAr_Title_PatchFov"
        Me.lblCustomFovAr_Title_PatchFov.Size = New System.Drawing.Size(83, 13)
        Me.lblCustomFovAr_Title_PatchFov.TabIndex = 4
        Me.lblCustomFovAr_Title_PatchFov.Text = "1. Patch FOV"
        '
        'txtCustomFovAr_ExeFile
        '
        Me.txtCustomFovAr_ExeFile.BackColor = System.Drawing.Color.White
        Me.txtCustomFovAr_ExeFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomFovAr_ExeFile.Location = New System.Drawing.Point(19, 50)
        Me.txtCustomFovAr_ExeFile.MaxLength = 1000
        Me.txtCustomFovAr_ExeFile.Name = "txtCustomFovAr_ExeFile"
        Me.txtCustomFovAr_ExeFile.ReadOnly = True
        Me.txtCustomFovAr_ExeFile.Size = New System.Drawing.Size(399, 20)
        Me.txtCustomFovAr_ExeFile.TabIndex = 0
        Me.txtCustomFovAr_ExeFile.TabStop = False
        '
        'txtCustomFovAr_WantedFov
        '
        Me.txtCustomFovAr_WantedFov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomFovAr_WantedFov.Location = New System.Drawing.Point(124, 126)
        Me.txtCustomFovAr_WantedFov.Name = "txtCustomFovAr_WantedFov"
        Me.txtCustomFovAr_WantedFov.Size = New System.Drawing.Size(50, 20)
        Me.txtCustomFovAr_WantedFov.TabIndex = 2
        Me.txtCustomFovAr_WantedFov.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnCustomFovAr_Apply_Fov
        '
        Me.btnCustomFovAr_Apply_Fov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustomFovAr_Apply_Fov.Location = New System.Drawing.Point(275, 112)
        Me.btnCustomFovAr_Apply_Fov.Name = "btnCustomFovAr_Apply_Fov"
        Me.btnCustomFovAr_Apply_Fov.Size = New System.Drawing.Size(174, 34)
        Me.btnCustomFovAr_Apply_Fov.TabIndex = 3
        Me.btnCustomFovAr_Apply_Fov.Text = "Enable custom FOV"
        Me.btnCustomFovAr_Apply_Fov.UseVisualStyleBackColor = True
        '
        'sfdChooseExe
        '
        Me.sfdChooseExe.CheckFileExists = True
        Me.sfdChooseExe.FileName = "Dredd.exe"
        Me.sfdChooseExe.OverwritePrompt = False
        '
        'btnAbout
        '
        Me.btnAbout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbout.Location = New System.Drawing.Point(427, 402)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(50, 25)
        Me.btnAbout.TabIndex = 3
        Me.btnAbout.Text = "About"
        Me.btnAbout.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(489, 434)
        Me.Controls.Add(Me.btnAbout)
        Me.Controls.Add(Me.gbCustomFovAr)
        Me.Controls.Add(Me.gbCustomResolution)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.lblCopyright)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dredd Vs Death Custom Resolution Tool"
        Me.gbCustomResolution.ResumeLayout(False)
        Me.gbCustomResolution.PerformLayout()
        Me.gbCustomFovAr.ResumeLayout(False)
        Me.gbCustomFovAr.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents btnCustomFovAr_Apply_Ar As System.Windows.Forms.Button
    Friend lblCustomFovAr_Title_PatchAspectRatio As System.Windows.Forms.Label
    Friend lblCustomFovAr_Title_CurrentAspectRatio As System.Windows.Forms.Label
    Friend lblCustomFovAr_Title_NewAspecRatio As System.Windows.Forms.Label
    Friend lblCustomFovAr_CurrentAspectRatio As System.Windows.Forms.Label
    Friend lblCustomRes_CurrentResolution As System.Windows.Forms.Label
    Friend lblCustomFovAr_Title_NewFov As System.Windows.Forms.Label
    Friend lblCustomFovAr_CurrentFov As System.Windows.Forms.Label
    Friend sfdChooseExe As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnCustomFovAr_Apply_Fov As System.Windows.Forms.Button
    Friend WithEvents txtCustomFovAr_WantedFov As System.Windows.Forms.TextBox
    Friend txtCustomFovAr_ExeFile As System.Windows.Forms.TextBox
    Friend lblCustomFovAr_Title_PatchFov As System.Windows.Forms.Label
    Friend WithEvents btnCustomFovAr_ChooseExeFile As System.Windows.Forms.Button
    Friend lblCustomFovAr_Title_CurrentFov As System.Windows.Forms.Label
    Friend lblCustomFovAr_Title_SelectFile As System.Windows.Forms.Label
    Private gbCustomFovAr As System.Windows.Forms.GroupBox
    Private gbCustomResolution As System.Windows.Forms.GroupBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents lblCustomRes_Title_SelectFile As System.Windows.Forms.Label
    Friend WithEvents lblCustomRes_Title_NewRes As System.Windows.Forms.Label
    Friend WithEvents lblCustomRes_Title_CurrentRes As System.Windows.Forms.Label
    Friend WithEvents txtCustomRes_WantedResolution_Horizontal As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomRes_WantedResolution_Vertical As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomRes_X As System.Windows.Forms.Label
    Friend WithEvents btnCustomRes_Apply As System.Windows.Forms.Button
    Friend WithEvents sfdChooseProfile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnCustomRes_ChooseSettingsFile As System.Windows.Forms.Button
    Friend WithEvents txtCustomRes_SettingsFile As System.Windows.Forms.TextBox
    Friend WithEvents lblCopyright As System.Windows.Forms.Label

End Class
