Partial Class mouselistmoderator
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtBLicenseName = New System.Windows.Forms.TextBox()
        Me.BtnEditLicense = New System.Windows.Forms.Button()
        Me.BtnNewLicense = New System.Windows.Forms.Button()
        Me.GroupBoxLicense = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtBCumMotoricScoreDays = New System.Windows.Forms.TextBox()
        Me.TxtBCumBehavior = New System.Windows.Forms.TextBox()
        Me.TxtBCumMotoricScore = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtBCumBehaviorDays = New System.Windows.Forms.TextBox()
        Me.TxtBCumIncontinence = New System.Windows.Forms.TextBox()
        Me.TxtBCumWeight = New System.Windows.Forms.TextBox()
        Me.TxtBCumWeightDays = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtBCumIncontinenceDays = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtBCritBehavior = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtBCritIncontinence = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtBCritWeight = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtBCritMotoricScore = New System.Windows.Forms.TextBox()
        Me.DGLicense = New System.Windows.Forms.DataGridView()
        Me.CMSLicense = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMSLicenseEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSLicenseDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSLicenseLoadMice = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnLoadDB = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtBMaxMiceNumber = New System.Windows.Forms.TextBox()
        Me.DGSubproject = New System.Windows.Forms.DataGridView()
        Me.CMSSubproject = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMSSubprojectEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSSubprojectDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSSubprojectLoadMice = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnEditSubproject = New System.Windows.Forms.Button()
        Me.BtnNewSubproject = New System.Windows.Forms.Button()
        Me.TxtBSubproject = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtBGenMod = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.BtnEditGenotype = New System.Windows.Forms.Button()
        Me.BtnAssignGenotype = New System.Windows.Forms.Button()
        Me.BtnNewGenotype = New System.Windows.Forms.Button()
        Me.TxtBGenotype = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtBShowGSubproject = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DGGenotype = New System.Windows.Forms.DataGridView()
        Me.CMSGenotype = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMSGenotypeRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DGGenotypesAll = New System.Windows.Forms.DataGridView()
        Me.CMSAllGenotypes = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMSAllGenotypesEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSAllGenotypesDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DGShowAnasthesiaAnalgesia = New System.Windows.Forms.DataGridView()
        Me.BtnAssignProcedure = New System.Windows.Forms.Button()
        Me.BtnEditProcedure = New System.Windows.Forms.Button()
        Me.BtnNewProcedure = New System.Windows.Forms.Button()
        Me.TxtBProcedure = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtBShowPSubproject = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DGProceduresAll = New System.Windows.Forms.DataGridView()
        Me.CMSAllProcedures = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMSAllProceduresEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSAllProceduresDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DGProcedure = New System.Windows.Forms.DataGridView()
        Me.CMSProcedure = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMSProcedureRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnEditAnasthesia = New System.Windows.Forms.Button()
        Me.BtnNewAnasthesia = New System.Windows.Forms.Button()
        Me.TxtBAnasthesia = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DGAnasthesiasAll = New System.Windows.Forms.DataGridView()
        Me.CMSAnasthesia = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMSAnasthesiaEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSAnasthesiaDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnEditAnalgesia = New System.Windows.Forms.Button()
        Me.BtnNewAnalgesia = New System.Windows.Forms.Button()
        Me.TxtBAnalgesia = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DGAnalgesiasAll = New System.Windows.Forms.DataGridView()
        Me.CMSAnalgesia = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMSAnalgesiaEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSAnalgesiaDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TxtBShowAnasthesia = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtBShowAnalgesia = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonWithoutSignature = New System.Windows.Forms.RadioButton()
        Me.RadioButtonWithSignature = New System.Windows.Forms.RadioButton()
        Me.BtnNewSignature = New System.Windows.Forms.Button()
        Me.TxtBSignature = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.DGMice = New System.Windows.Forms.DataGridView()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtBShowMSubproject = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtBChosenLicense = New System.Windows.Forms.TextBox()
        Me.BtnGenerateReport = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.BtnEditUser = New System.Windows.Forms.Button()
        Me.BtnNewUser = New System.Windows.Forms.Button()
        Me.TxtBUser = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.DGUsers = New System.Windows.Forms.DataGridView()
        Me.CMSUser = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMSUserEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSUserDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TxtBMaxMiceNumbLic = New System.Windows.Forms.TextBox()
        Me.TxtBUsedMice = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ChBRUser = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtBReportChosenLicense = New System.Windows.Forms.TextBox()
        Me.TxtBReportChosenUser = New System.Windows.Forms.TextBox()
        Me.EventLog1 = New System.Diagnostics.EventLog()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.BtnAssignCumCrit = New System.Windows.Forms.Button()
        Me.BtnEditCriteria = New System.Windows.Forms.Button()
        Me.BtnNewCriteria = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtBCumCritBehavior = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtBCumCritIncontinence = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtBCumCritWeight = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TxtBCumCritMotoricScore = New System.Windows.Forms.TextBox()
        Me.DGCumulativeCriteria = New System.Windows.Forms.DataGridView()
        Me.CMSCumulativeCriteria = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMSCumulativeCriteriaEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSCumulativeCriteriaDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.DGTermination = New System.Windows.Forms.DataGridView()
        Me.CMSTermination = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMSTerminationEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSTerminationDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnEditTermination = New System.Windows.Forms.Button()
        Me.BtnNewTermination = New System.Windows.Forms.Button()
        Me.TxtBTermination = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TxtBUsedMiceSubproject = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.GroupBoxLicense.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DGLicense, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMSLicense.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGSubproject, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMSSubproject.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGGenotype, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMSGenotype.SuspendLayout()
        CType(Me.DGGenotypesAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMSAllGenotypes.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGShowAnasthesiaAnalgesia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGProceduresAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMSAllProcedures.SuspendLayout()
        CType(Me.DGProcedure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMSProcedure.SuspendLayout()
        CType(Me.DGAnasthesiasAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMSAnasthesia.SuspendLayout()
        CType(Me.DGAnalgesiasAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMSAnalgesia.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DGMice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DGUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMSUser.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.EventLog1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        CType(Me.DGCumulativeCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMSCumulativeCriteria.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.DGTermination, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMSTermination.SuspendLayout()
        Me.SuspendLayout()
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(542, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "License:"
        'TxtBLicenseName
        Me.TxtBLicenseName.Location = New System.Drawing.Point(545, 36)
        Me.TxtBLicenseName.Name = "TxtBLicenseName"
        Me.TxtBLicenseName.Size = New System.Drawing.Size(253, 20)
        Me.TxtBLicenseName.TabIndex = 1
        'BtnEditLicense
        Me.BtnEditLicense.BackColor = System.Drawing.Color.Yellow
        Me.BtnEditLicense.Enabled = False
        Me.BtnEditLicense.Location = New System.Drawing.Point(539, 248)
        Me.BtnEditLicense.Name = "BtnEditLicense"
        Me.BtnEditLicense.Size = New System.Drawing.Size(88, 31)
        Me.BtnEditLicense.TabIndex = 0
        Me.BtnEditLicense.Text = "Edit License"
        Me.BtnEditLicense.UseVisualStyleBackColor = False
        'BtnNewLicense
        Me.BtnNewLicense.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BtnNewLicense.Location = New System.Drawing.Point(710, 248)
        Me.BtnNewLicense.Name = "BtnNewLicense"
        Me.BtnNewLicense.Size = New System.Drawing.Size(88, 31)
        Me.BtnNewLicense.TabIndex = 0
        Me.BtnNewLicense.Text = "New License"
        Me.BtnNewLicense.UseVisualStyleBackColor = False
        'GroupBoxLicense
        Me.GroupBoxLicense.Controls.Add(Me.GroupBox8)
        Me.GroupBoxLicense.Controls.Add(Me.Label24)
        Me.GroupBoxLicense.Controls.Add(Me.TxtBCritBehavior)
        Me.GroupBoxLicense.Controls.Add(Me.Label23)
        Me.GroupBoxLicense.Controls.Add(Me.TxtBCritIncontinence)
        Me.GroupBoxLicense.Controls.Add(Me.Label18)
        Me.GroupBoxLicense.Controls.Add(Me.TxtBCritWeight)
        Me.GroupBoxLicense.Controls.Add(Me.Label17)
        Me.GroupBoxLicense.Controls.Add(Me.TxtBCritMotoricScore)
        Me.GroupBoxLicense.Controls.Add(Me.DGLicense)
        Me.GroupBoxLicense.Controls.Add(Me.Label1)
        Me.GroupBoxLicense.Controls.Add(Me.BtnNewLicense)
        Me.GroupBoxLicense.Controls.Add(Me.TxtBLicenseName)
        Me.GroupBoxLicense.Controls.Add(Me.BtnEditLicense)
        Me.GroupBoxLicense.Location = New System.Drawing.Point(12, 70)
        Me.GroupBoxLicense.Name = "GroupBoxLicense"
        Me.GroupBoxLicense.Size = New System.Drawing.Size(801, 285)
        Me.GroupBoxLicense.TabIndex = 4
        Me.GroupBoxLicense.TabStop = False
        Me.GroupBoxLicense.Text = "License"
        'GroupBox8
        Me.GroupBox8.Controls.Add(Me.Label37)
        Me.GroupBox8.Controls.Add(Me.Label36)
        Me.GroupBox8.Controls.Add(Me.Label35)
        Me.GroupBox8.Controls.Add(Me.Label28)
        Me.GroupBox8.Controls.Add(Me.Label33)
        Me.GroupBox8.Controls.Add(Me.TxtBCumMotoricScoreDays)
        Me.GroupBox8.Controls.Add(Me.TxtBCumBehavior)
        Me.GroupBox8.Controls.Add(Me.TxtBCumMotoricScore)
        Me.GroupBox8.Controls.Add(Me.Label27)
        Me.GroupBox8.Controls.Add(Me.Label31)
        Me.GroupBox8.Controls.Add(Me.TxtBCumBehaviorDays)
        Me.GroupBox8.Controls.Add(Me.TxtBCumIncontinence)
        Me.GroupBox8.Controls.Add(Me.TxtBCumWeight)
        Me.GroupBox8.Controls.Add(Me.TxtBCumWeightDays)
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Controls.Add(Me.TxtBCumIncontinenceDays)
        Me.GroupBox8.Location = New System.Drawing.Point(539, 119)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(230, 123)
        Me.GroupBox8.TabIndex = 31
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Cumulative criteria (if not specified - enter 0) "
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(132, 101)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(56, 13)
        Me.Label37.TabIndex = 33
        Me.Label37.Text = "-----> days:"
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(132, 75)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(56, 13)
        Me.Label36.TabIndex = 32
        Me.Label36.Text = "-----> days:"
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(132, 47)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(56, 13)
        Me.Label35.TabIndex = 31
        Me.Label35.Text = "-----> days:"
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(132, 21)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(56, 13)
        Me.Label28.TabIndex = 15
        Me.Label28.Text = "-----> days:"
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(8, 101)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(52, 13)
        Me.Label33.TabIndex = 29
        Me.Label33.Text = "Behavior:"
        'TxtBCumMotoricScoreDays
        Me.TxtBCumMotoricScoreDays.Location = New System.Drawing.Point(190, 18)
        Me.TxtBCumMotoricScoreDays.Name = "TxtBCumMotoricScoreDays"
        Me.TxtBCumMotoricScoreDays.Size = New System.Drawing.Size(31, 20)
        Me.TxtBCumMotoricScoreDays.TabIndex = 7
        'TxtBCumBehavior
        Me.TxtBCumBehavior.Location = New System.Drawing.Point(98, 98)
        Me.TxtBCumBehavior.Name = "TxtBCumBehavior"
        Me.TxtBCumBehavior.Size = New System.Drawing.Size(31, 20)
        Me.TxtBCumBehavior.TabIndex = 12
        'TxtBCumMotoricScore
        Me.TxtBCumMotoricScore.Location = New System.Drawing.Point(98, 18)
        Me.TxtBCumMotoricScore.Name = "TxtBCumMotoricScore"
        Me.TxtBCumMotoricScore.Size = New System.Drawing.Size(31, 20)
        Me.TxtBCumMotoricScore.TabIndex = 6
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 21)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(74, 13)
        Me.Label27.TabIndex = 17
        Me.Label27.Text = "Motoric score:"
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(8, 75)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(72, 13)
        Me.Label31.TabIndex = 25
        Me.Label31.Text = "Incontinence:"
        'TxtBCumBehaviorDays
        Me.TxtBCumBehaviorDays.Location = New System.Drawing.Point(190, 97)
        Me.TxtBCumBehaviorDays.Name = "TxtBCumBehaviorDays"
        Me.TxtBCumBehaviorDays.Size = New System.Drawing.Size(31, 20)
        Me.TxtBCumBehaviorDays.TabIndex = 13
        'TxtBCumIncontinence
        Me.TxtBCumIncontinence.Location = New System.Drawing.Point(98, 72)
        Me.TxtBCumIncontinence.Name = "TxtBCumIncontinence"
        Me.TxtBCumIncontinence.Size = New System.Drawing.Size(31, 20)
        Me.TxtBCumIncontinence.TabIndex = 10
        'TxtBCumWeight
        Me.TxtBCumWeight.Location = New System.Drawing.Point(98, 44)
        Me.TxtBCumWeight.Name = "TxtBCumWeight"
        Me.TxtBCumWeight.Size = New System.Drawing.Size(31, 20)
        Me.TxtBCumWeight.TabIndex = 8
        'TxtBCumWeightDays
        Me.TxtBCumWeightDays.Location = New System.Drawing.Point(190, 44)
        Me.TxtBCumWeightDays.Name = "TxtBCumWeightDays"
        Me.TxtBCumWeightDays.Size = New System.Drawing.Size(31, 20)
        Me.TxtBCumWeightDays.TabIndex = 9
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(8, 47)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(61, 13)
        Me.Label29.TabIndex = 21
        Me.Label29.Text = "Weight (%):"
        'TxtBCumIncontinenceDays
        Me.TxtBCumIncontinenceDays.Location = New System.Drawing.Point(190, 72)
        Me.TxtBCumIncontinenceDays.Name = "TxtBCumIncontinenceDays"
        Me.TxtBCumIncontinenceDays.Size = New System.Drawing.Size(31, 20)
        Me.TxtBCumIncontinenceDays.TabIndex = 11
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(669, 94)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(69, 13)
        Me.Label24.TabIndex = 13
        Me.Label24.Text = "Crit behavior:"
        'TxtBCritBehavior
        Me.TxtBCritBehavior.Location = New System.Drawing.Point(764, 91)
        Me.TxtBCritBehavior.Name = "TxtBCritBehavior"
        Me.TxtBCritBehavior.Size = New System.Drawing.Size(31, 20)
        Me.TxtBCritBehavior.TabIndex = 5
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(669, 65)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(89, 13)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "Crit incontinence:"
        'TxtBCritIncontinence
        Me.TxtBCritIncontinence.Location = New System.Drawing.Point(764, 62)
        Me.TxtBCritIncontinence.Name = "TxtBCritIncontinence"
        Me.TxtBCritIncontinence.Size = New System.Drawing.Size(31, 20)
        Me.TxtBCritIncontinence.TabIndex = 3
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(542, 94)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 13)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "Crit weight (%):"
        'TxtBCritWeight
        Me.TxtBCritWeight.Location = New System.Drawing.Point(635, 91)
        Me.TxtBCritWeight.Name = "TxtBCritWeight"
        Me.TxtBCritWeight.Size = New System.Drawing.Size(31, 20)
        Me.TxtBCritWeight.TabIndex = 4
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(542, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(91, 13)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "Crit motoric score:"
        'TxtBCritMotoricScore
        Me.TxtBCritMotoricScore.Location = New System.Drawing.Point(635, 62)
        Me.TxtBCritMotoricScore.Name = "TxtBCritMotoricScore"
        Me.TxtBCritMotoricScore.Size = New System.Drawing.Size(31, 20)
        Me.TxtBCritMotoricScore.TabIndex = 2
        'DGLicense
        Me.DGLicense.AllowUserToAddRows = False
        Me.DGLicense.AllowUserToDeleteRows = False
        Me.DGLicense.AllowUserToResizeRows = False
        Me.DGLicense.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGLicense.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGLicense.ContextMenuStrip = Me.CMSLicense
        Me.DGLicense.Location = New System.Drawing.Point(6, 20)
        Me.DGLicense.MultiSelect = False
        Me.DGLicense.Name = "DGLicense"
        Me.DGLicense.ReadOnly = True
        Me.DGLicense.RowHeadersVisible = False
        Me.DGLicense.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGLicense.Size = New System.Drawing.Size(527, 259)
        Me.DGLicense.TabIndex = 0
        'CMSLicense
        Me.CMSLicense.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMSLicenseEdit, Me.CMSLicenseDelete, Me.CMSLicenseLoadMice})
        Me.CMSLicense.Name = "CMSLicense"
        Me.CMSLicense.Size = New System.Drawing.Size(130, 70)
        'CMSLicenseEdit
        Me.CMSLicenseEdit.Name = "CMSLicenseEdit"
        Me.CMSLicenseEdit.Size = New System.Drawing.Size(129, 22)
        Me.CMSLicenseEdit.Text = "Edit"
        'CMSLicenseDelete
        Me.CMSLicenseDelete.Name = "CMSLicenseDelete"
        Me.CMSLicenseDelete.Size = New System.Drawing.Size(129, 22)
        Me.CMSLicenseDelete.Text = "Delete"
        'CMSLicenseLoadMice
        Me.CMSLicenseLoadMice.Name = "CMSLicenseLoadMice"
        Me.CMSLicenseLoadMice.Size = New System.Drawing.Size(129, 22)
        Me.CMSLicenseLoadMice.Text = "Load mice"
        'BtnLoadDB
        Me.BtnLoadDB.Location = New System.Drawing.Point(12, 12)
        Me.BtnLoadDB.Name = "BtnLoadDB"
        Me.BtnLoadDB.Size = New System.Drawing.Size(88, 52)
        Me.BtnLoadDB.TabIndex = 0
        Me.BtnLoadDB.Text = "Load DB"
        Me.BtnLoadDB.UseVisualStyleBackColor = True
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.TxtBUsedMiceSubproject)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.TxtBMaxMiceNumber)
        Me.GroupBox1.Controls.Add(Me.DGSubproject)
        Me.GroupBox1.Controls.Add(Me.BtnEditSubproject)
        Me.GroupBox1.Controls.Add(Me.BtnNewSubproject)
        Me.GroupBox1.Controls.Add(Me.TxtBSubproject)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(815, 223)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(479, 132)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Subproject"
        'Label25
        Me.Label25.Location = New System.Drawing.Point(373, 56)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 28)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Max mice number:"
        'TxtBMaxMiceNumber
        Me.TxtBMaxMiceNumber.Location = New System.Drawing.Point(432, 60)
        Me.TxtBMaxMiceNumber.Name = "TxtBMaxMiceNumber"
        Me.TxtBMaxMiceNumber.Size = New System.Drawing.Size(35, 20)
        Me.TxtBMaxMiceNumber.TabIndex = 20
        'DGSubproject
        Me.DGSubproject.AllowUserToAddRows = False
        Me.DGSubproject.AllowUserToDeleteRows = False
        Me.DGSubproject.AllowUserToResizeRows = False
        Me.DGSubproject.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGSubproject.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGSubproject.ContextMenuStrip = Me.CMSSubproject
        Me.DGSubproject.Location = New System.Drawing.Point(6, 14)
        Me.DGSubproject.MultiSelect = False
        Me.DGSubproject.Name = "DGSubproject"
        Me.DGSubproject.ReadOnly = True
        Me.DGSubproject.RowHeadersVisible = False
        Me.DGSubproject.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGSubproject.Size = New System.Drawing.Size(257, 110)
        Me.DGSubproject.TabIndex = 0
        'CMSSubproject
        Me.CMSSubproject.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMSSubprojectEdit, Me.CMSSubprojectDelete, Me.CMSSubprojectLoadMice})
        Me.CMSSubproject.Name = "CMSSubproject"
        Me.CMSSubproject.Size = New System.Drawing.Size(130, 70)
        'CMSSubprojectEdit
        Me.CMSSubprojectEdit.Name = "CMSSubprojectEdit"
        Me.CMSSubprojectEdit.Size = New System.Drawing.Size(129, 22)
        Me.CMSSubprojectEdit.Text = "Edit"
        'CMSSubprojectDelete
        Me.CMSSubprojectDelete.Name = "CMSSubprojectDelete"
        Me.CMSSubprojectDelete.Size = New System.Drawing.Size(129, 22)
        Me.CMSSubprojectDelete.Text = "Delete"
        'CMSSubprojectLoadMice
        Me.CMSSubprojectLoadMice.Name = "CMSSubprojectLoadMice"
        Me.CMSSubprojectLoadMice.Size = New System.Drawing.Size(129, 22)
        Me.CMSSubprojectLoadMice.Text = "Load mice"
        'BtnEditSubproject
        Me.BtnEditSubproject.BackColor = System.Drawing.Color.Yellow
        Me.BtnEditSubproject.Enabled = False
        Me.BtnEditSubproject.Location = New System.Drawing.Point(267, 93)
        Me.BtnEditSubproject.Name = "BtnEditSubproject"
        Me.BtnEditSubproject.Size = New System.Drawing.Size(93, 31)
        Me.BtnEditSubproject.TabIndex = 0
        Me.BtnEditSubproject.Text = "Edit subproject"
        Me.BtnEditSubproject.UseVisualStyleBackColor = False
        'BtnNewSubproject
        Me.BtnNewSubproject.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BtnNewSubproject.Location = New System.Drawing.Point(366, 93)
        Me.BtnNewSubproject.Name = "BtnNewSubproject"
        Me.BtnNewSubproject.Size = New System.Drawing.Size(100, 31)
        Me.BtnNewSubproject.TabIndex = 0
        Me.BtnNewSubproject.Text = "New subproject"
        Me.BtnNewSubproject.UseVisualStyleBackColor = False
        'TxtBSubproject
        Me.TxtBSubproject.Location = New System.Drawing.Point(267, 29)
        Me.TxtBSubproject.Name = "TxtBSubproject"
        Me.TxtBSubproject.Size = New System.Drawing.Size(199, 20)
        Me.TxtBSubproject.TabIndex = 19
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(265, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Subproject:"
        'GroupBox2
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.TxtBGenMod)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.BtnEditGenotype)
        Me.GroupBox2.Controls.Add(Me.BtnAssignGenotype)
        Me.GroupBox2.Controls.Add(Me.BtnNewGenotype)
        Me.GroupBox2.Controls.Add(Me.TxtBGenotype)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.TxtBShowGSubproject)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.DGGenotype)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.DGGenotypesAll)
        Me.GroupBox2.Location = New System.Drawing.Point(635, 355)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(660, 163)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Genotypes"
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(563, 27)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(91, 78)
        Me.Label26.TabIndex = 18
        Me.Label26.Text = "0 - User input" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - WT - GS1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - WT(TG) - GS1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 -" &
    " TG - GS2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - KI - GS2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - KO - GS2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'TxtBGenMod
        Me.TxtBGenMod.Location = New System.Drawing.Point(461, 77)
        Me.TxtBGenMod.Name = "TxtBGenMod"
        Me.TxtBGenMod.Size = New System.Drawing.Size(40, 20)
        Me.TxtBGenMod.TabIndex = 22
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(461, 61)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(101, 13)
        Me.Label21.TabIndex = 16
        Me.Label21.Text = "Genetically modified"
        'BtnEditGenotype
        Me.BtnEditGenotype.BackColor = System.Drawing.Color.Yellow
        Me.BtnEditGenotype.Enabled = False
        Me.BtnEditGenotype.Location = New System.Drawing.Point(461, 123)
        Me.BtnEditGenotype.Name = "BtnEditGenotype"
        Me.BtnEditGenotype.Size = New System.Drawing.Size(89, 32)
        Me.BtnEditGenotype.TabIndex = 14
        Me.BtnEditGenotype.Text = "Edit genotype"
        Me.BtnEditGenotype.UseVisualStyleBackColor = False
        'BtnAssignGenotype
        Me.BtnAssignGenotype.BackColor = System.Drawing.Color.LightSkyBlue
        Me.BtnAssignGenotype.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAssignGenotype.Location = New System.Drawing.Point(235, 73)
        Me.BtnAssignGenotype.Name = "BtnAssignGenotype"
        Me.BtnAssignGenotype.Size = New System.Drawing.Size(32, 32)
        Me.BtnAssignGenotype.TabIndex = 15
        Me.BtnAssignGenotype.Text = "<"
        Me.BtnAssignGenotype.UseVisualStyleBackColor = False
        'BtnNewGenotype
        Me.BtnNewGenotype.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BtnNewGenotype.Location = New System.Drawing.Point(562, 123)
        Me.BtnNewGenotype.Name = "BtnNewGenotype"
        Me.BtnNewGenotype.Size = New System.Drawing.Size(90, 32)
        Me.BtnNewGenotype.TabIndex = 11
        Me.BtnNewGenotype.Text = "New genotype"
        Me.BtnNewGenotype.UseVisualStyleBackColor = False
        'TxtBGenotype
        Me.TxtBGenotype.Location = New System.Drawing.Point(461, 38)
        Me.TxtBGenotype.Name = "TxtBGenotype"
        Me.TxtBGenotype.Size = New System.Drawing.Size(96, 20)
        Me.TxtBGenotype.TabIndex = 21
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(458, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Genotype:"
        'TxtBShowGSubproject
        Me.TxtBShowGSubproject.Enabled = False
        Me.TxtBShowGSubproject.Location = New System.Drawing.Point(129, 17)
        Me.TxtBShowGSubproject.Name = "TxtBShowGSubproject"
        Me.TxtBShowGSubproject.ReadOnly = True
        Me.TxtBShowGSubproject.Size = New System.Drawing.Size(100, 20)
        Me.TxtBShowGSubproject.TabIndex = 0
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Assigned to subproject:"
        'DGGenotype
        Me.DGGenotype.AllowUserToAddRows = False
        Me.DGGenotype.AllowUserToDeleteRows = False
        Me.DGGenotype.AllowUserToResizeRows = False
        Me.DGGenotype.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGGenotype.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGGenotype.ContextMenuStrip = Me.CMSGenotype
        Me.DGGenotype.Location = New System.Drawing.Point(6, 39)
        Me.DGGenotype.Name = "DGGenotype"
        Me.DGGenotype.ReadOnly = True
        Me.DGGenotype.RowHeadersVisible = False
        Me.DGGenotype.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGGenotype.Size = New System.Drawing.Size(223, 118)
        Me.DGGenotype.TabIndex = 0
        'CMSGenotype
        Me.CMSGenotype.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMSGenotypeRemove})
        Me.CMSGenotype.Name = "CMSGenotype"
        Me.CMSGenotype.Size = New System.Drawing.Size(206, 26)
        'CMSGenotypeRemove
        Me.CMSGenotypeRemove.Name = "CMSGenotypeRemove"
        Me.CMSGenotypeRemove.Size = New System.Drawing.Size(205, 22)
        Me.CMSGenotypeRemove.Text = "Remove from subproject"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(270, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Genotypes in database:"
        'DGGenotypesAll
        Me.DGGenotypesAll.AllowUserToAddRows = False
        Me.DGGenotypesAll.AllowUserToDeleteRows = False
        Me.DGGenotypesAll.AllowUserToResizeRows = False
        Me.DGGenotypesAll.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGGenotypesAll.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DGGenotypesAll.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGGenotypesAll.ContextMenuStrip = Me.CMSAllGenotypes
        Me.DGGenotypesAll.Location = New System.Drawing.Point(273, 38)
        Me.DGGenotypesAll.Name = "DGGenotypesAll"
        Me.DGGenotypesAll.ReadOnly = True
        Me.DGGenotypesAll.RowHeadersVisible = False
        Me.DGGenotypesAll.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGGenotypesAll.Size = New System.Drawing.Size(182, 119)
        Me.DGGenotypesAll.TabIndex = 0
        'CMSAllGenotypes
        Me.CMSAllGenotypes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMSAllGenotypesEdit, Me.CMSAllGenotypesDelete})
        Me.CMSAllGenotypes.Name = "CMSAllGenotypes"
        Me.CMSAllGenotypes.Size = New System.Drawing.Size(108, 48)
        'CMSAllGenotypesEdit
        Me.CMSAllGenotypesEdit.Name = "CMSAllGenotypesEdit"
        Me.CMSAllGenotypesEdit.Size = New System.Drawing.Size(107, 22)
        Me.CMSAllGenotypesEdit.Text = "Edit"
        'CMSAllGenotypesDelete
        Me.CMSAllGenotypesDelete.Name = "CMSAllGenotypesDelete"
        Me.CMSAllGenotypesDelete.Size = New System.Drawing.Size(107, 22)
        Me.CMSAllGenotypesDelete.Text = "Delete"
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.DGShowAnasthesiaAnalgesia)
        Me.GroupBox3.Controls.Add(Me.BtnAssignProcedure)
        Me.GroupBox3.Controls.Add(Me.BtnEditProcedure)
        Me.GroupBox3.Controls.Add(Me.BtnNewProcedure)
        Me.GroupBox3.Controls.Add(Me.TxtBProcedure)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.TxtBShowPSubproject)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.DGProceduresAll)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.DGProcedure)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 355)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(617, 337)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Procedures"
        'DGShowAnasthesiaAnalgesia
        Me.DGShowAnasthesiaAnalgesia.AllowUserToAddRows = False
        Me.DGShowAnasthesiaAnalgesia.AllowUserToResizeRows = False
        Me.DGShowAnasthesiaAnalgesia.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGShowAnasthesiaAnalgesia.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DGShowAnasthesiaAnalgesia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGShowAnasthesiaAnalgesia.Location = New System.Drawing.Point(134, 280)
        Me.DGShowAnasthesiaAnalgesia.Name = "DGShowAnasthesiaAnalgesia"
        Me.DGShowAnasthesiaAnalgesia.ReadOnly = True
        Me.DGShowAnasthesiaAnalgesia.RowHeadersVisible = False
        Me.DGShowAnasthesiaAnalgesia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGShowAnasthesiaAnalgesia.Size = New System.Drawing.Size(352, 51)
        Me.DGShowAnasthesiaAnalgesia.TabIndex = 0
        'BtnAssignProcedure
        Me.BtnAssignProcedure.BackColor = System.Drawing.Color.LightSkyBlue
        Me.BtnAssignProcedure.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAssignProcedure.Location = New System.Drawing.Point(292, 123)
        Me.BtnAssignProcedure.Name = "BtnAssignProcedure"
        Me.BtnAssignProcedure.Size = New System.Drawing.Size(32, 32)
        Me.BtnAssignProcedure.TabIndex = 16
        Me.BtnAssignProcedure.Text = "<"
        Me.BtnAssignProcedure.UseVisualStyleBackColor = False
        'BtnEditProcedure
        Me.BtnEditProcedure.BackColor = System.Drawing.Color.Yellow
        Me.BtnEditProcedure.Enabled = False
        Me.BtnEditProcedure.Location = New System.Drawing.Point(9, 282)
        Me.BtnEditProcedure.Name = "BtnEditProcedure"
        Me.BtnEditProcedure.Size = New System.Drawing.Size(119, 49)
        Me.BtnEditProcedure.TabIndex = 20
        Me.BtnEditProcedure.Text = "Edit procedure"
        Me.BtnEditProcedure.UseVisualStyleBackColor = False
        'BtnNewProcedure
        Me.BtnNewProcedure.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BtnNewProcedure.Location = New System.Drawing.Point(492, 280)
        Me.BtnNewProcedure.Name = "BtnNewProcedure"
        Me.BtnNewProcedure.Size = New System.Drawing.Size(119, 51)
        Me.BtnNewProcedure.TabIndex = 17
        Me.BtnNewProcedure.Text = "New procedure"
        Me.BtnNewProcedure.UseVisualStyleBackColor = False
        'TxtBProcedure
        Me.TxtBProcedure.Location = New System.Drawing.Point(71, 254)
        Me.TxtBProcedure.Name = "TxtBProcedure"
        Me.TxtBProcedure.Size = New System.Drawing.Size(540, 20)
        Me.TxtBProcedure.TabIndex = 23
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 257)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 13)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "Procedure:"
        'TxtBShowPSubproject
        Me.TxtBShowPSubproject.Enabled = False
        Me.TxtBShowPSubproject.Location = New System.Drawing.Point(129, 13)
        Me.TxtBShowPSubproject.Name = "TxtBShowPSubproject"
        Me.TxtBShowPSubproject.ReadOnly = True
        Me.TxtBShowPSubproject.Size = New System.Drawing.Size(157, 20)
        Me.TxtBShowPSubproject.TabIndex = 0
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(327, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(122, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Procedures in database:"
        'DGProceduresAll
        Me.DGProceduresAll.AllowUserToAddRows = False
        Me.DGProceduresAll.AllowUserToDeleteRows = False
        Me.DGProceduresAll.AllowUserToResizeRows = False
        Me.DGProceduresAll.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGProceduresAll.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DGProceduresAll.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGProceduresAll.ContextMenuStrip = Me.CMSAllProcedures
        Me.DGProceduresAll.Location = New System.Drawing.Point(330, 39)
        Me.DGProceduresAll.Name = "DGProceduresAll"
        Me.DGProceduresAll.ReadOnly = True
        Me.DGProceduresAll.RowHeadersVisible = False
        Me.DGProceduresAll.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGProceduresAll.Size = New System.Drawing.Size(281, 213)
        Me.DGProceduresAll.TabIndex = 0
        'CMSAllProcedures
        Me.CMSAllProcedures.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMSAllProceduresEdit, Me.CMSAllProceduresDelete})
        Me.CMSAllProcedures.Name = "CMSAllProcedures"
        Me.CMSAllProcedures.Size = New System.Drawing.Size(108, 48)
        'CMSAllProceduresEdit
        Me.CMSAllProceduresEdit.Name = "CMSAllProceduresEdit"
        Me.CMSAllProceduresEdit.Size = New System.Drawing.Size(107, 22)
        Me.CMSAllProceduresEdit.Text = "Edit"
        'CMSAllProceduresDelete
        Me.CMSAllProceduresDelete.Name = "CMSAllProceduresDelete"
        Me.CMSAllProceduresDelete.Size = New System.Drawing.Size(107, 22)
        Me.CMSAllProceduresDelete.Text = "Delete"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(117, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Assigned to subproject:"
        'DGProcedure
        Me.DGProcedure.AllowUserToAddRows = False
        Me.DGProcedure.AllowUserToDeleteRows = False
        Me.DGProcedure.AllowUserToResizeRows = False
        Me.DGProcedure.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGProcedure.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGProcedure.ContextMenuStrip = Me.CMSProcedure
        Me.DGProcedure.Location = New System.Drawing.Point(6, 35)
        Me.DGProcedure.Name = "DGProcedure"
        Me.DGProcedure.ReadOnly = True
        Me.DGProcedure.RowHeadersVisible = False
        Me.DGProcedure.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGProcedure.Size = New System.Drawing.Size(280, 213)
        Me.DGProcedure.TabIndex = 0
        'CMSProcedure
        Me.CMSProcedure.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMSProcedureRemove})
        Me.CMSProcedure.Name = "CMSProcedure"
        Me.CMSProcedure.Size = New System.Drawing.Size(206, 26)
        'CMSProcedureRemove
        Me.CMSProcedureRemove.Name = "CMSProcedureRemove"
        Me.CMSProcedureRemove.Size = New System.Drawing.Size(205, 22)
        Me.CMSProcedureRemove.Text = "Remove from subproject"
        'BtnEditAnasthesia
        Me.BtnEditAnasthesia.BackColor = System.Drawing.Color.Yellow
        Me.BtnEditAnasthesia.Enabled = False
        Me.BtnEditAnasthesia.Location = New System.Drawing.Point(464, 97)
        Me.BtnEditAnasthesia.Name = "BtnEditAnasthesia"
        Me.BtnEditAnasthesia.Size = New System.Drawing.Size(66, 45)
        Me.BtnEditAnasthesia.TabIndex = 38
        Me.BtnEditAnasthesia.Text = "Edit anasthesia"
        Me.BtnEditAnasthesia.UseVisualStyleBackColor = False
        'BtnNewAnasthesia
        Me.BtnNewAnasthesia.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BtnNewAnasthesia.Location = New System.Drawing.Point(545, 97)
        Me.BtnNewAnasthesia.Name = "BtnNewAnasthesia"
        Me.BtnNewAnasthesia.Size = New System.Drawing.Size(66, 45)
        Me.BtnNewAnasthesia.TabIndex = 35
        Me.BtnNewAnasthesia.Text = "New anasthesia"
        Me.BtnNewAnasthesia.UseVisualStyleBackColor = False
        'TxtBAnasthesia
        Me.TxtBAnasthesia.Location = New System.Drawing.Point(464, 71)
        Me.TxtBAnasthesia.Name = "TxtBAnasthesia"
        Me.TxtBAnasthesia.Size = New System.Drawing.Size(147, 20)
        Me.TxtBAnasthesia.TabIndex = 25
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(464, 55)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(91, 13)
        Me.Label22.TabIndex = 33
        Me.Label22.Text = "Anasthesia name:"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(313, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Anasthesia in database:"
        'DGAnasthesiasAll
        Me.DGAnasthesiasAll.AllowUserToAddRows = False
        Me.DGAnasthesiasAll.AllowUserToResizeRows = False
        Me.DGAnasthesiasAll.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGAnasthesiasAll.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DGAnasthesiasAll.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGAnasthesiasAll.ContextMenuStrip = Me.CMSAnasthesia
        Me.DGAnasthesiasAll.Location = New System.Drawing.Point(316, 32)
        Me.DGAnasthesiasAll.MultiSelect = False
        Me.DGAnasthesiasAll.Name = "DGAnasthesiasAll"
        Me.DGAnasthesiasAll.ReadOnly = True
        Me.DGAnasthesiasAll.RowHeadersVisible = False
        Me.DGAnasthesiasAll.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGAnasthesiasAll.Size = New System.Drawing.Size(142, 110)
        Me.DGAnasthesiasAll.TabIndex = 0
        'CMSAnasthesia
        Me.CMSAnasthesia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMSAnasthesiaEdit, Me.CMSAnasthesiaDelete})
        Me.CMSAnasthesia.Name = "CMSAnasthesia"
        Me.CMSAnasthesia.Size = New System.Drawing.Size(108, 48)
        'CMSAnasthesiaEdit
        Me.CMSAnasthesiaEdit.Name = "CMSAnasthesiaEdit"
        Me.CMSAnasthesiaEdit.Size = New System.Drawing.Size(107, 22)
        Me.CMSAnasthesiaEdit.Text = "Edit"
        'CMSAnasthesiaDelete
        Me.CMSAnasthesiaDelete.Name = "CMSAnasthesiaDelete"
        Me.CMSAnasthesiaDelete.Size = New System.Drawing.Size(107, 22)
        Me.CMSAnasthesiaDelete.Text = "Delete"
        'BtnEditAnalgesia
        Me.BtnEditAnalgesia.BackColor = System.Drawing.Color.Yellow
        Me.BtnEditAnalgesia.Enabled = False
        Me.BtnEditAnalgesia.Location = New System.Drawing.Point(162, 97)
        Me.BtnEditAnalgesia.Name = "BtnEditAnalgesia"
        Me.BtnEditAnalgesia.Size = New System.Drawing.Size(66, 45)
        Me.BtnEditAnalgesia.TabIndex = 32
        Me.BtnEditAnalgesia.Text = "Edit analgesia"
        Me.BtnEditAnalgesia.UseVisualStyleBackColor = False
        'BtnNewAnalgesia
        Me.BtnNewAnalgesia.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BtnNewAnalgesia.Location = New System.Drawing.Point(244, 97)
        Me.BtnNewAnalgesia.Name = "BtnNewAnalgesia"
        Me.BtnNewAnalgesia.Size = New System.Drawing.Size(66, 45)
        Me.BtnNewAnalgesia.TabIndex = 29
        Me.BtnNewAnalgesia.Text = "New analgesia"
        Me.BtnNewAnalgesia.UseVisualStyleBackColor = False
        'TxtBAnalgesia
        Me.TxtBAnalgesia.Location = New System.Drawing.Point(162, 71)
        Me.TxtBAnalgesia.Name = "TxtBAnalgesia"
        Me.TxtBAnalgesia.Size = New System.Drawing.Size(148, 20)
        Me.TxtBAnalgesia.TabIndex = 24
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(163, 55)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(85, 13)
        Me.Label20.TabIndex = 27
        Me.Label20.Text = "Analgesia name:"
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(114, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Analgesia in database:"
        'DGAnalgesiasAll
        Me.DGAnalgesiasAll.AllowUserToAddRows = False
        Me.DGAnalgesiasAll.AllowUserToResizeRows = False
        Me.DGAnalgesiasAll.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGAnalgesiasAll.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DGAnalgesiasAll.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGAnalgesiasAll.ContextMenuStrip = Me.CMSAnalgesia
        Me.DGAnalgesiasAll.Location = New System.Drawing.Point(6, 32)
        Me.DGAnalgesiasAll.MultiSelect = False
        Me.DGAnalgesiasAll.Name = "DGAnalgesiasAll"
        Me.DGAnalgesiasAll.ReadOnly = True
        Me.DGAnalgesiasAll.RowHeadersVisible = False
        Me.DGAnalgesiasAll.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGAnalgesiasAll.Size = New System.Drawing.Size(150, 110)
        Me.DGAnalgesiasAll.TabIndex = 0
        'CMSAnalgesia
        Me.CMSAnalgesia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMSAnalgesiaEdit, Me.CMSAnalgesiaDelete})
        Me.CMSAnalgesia.Name = "CMSAnalgesia"
        Me.CMSAnalgesia.Size = New System.Drawing.Size(108, 48)
        'CMSAnalgesiaEdit
        Me.CMSAnalgesiaEdit.Name = "CMSAnalgesiaEdit"
        Me.CMSAnalgesiaEdit.Size = New System.Drawing.Size(107, 22)
        Me.CMSAnalgesiaEdit.Text = "Edit"
        'CMSAnalgesiaDelete
        Me.CMSAnalgesiaDelete.Name = "CMSAnalgesiaDelete"
        Me.CMSAnalgesiaDelete.Size = New System.Drawing.Size(107, 22)
        Me.CMSAnalgesiaDelete.Text = "Delete"
        'GroupBox6
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox6.Controls.Add(Me.TxtBShowAnasthesia)
        Me.GroupBox6.Controls.Add(Me.BtnEditAnasthesia)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.BtnEditAnalgesia)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.BtnNewAnasthesia)
        Me.GroupBox6.Controls.Add(Me.TxtBShowAnalgesia)
        Me.GroupBox6.Controls.Add(Me.DGAnalgesiasAll)
        Me.GroupBox6.Controls.Add(Me.TxtBAnasthesia)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.DGAnasthesiasAll)
        Me.GroupBox6.Controls.Add(Me.BtnNewAnalgesia)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.TxtBAnalgesia)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 698)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(617, 151)
        Me.GroupBox6.TabIndex = 10
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Analgesia and Anasthesia"
        'TxtBShowAnasthesia
        Me.TxtBShowAnasthesia.Location = New System.Drawing.Point(464, 32)
        Me.TxtBShowAnasthesia.Name = "TxtBShowAnasthesia"
        Me.TxtBShowAnasthesia.ReadOnly = True
        Me.TxtBShowAnasthesia.Size = New System.Drawing.Size(147, 20)
        Me.TxtBShowAnasthesia.TabIndex = 0
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(464, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Chosen anasthesia:"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(163, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Chosen analgesia:"
        'TxtBShowAnalgesia
        Me.TxtBShowAnalgesia.Location = New System.Drawing.Point(162, 31)
        Me.TxtBShowAnalgesia.Name = "TxtBShowAnalgesia"
        Me.TxtBShowAnalgesia.ReadOnly = True
        Me.TxtBShowAnalgesia.Size = New System.Drawing.Size(148, 20)
        Me.TxtBShowAnalgesia.TabIndex = 0
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.RadioButtonWithoutSignature)
        Me.GroupBox4.Controls.Add(Me.RadioButtonWithSignature)
        Me.GroupBox4.Controls.Add(Me.BtnNewSignature)
        Me.GroupBox4.Controls.Add(Me.TxtBSignature)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.DGMice)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.TxtBShowMSubproject)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.TxtBChosenLicense)
        Me.GroupBox4.Location = New System.Drawing.Point(636, 620)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(660, 229)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Mouse Signature"
        'RadioButtonWithoutSignature
        Me.RadioButtonWithoutSignature.AutoSize = True
        Me.RadioButtonWithoutSignature.Checked = True
        Me.RadioButtonWithoutSignature.Location = New System.Drawing.Point(15, 203)
        Me.RadioButtonWithoutSignature.Name = "RadioButtonWithoutSignature"
        Me.RadioButtonWithoutSignature.Size = New System.Drawing.Size(108, 17)
        Me.RadioButtonWithoutSignature.TabIndex = 14
        Me.RadioButtonWithoutSignature.TabStop = True
        Me.RadioButtonWithoutSignature.Text = "Without signature"
        Me.RadioButtonWithoutSignature.UseVisualStyleBackColor = True
        'RadioButtonWithSignature
        Me.RadioButtonWithSignature.AutoSize = True
        Me.RadioButtonWithSignature.Location = New System.Drawing.Point(129, 203)
        Me.RadioButtonWithSignature.Name = "RadioButtonWithSignature"
        Me.RadioButtonWithSignature.Size = New System.Drawing.Size(93, 17)
        Me.RadioButtonWithSignature.TabIndex = 13
        Me.RadioButtonWithSignature.Text = "With signature"
        Me.RadioButtonWithSignature.UseVisualStyleBackColor = True
        'BtnNewSignature
        Me.BtnNewSignature.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BtnNewSignature.Location = New System.Drawing.Point(525, 194)
        Me.BtnNewSignature.Name = "BtnNewSignature"
        Me.BtnNewSignature.Size = New System.Drawing.Size(127, 33)
        Me.BtnNewSignature.TabIndex = 11
        Me.BtnNewSignature.Text = "New Signature"
        Me.BtnNewSignature.UseVisualStyleBackColor = False
        'TxtBSignature
        Me.TxtBSignature.Location = New System.Drawing.Point(371, 201)
        Me.TxtBSignature.Name = "TxtBSignature"
        Me.TxtBSignature.Size = New System.Drawing.Size(137, 20)
        Me.TxtBSignature.TabIndex = 27
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(310, 207)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Signature:"
        'DGMice
        Me.DGMice.AllowUserToAddRows = False
        Me.DGMice.AllowUserToDeleteRows = False
        Me.DGMice.AllowUserToResizeRows = False
        Me.DGMice.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGMice.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DGMice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGMice.ContextMenuStrip = Me.CMSAllProcedures
        Me.DGMice.Location = New System.Drawing.Point(6, 39)
        Me.DGMice.Name = "DGMice"
        Me.DGMice.ReadOnly = True
        Me.DGMice.RowHeadersVisible = False
        Me.DGMice.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGMice.Size = New System.Drawing.Size(646, 149)
        Me.DGMice.TabIndex = 0
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(325, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(98, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Chosen subproject:"
        'TxtBShowMSubproject
        Me.TxtBShowMSubproject.Location = New System.Drawing.Point(430, 13)
        Me.TxtBShowMSubproject.Name = "TxtBShowMSubproject"
        Me.TxtBShowMSubproject.ReadOnly = True
        Me.TxtBShowMSubproject.Size = New System.Drawing.Size(222, 20)
        Me.TxtBShowMSubproject.TabIndex = 0
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Chosen license:"
        'TxtBChosenLicense
        Me.TxtBChosenLicense.Location = New System.Drawing.Point(97, 13)
        Me.TxtBChosenLicense.Name = "TxtBChosenLicense"
        Me.TxtBChosenLicense.ReadOnly = True
        Me.TxtBChosenLicense.Size = New System.Drawing.Size(222, 20)
        Me.TxtBChosenLicense.TabIndex = 0
        'BtnGenerateReport
        Me.BtnGenerateReport.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnGenerateReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGenerateReport.Location = New System.Drawing.Point(567, 13)
        Me.BtnGenerateReport.Name = "BtnGenerateReport"
        Me.BtnGenerateReport.Size = New System.Drawing.Size(134, 42)
        Me.BtnGenerateReport.TabIndex = 0
        Me.BtnGenerateReport.Text = "Generate report"
        Me.BtnGenerateReport.UseVisualStyleBackColor = False
        'OpenFileDialog1
        Me.OpenFileDialog1.FileName = "DBMouselist"
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.BtnEditUser)
        Me.GroupBox5.Controls.Add(Me.BtnNewUser)
        Me.GroupBox5.Controls.Add(Me.TxtBUser)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.DGUsers)
        Me.GroupBox5.Location = New System.Drawing.Point(816, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(476, 114)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Users"
        'BtnEditUser
        Me.BtnEditUser.BackColor = System.Drawing.Color.Yellow
        Me.BtnEditUser.Enabled = False
        Me.BtnEditUser.Location = New System.Drawing.Point(267, 78)
        Me.BtnEditUser.Name = "BtnEditUser"
        Me.BtnEditUser.Size = New System.Drawing.Size(93, 31)
        Me.BtnEditUser.TabIndex = 0
        Me.BtnEditUser.Text = "Edit user"
        Me.BtnEditUser.UseVisualStyleBackColor = False
        'BtnNewUser
        Me.BtnNewUser.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BtnNewUser.Location = New System.Drawing.Point(366, 78)
        Me.BtnNewUser.Name = "BtnNewUser"
        Me.BtnNewUser.Size = New System.Drawing.Size(100, 31)
        Me.BtnNewUser.TabIndex = 0
        Me.BtnNewUser.Text = "New user"
        Me.BtnNewUser.UseVisualStyleBackColor = False
        'TxtBUser
        Me.TxtBUser.Location = New System.Drawing.Point(267, 29)
        Me.TxtBUser.Name = "TxtBUser"
        Me.TxtBUser.Size = New System.Drawing.Size(199, 20)
        Me.TxtBUser.TabIndex = 14
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(267, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 13)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "User:"
        'DGUsers
        Me.DGUsers.AllowUserToAddRows = False
        Me.DGUsers.AllowUserToDeleteRows = False
        Me.DGUsers.AllowUserToResizeRows = False
        Me.DGUsers.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGUsers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGUsers.ContextMenuStrip = Me.CMSUser
        Me.DGUsers.Location = New System.Drawing.Point(6, 13)
        Me.DGUsers.MultiSelect = False
        Me.DGUsers.Name = "DGUsers"
        Me.DGUsers.ReadOnly = True
        Me.DGUsers.RowHeadersVisible = False
        Me.DGUsers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGUsers.Size = New System.Drawing.Size(257, 94)
        Me.DGUsers.TabIndex = 0
        'CMSUser
        Me.CMSUser.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMSUserEdit, Me.CMSUserDelete})
        Me.CMSUser.Name = "CMSUser"
        Me.CMSUser.Size = New System.Drawing.Size(108, 48)
        'CMSUserEdit
        Me.CMSUserEdit.Name = "CMSUserEdit"
        Me.CMSUserEdit.Size = New System.Drawing.Size(107, 22)
        Me.CMSUserEdit.Text = "Edit"
        'CMSUserDelete
        Me.CMSUserDelete.Name = "CMSUserDelete"
        Me.CMSUserDelete.Size = New System.Drawing.Size(107, 22)
        Me.CMSUserDelete.Text = "Delete"
        'GroupBox7
        Me.GroupBox7.Controls.Add(Me.TxtBMaxMiceNumbLic)
        Me.GroupBox7.Controls.Add(Me.TxtBUsedMice)
        Me.GroupBox7.Controls.Add(Me.Label41)
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.GroupBox7.Controls.Add(Me.ChBRUser)
        Me.GroupBox7.Controls.Add(Me.Label19)
        Me.GroupBox7.Controls.Add(Me.TxtBReportChosenLicense)
        Me.GroupBox7.Controls.Add(Me.TxtBReportChosenUser)
        Me.GroupBox7.Controls.Add(Me.BtnGenerateReport)
        Me.GroupBox7.Location = New System.Drawing.Point(106, 12)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(707, 61)
        Me.GroupBox7.TabIndex = 16
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Generate report"
        'TxtBMaxMiceNumbLic
        Me.TxtBMaxMiceNumbLic.Location = New System.Drawing.Point(288, 36)
        Me.TxtBMaxMiceNumbLic.Name = "TxtBMaxMiceNumbLic"
        Me.TxtBMaxMiceNumbLic.ReadOnly = True
        Me.TxtBMaxMiceNumbLic.Size = New System.Drawing.Size(51, 20)
        Me.TxtBMaxMiceNumbLic.TabIndex = 0
        'TxtBUsedMice
        Me.TxtBUsedMice.Location = New System.Drawing.Point(73, 36)
        Me.TxtBUsedMice.Name = "TxtBUsedMice"
        Me.TxtBUsedMice.ReadOnly = True
        Me.TxtBUsedMice.Size = New System.Drawing.Size(51, 20)
        Me.TxtBUsedMice.TabIndex = 0
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(130, 39)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(152, 13)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "Max number of mice in license:"
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(6, 39)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(60, 13)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Used mice:"
        'ChBRUser
        Me.ChBRUser.AutoSize = True
        Me.ChBRUser.Location = New System.Drawing.Point(293, 15)
        Me.ChBRUser.Name = "ChBRUser"
        Me.ChBRUser.Size = New System.Drawing.Size(99, 17)
        Me.ChBRUser.TabIndex = 0
        Me.ChBRUser.Text = "for chosen user"
        Me.ChBRUser.UseVisualStyleBackColor = True
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(61, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "For license:"
        'TxtBReportChosenLicense
        Me.TxtBReportChosenLicense.Location = New System.Drawing.Point(73, 13)
        Me.TxtBReportChosenLicense.Name = "TxtBReportChosenLicense"
        Me.TxtBReportChosenLicense.ReadOnly = True
        Me.TxtBReportChosenLicense.Size = New System.Drawing.Size(209, 20)
        Me.TxtBReportChosenLicense.TabIndex = 0
        'TxtBReportChosenUser
        Me.TxtBReportChosenUser.Location = New System.Drawing.Point(398, 13)
        Me.TxtBReportChosenUser.Name = "TxtBReportChosenUser"
        Me.TxtBReportChosenUser.ReadOnly = True
        Me.TxtBReportChosenUser.Size = New System.Drawing.Size(163, 20)
        Me.TxtBReportChosenUser.TabIndex = 0
        'EventLog1
        Me.EventLog1.SynchronizingObject = Me
        'GroupBox9
        Me.GroupBox9.Controls.Add(Me.BtnAssignCumCrit)
        Me.GroupBox9.Controls.Add(Me.BtnEditCriteria)
        Me.GroupBox9.Controls.Add(Me.BtnNewCriteria)
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.TxtBCumCritBehavior)
        Me.GroupBox9.Controls.Add(Me.Label32)
        Me.GroupBox9.Controls.Add(Me.TxtBCumCritIncontinence)
        Me.GroupBox9.Controls.Add(Me.Label34)
        Me.GroupBox9.Controls.Add(Me.TxtBCumCritWeight)
        Me.GroupBox9.Controls.Add(Me.Label38)
        Me.GroupBox9.Controls.Add(Me.TxtBCumCritMotoricScore)
        Me.GroupBox9.Controls.Add(Me.DGCumulativeCriteria)
        Me.GroupBox9.Location = New System.Drawing.Point(816, 126)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(478, 97)
        Me.GroupBox9.TabIndex = 17
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Cumulative criteria (if not specified - enter 0)"
        'BtnAssignCumCrit
        Me.BtnAssignCumCrit.BackColor = System.Drawing.Color.LightSkyBlue
        Me.BtnAssignCumCrit.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAssignCumCrit.Location = New System.Drawing.Point(270, 60)
        Me.BtnAssignCumCrit.Name = "BtnAssignCumCrit"
        Me.BtnAssignCumCrit.Size = New System.Drawing.Size(32, 29)
        Me.BtnAssignCumCrit.TabIndex = 0
        Me.BtnAssignCumCrit.Text = "<"
        Me.BtnAssignCumCrit.UseVisualStyleBackColor = False
        'BtnEditCriteria
        Me.BtnEditCriteria.BackColor = System.Drawing.Color.Yellow
        Me.BtnEditCriteria.Enabled = False
        Me.BtnEditCriteria.Location = New System.Drawing.Point(308, 60)
        Me.BtnEditCriteria.Name = "BtnEditCriteria"
        Me.BtnEditCriteria.Size = New System.Drawing.Size(76, 31)
        Me.BtnEditCriteria.TabIndex = 0
        Me.BtnEditCriteria.Text = "Edit Criteria"
        Me.BtnEditCriteria.UseVisualStyleBackColor = False
        'BtnNewCriteria
        Me.BtnNewCriteria.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BtnNewCriteria.Location = New System.Drawing.Point(390, 60)
        Me.BtnNewCriteria.Name = "BtnNewCriteria"
        Me.BtnNewCriteria.Size = New System.Drawing.Size(81, 31)
        Me.BtnNewCriteria.TabIndex = 0
        Me.BtnNewCriteria.Text = "New Criteria"
        Me.BtnNewCriteria.UseVisualStyleBackColor = False
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(378, 39)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(52, 13)
        Me.Label30.TabIndex = 21
        Me.Label30.Text = "Behavior:"
        'TxtBCumCritBehavior
        Me.TxtBCumCritBehavior.Location = New System.Drawing.Point(440, 35)
        Me.TxtBCumCritBehavior.Name = "TxtBCumCritBehavior"
        Me.TxtBCumCritBehavior.Size = New System.Drawing.Size(31, 20)
        Me.TxtBCumCritBehavior.TabIndex = 18
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(268, 38)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(72, 13)
        Me.Label32.TabIndex = 19
        Me.Label32.Text = "Incontinence:"
        'TxtBCumCritIncontinence
        Me.TxtBCumCritIncontinence.Location = New System.Drawing.Point(346, 35)
        Me.TxtBCumCritIncontinence.Name = "TxtBCumCritIncontinence"
        Me.TxtBCumCritIncontinence.Size = New System.Drawing.Size(31, 20)
        Me.TxtBCumCritIncontinence.TabIndex = 17
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(378, 13)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(61, 13)
        Me.Label34.TabIndex = 17
        Me.Label34.Text = "Weight (%):"
        'TxtBCumCritWeight
        Me.TxtBCumCritWeight.Location = New System.Drawing.Point(440, 10)
        Me.TxtBCumCritWeight.Name = "TxtBCumCritWeight"
        Me.TxtBCumCritWeight.Size = New System.Drawing.Size(31, 20)
        Me.TxtBCumCritWeight.TabIndex = 16
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(266, 13)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(74, 13)
        Me.Label38.TabIndex = 15
        Me.Label38.Text = "Motoric score:"
        'TxtBCumCritMotoricScore
        Me.TxtBCumCritMotoricScore.Location = New System.Drawing.Point(346, 10)
        Me.TxtBCumCritMotoricScore.Name = "TxtBCumCritMotoricScore"
        Me.TxtBCumCritMotoricScore.Size = New System.Drawing.Size(31, 20)
        Me.TxtBCumCritMotoricScore.TabIndex = 15
        'DGCumulativeCriteria
        Me.DGCumulativeCriteria.AllowUserToAddRows = False
        Me.DGCumulativeCriteria.AllowUserToDeleteRows = False
        Me.DGCumulativeCriteria.AllowUserToResizeRows = False
        Me.DGCumulativeCriteria.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGCumulativeCriteria.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGCumulativeCriteria.ContextMenuStrip = Me.CMSCumulativeCriteria
        Me.DGCumulativeCriteria.Location = New System.Drawing.Point(5, 19)
        Me.DGCumulativeCriteria.MultiSelect = False
        Me.DGCumulativeCriteria.Name = "DGCumulativeCriteria"
        Me.DGCumulativeCriteria.ReadOnly = True
        Me.DGCumulativeCriteria.RowHeadersVisible = False
        Me.DGCumulativeCriteria.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGCumulativeCriteria.Size = New System.Drawing.Size(257, 72)
        Me.DGCumulativeCriteria.TabIndex = 0
        'CMSCumulativeCriteria
        Me.CMSCumulativeCriteria.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMSCumulativeCriteriaEdit, Me.CMSCumulativeCriteriaDelete})
        Me.CMSCumulativeCriteria.Name = "CMSUser"
        Me.CMSCumulativeCriteria.Size = New System.Drawing.Size(108, 48)
        'CMSCumulativeCriteriaEdit
        Me.CMSCumulativeCriteriaEdit.Name = "CMSCumulativeCriteriaEdit"
        Me.CMSCumulativeCriteriaEdit.Size = New System.Drawing.Size(107, 22)
        Me.CMSCumulativeCriteriaEdit.Text = "Edit"
        'CMSCumulativeCriteriaDelete
        Me.CMSCumulativeCriteriaDelete.Name = "CMSCumulativeCriteriaDelete"
        Me.CMSCumulativeCriteriaDelete.Size = New System.Drawing.Size(107, 22)
        Me.CMSCumulativeCriteriaDelete.Text = "Delete"
        'GroupBox10
        Me.GroupBox10.Controls.Add(Me.DGTermination)
        Me.GroupBox10.Controls.Add(Me.BtnEditTermination)
        Me.GroupBox10.Controls.Add(Me.BtnNewTermination)
        Me.GroupBox10.Controls.Add(Me.TxtBTermination)
        Me.GroupBox10.Controls.Add(Me.Label40)
        Me.GroupBox10.Location = New System.Drawing.Point(636, 518)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(659, 96)
        Me.GroupBox10.TabIndex = 18
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Termination"
        'DGTermination
        Me.DGTermination.AllowUserToAddRows = False
        Me.DGTermination.AllowUserToDeleteRows = False
        Me.DGTermination.AllowUserToResizeRows = False
        Me.DGTermination.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGTermination.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGTermination.ContextMenuStrip = Me.CMSTermination
        Me.DGTermination.Location = New System.Drawing.Point(6, 14)
        Me.DGTermination.MultiSelect = False
        Me.DGTermination.Name = "DGTermination"
        Me.DGTermination.ReadOnly = True
        Me.DGTermination.RowHeadersVisible = False
        Me.DGTermination.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGTermination.Size = New System.Drawing.Size(257, 76)
        Me.DGTermination.TabIndex = 0
        'CMSTermination
        Me.CMSTermination.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMSTerminationEdit, Me.CMSTerminationDelete})
        Me.CMSTermination.Name = "CMSTermination"
        Me.CMSTermination.Size = New System.Drawing.Size(108, 48)
        'CMSTerminationEdit
        Me.CMSTerminationEdit.Name = "CMSTerminationEdit"
        Me.CMSTerminationEdit.Size = New System.Drawing.Size(107, 22)
        Me.CMSTerminationEdit.Text = "Edit"
        'CMSTerminationDelete
        Me.CMSTerminationDelete.Name = "CMSTerminationDelete"
        Me.CMSTerminationDelete.Size = New System.Drawing.Size(107, 22)
        Me.CMSTerminationDelete.Text = "Delete"
        'BtnEditTermination
        Me.BtnEditTermination.BackColor = System.Drawing.Color.Yellow
        Me.BtnEditTermination.Enabled = False
        Me.BtnEditTermination.Location = New System.Drawing.Point(267, 59)
        Me.BtnEditTermination.Name = "BtnEditTermination"
        Me.BtnEditTermination.Size = New System.Drawing.Size(93, 31)
        Me.BtnEditTermination.TabIndex = 7
        Me.BtnEditTermination.Text = "Edit termination"
        Me.BtnEditTermination.UseVisualStyleBackColor = False
        'BtnNewTermination
        Me.BtnNewTermination.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BtnNewTermination.Location = New System.Drawing.Point(551, 58)
        Me.BtnNewTermination.Name = "BtnNewTermination"
        Me.BtnNewTermination.Size = New System.Drawing.Size(100, 31)
        Me.BtnNewTermination.TabIndex = 4
        Me.BtnNewTermination.Text = "New termination"
        Me.BtnNewTermination.UseVisualStyleBackColor = False
        'TxtBTermination
        Me.TxtBTermination.Location = New System.Drawing.Point(267, 32)
        Me.TxtBTermination.Name = "TxtBTermination"
        Me.TxtBTermination.Size = New System.Drawing.Size(384, 20)
        Me.TxtBTermination.TabIndex = 26
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(267, 15)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(65, 13)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "Termination:"
        'TxtBUsedMiceSubproject
        Me.TxtBUsedMiceSubproject.Location = New System.Drawing.Point(326, 60)
        Me.TxtBUsedMiceSubproject.Name = "TxtBUsedMiceSubproject"
        Me.TxtBUsedMiceSubproject.ReadOnly = True
        Me.TxtBUsedMiceSubproject.Size = New System.Drawing.Size(35, 20)
        Me.TxtBUsedMiceSubproject.TabIndex = 0
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(266, 63)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(60, 13)
        Me.Label42.TabIndex = 22
        Me.Label42.Text = "Used mice:"
        'mouselistmoderator
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1306, 861)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.BtnLoadDB)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBoxLicense)
        Me.Controls.Add(Me.GroupBox7)
        Me.Name = "mouselistmoderator"
        Me.Text = "MouseList Moderator"
        Me.GroupBoxLicense.ResumeLayout(False)
        Me.GroupBoxLicense.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.DGLicense, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMSLicense.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGSubproject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMSSubproject.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGGenotype, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMSGenotype.ResumeLayout(False)
        CType(Me.DGGenotypesAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMSAllGenotypes.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DGShowAnasthesiaAnalgesia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGProceduresAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMSAllProcedures.ResumeLayout(False)
        CType(Me.DGProcedure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMSProcedure.ResumeLayout(False)
        CType(Me.DGAnasthesiasAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMSAnasthesia.ResumeLayout(False)
        CType(Me.DGAnalgesiasAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMSAnalgesia.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DGMice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.DGUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMSUser.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.EventLog1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.DGCumulativeCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMSCumulativeCriteria.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.DGTermination, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMSTermination.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
