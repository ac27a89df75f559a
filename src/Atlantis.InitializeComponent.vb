Partial Public Class Atlantis
    Inherits System.Windows.Forms.Form

    'NOTE : The following procedure is required by the VB .NET Form Designer
    'It can be modified using the VB .NET Form Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Atlantis))
        Me.startAtlantis = New System.Windows.Forms.Button()
        Me.Install = New System.Windows.Forms.Button()
        Me.Change = New System.Windows.Forms.Button()
        Me.gamedirAtl = New System.Windows.Forms.Label()
        Me.Disclamer = New System.Windows.Forms.Button()
        Me.Played0 = New System.Windows.Forms.RadioButton()
        Me.Played1 = New System.Windows.Forms.RadioButton()
        Me.MuriaMusic = New System.Windows.Forms.CheckBox()
        Me.credits1 = New System.Windows.Forms.Label()
        Me.credits3 = New System.Windows.Forms.Label()
        Me.credits2 = New System.Windows.Forms.Label()
        Me.ProgressText = New System.Windows.Forms.Label()
        Me.VisitMode = New System.Windows.Forms.CheckBox()
        Me.UpdaterVersion = New System.Windows.Forms.Label()
        Me.GogInfo = New System.Windows.Forms.Label()
        Me.VersionTitle = New System.Windows.Forms.Label()
        Me.DeleteSaves = New System.Windows.Forms.Button()
        Me.Warning = New System.Windows.Forms.Label()
        Me.LicenseCheck = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LanguageCheck = New System.Windows.Forms.Label()
        Me.LanguageLabel = New System.Windows.Forms.Label()
        Me.LanguageSelected = New System.Windows.Forms.ComboBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.ExplainLabel1 = New System.Windows.Forms.Label()
        Me.ExplainLabel2 = New System.Windows.Forms.Label()
        Me.ExplainLabel3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'startAtlantis
        '
        Me.startAtlantis.AutoEllipsis = True
        Me.startAtlantis.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.startAtlantis.Enabled = False
        Me.startAtlantis.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.startAtlantis.Location = New System.Drawing.Point(336, 462)
        Me.startAtlantis.Name = "startAtlantis"
        Me.startAtlantis.Size = New System.Drawing.Size(314, 42)
        Me.startAtlantis.TabIndex = 0
        Me.startAtlantis.Text = "Start the game"
        Me.startAtlantis.UseVisualStyleBackColor = True
        '
        'Install
        '
        Me.Install.AutoEllipsis = True
        Me.Install.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Install.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Install.ForeColor = System.Drawing.Color.Black
        Me.Install.Location = New System.Drawing.Point(336, 351)
        Me.Install.Name = "Install"
        Me.Install.Size = New System.Drawing.Size(314, 49)
        Me.Install.TabIndex = 1
        Me.Install.Text = "Update to Extended's Cut Edition"
        Me.Install.UseVisualStyleBackColor = True
        '
        'Change
        '
        Me.Change.AutoSize = True
        Me.Change.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Change.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Change.Location = New System.Drawing.Point(578, 239)
        Me.Change.Name = "Change"
        Me.Change.Size = New System.Drawing.Size(81, 30)
        Me.Change.TabIndex = 2
        Me.Change.Text = "Change"
        Me.Change.UseVisualStyleBackColor = True
        '
        'gamedirAtl
        '
        Me.gamedirAtl.AutoEllipsis = True
        Me.gamedirAtl.AutoSize = True
        Me.gamedirAtl.BackColor = System.Drawing.Color.Transparent
        Me.gamedirAtl.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gamedirAtl.ForeColor = System.Drawing.Color.White
        Me.gamedirAtl.Location = New System.Drawing.Point(286, 197)
        Me.gamedirAtl.MaximumSize = New System.Drawing.Size(360, 20)
        Me.gamedirAtl.Name = "gamedirAtl"
        Me.gamedirAtl.Size = New System.Drawing.Size(358, 20)
        Me.gamedirAtl.TabIndex = 3
        Me.gamedirAtl.Text = "C:\Program Files (x86)\GOG Galaxy\Games\Atlantis - The Lost Tales\"
        '
        'Disclamer
        '
        Me.Disclamer.AutoEllipsis = True
        Me.Disclamer.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Disclamer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Disclamer.Location = New System.Drawing.Point(12, 12)
        Me.Disclamer.Name = "Disclamer"
        Me.Disclamer.Size = New System.Drawing.Size(104, 44)
        Me.Disclamer.TabIndex = 4
        Me.Disclamer.Text = "DISCLAMER"
        Me.Disclamer.UseVisualStyleBackColor = True
        '
        'Played0
        '
        Me.Played0.AutoSize = True
        Me.Played0.BackColor = System.Drawing.Color.Transparent
        Me.Played0.Checked = True
        Me.Played0.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Played0.ForeColor = System.Drawing.Color.White
        Me.Played0.Location = New System.Drawing.Point(290, 227)
        Me.Played0.Name = "Played0"
        Me.Played0.Size = New System.Drawing.Size(233, 20)
        Me.Played0.TabIndex = 5
        Me.Played0.TabStop = True
        Me.Played0.Text = "I never played Atlantis The Lost Tales before"
        Me.Played0.UseVisualStyleBackColor = False
        '
        'Played1
        '
        Me.Played1.AutoSize = True
        Me.Played1.BackColor = System.Drawing.Color.Transparent
        Me.Played1.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Played1.ForeColor = System.Drawing.Color.White
        Me.Played1.Location = New System.Drawing.Point(290, 255)
        Me.Played1.Name = "Played1"
        Me.Played1.Size = New System.Drawing.Size(195, 20)
        Me.Played1.TabIndex = 6
        Me.Played1.Text = "I played a lot Atlantis The Lost Tales"
        Me.Played1.UseVisualStyleBackColor = False
        '
        'MuriaMusic
        '
        Me.MuriaMusic.AutoSize = True
        Me.MuriaMusic.BackColor = System.Drawing.Color.Transparent
        Me.MuriaMusic.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MuriaMusic.ForeColor = System.Drawing.Color.White
        Me.MuriaMusic.Location = New System.Drawing.Point(520, 285)
        Me.MuriaMusic.Name = "MuriaMusic"
        Me.MuriaMusic.Size = New System.Drawing.Size(137, 20)
        Me.MuriaMusic.TabIndex = 7
        Me.MuriaMusic.Text = "Include Muria's music ?"
        Me.MuriaMusic.UseVisualStyleBackColor = False
        '
        'credits1
        '
        Me.credits1.AutoEllipsis = True
        Me.credits1.AutoSize = True
        Me.credits1.BackColor = System.Drawing.Color.Transparent
        Me.credits1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.credits1.ForeColor = System.Drawing.Color.White
        Me.credits1.Location = New System.Drawing.Point(324, 508)
        Me.credits1.Name = "credits1"
        Me.credits1.Size = New System.Drawing.Size(93, 16)
        Me.credits1.TabIndex = 8
        Me.credits1.Text = "Special thanks :"
        '
        'credits3
        '
        Me.credits3.AutoEllipsis = True
        Me.credits3.AutoSize = True
        Me.credits3.BackColor = System.Drawing.Color.Transparent
        Me.credits3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.credits3.ForeColor = System.Drawing.Color.White
        Me.credits3.Location = New System.Drawing.Point(324, 526)
        Me.credits3.Name = "credits3"
        Me.credits3.Size = New System.Drawing.Size(214, 16)
        Me.credits3.TabIndex = 9
        Me.credits3.Text = "Mark R. - Testings/Trailer/Suggestions"
        '
        'credits2
        '
        Me.credits2.AutoEllipsis = True
        Me.credits2.AutoSize = True
        Me.credits2.BackColor = System.Drawing.Color.Transparent
        Me.credits2.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.credits2.ForeColor = System.Drawing.Color.White
        Me.credits2.Location = New System.Drawing.Point(423, 508)
        Me.credits2.Name = "credits2"
        Me.credits2.Size = New System.Drawing.Size(135, 16)
        Me.credits2.TabIndex = 10
        Me.credits2.Text = "Peter K. - APC Encoder"
        '
        'ProgressText
        '
        Me.ProgressText.AutoEllipsis = True
        Me.ProgressText.AutoSize = True
        Me.ProgressText.BackColor = System.Drawing.Color.Transparent
        Me.ProgressText.Font = New System.Drawing.Font("Arial Narrow", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressText.ForeColor = System.Drawing.Color.White
        Me.ProgressText.Location = New System.Drawing.Point(20, 462)
        Me.ProgressText.Name = "ProgressText"
        Me.ProgressText.Size = New System.Drawing.Size(238, 33)
        Me.ProgressText.TabIndex = 12
        Me.ProgressText.Text = "Waiting a task... 0%"
        Me.ProgressText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VisitMode
        '
        Me.VisitMode.AutoSize = True
        Me.VisitMode.BackColor = System.Drawing.Color.Transparent
        Me.VisitMode.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisitMode.ForeColor = System.Drawing.Color.White
        Me.VisitMode.Location = New System.Drawing.Point(290, 285)
        Me.VisitMode.Name = "VisitMode"
        Me.VisitMode.Size = New System.Drawing.Size(122, 20)
        Me.VisitMode.TabIndex = 14
        Me.VisitMode.Text = "Include Visit Mode ?"
        Me.VisitMode.UseVisualStyleBackColor = False
        '
        'UpdaterVersion
        '
        Me.UpdaterVersion.AutoEllipsis = True
        Me.UpdaterVersion.AutoSize = True
        Me.UpdaterVersion.BackColor = System.Drawing.Color.Transparent
        Me.UpdaterVersion.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdaterVersion.ForeColor = System.Drawing.Color.White
        Me.UpdaterVersion.Location = New System.Drawing.Point(89, 524)
        Me.UpdaterVersion.Name = "UpdaterVersion"
        Me.UpdaterVersion.Size = New System.Drawing.Size(130, 16)
        Me.UpdaterVersion.TabIndex = 15
        Me.UpdaterVersion.Text = "V1.2.1 (November 2019)"
        '
        'GogInfo
        '
        Me.GogInfo.AutoEllipsis = True
        Me.GogInfo.AutoSize = True
        Me.GogInfo.BackColor = System.Drawing.Color.Transparent
        Me.GogInfo.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GogInfo.ForeColor = System.Drawing.Color.Red
        Me.GogInfo.Location = New System.Drawing.Point(4, 504)
        Me.GogInfo.Name = "GogInfo"
        Me.GogInfo.Size = New System.Drawing.Size(113, 15)
        Me.GogInfo.TabIndex = 16
        Me.GogInfo.Text = "GOG Unofficial Release"
        '
        'VersionTitle
        '
        Me.VersionTitle.AutoEllipsis = True
        Me.VersionTitle.AutoSize = True
        Me.VersionTitle.BackColor = System.Drawing.Color.Transparent
        Me.VersionTitle.Font = New System.Drawing.Font("Arial Narrow", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersionTitle.ForeColor = System.Drawing.Color.White
        Me.VersionTitle.Location = New System.Drawing.Point(119, 504)
        Me.VersionTitle.Name = "VersionTitle"
        Me.VersionTitle.Size = New System.Drawing.Size(180, 15)
        Me.VersionTitle.TabIndex = 17
        Me.VersionTitle.Text = "(PUBLIC VERSION - ANY LANGUAGE)"
        '
        'DeleteSaves
        '
        Me.DeleteSaves.AutoEllipsis = True
        Me.DeleteSaves.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DeleteSaves.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteSaves.Location = New System.Drawing.Point(7, 158)
        Me.DeleteSaves.Name = "DeleteSaves"
        Me.DeleteSaves.Size = New System.Drawing.Size(255, 27)
        Me.DeleteSaves.TabIndex = 18
        Me.DeleteSaves.Text = "Delete all save files"
        Me.DeleteSaves.UseVisualStyleBackColor = True
        '
        'Warning
        '
        Me.Warning.AutoEllipsis = True
        Me.Warning.AutoSize = True
        Me.Warning.BackColor = System.Drawing.Color.Transparent
        Me.Warning.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Warning.ForeColor = System.Drawing.Color.Aqua
        Me.Warning.Location = New System.Drawing.Point(4, 66)
        Me.Warning.Name = "Warning"
        Me.Warning.Size = New System.Drawing.Size(276, 80)
        Me.Warning.TabIndex = 19
        Me.Warning.Text = "Warning: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This new version is not backward compatible," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
    "with older save files made with the original version." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
    "Please delete all your save files," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "before ru" &
    "nning the game once it's patched !"
        '
        'LicenseCheck
        '
        Me.LicenseCheck.AutoEllipsis = True
        Me.LicenseCheck.AutoSize = True
        Me.LicenseCheck.BackColor = System.Drawing.Color.Transparent
        Me.LicenseCheck.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LicenseCheck.ForeColor = System.Drawing.Color.SkyBlue
        Me.LicenseCheck.Location = New System.Drawing.Point(3, 339)
        Me.LicenseCheck.Name = "LicenseCheck"
        Me.LicenseCheck.Size = New System.Drawing.Size(198, 23)
        Me.LicenseCheck.TabIndex = 23
        Me.LicenseCheck.Text = "GOG License Checking..."
        Me.LicenseCheck.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 500
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'LanguageCheck
        '
        Me.LanguageCheck.AutoEllipsis = True
        Me.LanguageCheck.AutoSize = True
        Me.LanguageCheck.BackColor = System.Drawing.Color.Black
        Me.LanguageCheck.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LanguageCheck.ForeColor = System.Drawing.Color.White
        Me.LanguageCheck.Location = New System.Drawing.Point(3, 389)
        Me.LanguageCheck.Name = "LanguageCheck"
        Me.LanguageCheck.Size = New System.Drawing.Size(175, 23)
        Me.LanguageCheck.TabIndex = 24
        Me.LanguageCheck.Text = "Detecting Language..."
        Me.LanguageCheck.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LanguageLabel
        '
        Me.LanguageLabel.AutoEllipsis = True
        Me.LanguageLabel.AutoSize = True
        Me.LanguageLabel.BackColor = System.Drawing.Color.Black
        Me.LanguageLabel.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LanguageLabel.ForeColor = System.Drawing.Color.White
        Me.LanguageLabel.Location = New System.Drawing.Point(3, 427)
        Me.LanguageLabel.Name = "LanguageLabel"
        Me.LanguageLabel.Size = New System.Drawing.Size(165, 23)
        Me.LanguageLabel.TabIndex = 26
        Me.LanguageLabel.Text = "Language Selected :"
        Me.LanguageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LanguageSelected
        '
        Me.LanguageSelected.BackColor = System.Drawing.Color.Black
        Me.LanguageSelected.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LanguageSelected.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold)
        Me.LanguageSelected.ForeColor = System.Drawing.Color.White
        Me.LanguageSelected.FormattingEnabled = True
        Me.LanguageSelected.Items.AddRange(New Object() {"English", "Français", "Deutsch", "Espagñol", "Italiano", "Nederlands", "Svenska", "Polski"})
        Me.LanguageSelected.Location = New System.Drawing.Point(197, 421)
        Me.LanguageSelected.Name = "LanguageSelected"
        Me.LanguageSelected.Size = New System.Drawing.Size(121, 31)
        Me.LanguageSelected.TabIndex = 27
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoEllipsis = True
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.TitleLabel.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.White
        Me.TitleLabel.Location = New System.Drawing.Point(350, 121)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(290, 25)
        Me.TitleLabel.TabIndex = 28
        Me.TitleLabel.Text = "Extended's Cut Updater For GOG"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExplainLabel1
        '
        Me.ExplainLabel1.AutoEllipsis = True
        Me.ExplainLabel1.AutoSize = True
        Me.ExplainLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ExplainLabel1.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExplainLabel1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.ExplainLabel1.Location = New System.Drawing.Point(290, 162)
        Me.ExplainLabel1.Name = "ExplainLabel1"
        Me.ExplainLabel1.Size = New System.Drawing.Size(360, 23)
        Me.ExplainLabel1.TabIndex = 29
        Me.ExplainLabel1.Text = "I) Select the GOG install directory of the game :"
        Me.ExplainLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExplainLabel2
        '
        Me.ExplainLabel2.AutoEllipsis = True
        Me.ExplainLabel2.AutoSize = True
        Me.ExplainLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ExplainLabel2.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExplainLabel2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.ExplainLabel2.Location = New System.Drawing.Point(317, 317)
        Me.ExplainLabel2.Name = "ExplainLabel2"
        Me.ExplainLabel2.Size = New System.Drawing.Size(340, 23)
        Me.ExplainLabel2.TabIndex = 30
        Me.ExplainLabel2.Text = "II) Click ""Update to Extended's Cut Edition"" :"
        Me.ExplainLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExplainLabel3
        '
        Me.ExplainLabel3.AutoEllipsis = True
        Me.ExplainLabel3.AutoSize = True
        Me.ExplainLabel3.BackColor = System.Drawing.Color.Transparent
        Me.ExplainLabel3.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExplainLabel3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.ExplainLabel3.Location = New System.Drawing.Point(372, 409)
        Me.ExplainLabel3.Name = "ExplainLabel3"
        Me.ExplainLabel3.Size = New System.Drawing.Size(249, 46)
        Me.ExplainLabel3.TabIndex = 31
        Me.ExplainLabel3.Text = "III) Launch the game from here :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or from GOG Galaxy"
        Me.ExplainLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Atlantis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(662, 545)
        Me.Controls.Add(Me.ExplainLabel3)
        Me.Controls.Add(Me.ExplainLabel2)
        Me.Controls.Add(Me.ExplainLabel1)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.LanguageSelected)
        Me.Controls.Add(Me.LanguageLabel)
        Me.Controls.Add(Me.LanguageCheck)
        Me.Controls.Add(Me.LicenseCheck)
        Me.Controls.Add(Me.Warning)
        Me.Controls.Add(Me.DeleteSaves)
        Me.Controls.Add(Me.VersionTitle)
        Me.Controls.Add(Me.GogInfo)
        Me.Controls.Add(Me.UpdaterVersion)
        Me.Controls.Add(Me.VisitMode)
        Me.Controls.Add(Me.ProgressText)
        Me.Controls.Add(Me.credits2)
        Me.Controls.Add(Me.credits3)
        Me.Controls.Add(Me.credits1)
        Me.Controls.Add(Me.MuriaMusic)
        Me.Controls.Add(Me.Played1)
        Me.Controls.Add(Me.Played0)
        Me.Controls.Add(Me.Disclamer)
        Me.Controls.Add(Me.gamedirAtl)
        Me.Controls.Add(Me.Change)
        Me.Controls.Add(Me.Install)
        Me.Controls.Add(Me.startAtlantis)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Atlantis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Atlantis: Extended's Cut UNOFFICIAL GOG Updater V1.2.1 by Quamenix"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
