<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LorlaLin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            If disposing AndAlso SQL_Con IsNot Nothing Then SQL_Con.Close()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LorlaLin))
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"", "", "1"}, -1)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtBackUpSPUpdate = New System.Windows.Forms.TextBox
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.tsMain = New System.Windows.Forms.TabControl
        Me.FIRST_PAGE = New System.Windows.Forms.TabPage
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.DATABASE = New System.Windows.Forms.TabPage
        Me.btnCreateConString = New System.Windows.Forms.Button
        Me.pnlDbSelectionType = New System.Windows.Forms.Panel
        Me.optAllDatabase = New System.Windows.Forms.RadioButton
        Me.optUserDatabases = New System.Windows.Forms.RadioButton
        Me.optSltdDatabases = New System.Windows.Forms.RadioButton
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lstvDatabase = New System.Windows.Forms.ListView
        Me.lstvClmnDatabase = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.OCCURENCE = New System.Windows.Forms.TabPage
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.pnlDailyProperties = New System.Windows.Forms.GroupBox
        Me.pnlOccursRecursivelyInADay = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtOccursHrCount = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtOccurecneDailyStartTime = New System.Windows.Forms.DateTimePicker
        Me.cmbOccursInterval = New System.Windows.Forms.ComboBox
        Me.dtOccurecneDailyEndTime = New System.Windows.Forms.DateTimePicker
        Me.dtOccursAt = New System.Windows.Forms.DateTimePicker
        Me.optOccursRecoursivelyInADay = New System.Windows.Forms.RadioButton
        Me.optOccursOnce = New System.Windows.Forms.RadioButton
        Me.pnlDuration = New System.Windows.Forms.GroupBox
        Me.dtEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.optNoEndDate = New System.Windows.Forms.RadioButton
        Me.optEndDate = New System.Windows.Forms.RadioButton
        Me.gbPeriodDetails = New System.Windows.Forms.GroupBox
        Me.pnlDaysCheckBox = New System.Windows.Forms.Panel
        Me.ChkWenesday = New System.Windows.Forms.CheckBox
        Me.ChkTuesday = New System.Windows.Forms.CheckBox
        Me.ChkSaturday = New System.Windows.Forms.CheckBox
        Me.ChkFriday = New System.Windows.Forms.CheckBox
        Me.ChkThursday = New System.Windows.Forms.CheckBox
        Me.ChkSunday = New System.Windows.Forms.CheckBox
        Me.ChkMonday = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblWeeksMonths = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtOccurenceWeekCount = New System.Windows.Forms.NumericUpDown
        Me.txtOccurenceDayCount = New System.Windows.Forms.NumericUpDown
        Me.gbOccurs = New System.Windows.Forms.GroupBox
        Me.optMonthly = New System.Windows.Forms.RadioButton
        Me.optWeekly = New System.Windows.Forms.RadioButton
        Me.optDaily = New System.Windows.Forms.RadioButton
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.SAVEPATH = New System.Windows.Forms.TabPage
        Me.btnGetBackup = New System.Windows.Forms.Button
        Me.pnlBackUpPath = New System.Windows.Forms.Panel
        Me.optUserDefaultDirectoryPath = New System.Windows.Forms.RadioButton
        Me.opSpecificBackUpDir = New System.Windows.Forms.RadioButton
        Me.txtBackUpPath = New System.Windows.Forms.TextBox
        Me.btnBrowseBackUpPAth = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtBackUpFileExtension = New System.Windows.Forms.TextBox
        Me.cmbRemoveType = New System.Windows.Forms.ComboBox
        Me.txtRemoveBakNoOfDays = New System.Windows.Forms.NumericUpDown
        Me.chkRemoveOldBackUp = New System.Windows.Forms.CheckBox
        Me.chkCreateSubDirectory = New System.Windows.Forms.CheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.LAST_PAGE = New System.Windows.Forms.TabPage
        Me.chkScheduledForBackup = New System.Windows.Forms.CheckBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.pnlOtherUserAccounts = New System.Windows.Forms.Panel
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtConfirmPassword = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.optOtherUserDetails = New System.Windows.Forms.RadioButton
        Me.optUseDefaultUser = New System.Windows.Forms.RadioButton
        Me.FBD_BackUp_PAth = New System.Windows.Forms.FolderBrowserDialog
        Me.Panel1.SuspendLayout()
        Me.tsMain.SuspendLayout()
        Me.FIRST_PAGE.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DATABASE.SuspendLayout()
        Me.pnlDbSelectionType.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OCCURENCE.SuspendLayout()
        Me.pnlDailyProperties.SuspendLayout()
        Me.pnlOccursRecursivelyInADay.SuspendLayout()
        CType(Me.txtOccursHrCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDuration.SuspendLayout()
        Me.gbPeriodDetails.SuspendLayout()
        Me.pnlDaysCheckBox.SuspendLayout()
        CType(Me.txtOccurenceWeekCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOccurenceDayCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbOccurs.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SAVEPATH.SuspendLayout()
        Me.pnlBackUpPath.SuspendLayout()
        CType(Me.txtRemoveBakNoOfDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LAST_PAGE.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.pnlOtherUserAccounts.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtBackUpSPUpdate)
        Me.Panel1.Controls.Add(Me.btnBack)
        Me.Panel1.Controls.Add(Me.btnNext)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnHelp)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 421)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(608, 52)
        Me.Panel1.TabIndex = 1
        '
        'txtBackUpSPUpdate
        '
        Me.txtBackUpSPUpdate.Location = New System.Drawing.Point(23, 15)
        Me.txtBackUpSPUpdate.Name = "txtBackUpSPUpdate"
        Me.txtBackUpSPUpdate.Size = New System.Drawing.Size(33, 20)
        Me.txtBackUpSPUpdate.TabIndex = 5
        Me.txtBackUpSPUpdate.Text = resources.GetString("txtBackUpSPUpdate.Text")
        Me.txtBackUpSPUpdate.Visible = False
        '
        'btnBack
        '
        Me.btnBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBack.Location = New System.Drawing.Point(264, 9)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(80, 30)
        Me.btnBack.TabIndex = 0
        Me.btnBack.Text = "<<&Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.Location = New System.Drawing.Point(343, 9)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(80, 30)
        Me.btnNext.TabIndex = 0
        Me.btnNext.Text = "&Next>>"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(429, 9)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.Location = New System.Drawing.Point(515, 9)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(80, 30)
        Me.btnHelp.TabIndex = 0
        Me.btnHelp.Text = "&Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'tsMain
        '
        Me.tsMain.Alignment = System.Windows.Forms.TabAlignment.Right
        Me.tsMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tsMain.Controls.Add(Me.FIRST_PAGE)
        Me.tsMain.Controls.Add(Me.DATABASE)
        Me.tsMain.Controls.Add(Me.OCCURENCE)
        Me.tsMain.Controls.Add(Me.SAVEPATH)
        Me.tsMain.Controls.Add(Me.LAST_PAGE)
        Me.tsMain.Location = New System.Drawing.Point(0, -2)
        Me.tsMain.Multiline = True
        Me.tsMain.Name = "tsMain"
        Me.tsMain.SelectedIndex = 0
        Me.tsMain.Size = New System.Drawing.Size(608, 421)
        Me.tsMain.TabIndex = 0
        '
        'FIRST_PAGE
        '
        Me.FIRST_PAGE.BackColor = System.Drawing.Color.White
        Me.FIRST_PAGE.Controls.Add(Me.Label3)
        Me.FIRST_PAGE.Controls.Add(Me.Label2)
        Me.FIRST_PAGE.Controls.Add(Me.Label1)
        Me.FIRST_PAGE.Controls.Add(Me.PictureBox1)
        Me.FIRST_PAGE.Controls.Add(Me.Label4)
        Me.FIRST_PAGE.Location = New System.Drawing.Point(4, 4)
        Me.FIRST_PAGE.Name = "FIRST_PAGE"
        Me.FIRST_PAGE.Padding = New System.Windows.Forms.Padding(3)
        Me.FIRST_PAGE.Size = New System.Drawing.Size(581, 413)
        Me.FIRST_PAGE.TabIndex = 0
        Me.FIRST_PAGE.Text = "FIRSTPAGE"
        Me.FIRST_PAGE.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(249, 199)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(275, 19)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Perform database backups."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(213, 148)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(275, 38)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = " that the SQL Server agent can run on regular basis. With this wizard you can"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.Label1.Location = New System.Drawing.Point(162, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(401, 86)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Sql Server Maintenance Plan Wizard"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox1.Image = Global.LorlaLin.My.Resources.Resources.Server2
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(148, 407)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 48.0!)
        Me.Label4.Location = New System.Drawing.Point(193, 151)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 73)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "."
        '
        'DATABASE
        '
        Me.DATABASE.BackColor = System.Drawing.SystemColors.Control
        Me.DATABASE.Controls.Add(Me.btnCreateConString)
        Me.DATABASE.Controls.Add(Me.pnlDbSelectionType)
        Me.DATABASE.Controls.Add(Me.Label25)
        Me.DATABASE.Controls.Add(Me.Label18)
        Me.DATABASE.Controls.Add(Me.Label16)
        Me.DATABASE.Controls.Add(Me.PictureBox2)
        Me.DATABASE.Controls.Add(Me.lstvDatabase)
        Me.DATABASE.Location = New System.Drawing.Point(4, 4)
        Me.DATABASE.Name = "DATABASE"
        Me.DATABASE.Padding = New System.Windows.Forms.Padding(3)
        Me.DATABASE.Size = New System.Drawing.Size(581, 413)
        Me.DATABASE.TabIndex = 1
        Me.DATABASE.Text = "TabPage2"
        '
        'btnCreateConString
        '
        Me.btnCreateConString.Location = New System.Drawing.Point(27, 368)
        Me.btnCreateConString.Name = "btnCreateConString"
        Me.btnCreateConString.Size = New System.Drawing.Size(186, 30)
        Me.btnCreateConString.TabIndex = 15
        Me.btnCreateConString.Text = "Create Connection String"
        Me.btnCreateConString.UseVisualStyleBackColor = True
        '
        'pnlDbSelectionType
        '
        Me.pnlDbSelectionType.Controls.Add(Me.optAllDatabase)
        Me.pnlDbSelectionType.Controls.Add(Me.optUserDatabases)
        Me.pnlDbSelectionType.Controls.Add(Me.optSltdDatabases)
        Me.pnlDbSelectionType.Location = New System.Drawing.Point(130, 103)
        Me.pnlDbSelectionType.Name = "pnlDbSelectionType"
        Me.pnlDbSelectionType.Size = New System.Drawing.Size(143, 76)
        Me.pnlDbSelectionType.TabIndex = 14
        '
        'optAllDatabase
        '
        Me.optAllDatabase.AutoSize = True
        Me.optAllDatabase.Checked = True
        Me.optAllDatabase.Location = New System.Drawing.Point(3, 3)
        Me.optAllDatabase.Name = "optAllDatabase"
        Me.optAllDatabase.Size = New System.Drawing.Size(90, 17)
        Me.optAllDatabase.TabIndex = 0
        Me.optAllDatabase.TabStop = True
        Me.optAllDatabase.Tag = "ALL"
        Me.optAllDatabase.Text = "All Databases"
        Me.optAllDatabase.UseVisualStyleBackColor = True
        '
        'optUserDatabases
        '
        Me.optUserDatabases.AutoSize = True
        Me.optUserDatabases.Location = New System.Drawing.Point(3, 26)
        Me.optUserDatabases.Name = "optUserDatabases"
        Me.optUserDatabases.Size = New System.Drawing.Size(115, 17)
        Me.optUserDatabases.TabIndex = 0
        Me.optUserDatabases.Tag = "USER"
        Me.optUserDatabases.Text = "All User Databases"
        Me.optUserDatabases.UseVisualStyleBackColor = True
        '
        'optSltdDatabases
        '
        Me.optSltdDatabases.AutoSize = True
        Me.optSltdDatabases.Location = New System.Drawing.Point(3, 49)
        Me.optSltdDatabases.Name = "optSltdDatabases"
        Me.optSltdDatabases.Size = New System.Drawing.Size(109, 17)
        Me.optSltdDatabases.TabIndex = 0
        Me.optSltdDatabases.Tag = "SELECTED"
        Me.optSltdDatabases.Text = "These Databases"
        Me.optSltdDatabases.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label25.Location = New System.Drawing.Point(26, 351)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(341, 15)
        Me.Label25.TabIndex = 13
        Me.Label25.Text = "(Please click below, if no database name is shown in this list!)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label18.Location = New System.Drawing.Point(61, 38)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(235, 15)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "Which database you want to take backup?"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!)
        Me.Label16.Location = New System.Drawing.Point(6, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(183, 26)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Select Databases"
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Image = Global.LorlaLin.My.Resources.Resources.maintanencePlanHeader
        Me.PictureBox2.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(575, 71)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 11
        Me.PictureBox2.TabStop = False
        '
        'lstvDatabase
        '
        Me.lstvDatabase.CheckBoxes = True
        Me.lstvDatabase.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lstvClmnDatabase})
        Me.lstvDatabase.Enabled = False
        Me.lstvDatabase.FullRowSelect = True
        Me.lstvDatabase.GridLines = True
        Me.lstvDatabase.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem2.StateImageIndex = 0
        Me.lstvDatabase.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem2})
        Me.lstvDatabase.Location = New System.Drawing.Point(130, 185)
        Me.lstvDatabase.Name = "lstvDatabase"
        Me.lstvDatabase.Size = New System.Drawing.Size(295, 161)
        Me.lstvDatabase.TabIndex = 10
        Me.lstvDatabase.UseCompatibleStateImageBehavior = False
        Me.lstvDatabase.View = System.Windows.Forms.View.Details
        '
        'lstvClmnDatabase
        '
        Me.lstvClmnDatabase.Text = "Databases"
        Me.lstvClmnDatabase.Width = 279
        '
        'OCCURENCE
        '
        Me.OCCURENCE.Controls.Add(Me.Label19)
        Me.OCCURENCE.Controls.Add(Me.Label15)
        Me.OCCURENCE.Controls.Add(Me.pnlDailyProperties)
        Me.OCCURENCE.Controls.Add(Me.pnlDuration)
        Me.OCCURENCE.Controls.Add(Me.gbPeriodDetails)
        Me.OCCURENCE.Controls.Add(Me.gbOccurs)
        Me.OCCURENCE.Controls.Add(Me.PictureBox3)
        Me.OCCURENCE.Location = New System.Drawing.Point(4, 4)
        Me.OCCURENCE.Name = "OCCURENCE"
        Me.OCCURENCE.Padding = New System.Windows.Forms.Padding(3)
        Me.OCCURENCE.Size = New System.Drawing.Size(581, 413)
        Me.OCCURENCE.TabIndex = 2
        Me.OCCURENCE.Text = "TabPage3"
        Me.OCCURENCE.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label19.Location = New System.Drawing.Point(67, 38)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(171, 15)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "Schedule the back up process"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!)
        Me.Label15.Location = New System.Drawing.Point(8, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(278, 26)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Select Recurring Properties"
        '
        'pnlDailyProperties
        '
        Me.pnlDailyProperties.Controls.Add(Me.pnlOccursRecursivelyInADay)
        Me.pnlDailyProperties.Controls.Add(Me.dtOccursAt)
        Me.pnlDailyProperties.Controls.Add(Me.optOccursRecoursivelyInADay)
        Me.pnlDailyProperties.Controls.Add(Me.optOccursOnce)
        Me.pnlDailyProperties.Location = New System.Drawing.Point(44, 207)
        Me.pnlDailyProperties.Name = "pnlDailyProperties"
        Me.pnlDailyProperties.Size = New System.Drawing.Size(451, 104)
        Me.pnlDailyProperties.TabIndex = 0
        Me.pnlDailyProperties.TabStop = False
        Me.pnlDailyProperties.Text = "Daily"
        '
        'pnlOccursRecursivelyInADay
        '
        Me.pnlOccursRecursivelyInADay.Controls.Add(Me.Label6)
        Me.pnlOccursRecursivelyInADay.Controls.Add(Me.txtOccursHrCount)
        Me.pnlOccursRecursivelyInADay.Controls.Add(Me.Label5)
        Me.pnlOccursRecursivelyInADay.Controls.Add(Me.dtOccurecneDailyStartTime)
        Me.pnlOccursRecursivelyInADay.Controls.Add(Me.cmbOccursInterval)
        Me.pnlOccursRecursivelyInADay.Controls.Add(Me.dtOccurecneDailyEndTime)
        Me.pnlOccursRecursivelyInADay.Location = New System.Drawing.Point(126, 49)
        Me.pnlOccursRecursivelyInADay.Name = "pnlOccursRecursivelyInADay"
        Me.pnlOccursRecursivelyInADay.Size = New System.Drawing.Size(311, 51)
        Me.pnlOccursRecursivelyInADay.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(146, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Ending at"
        '
        'txtOccursHrCount
        '
        Me.txtOccursHrCount.Location = New System.Drawing.Point(4, 5)
        Me.txtOccursHrCount.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.txtOccursHrCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtOccursHrCount.Name = "txtOccursHrCount"
        Me.txtOccursHrCount.Size = New System.Drawing.Size(48, 20)
        Me.txtOccursHrCount.TabIndex = 3
        Me.txtOccursHrCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(146, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Starting at"
        '
        'dtOccurecneDailyStartTime
        '
        Me.dtOccurecneDailyStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtOccurecneDailyStartTime.Location = New System.Drawing.Point(208, 3)
        Me.dtOccurecneDailyStartTime.Name = "dtOccurecneDailyStartTime"
        Me.dtOccurecneDailyStartTime.ShowUpDown = True
        Me.dtOccurecneDailyStartTime.Size = New System.Drawing.Size(94, 20)
        Me.dtOccurecneDailyStartTime.TabIndex = 2
        '
        'cmbOccursInterval
        '
        Me.cmbOccursInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOccursInterval.FormattingEnabled = True
        Me.cmbOccursInterval.Items.AddRange(New Object() {"Hours"})
        Me.cmbOccursInterval.Location = New System.Drawing.Point(62, 3)
        Me.cmbOccursInterval.Name = "cmbOccursInterval"
        Me.cmbOccursInterval.Size = New System.Drawing.Size(61, 21)
        Me.cmbOccursInterval.TabIndex = 4
        '
        'dtOccurecneDailyEndTime
        '
        Me.dtOccurecneDailyEndTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtOccurecneDailyEndTime.Location = New System.Drawing.Point(208, 29)
        Me.dtOccurecneDailyEndTime.Name = "dtOccurecneDailyEndTime"
        Me.dtOccurecneDailyEndTime.ShowUpDown = True
        Me.dtOccurecneDailyEndTime.Size = New System.Drawing.Size(94, 20)
        Me.dtOccurecneDailyEndTime.TabIndex = 2
        '
        'dtOccursAt
        '
        Me.dtOccursAt.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtOccursAt.Location = New System.Drawing.Point(131, 25)
        Me.dtOccursAt.Name = "dtOccursAt"
        Me.dtOccursAt.ShowUpDown = True
        Me.dtOccursAt.Size = New System.Drawing.Size(94, 20)
        Me.dtOccursAt.TabIndex = 2
        '
        'optOccursRecoursivelyInADay
        '
        Me.optOccursRecoursivelyInADay.AutoSize = True
        Me.optOccursRecoursivelyInADay.Location = New System.Drawing.Point(24, 51)
        Me.optOccursRecoursivelyInADay.Name = "optOccursRecoursivelyInADay"
        Me.optOccursRecoursivelyInADay.Size = New System.Drawing.Size(89, 17)
        Me.optOccursRecoursivelyInADay.TabIndex = 1
        Me.optOccursRecoursivelyInADay.Tag = "2"
        Me.optOccursRecoursivelyInADay.Text = "Occurs Every"
        Me.optOccursRecoursivelyInADay.UseVisualStyleBackColor = True
        '
        'optOccursOnce
        '
        Me.optOccursOnce.AutoSize = True
        Me.optOccursOnce.Checked = True
        Me.optOccursOnce.Location = New System.Drawing.Point(24, 27)
        Me.optOccursOnce.Name = "optOccursOnce"
        Me.optOccursOnce.Size = New System.Drawing.Size(101, 17)
        Me.optOccursOnce.TabIndex = 1
        Me.optOccursOnce.TabStop = True
        Me.optOccursOnce.Tag = "1"
        Me.optOccursOnce.Text = "Occurs once at."
        Me.optOccursOnce.UseVisualStyleBackColor = True
        '
        'pnlDuration
        '
        Me.pnlDuration.Controls.Add(Me.dtEndDate)
        Me.pnlDuration.Controls.Add(Me.dtStartDate)
        Me.pnlDuration.Controls.Add(Me.Label7)
        Me.pnlDuration.Controls.Add(Me.optNoEndDate)
        Me.pnlDuration.Controls.Add(Me.optEndDate)
        Me.pnlDuration.Location = New System.Drawing.Point(44, 313)
        Me.pnlDuration.Name = "pnlDuration"
        Me.pnlDuration.Size = New System.Drawing.Size(451, 82)
        Me.pnlDuration.TabIndex = 0
        Me.pnlDuration.TabStop = False
        Me.pnlDuration.Text = "Duration"
        '
        'dtEndDate
        '
        Me.dtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEndDate.Location = New System.Drawing.Point(265, 33)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.ShowUpDown = True
        Me.dtEndDate.Size = New System.Drawing.Size(94, 20)
        Me.dtEndDate.TabIndex = 2
        '
        'dtStartDate
        '
        Me.dtStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtStartDate.Location = New System.Drawing.Point(84, 33)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.ShowUpDown = True
        Me.dtStartDate.Size = New System.Drawing.Size(94, 20)
        Me.dtStartDate.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(22, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Starting at"
        '
        'optNoEndDate
        '
        Me.optNoEndDate.AutoSize = True
        Me.optNoEndDate.Checked = True
        Me.optNoEndDate.Location = New System.Drawing.Point(189, 56)
        Me.optNoEndDate.Name = "optNoEndDate"
        Me.optNoEndDate.Size = New System.Drawing.Size(84, 17)
        Me.optNoEndDate.TabIndex = 1
        Me.optNoEndDate.TabStop = True
        Me.optNoEndDate.Tag = "FALSE"
        Me.optNoEndDate.Text = "No end date"
        Me.optNoEndDate.UseVisualStyleBackColor = True
        '
        'optEndDate
        '
        Me.optEndDate.AutoSize = True
        Me.optEndDate.Location = New System.Drawing.Point(189, 33)
        Me.optEndDate.Name = "optEndDate"
        Me.optEndDate.Size = New System.Drawing.Size(70, 17)
        Me.optEndDate.TabIndex = 1
        Me.optEndDate.Tag = "TRUE"
        Me.optEndDate.Text = "End Date"
        Me.optEndDate.UseVisualStyleBackColor = True
        '
        'gbPeriodDetails
        '
        Me.gbPeriodDetails.Controls.Add(Me.pnlDaysCheckBox)
        Me.gbPeriodDetails.Controls.Add(Me.Label9)
        Me.gbPeriodDetails.Controls.Add(Me.lblWeeksMonths)
        Me.gbPeriodDetails.Controls.Add(Me.Label8)
        Me.gbPeriodDetails.Controls.Add(Me.txtOccurenceWeekCount)
        Me.gbPeriodDetails.Controls.Add(Me.txtOccurenceDayCount)
        Me.gbPeriodDetails.Location = New System.Drawing.Point(174, 101)
        Me.gbPeriodDetails.Name = "gbPeriodDetails"
        Me.gbPeriodDetails.Size = New System.Drawing.Size(321, 100)
        Me.gbPeriodDetails.TabIndex = 0
        Me.gbPeriodDetails.TabStop = False
        Me.gbPeriodDetails.Text = "Daily"
        '
        'pnlDaysCheckBox
        '
        Me.pnlDaysCheckBox.Controls.Add(Me.ChkWenesday)
        Me.pnlDaysCheckBox.Controls.Add(Me.ChkTuesday)
        Me.pnlDaysCheckBox.Controls.Add(Me.ChkSaturday)
        Me.pnlDaysCheckBox.Controls.Add(Me.ChkFriday)
        Me.pnlDaysCheckBox.Controls.Add(Me.ChkThursday)
        Me.pnlDaysCheckBox.Controls.Add(Me.ChkSunday)
        Me.pnlDaysCheckBox.Controls.Add(Me.ChkMonday)
        Me.pnlDaysCheckBox.Location = New System.Drawing.Point(3, 47)
        Me.pnlDaysCheckBox.Name = "pnlDaysCheckBox"
        Me.pnlDaysCheckBox.Size = New System.Drawing.Size(308, 49)
        Me.pnlDaysCheckBox.TabIndex = 7
        '
        'ChkWenesday
        '
        Me.ChkWenesday.AutoSize = True
        Me.ChkWenesday.Location = New System.Drawing.Point(240, 7)
        Me.ChkWenesday.Name = "ChkWenesday"
        Me.ChkWenesday.Size = New System.Drawing.Size(49, 17)
        Me.ChkWenesday.TabIndex = 6
        Me.ChkWenesday.Tag = "3"
        Me.ChkWenesday.Text = "Wen"
        Me.ChkWenesday.UseVisualStyleBackColor = True
        '
        'ChkTuesday
        '
        Me.ChkTuesday.AutoSize = True
        Me.ChkTuesday.Location = New System.Drawing.Point(165, 7)
        Me.ChkTuesday.Name = "ChkTuesday"
        Me.ChkTuesday.Size = New System.Drawing.Size(45, 17)
        Me.ChkTuesday.TabIndex = 6
        Me.ChkTuesday.Tag = "2"
        Me.ChkTuesday.Text = "Tue"
        Me.ChkTuesday.UseVisualStyleBackColor = True
        '
        'ChkSaturday
        '
        Me.ChkSaturday.AutoSize = True
        Me.ChkSaturday.Location = New System.Drawing.Point(165, 30)
        Me.ChkSaturday.Name = "ChkSaturday"
        Me.ChkSaturday.Size = New System.Drawing.Size(42, 17)
        Me.ChkSaturday.TabIndex = 6
        Me.ChkSaturday.Tag = "6"
        Me.ChkSaturday.Text = "Sat"
        Me.ChkSaturday.UseVisualStyleBackColor = True
        '
        'ChkFriday
        '
        Me.ChkFriday.AutoSize = True
        Me.ChkFriday.Location = New System.Drawing.Point(88, 30)
        Me.ChkFriday.Name = "ChkFriday"
        Me.ChkFriday.Size = New System.Drawing.Size(37, 17)
        Me.ChkFriday.TabIndex = 6
        Me.ChkFriday.Tag = "5"
        Me.ChkFriday.Text = "Fri"
        Me.ChkFriday.UseVisualStyleBackColor = True
        '
        'ChkThursday
        '
        Me.ChkThursday.AutoSize = True
        Me.ChkThursday.Location = New System.Drawing.Point(13, 30)
        Me.ChkThursday.Name = "ChkThursday"
        Me.ChkThursday.Size = New System.Drawing.Size(48, 17)
        Me.ChkThursday.TabIndex = 6
        Me.ChkThursday.Tag = "4"
        Me.ChkThursday.Text = "Thur"
        Me.ChkThursday.UseVisualStyleBackColor = True
        '
        'ChkSunday
        '
        Me.ChkSunday.AutoSize = True
        Me.ChkSunday.Location = New System.Drawing.Point(13, 7)
        Me.ChkSunday.Name = "ChkSunday"
        Me.ChkSunday.Size = New System.Drawing.Size(45, 17)
        Me.ChkSunday.TabIndex = 6
        Me.ChkSunday.Tag = "0"
        Me.ChkSunday.Text = "Sun"
        Me.ChkSunday.UseVisualStyleBackColor = True
        '
        'ChkMonday
        '
        Me.ChkMonday.AutoSize = True
        Me.ChkMonday.Location = New System.Drawing.Point(88, 7)
        Me.ChkMonday.Name = "ChkMonday"
        Me.ChkMonday.Size = New System.Drawing.Size(47, 17)
        Me.ChkMonday.TabIndex = 6
        Me.ChkMonday.Tag = "1"
        Me.ChkMonday.Text = "Mon"
        Me.ChkMonday.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(116, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "day[s]"
        '
        'lblWeeksMonths
        '
        Me.lblWeeksMonths.AutoSize = True
        Me.lblWeeksMonths.Location = New System.Drawing.Point(222, 23)
        Me.lblWeeksMonths.Name = "lblWeeksMonths"
        Me.lblWeeksMonths.Size = New System.Drawing.Size(47, 13)
        Me.lblWeeksMonths.TabIndex = 5
        Me.lblWeeksMonths.Text = "Week[s]"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(18, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Every"
        '
        'txtOccurenceWeekCount
        '
        Me.txtOccurenceWeekCount.Location = New System.Drawing.Point(168, 21)
        Me.txtOccurenceWeekCount.Maximum = New Decimal(New Integer() {48, 0, 0, 0})
        Me.txtOccurenceWeekCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtOccurenceWeekCount.Name = "txtOccurenceWeekCount"
        Me.txtOccurenceWeekCount.Size = New System.Drawing.Size(48, 20)
        Me.txtOccurenceWeekCount.TabIndex = 3
        Me.txtOccurenceWeekCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtOccurenceDayCount
        '
        Me.txtOccurenceDayCount.Location = New System.Drawing.Point(59, 21)
        Me.txtOccurenceDayCount.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.txtOccurenceDayCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtOccurenceDayCount.Name = "txtOccurenceDayCount"
        Me.txtOccurenceDayCount.Size = New System.Drawing.Size(48, 20)
        Me.txtOccurenceDayCount.TabIndex = 3
        Me.txtOccurenceDayCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'gbOccurs
        '
        Me.gbOccurs.Controls.Add(Me.optMonthly)
        Me.gbOccurs.Controls.Add(Me.optWeekly)
        Me.gbOccurs.Controls.Add(Me.optDaily)
        Me.gbOccurs.Location = New System.Drawing.Point(44, 101)
        Me.gbOccurs.Name = "gbOccurs"
        Me.gbOccurs.Size = New System.Drawing.Size(120, 100)
        Me.gbOccurs.TabIndex = 0
        Me.gbOccurs.TabStop = False
        Me.gbOccurs.Text = "Occurs"
        '
        'optMonthly
        '
        Me.optMonthly.AutoSize = True
        Me.optMonthly.Location = New System.Drawing.Point(24, 65)
        Me.optMonthly.Name = "optMonthly"
        Me.optMonthly.Size = New System.Drawing.Size(62, 17)
        Me.optMonthly.TabIndex = 1
        Me.optMonthly.Tag = "MONTHLY"
        Me.optMonthly.Text = "Monthly"
        Me.optMonthly.UseVisualStyleBackColor = True
        '
        'optWeekly
        '
        Me.optWeekly.AutoSize = True
        Me.optWeekly.Location = New System.Drawing.Point(24, 42)
        Me.optWeekly.Name = "optWeekly"
        Me.optWeekly.Size = New System.Drawing.Size(61, 17)
        Me.optWeekly.TabIndex = 1
        Me.optWeekly.Tag = "WEEKLY"
        Me.optWeekly.Text = "Weekly"
        Me.optWeekly.UseVisualStyleBackColor = True
        '
        'optDaily
        '
        Me.optDaily.AutoSize = True
        Me.optDaily.Checked = True
        Me.optDaily.Location = New System.Drawing.Point(24, 19)
        Me.optDaily.Name = "optDaily"
        Me.optDaily.Size = New System.Drawing.Size(48, 17)
        Me.optDaily.TabIndex = 1
        Me.optDaily.TabStop = True
        Me.optDaily.Tag = "DAILY"
        Me.optDaily.Text = "Daily"
        Me.optDaily.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Image = Global.LorlaLin.My.Resources.Resources.maintanencePlanHeader
        Me.PictureBox3.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(575, 71)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 12
        Me.PictureBox3.TabStop = False
        '
        'SAVEPATH
        '
        Me.SAVEPATH.Controls.Add(Me.btnGetBackup)
        Me.SAVEPATH.Controls.Add(Me.pnlBackUpPath)
        Me.SAVEPATH.Controls.Add(Me.Label20)
        Me.SAVEPATH.Controls.Add(Me.Label17)
        Me.SAVEPATH.Controls.Add(Me.txtBackUpFileExtension)
        Me.SAVEPATH.Controls.Add(Me.cmbRemoveType)
        Me.SAVEPATH.Controls.Add(Me.txtRemoveBakNoOfDays)
        Me.SAVEPATH.Controls.Add(Me.chkRemoveOldBackUp)
        Me.SAVEPATH.Controls.Add(Me.chkCreateSubDirectory)
        Me.SAVEPATH.Controls.Add(Me.Label12)
        Me.SAVEPATH.Controls.Add(Me.Label11)
        Me.SAVEPATH.Controls.Add(Me.PictureBox4)
        Me.SAVEPATH.Location = New System.Drawing.Point(4, 4)
        Me.SAVEPATH.Name = "SAVEPATH"
        Me.SAVEPATH.Padding = New System.Windows.Forms.Padding(3)
        Me.SAVEPATH.Size = New System.Drawing.Size(581, 413)
        Me.SAVEPATH.TabIndex = 3
        Me.SAVEPATH.Text = "TabPage4"
        Me.SAVEPATH.UseVisualStyleBackColor = True
        '
        'btnGetBackup
        '
        Me.btnGetBackup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetBackup.Location = New System.Drawing.Point(373, 347)
        Me.btnGetBackup.Name = "btnGetBackup"
        Me.btnGetBackup.Size = New System.Drawing.Size(179, 25)
        Me.btnGetBackup.TabIndex = 19
        Me.btnGetBackup.Text = "Test a Backup now!"
        Me.btnGetBackup.UseVisualStyleBackColor = True
        '
        'pnlBackUpPath
        '
        Me.pnlBackUpPath.Controls.Add(Me.optUserDefaultDirectoryPath)
        Me.pnlBackUpPath.Controls.Add(Me.opSpecificBackUpDir)
        Me.pnlBackUpPath.Controls.Add(Me.txtBackUpPath)
        Me.pnlBackUpPath.Controls.Add(Me.btnBrowseBackUpPAth)
        Me.pnlBackUpPath.Location = New System.Drawing.Point(87, 146)
        Me.pnlBackUpPath.Name = "pnlBackUpPath"
        Me.pnlBackUpPath.Size = New System.Drawing.Size(423, 49)
        Me.pnlBackUpPath.TabIndex = 18
        '
        'optUserDefaultDirectoryPath
        '
        Me.optUserDefaultDirectoryPath.AutoSize = True
        Me.optUserDefaultDirectoryPath.Location = New System.Drawing.Point(3, 3)
        Me.optUserDefaultDirectoryPath.Name = "optUserDefaultDirectoryPath"
        Me.optUserDefaultDirectoryPath.Size = New System.Drawing.Size(182, 17)
        Me.optUserDefaultDirectoryPath.TabIndex = 7
        Me.optUserDefaultDirectoryPath.Tag = "DEF"
        Me.optUserDefaultDirectoryPath.Text = "Use the default back up directory"
        Me.optUserDefaultDirectoryPath.UseVisualStyleBackColor = True
        '
        'opSpecificBackUpDir
        '
        Me.opSpecificBackUpDir.AutoSize = True
        Me.opSpecificBackUpDir.Checked = True
        Me.opSpecificBackUpDir.Location = New System.Drawing.Point(3, 26)
        Me.opSpecificBackUpDir.Name = "opSpecificBackUpDir"
        Me.opSpecificBackUpDir.Size = New System.Drawing.Size(129, 17)
        Me.opSpecificBackUpDir.TabIndex = 8
        Me.opSpecificBackUpDir.TabStop = True
        Me.opSpecificBackUpDir.Tag = "CUSTOM"
        Me.opSpecificBackUpDir.Text = "Use this back up path"
        Me.opSpecificBackUpDir.UseVisualStyleBackColor = True
        '
        'txtBackUpPath
        '
        Me.txtBackUpPath.Location = New System.Drawing.Point(138, 23)
        Me.txtBackUpPath.Name = "txtBackUpPath"
        Me.txtBackUpPath.Size = New System.Drawing.Size(241, 20)
        Me.txtBackUpPath.TabIndex = 9
        '
        'btnBrowseBackUpPAth
        '
        Me.btnBrowseBackUpPAth.Location = New System.Drawing.Point(382, 22)
        Me.btnBrowseBackUpPAth.Name = "btnBrowseBackUpPAth"
        Me.btnBrowseBackUpPAth.Size = New System.Drawing.Size(34, 21)
        Me.btnBrowseBackUpPAth.TabIndex = 10
        Me.btnBrowseBackUpPAth.Text = "..."
        Me.btnBrowseBackUpPAth.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label20.Location = New System.Drawing.Point(67, 39)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(177, 15)
        Me.Label20.TabIndex = 17
        Me.Label20.Text = "Location to save the backup file"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!)
        Me.Label17.Location = New System.Drawing.Point(8, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(203, 26)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Select Backup Path"
        '
        'txtBackUpFileExtension
        '
        Me.txtBackUpFileExtension.Location = New System.Drawing.Point(169, 263)
        Me.txtBackUpFileExtension.Name = "txtBackUpFileExtension"
        Me.txtBackUpFileExtension.Size = New System.Drawing.Size(84, 20)
        Me.txtBackUpFileExtension.TabIndex = 14
        Me.txtBackUpFileExtension.Text = "BAK"
        '
        'cmbRemoveType
        '
        Me.cmbRemoveType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRemoveType.FormattingEnabled = True
        Me.cmbRemoveType.Items.AddRange(New Object() {"Days", "Months", "Years"})
        Me.cmbRemoveType.Location = New System.Drawing.Point(262, 226)
        Me.cmbRemoveType.Name = "cmbRemoveType"
        Me.cmbRemoveType.Size = New System.Drawing.Size(102, 21)
        Me.cmbRemoveType.TabIndex = 13
        '
        'txtRemoveBakNoOfDays
        '
        Me.txtRemoveBakNoOfDays.Location = New System.Drawing.Point(211, 227)
        Me.txtRemoveBakNoOfDays.Name = "txtRemoveBakNoOfDays"
        Me.txtRemoveBakNoOfDays.Size = New System.Drawing.Size(48, 20)
        Me.txtRemoveBakNoOfDays.TabIndex = 12
        '
        'chkRemoveOldBackUp
        '
        Me.chkRemoveOldBackUp.AutoSize = True
        Me.chkRemoveOldBackUp.Location = New System.Drawing.Point(62, 230)
        Me.chkRemoveOldBackUp.Name = "chkRemoveOldBackUp"
        Me.chkRemoveOldBackUp.Size = New System.Drawing.Size(143, 17)
        Me.chkRemoveOldBackUp.TabIndex = 11
        Me.chkRemoveOldBackUp.Text = "Remove files older than :"
        Me.chkRemoveOldBackUp.UseVisualStyleBackColor = True
        '
        'chkCreateSubDirectory
        '
        Me.chkCreateSubDirectory.AutoSize = True
        Me.chkCreateSubDirectory.Enabled = False
        Me.chkCreateSubDirectory.Location = New System.Drawing.Point(62, 207)
        Me.chkCreateSubDirectory.Name = "chkCreateSubDirectory"
        Me.chkCreateSubDirectory.Size = New System.Drawing.Size(209, 17)
        Me.chkCreateSubDirectory.TabIndex = 11
        Me.chkCreateSubDirectory.Text = "Create sub directory for each database"
        Me.chkCreateSubDirectory.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(59, 268)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Backup file extension"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(49, 124)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(205, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Directory in which to store the back up file"
        '
        'PictureBox4
        '
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox4.Image = Global.LorlaLin.My.Resources.Resources.maintanencePlanHeader
        Me.PictureBox4.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(575, 71)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 15
        Me.PictureBox4.TabStop = False
        '
        'LAST_PAGE
        '
        Me.LAST_PAGE.Controls.Add(Me.chkScheduledForBackup)
        Me.LAST_PAGE.Controls.Add(Me.PictureBox5)
        Me.LAST_PAGE.Controls.Add(Me.Label13)
        Me.LAST_PAGE.Controls.Add(Me.Label14)
        Me.LAST_PAGE.Controls.Add(Me.GroupBox1)
        Me.LAST_PAGE.Location = New System.Drawing.Point(4, 4)
        Me.LAST_PAGE.Name = "LAST_PAGE"
        Me.LAST_PAGE.Padding = New System.Windows.Forms.Padding(3)
        Me.LAST_PAGE.Size = New System.Drawing.Size(581, 413)
        Me.LAST_PAGE.TabIndex = 4
        Me.LAST_PAGE.Text = "TabPage5"
        Me.LAST_PAGE.UseVisualStyleBackColor = True
        '
        'chkScheduledForBackup
        '
        Me.chkScheduledForBackup.AutoSize = True
        Me.chkScheduledForBackup.Location = New System.Drawing.Point(216, 381)
        Me.chkScheduledForBackup.Name = "chkScheduledForBackup"
        Me.chkScheduledForBackup.Size = New System.Drawing.Size(234, 17)
        Me.chkScheduledForBackup.TabIndex = 7
        Me.chkScheduledForBackup.Tag = "0"
        Me.chkScheduledForBackup.Text = "Schedule Backup process form next loading"
        Me.chkScheduledForBackup.UseVisualStyleBackColor = True
        Me.chkScheduledForBackup.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox5.Image = Global.LorlaLin.My.Resources.Resources.Server2
        Me.PictureBox5.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(148, 407)
        Me.PictureBox5.TabIndex = 4
        Me.PictureBox5.TabStop = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!)
        Me.Label13.Location = New System.Drawing.Point(157, 121)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(353, 57)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Completing the SQL Maintenance Plan Wizard"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(168, 193)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(342, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "You have completed the steps to create a database maintenance plan."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pnlOtherUserAccounts)
        Me.GroupBox1.Controls.Add(Me.optOtherUserDetails)
        Me.GroupBox1.Controls.Add(Me.optUseDefaultUser)
        Me.GroupBox1.Location = New System.Drawing.Point(176, 222)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(334, 153)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "User Details"
        '
        'pnlOtherUserAccounts
        '
        Me.pnlOtherUserAccounts.Controls.Add(Me.txtUserName)
        Me.pnlOtherUserAccounts.Controls.Add(Me.txtPassword)
        Me.pnlOtherUserAccounts.Controls.Add(Me.txtConfirmPassword)
        Me.pnlOtherUserAccounts.Controls.Add(Me.Label10)
        Me.pnlOtherUserAccounts.Controls.Add(Me.Label23)
        Me.pnlOtherUserAccounts.Controls.Add(Me.Label22)
        Me.pnlOtherUserAccounts.Controls.Add(Me.Label24)
        Me.pnlOtherUserAccounts.Controls.Add(Me.Label21)
        Me.pnlOtherUserAccounts.Location = New System.Drawing.Point(44, 62)
        Me.pnlOtherUserAccounts.Name = "pnlOtherUserAccounts"
        Me.pnlOtherUserAccounts.Size = New System.Drawing.Size(286, 80)
        Me.pnlOtherUserAccounts.TabIndex = 8
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(123, 3)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(155, 20)
        Me.txtUserName.TabIndex = 1
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(123, 29)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(157, 20)
        Me.txtPassword.TabIndex = 3
        '
        'txtConfirmPassword
        '
        Me.txtConfirmPassword.Location = New System.Drawing.Point(123, 55)
        Me.txtConfirmPassword.Name = "txtConfirmPassword"
        Me.txtConfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmPassword.Size = New System.Drawing.Size(157, 20)
        Me.txtConfirmPassword.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(2, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "User Name"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(68, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(14, 16)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "*"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(2, 58)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(91, 13)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Confirm Password"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(68, 30)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(14, 16)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "*"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(2, 32)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 13)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Password"
        '
        'optOtherUserDetails
        '
        Me.optOtherUserDetails.AutoSize = True
        Me.optOtherUserDetails.Location = New System.Drawing.Point(22, 42)
        Me.optOtherUserDetails.Name = "optOtherUserDetails"
        Me.optOtherUserDetails.Size = New System.Drawing.Size(136, 17)
        Me.optOtherUserDetails.TabIndex = 6
        Me.optOtherUserDetails.Text = "Use other user account"
        Me.optOtherUserDetails.UseVisualStyleBackColor = True
        '
        'optUseDefaultUser
        '
        Me.optUseDefaultUser.AutoSize = True
        Me.optUseDefaultUser.Checked = True
        Me.optUseDefaultUser.Location = New System.Drawing.Point(22, 19)
        Me.optUseDefaultUser.Name = "optUseDefaultUser"
        Me.optUseDefaultUser.Size = New System.Drawing.Size(144, 17)
        Me.optUseDefaultUser.TabIndex = 6
        Me.optUseDefaultUser.TabStop = True
        Me.optUseDefaultUser.Text = "Use default user account"
        Me.optUseDefaultUser.UseVisualStyleBackColor = True
        '
        'LorlaLin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 473)
        Me.Controls.Add(Me.tsMain)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "LorlaLin"
        Me.Text = "LorlaLin"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tsMain.ResumeLayout(False)
        Me.FIRST_PAGE.ResumeLayout(False)
        Me.FIRST_PAGE.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DATABASE.ResumeLayout(False)
        Me.DATABASE.PerformLayout()
        Me.pnlDbSelectionType.ResumeLayout(False)
        Me.pnlDbSelectionType.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OCCURENCE.ResumeLayout(False)
        Me.OCCURENCE.PerformLayout()
        Me.pnlDailyProperties.ResumeLayout(False)
        Me.pnlDailyProperties.PerformLayout()
        Me.pnlOccursRecursivelyInADay.ResumeLayout(False)
        Me.pnlOccursRecursivelyInADay.PerformLayout()
        CType(Me.txtOccursHrCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDuration.ResumeLayout(False)
        Me.pnlDuration.PerformLayout()
        Me.gbPeriodDetails.ResumeLayout(False)
        Me.gbPeriodDetails.PerformLayout()
        Me.pnlDaysCheckBox.ResumeLayout(False)
        Me.pnlDaysCheckBox.PerformLayout()
        CType(Me.txtOccurenceWeekCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOccurenceDayCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbOccurs.ResumeLayout(False)
        Me.gbOccurs.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SAVEPATH.ResumeLayout(False)
        Me.SAVEPATH.PerformLayout()
        Me.pnlBackUpPath.ResumeLayout(False)
        Me.pnlBackUpPath.PerformLayout()
        CType(Me.txtRemoveBakNoOfDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LAST_PAGE.ResumeLayout(False)
        Me.LAST_PAGE.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlOtherUserAccounts.ResumeLayout(False)
        Me.pnlOtherUserAccounts.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tsMain As System.Windows.Forms.TabControl
    Friend WithEvents FIRST_PAGE As System.Windows.Forms.TabPage
    Friend WithEvents DATABASE As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents optSltdDatabases As System.Windows.Forms.RadioButton
    Friend WithEvents optUserDatabases As System.Windows.Forms.RadioButton
    Friend WithEvents optAllDatabase As System.Windows.Forms.RadioButton
    Friend WithEvents lstvDatabase As System.Windows.Forms.ListView
    Friend WithEvents lstvClmnDatabase As System.Windows.Forms.ColumnHeader
    Friend WithEvents OCCURENCE As System.Windows.Forms.TabPage
    Friend WithEvents gbOccurs As System.Windows.Forms.GroupBox
    Friend WithEvents optMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents optWeekly As System.Windows.Forms.RadioButton
    Friend WithEvents optDaily As System.Windows.Forms.RadioButton
    Friend WithEvents pnlDailyProperties As System.Windows.Forms.GroupBox
    Friend WithEvents optOccursRecoursivelyInADay As System.Windows.Forms.RadioButton
    Friend WithEvents optOccursOnce As System.Windows.Forms.RadioButton
    Friend WithEvents gbPeriodDetails As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbOccursInterval As System.Windows.Forms.ComboBox
    Friend WithEvents txtOccursHrCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents dtOccursAt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtOccurecneDailyEndTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtOccurecneDailyStartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents pnlDuration As System.Windows.Forms.GroupBox
    Friend WithEvents dtEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents optNoEndDate As System.Windows.Forms.RadioButton
    Friend WithEvents optEndDate As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblWeeksMonths As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtOccurenceWeekCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtOccurenceDayCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChkWenesday As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSaturday As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFriday As System.Windows.Forms.CheckBox
    Friend WithEvents ChkThursday As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSunday As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMonday As System.Windows.Forms.CheckBox
    Friend WithEvents SAVEPATH As System.Windows.Forms.TabPage
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnBrowseBackUpPAth As System.Windows.Forms.Button
    Friend WithEvents txtBackUpPath As System.Windows.Forms.TextBox
    Friend WithEvents opSpecificBackUpDir As System.Windows.Forms.RadioButton
    Friend WithEvents optUserDefaultDirectoryPath As System.Windows.Forms.RadioButton
    Friend WithEvents txtRemoveBakNoOfDays As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkRemoveOldBackUp As System.Windows.Forms.CheckBox
    Friend WithEvents chkCreateSubDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents cmbRemoveType As System.Windows.Forms.ComboBox
    Friend WithEvents txtBackUpFileExtension As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LAST_PAGE As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlDaysCheckBox As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents pnlDbSelectionType As System.Windows.Forms.Panel
    Friend WithEvents pnlBackUpPath As System.Windows.Forms.Panel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCreateConString As System.Windows.Forms.Button
    Friend WithEvents pnlOccursRecursivelyInADay As System.Windows.Forms.Panel
    Friend WithEvents FBD_BackUp_PAth As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtBackUpSPUpdate As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtConfirmPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents chkScheduledForBackup As System.Windows.Forms.CheckBox
    Friend WithEvents btnGetBackup As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents pnlOtherUserAccounts As System.Windows.Forms.Panel
    Friend WithEvents optOtherUserDetails As System.Windows.Forms.RadioButton
    Friend WithEvents optUseDefaultUser As System.Windows.Forms.RadioButton

End Class
