<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.pbBackground = New System.Windows.Forms.PictureBox()
        Me.lblNormalClick = New System.Windows.Forms.Label()
        Me.lblNormal = New System.Windows.Forms.Label()
        Me.lblModded = New System.Windows.Forms.Label()
        Me.lblModdedClick = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.pbBar = New System.Windows.Forms.PictureBox()
        Me.lblClose = New System.Windows.Forms.Label()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.lblMin = New System.Windows.Forms.Label()
        Me.rbNormal = New System.Windows.Forms.RadioButton()
        Me.cbAllwaysOnTop = New System.Windows.Forms.CheckBox()
        Me.rbModded = New System.Windows.Forms.RadioButton()
        Me.lblReset = New System.Windows.Forms.Label()
        Me.SearchForNormal = New System.Windows.Forms.FolderBrowserDialog()
        Me.SearchForModded = New System.Windows.Forms.FolderBrowserDialog()
        Me.lblApply = New System.Windows.Forms.Label()
        Me.lblGTAVLauncher = New System.Windows.Forms.Label()
        Me.lblRage = New System.Windows.Forms.Label()
        Me.lblApplyStrikeOut = New System.Windows.Forms.Label()
        Me.cbRage = New System.Windows.Forms.CheckBox()
        Me.cbSteam = New System.Windows.Forms.CheckBox()
        Me.lblHowToUse = New System.Windows.Forms.Label()
        Me.lblChangeNormal = New System.Windows.Forms.Label()
        Me.lblChangeModded = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblFilecheckNormal = New System.Windows.Forms.Label()
        Me.lblFilecheckModded = New System.Windows.Forms.Label()
        Me.lblCheckNormal = New System.Windows.Forms.Label()
        Me.lblCheckModded = New System.Windows.Forms.Label()
        CType(Me.pbBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbBackground
        '
        Me.pbBackground.Dock = System.Windows.Forms.DockStyle.Top
        Me.pbBackground.Image = CType(resources.GetObject("pbBackground.Image"), System.Drawing.Image)
        Me.pbBackground.Location = New System.Drawing.Point(0, 5)
        Me.pbBackground.Name = "pbBackground"
        Me.pbBackground.Size = New System.Drawing.Size(570, 114)
        Me.pbBackground.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbBackground.TabIndex = 0
        Me.pbBackground.TabStop = False
        '
        'lblNormalClick
        '
        Me.lblNormalClick.AutoSize = True
        Me.lblNormalClick.BackColor = System.Drawing.Color.Transparent
        Me.lblNormalClick.Font = New System.Drawing.Font("Micra", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNormalClick.ForeColor = System.Drawing.Color.Black
        Me.lblNormalClick.Location = New System.Drawing.Point(12, 133)
        Me.lblNormalClick.Name = "lblNormalClick"
        Me.lblNormalClick.Size = New System.Drawing.Size(148, 13)
        Me.lblNormalClick.TabIndex = 1
        Me.lblNormalClick.Text = "GTA V Normal:"
        '
        'lblNormal
        '
        Me.lblNormal.AutoSize = True
        Me.lblNormal.BackColor = System.Drawing.Color.Transparent
        Me.lblNormal.Font = New System.Drawing.Font("Micra", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNormal.ForeColor = System.Drawing.Color.Firebrick
        Me.lblNormal.Location = New System.Drawing.Point(12, 153)
        Me.lblNormal.Name = "lblNormal"
        Me.lblNormal.Size = New System.Drawing.Size(162, 15)
        Me.lblNormal.TabIndex = 2
        Me.lblNormal.Text = "Not selected"
        '
        'lblModded
        '
        Me.lblModded.AutoSize = True
        Me.lblModded.BackColor = System.Drawing.Color.Transparent
        Me.lblModded.Font = New System.Drawing.Font("Micra", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModded.ForeColor = System.Drawing.Color.Firebrick
        Me.lblModded.Location = New System.Drawing.Point(12, 218)
        Me.lblModded.Name = "lblModded"
        Me.lblModded.Size = New System.Drawing.Size(162, 15)
        Me.lblModded.TabIndex = 4
        Me.lblModded.Text = "Not selected"
        '
        'lblModdedClick
        '
        Me.lblModdedClick.AutoSize = True
        Me.lblModdedClick.BackColor = System.Drawing.Color.Transparent
        Me.lblModdedClick.Font = New System.Drawing.Font("Micra", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModdedClick.ForeColor = System.Drawing.Color.Black
        Me.lblModdedClick.Location = New System.Drawing.Point(12, 198)
        Me.lblModdedClick.Name = "lblModdedClick"
        Me.lblModdedClick.Size = New System.Drawing.Size(150, 13)
        Me.lblModdedClick.TabIndex = 3
        Me.lblModdedClick.Text = "GTA V Modded:"
        '
        'lblHeader
        '
        Me.lblHeader.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblHeader.Font = New System.Drawing.Font("Micra", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.White
        Me.lblHeader.Location = New System.Drawing.Point(122, 49)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(326, 19)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Modded Launcher 1.9"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbBar
        '
        Me.pbBar.BackColor = System.Drawing.Color.Firebrick
        Me.pbBar.Location = New System.Drawing.Point(0, 247)
        Me.pbBar.Name = "pbBar"
        Me.pbBar.Size = New System.Drawing.Size(570, 28)
        Me.pbBar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbBar.TabIndex = 6
        Me.pbBar.TabStop = False
        '
        'lblClose
        '
        Me.lblClose.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblClose.AutoSize = True
        Me.lblClose.BackColor = System.Drawing.Color.Transparent
        Me.lblClose.Font = New System.Drawing.Font("Micra", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClose.ForeColor = System.Drawing.Color.White
        Me.lblClose.Location = New System.Drawing.Point(530, 9)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(28, 19)
        Me.lblClose.TabIndex = 8
        Me.lblClose.Text = "X"
        Me.lblClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStart
        '
        Me.lblStart.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStart.BackColor = System.Drawing.Color.Transparent
        Me.lblStart.Font = New System.Drawing.Font("Micra", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStart.ForeColor = System.Drawing.Color.Black
        Me.lblStart.Location = New System.Drawing.Point(182, 286)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(206, 22)
        Me.lblStart.TabIndex = 9
        Me.lblStart.Text = "Not Applied"
        Me.lblStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 119)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(570, 3)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 10
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Firebrick
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(570, 5)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabIndex = 11
        Me.PictureBox4.TabStop = False
        '
        'lblMin
        '
        Me.lblMin.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMin.AutoSize = True
        Me.lblMin.BackColor = System.Drawing.Color.Transparent
        Me.lblMin.Font = New System.Drawing.Font("Micra", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMin.ForeColor = System.Drawing.Color.White
        Me.lblMin.Location = New System.Drawing.Point(507, 9)
        Me.lblMin.Name = "lblMin"
        Me.lblMin.Size = New System.Drawing.Size(17, 19)
        Me.lblMin.TabIndex = 12
        Me.lblMin.Text = "_"
        Me.lblMin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbNormal
        '
        Me.rbNormal.AutoSize = True
        Me.rbNormal.Enabled = False
        Me.rbNormal.Font = New System.Drawing.Font("Micra", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNormal.Location = New System.Drawing.Point(453, 131)
        Me.rbNormal.Name = "rbNormal"
        Me.rbNormal.Size = New System.Drawing.Size(103, 17)
        Me.rbNormal.TabIndex = 13
        Me.rbNormal.TabStop = True
        Me.rbNormal.Text = "Normal"
        Me.rbNormal.UseVisualStyleBackColor = True
        '
        'cbAllwaysOnTop
        '
        Me.cbAllwaysOnTop.AutoSize = True
        Me.cbAllwaysOnTop.BackColor = System.Drawing.Color.Transparent
        Me.cbAllwaysOnTop.Font = New System.Drawing.Font("Micra", 8.249999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAllwaysOnTop.ForeColor = System.Drawing.Color.White
        Me.cbAllwaysOnTop.Location = New System.Drawing.Point(12, 11)
        Me.cbAllwaysOnTop.Name = "cbAllwaysOnTop"
        Me.cbAllwaysOnTop.Size = New System.Drawing.Size(161, 15)
        Me.cbAllwaysOnTop.TabIndex = 14
        Me.cbAllwaysOnTop.Text = "Allways on Top"
        Me.cbAllwaysOnTop.UseVisualStyleBackColor = False
        '
        'rbModded
        '
        Me.rbModded.AutoSize = True
        Me.rbModded.Enabled = False
        Me.rbModded.Font = New System.Drawing.Font("Micra", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbModded.Location = New System.Drawing.Point(453, 196)
        Me.rbModded.Name = "rbModded"
        Me.rbModded.Size = New System.Drawing.Size(105, 17)
        Me.rbModded.TabIndex = 15
        Me.rbModded.TabStop = True
        Me.rbModded.Text = "Modded"
        Me.rbModded.UseVisualStyleBackColor = True
        '
        'lblReset
        '
        Me.lblReset.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblReset.AutoSize = True
        Me.lblReset.BackColor = System.Drawing.Color.Transparent
        Me.lblReset.Font = New System.Drawing.Font("Micra", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReset.ForeColor = System.Drawing.Color.White
        Me.lblReset.Location = New System.Drawing.Point(10, 105)
        Me.lblReset.Name = "lblReset"
        Me.lblReset.Size = New System.Drawing.Size(41, 8)
        Me.lblReset.TabIndex = 16
        Me.lblReset.Text = "Reset"
        Me.lblReset.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SearchForNormal
        '
        Me.SearchForNormal.ShowNewFolderButton = False
        '
        'SearchForModded
        '
        Me.SearchForModded.ShowNewFolderButton = False
        '
        'lblApply
        '
        Me.lblApply.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblApply.BackColor = System.Drawing.Color.Firebrick
        Me.lblApply.Enabled = False
        Me.lblApply.Font = New System.Drawing.Font("Micra", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApply.ForeColor = System.Drawing.Color.Black
        Me.lblApply.Location = New System.Drawing.Point(0, 247)
        Me.lblApply.Name = "lblApply"
        Me.lblApply.Size = New System.Drawing.Size(570, 28)
        Me.lblApply.TabIndex = 17
        Me.lblApply.Text = "Apply"
        Me.lblApply.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblApply.Visible = False
        '
        'lblGTAVLauncher
        '
        Me.lblGTAVLauncher.AutoSize = True
        Me.lblGTAVLauncher.BackColor = System.Drawing.Color.Transparent
        Me.lblGTAVLauncher.Font = New System.Drawing.Font("Kozuka Gothic Pr6N R", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGTAVLauncher.ForeColor = System.Drawing.Color.Firebrick
        Me.lblGTAVLauncher.Location = New System.Drawing.Point(9, 275)
        Me.lblGTAVLauncher.Name = "lblGTAVLauncher"
        Me.lblGTAVLauncher.Size = New System.Drawing.Size(157, 19)
        Me.lblGTAVLauncher.TabIndex = 18
        Me.lblGTAVLauncher.Text = "GTAVLauncher.exe not found"
        '
        'lblRage
        '
        Me.lblRage.AutoSize = True
        Me.lblRage.BackColor = System.Drawing.Color.Transparent
        Me.lblRage.Font = New System.Drawing.Font("Kozuka Gothic Pr6N R", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRage.ForeColor = System.Drawing.Color.Firebrick
        Me.lblRage.Location = New System.Drawing.Point(9, 294)
        Me.lblRage.Name = "lblRage"
        Me.lblRage.Size = New System.Drawing.Size(166, 19)
        Me.lblRage.TabIndex = 19
        Me.lblRage.Text = "RAGEPluginHook.exe not found"
        '
        'lblApplyStrikeOut
        '
        Me.lblApplyStrikeOut.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblApplyStrikeOut.BackColor = System.Drawing.Color.Firebrick
        Me.lblApplyStrikeOut.Font = New System.Drawing.Font("Micra", 14.25!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplyStrikeOut.ForeColor = System.Drawing.Color.Black
        Me.lblApplyStrikeOut.Location = New System.Drawing.Point(122, 247)
        Me.lblApplyStrikeOut.Name = "lblApplyStrikeOut"
        Me.lblApplyStrikeOut.Size = New System.Drawing.Size(326, 28)
        Me.lblApplyStrikeOut.TabIndex = 20
        Me.lblApplyStrikeOut.Text = "Apply"
        Me.lblApplyStrikeOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbRage
        '
        Me.cbRage.AutoSize = True
        Me.cbRage.Font = New System.Drawing.Font("Micra", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRage.Location = New System.Drawing.Point(398, 297)
        Me.cbRage.Name = "cbRage"
        Me.cbRage.Size = New System.Drawing.Size(160, 17)
        Me.cbRage.TabIndex = 21
        Me.cbRage.Text = "Rage Version"
        Me.cbRage.UseVisualStyleBackColor = True
        '
        'cbSteam
        '
        Me.cbSteam.AutoSize = True
        Me.cbSteam.Font = New System.Drawing.Font("Micra", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSteam.Location = New System.Drawing.Point(398, 278)
        Me.cbSteam.Name = "cbSteam"
        Me.cbSteam.Size = New System.Drawing.Size(174, 17)
        Me.cbSteam.TabIndex = 22
        Me.cbSteam.Text = "Steam Version"
        Me.cbSteam.UseVisualStyleBackColor = True
        '
        'lblHowToUse
        '
        Me.lblHowToUse.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHowToUse.AutoSize = True
        Me.lblHowToUse.BackColor = System.Drawing.Color.Transparent
        Me.lblHowToUse.Font = New System.Drawing.Font("Micra", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHowToUse.ForeColor = System.Drawing.Color.White
        Me.lblHowToUse.Location = New System.Drawing.Point(481, 105)
        Me.lblHowToUse.Name = "lblHowToUse"
        Me.lblHowToUse.Size = New System.Drawing.Size(77, 8)
        Me.lblHowToUse.TabIndex = 23
        Me.lblHowToUse.Text = "How to use"
        Me.lblHowToUse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblChangeNormal
        '
        Me.lblChangeNormal.AutoSize = True
        Me.lblChangeNormal.BackColor = System.Drawing.Color.Transparent
        Me.lblChangeNormal.Font = New System.Drawing.Font("Micra", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChangeNormal.ForeColor = System.Drawing.Color.Firebrick
        Me.lblChangeNormal.Location = New System.Drawing.Point(166, 133)
        Me.lblChangeNormal.Name = "lblChangeNormal"
        Me.lblChangeNormal.Size = New System.Drawing.Size(88, 13)
        Me.lblChangeNormal.TabIndex = 24
        Me.lblChangeNormal.Text = "(Change)"
        '
        'lblChangeModded
        '
        Me.lblChangeModded.AutoSize = True
        Me.lblChangeModded.BackColor = System.Drawing.Color.Transparent
        Me.lblChangeModded.Font = New System.Drawing.Font("Micra", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChangeModded.ForeColor = System.Drawing.Color.Firebrick
        Me.lblChangeModded.Location = New System.Drawing.Point(168, 198)
        Me.lblChangeModded.Name = "lblChangeModded"
        Me.lblChangeModded.Size = New System.Drawing.Size(88, 13)
        Me.lblChangeModded.TabIndex = 25
        Me.lblChangeModded.Text = "(Change)"
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Micra", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.White
        Me.lblVersion.Location = New System.Drawing.Point(362, 68)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(86, 8)
        Me.lblVersion.TabIndex = 26
        Me.lblVersion.Text = "64bit Version"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFilecheckNormal
        '
        Me.lblFilecheckNormal.AutoSize = True
        Me.lblFilecheckNormal.BackColor = System.Drawing.Color.Transparent
        Me.lblFilecheckNormal.Font = New System.Drawing.Font("Micra", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilecheckNormal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.lblFilecheckNormal.Location = New System.Drawing.Point(260, 133)
        Me.lblFilecheckNormal.Name = "lblFilecheckNormal"
        Me.lblFilecheckNormal.Size = New System.Drawing.Size(105, 13)
        Me.lblFilecheckNormal.TabIndex = 27
        Me.lblFilecheckNormal.Text = "FileCheck:"
        Me.lblFilecheckNormal.Visible = False
        '
        'lblFilecheckModded
        '
        Me.lblFilecheckModded.AutoSize = True
        Me.lblFilecheckModded.BackColor = System.Drawing.Color.Transparent
        Me.lblFilecheckModded.Font = New System.Drawing.Font("Micra", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilecheckModded.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.lblFilecheckModded.Location = New System.Drawing.Point(260, 198)
        Me.lblFilecheckModded.Name = "lblFilecheckModded"
        Me.lblFilecheckModded.Size = New System.Drawing.Size(105, 13)
        Me.lblFilecheckModded.TabIndex = 28
        Me.lblFilecheckModded.Text = "FileCheck:"
        Me.lblFilecheckModded.Visible = False
        '
        'lblCheckNormal
        '
        Me.lblCheckNormal.AutoSize = True
        Me.lblCheckNormal.BackColor = System.Drawing.Color.Transparent
        Me.lblCheckNormal.Font = New System.Drawing.Font("Micra", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckNormal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.lblCheckNormal.Location = New System.Drawing.Point(371, 133)
        Me.lblCheckNormal.Name = "lblCheckNormal"
        Me.lblCheckNormal.Size = New System.Drawing.Size(54, 13)
        Me.lblCheckNormal.TabIndex = 29
        Me.lblCheckNormal.Text = "0/24"
        Me.lblCheckNormal.Visible = False
        '
        'lblCheckModded
        '
        Me.lblCheckModded.AutoSize = True
        Me.lblCheckModded.BackColor = System.Drawing.Color.Transparent
        Me.lblCheckModded.Font = New System.Drawing.Font("Micra", 9.749999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckModded.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.lblCheckModded.Location = New System.Drawing.Point(371, 198)
        Me.lblCheckModded.Name = "lblCheckModded"
        Me.lblCheckModded.Size = New System.Drawing.Size(54, 13)
        Me.lblCheckModded.TabIndex = 30
        Me.lblCheckModded.Text = "0/24"
        Me.lblCheckModded.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(570, 319)
        Me.Controls.Add(Me.lblCheckModded)
        Me.Controls.Add(Me.lblCheckNormal)
        Me.Controls.Add(Me.lblFilecheckModded)
        Me.Controls.Add(Me.lblFilecheckNormal)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblChangeModded)
        Me.Controls.Add(Me.lblChangeNormal)
        Me.Controls.Add(Me.lblHowToUse)
        Me.Controls.Add(Me.cbSteam)
        Me.Controls.Add(Me.cbRage)
        Me.Controls.Add(Me.lblApplyStrikeOut)
        Me.Controls.Add(Me.lblRage)
        Me.Controls.Add(Me.lblGTAVLauncher)
        Me.Controls.Add(Me.lblApply)
        Me.Controls.Add(Me.lblReset)
        Me.Controls.Add(Me.rbModded)
        Me.Controls.Add(Me.cbAllwaysOnTop)
        Me.Controls.Add(Me.rbNormal)
        Me.Controls.Add(Me.lblMin)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.lblClose)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.lblModded)
        Me.Controls.Add(Me.lblModdedClick)
        Me.Controls.Add(Me.lblNormal)
        Me.Controls.Add(Me.lblNormalClick)
        Me.Controls.Add(Me.pbBackground)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.pbBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Galdetec's GTA V Modded Launcher"
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        CType(Me.pbBackground, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pbBackground As PictureBox
    Friend WithEvents lblNormalClick As Label
    Friend WithEvents lblNormal As Label
    Friend WithEvents lblModded As Label
    Friend WithEvents lblModdedClick As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents pbBar As PictureBox
    Friend WithEvents lblClose As Label
    Friend WithEvents lblStart As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents lblMin As Label
    Friend WithEvents rbNormal As RadioButton
    Friend WithEvents cbAllwaysOnTop As CheckBox
    Friend WithEvents rbModded As RadioButton
    Friend WithEvents lblReset As Label
    Friend WithEvents SearchForNormal As FolderBrowserDialog
    Friend WithEvents SearchForModded As FolderBrowserDialog
    Friend WithEvents lblApply As Label
    Friend WithEvents lblGTAVLauncher As Label
    Friend WithEvents lblRage As Label
    Friend WithEvents lblApplyStrikeOut As Label
    Friend WithEvents cbRage As CheckBox
    Friend WithEvents cbSteam As CheckBox
    Friend WithEvents lblHowToUse As Label
    Friend WithEvents lblChangeNormal As Label
    Friend WithEvents lblChangeModded As Label
    Friend WithEvents lblVersion As Label
    Friend WithEvents lblFilecheckNormal As Label
    Friend WithEvents lblFilecheckModded As Label
    Friend WithEvents lblCheckNormal As Label
    Friend WithEvents lblCheckModded As Label
End Class
