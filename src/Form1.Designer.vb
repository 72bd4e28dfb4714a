<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"", "", "1"}, -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lstvDatabase = New System.Windows.Forms.ListView()
        Me.lstvClmnDatabase = New System.Windows.Forms.ColumnHeader()
        Me.ChkSaveOnLoad = New System.Windows.Forms.CheckBox()
        Me.chk_auto = New System.Windows.Forms.CheckBox()
        Me.dtp_Start_Dt = New System.Windows.Forms.DateTimePicker()
        Me.Btn_Path = New System.Windows.Forms.Button()
        Me.chk_del_Status = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtBackUpSPUpdate = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NUD_BackUp_Days = New System.Windows.Forms.NumericUpDown()
        Me.cmb_del_Freq = New System.Windows.Forms.ComboBox()
        Me.CMB_Freq = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_BackUp = New System.Windows.Forms.TextBox()
        Me.FBD_BackUp_PAth = New System.Windows.Forms.FolderBrowserDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSSL_1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.Dtp_Last_backUp = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NUD_BackUp_Days, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox1.Controls.Add(Me.lstvDatabase)
        Me.GroupBox1.Controls.Add(Me.ChkSaveOnLoad)
        Me.GroupBox1.Controls.Add(Me.chk_auto)
        Me.GroupBox1.Controls.Add(Me.dtp_Start_Dt)
        Me.GroupBox1.Controls.Add(Me.Btn_Path)
        Me.GroupBox1.Controls.Add(Me.chk_del_Status)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.CMB_Freq)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txt_BackUp)
        Me.GroupBox1.Location = New System.Drawing.Point(1, -1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(517, 347)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lstvDatabase
        '
        Me.lstvDatabase.CheckBoxes = True
        Me.lstvDatabase.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lstvClmnDatabase})
        Me.lstvDatabase.FullRowSelect = True
        Me.lstvDatabase.GridLines = True
        Me.lstvDatabase.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem2.StateImageIndex = 0
        Me.lstvDatabase.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem2})
        Me.lstvDatabase.Location = New System.Drawing.Point(13, 20)
        Me.lstvDatabase.Name = "lstvDatabase"
        Me.lstvDatabase.Size = New System.Drawing.Size(483, 161)
        Me.lstvDatabase.TabIndex = 9
        Me.lstvDatabase.UseCompatibleStateImageBehavior = False
        Me.lstvDatabase.View = System.Windows.Forms.View.Details
        '
        'lstvClmnDatabase
        '
        Me.lstvClmnDatabase.Text = "Databases"
        Me.lstvClmnDatabase.Width = 468
        '
        'ChkSaveOnLoad
        '
        Me.ChkSaveOnLoad.AutoSize = True
        Me.ChkSaveOnLoad.Location = New System.Drawing.Point(107, 255)
        Me.ChkSaveOnLoad.Name = "ChkSaveOnLoad"
        Me.ChkSaveOnLoad.Size = New System.Drawing.Size(101, 17)
        Me.ChkSaveOnLoad.TabIndex = 8
        Me.ChkSaveOnLoad.Text = "Save on load"
        Me.ChkSaveOnLoad.UseVisualStyleBackColor = True
        '
        'chk_auto
        '
        Me.chk_auto.AutoSize = True
        Me.chk_auto.Location = New System.Drawing.Point(12, 0)
        Me.chk_auto.Name = "chk_auto"
        Me.chk_auto.Size = New System.Drawing.Size(139, 17)
        Me.chk_auto.TabIndex = 7
        Me.chk_auto.Text = "Close Automatically"
        Me.chk_auto.UseVisualStyleBackColor = True
        '
        'dtp_Start_Dt
        '
        Me.dtp_Start_Dt.CustomFormat = "dd-MMM-yyyy"
        Me.dtp_Start_Dt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Start_Dt.Location = New System.Drawing.Point(392, 223)
        Me.dtp_Start_Dt.Name = "dtp_Start_Dt"
        Me.dtp_Start_Dt.Size = New System.Drawing.Size(104, 21)
        Me.dtp_Start_Dt.TabIndex = 6
        '
        'Btn_Path
        '
        Me.Btn_Path.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Btn_Path.Location = New System.Drawing.Point(456, 188)
        Me.Btn_Path.Name = "Btn_Path"
        Me.Btn_Path.Size = New System.Drawing.Size(25, 18)
        Me.Btn_Path.TabIndex = 5
        Me.Btn_Path.Text = "..."
        Me.Btn_Path.UseVisualStyleBackColor = True
        '
        'chk_del_Status
        '
        Me.chk_del_Status.AutoSize = True
        Me.chk_del_Status.BackColor = System.Drawing.Color.Transparent
        Me.chk_del_Status.Location = New System.Drawing.Point(13, 278)
        Me.chk_del_Status.Name = "chk_del_Status"
        Me.chk_del_Status.Size = New System.Drawing.Size(191, 17)
        Me.chk_del_Status.TabIndex = 4
        Me.chk_del_Status.Text = "Delete Previous Backup Files"
        Me.chk_del_Status.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtBackUpSPUpdate)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.NUD_BackUp_Days)
        Me.GroupBox2.Controls.Add(Me.cmb_del_Freq)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 279)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(505, 65)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'txtBackUpSPUpdate
        '
        Me.txtBackUpSPUpdate.Location = New System.Drawing.Point(450, 17)
        Me.txtBackUpSPUpdate.Name = "txtBackUpSPUpdate"
        Me.txtBackUpSPUpdate.Size = New System.Drawing.Size(33, 21)
        Me.txtBackUpSPUpdate.TabIndex = 4
        Me.txtBackUpSPUpdate.Text = resources.GetString("txtBackUpSPUpdate.Text")
        Me.txtBackUpSPUpdate.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(188, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Delete Backup Files older Than "
        '
        'NUD_BackUp_Days
        '
        Me.NUD_BackUp_Days.Location = New System.Drawing.Point(226, 26)
        Me.NUD_BackUp_Days.Name = "NUD_BackUp_Days"
        Me.NUD_BackUp_Days.Size = New System.Drawing.Size(47, 21)
        Me.NUD_BackUp_Days.TabIndex = 0
        '
        'cmb_del_Freq
        '
        Me.cmb_del_Freq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_del_Freq.FormattingEnabled = True
        Me.cmb_del_Freq.Items.AddRange(New Object() {"Day", "Month", "Year"})
        Me.cmb_del_Freq.Location = New System.Drawing.Point(279, 26)
        Me.cmb_del_Freq.Name = "cmb_del_Freq"
        Me.cmb_del_Freq.Size = New System.Drawing.Size(130, 21)
        Me.cmb_del_Freq.TabIndex = 2
        '
        'CMB_Freq
        '
        Me.CMB_Freq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Freq.FormattingEnabled = True
        Me.CMB_Freq.Items.AddRange(New Object() {"Daily", "Weekly", "Monthly", "Yearly"})
        Me.CMB_Freq.Location = New System.Drawing.Point(109, 224)
        Me.CMB_Freq.Name = "CMB_Freq"
        Me.CMB_Freq.Size = New System.Drawing.Size(157, 21)
        Me.CMB_Freq.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(282, 227)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Backup start date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 227)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Frequency"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 190)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Backup Path"
        '
        'txt_BackUp
        '
        Me.txt_BackUp.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txt_BackUp.Location = New System.Drawing.Point(109, 187)
        Me.txt_BackUp.Name = "txt_BackUp"
        Me.txt_BackUp.ReadOnly = True
        Me.txt_BackUp.Size = New System.Drawing.Size(343, 21)
        Me.txt_BackUp.TabIndex = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Gainsboro
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSSL_1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 378)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(517, 22)
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSSL_1
        '
        Me.TSSL_1.Name = "TSSL_1"
        Me.TSSL_1.Size = New System.Drawing.Size(0, 17)
        '
        'Btn_Save
        '
        Me.Btn_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Save.Location = New System.Drawing.Point(342, 349)
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.Size = New System.Drawing.Size(86, 27)
        Me.Btn_Save.TabIndex = 8
        Me.Btn_Save.Text = "Save"
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Close.Location = New System.Drawing.Point(428, 349)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(86, 27)
        Me.btn_Close.TabIndex = 8
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'Dtp_Last_backUp
        '
        Me.Dtp_Last_backUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Dtp_Last_backUp.CustomFormat = "dd-MMM-yyyy"
        Me.Dtp_Last_backUp.Enabled = False
        Me.Dtp_Last_backUp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtp_Last_backUp.Location = New System.Drawing.Point(119, 352)
        Me.Dtp_Last_backUp.Name = "Dtp_Last_backUp"
        Me.Dtp_Last_backUp.Size = New System.Drawing.Size(104, 21)
        Me.Dtp_Last_backUp.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 356)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Last backup date"
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'Timer2
        '
        Me.Timer2.Interval = 5000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(517, 400)
        Me.Controls.Add(Me.Dtp_Last_backUp)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.Btn_Save)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SQL Express Backup By Veltrax"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NUD_BackUp_Days, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_BackUp As System.Windows.Forms.TextBox
    Friend WithEvents CMB_Freq As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chk_del_Status As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NUD_BackUp_Days As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmb_del_Freq As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_Path As System.Windows.Forms.Button
    Friend WithEvents FBD_BackUp_PAth As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSSL_1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents Dtp_Last_backUp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents dtp_Start_Dt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chk_auto As System.Windows.Forms.CheckBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ChkSaveOnLoad As System.Windows.Forms.CheckBox
    Friend WithEvents txtBackUpSPUpdate As System.Windows.Forms.TextBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents lstvDatabase As System.Windows.Forms.ListView
    Friend WithEvents lstvClmnDatabase As System.Windows.Forms.ColumnHeader

End Class
