' Configures and runs scheduled SQL Server database backups from a tabbed wizard form. On load it
' reads saved settings from an XML file into the controls and opens a connection. When the saved
' flag or the launch calls for it, it deletes old .bak files, backs up databases through a stored
' procedure and closes without user input. In interactive use, Finish copies the controls back
' into the settings object and writes the XML. It then validates and builds a batch file of
' schtasks commands that cmd runs to register the task. The connection and command from Create_Con
' serve the database list, the backups and the preliminary command, so Create_Con must succeed
' before any of them.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Collections
Imports System.IO
Imports System.Text
Public Class LorlaLin
    ''' <summary>
    ''' Settings object shared by both directions of copying:
    ''' SetValuesToControlsFromBackUpParameterObject reads it into the controls, and
    ''' GetValuesFromControlsToBackUpParameterObject writes the controls back into it.
    ''' </summary>
    Private ObjBackUpParameterSettings As BackUpParameterSettings
    Private ObjXMLhandler As XMLhandler
    Private ObjPublicmethods As New PublicMethods
    ''' <summary>
    ''' Replaced by each Create_Con call. SQL_Cmd is bound to it and reused by every query and
    ''' backup, with its text and parameters overwritten before each use.
    ''' </summary>
    Private SQL_Con As SqlConnection
    Private SQL_Cmd As SqlCommand
    Private ConString As String = ""
    Private Connected As Boolean = False
    Private DBName As String = ""
    ''' <summary>
    ''' Names of databases to back up in "These Databases" mode, split from the comma-separated
    ''' DbNames. It drives both the list check marks and which old files may be deleted. A blank
    ''' DbNames yields one empty entry, which the loops skip.
    ''' </summary>
    Private AryDBName() As String
    ''' <summary>
    ''' Passed to XMLhandler as the name of the settings file.
    ''' </summary>
    Private xmlFileName As String = "AlteTix"
    ''' <summary>
    ''' Key under which a newly built connection string is written to the application config.
    ''' </summary>
    Private ConnectionStringKey As String = "ConStr"
    ''' <summary>
    ''' Log path beside the executable. AddtoLogFile writes only after CreateLogFile has made this
    ''' file.
    ''' </summary>
    Private backUpLogFileName As String = Application.StartupPath & "\BackUpLog.txt"
    ''' <summary>
    ''' Set from the saved ScheduledForBackUp flag by SetProcessType. Backup makes the Load run the
    ''' backup and then close.
    ''' </summary>
    Private CurrentProcessType As ProcessType = ProcessType.Installation
    Private Enum ProcessType
        Installation = 0
        Backup = 1
    End Enum
    ''' <summary>
    ''' Closes the shared connection, if any, and replaces it and the command on every call.
    ''' Connected is True only after a successful Open. On failure it logs the error and returns
    ''' False.
    ''' </summary>
    Public Function Create_Con(ByVal ConString As String) As Boolean
        ' The parameter shadows the ConString field, so this method leaves the field, and what
        ' get_Con_Str returns, unchanged.
        Try
            Connected = False
            ' Closing the old connection before replacing it keeps repeated calls, such as after a
            ' new connection string, from leaving connections open.
            If SQL_Con IsNot Nothing Then SQL_Con.Close()
            SQL_Con = New SqlConnection(ConString)
            SQL_Cmd = New SqlCommand
            ' A CommandTimeout of 0 removes the time limit, so long backups are not cut off.
            SQL_Cmd.CommandTimeout = 0
            SQL_Con.Open()
            ' A failed Open skips this line and leaves the new command without a connection, so
            ' queries on it throw until a later call succeeds.
            SQL_Cmd.Connection = SQL_Con
            Connected = True
            Return True
        Catch ex As Exception
            ' The error is only logged, so callers must check the result. Load and
            ' btnCreateConString_Click skip all database work when it is False.
            AddtoLogFile("Connection failure - " & ex.Message)
            Return False

        End Try
    End Function
    Public Function get_Con_Str() As String
        Return ConString
    End Function
    Public Function get_DBName() As String
        Return DBName
    End Function
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        MessageBox.Show("Help is not available in this system.")
    End Sub

    ''' <summary>
    ''' Create log file if does not exists
    ''' </summary>
    Private Sub CreateLogFile()
        Try
            If Not System.IO.File.Exists(backUpLogFileName) Then
                ' File.Create returns an open stream, which is closed at once so later appends can
                ' open the file. Any failure is ignored, which leaves logging off, because
                ' AddtoLogFile needs the file to exist.
                System.IO.File.Create(backUpLogFileName).Close()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Add LogString to the log file.
    ''' </summary>
    Private Sub AddtoLogFile(ByVal LogSring As String)
        If System.IO.File.Exists(backUpLogFileName) Then
            Try
                ' Each entry starts on a new line and carries a dd-MMM-yyyy HH:mm timestamp. When
                ' the file is missing, the entry is dropped silently.
                System.IO.File.AppendAllText(backUpLogFileName, vbNewLine & " Comment : -  " & LogSring & " ['" & Format(Now, "dd-MMM-yyyy HH:mm") & "']")
            Catch ex As Exception
                'Nothing can do by me.
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Checks the wizard fields in page order and stops at the first problem. It shows a message,
    ''' switches to the tab that holds the field and focuses it. Returns True only when every check
    ''' passes.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim Result As Boolean = False
        If optSltdDatabases.Checked Then
            ' The selection is read from the settings object, not the list, so
            ' GetValuesFromControlsToBackUpParameterObject must run first to fill DbNames from the
            ' check marks.
            If ObjBackUpParameterSettings.DbNames.Length <= 0 Then
                MessageBox.Show("Select at least one database from the listbox.")
                tsMain.SelectedTab = DATABASE
                optSltdDatabases.Focus()
                Return False
            End If
        End If
        ' Times of day are dropped so only calendar days are compared. Equal start and end days
        ' pass.
        Dim StartDate As Date = New Date(dtStartDate.Value.Year, dtStartDate.Value.Month, dtStartDate.Value.Day)
        Dim EndDate As Date = New Date(dtEndDate.Value.Year, dtEndDate.Value.Month, dtEndDate.Value.Day)
        'Date Checkings
        If StartDate > EndDate And optEndDate.Checked Then
            MessageBox.Show("The end date must not be earlier than the start date.")
            tsMain.SelectedTab = OCCURENCE
            dtStartDate.Focus()
            Return False
        End If

        If opSpecificBackUpDir.Checked And txtBackUpPath.Text.Trim = "" Then
            MessageBox.Show("Invalid backup path.")
            tsMain.SelectedTab = SAVEPATH
            opSpecificBackUpDir.Focus()
            Return False
        End If
        ' When removal is on, the age limit must be at least 1.
        If chkRemoveOldBackUp.Checked And txtRemoveBakNoOfDays.Value <= 0 Then
            MessageBox.Show("Invalid delete previous days")
            tsMain.SelectedTab = SAVEPATH
            txtRemoveBakNoOfDays.Focus()
            Return False
        End If


        ' The user name and password are checked only when "Use other user account" is selected.
        If optOtherUserDetails.Checked Then
            If txtUserName.Text.Trim = "" Then
                MessageBox.Show("Invalid username.")
                tsMain.SelectedTab = LAST_PAGE
                txtUserName.Focus()
                Return False
            End If
            If txtPassword.Text.Trim = "" Then
                MessageBox.Show("Invalid password.")
                tsMain.SelectedTab = LAST_PAGE
                txtPassword.Focus()
                Return False
            End If
            ' Both password fields are trimmed before they are compared.
            If txtPassword.Text.Trim <> txtConfirmPassword.Text.Trim Then
                MessageBox.Show("Miss match in passwords.")
                tsMain.SelectedTab = LAST_PAGE
                txtPassword.Focus()
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Moves to the next tab by position. On the last page it saves and schedules instead.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Select Case tsMain.SelectedTab.Name
            Case "FIRST_PAGE"
            Case "DATABASE"
            Case "OCCURENCE"
            Case "SAVEPATH"
            Case "LAST_PAGE"


                ' The settings are written to the XML before CheckData runs, so values that fail
                ' validation are still stored. Scheduling happens only when both the write and the
                ' checks succeed.
                GetValuesFromControlsToBackUpParameterObject()
                If ObjXMLhandler.UpdateXML(ObjBackUpParameterSettings) Then
                    If CheckData() Then
                        CreateEntryInTheTaskSchedular()
                    End If
                End If
                ' Finish moves to no other page: the form has closed, or CheckData has shown the
                ' page of the field to mend.
                Exit Sub

        End Select
        ' Tab order comes from each page's TabIndex, so those values must match the pages'
        ' positions. On the last page nothing moves.
        If tsMain.TabPages.Count = tsMain.SelectedTab.TabIndex + 1 Then
            Exit Sub
        End If
        tsMain.SelectedTab = tsMain.TabPages.Item(tsMain.SelectedTab.TabIndex + 1)
    End Sub
    ''' <summary>
    ''' Builds the schtasks /d day list from the ticked weekday boxes, with each box's Tag holding
    ''' "0" to "6" for SUN to SAT. With Monday and Wednesday ticked, the text grows to "MON  ,WED
    ''' ," and ends as "MON,WED". With nothing ticked, it returns an empty string.
    ''' </summary>
    Private Function getWeekdays() As String
        Dim wendays As New Hashtable
        wendays.Add("0", "SUN")
        wendays.Add("1", "MON")
        wendays.Add("2", "TUE")
        wendays.Add("3", "WED")
        wendays.Add("4", "THU")
        wendays.Add("5", "FRI")
        wendays.Add("6", "SAT")
        Dim DelimetersInArray() As Char = {",", ".", " "}
        Dim WeedaysList As String = ""
        ' Every control in this panel must be a CheckBox with such a Tag, or the cast or lookup
        ' fails. Days come out in the panel's control order.
        For Each i As CheckBox In pnlDaysCheckBox.Controls
            If i.Checked Then
                WeedaysList &= wendays(i.Tag.ToString) & "  ,"
            End If

        Next
        ' TrimEnd removes the trailing comma and spaces, and Replace removes the spaces left
        ' between the names.
        WeedaysList = WeedaysList.TrimEnd(DelimetersInArray).Replace(" ", "")

        Return WeedaysList
    End Function
    ''' <summary>
    ''' Writes a batch file that deletes an older task and then creates the new one with the chosen
    ''' schedule, runs it through cmd and closes the form. The task runs this executable with the
    ''' argument 1. All values come from the settings object, so it must be filled from the controls
    ''' first.
    ''' </summary>
    Private Sub CreateEntryInTheTaskSchedular()

        Dim fileLocation As String = ""

        Dim b As New StringBuilder
        ' /f deletes without asking for confirmation. Text in single quotes becomes double-quoted
        ' when the file is written below.
        b.AppendLine("schtasks /delete /tn 'SQLbackUp'  /f")
        b.Append("schtasks ")
        b.Append("/create ")
        b.AppendFormat("/tn '{0}' ", Application.ProductName)
        b.AppendFormat("/tr '{0}' ", Application.ExecutablePath & " 1")
        'backup period
        b.AppendFormat("/sc {0} ", ObjBackUpParameterSettings.PeriodBackUp)

        ' /mo takes the day count for DAILY, the week count for WEEKLY and the month count for
        ' MONTHLY.
        If optDaily.Checked Then
            b.AppendFormat("/mo {0} ", ObjBackUpParameterSettings.PeriodDayOccurence)
        Else
            If optWeekly.Checked Then
                b.AppendFormat("/mo {0} ", ObjBackUpParameterSettings.PeriodWeekDays)
                'Days of weeks
                Dim OccurenceWeek As String = getWeekdays()
                If OccurenceWeek.Trim <> "" Then
                    b.AppendFormat("/d {0} ", OccurenceWeek)
                End If
            Else
                'Months of occurence, on the day of the month in /d
                b.AppendFormat("/mo {0} /d {1} ", ObjBackUpParameterSettings.PeriodMonthOccurence, ObjBackUpParameterSettings.PeriodDayOccurence)
            End If
        End If
        'time of backup
        b.AppendFormat("/st {0} ", ObjBackUpParameterSettings.OccurenceTime.ToString("HH:mm:ss"))
        'start date of backup, with day, month and year in the order of the locale's short date,
        'as schtasks reads it
        Dim DateOrder As String = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern.ToUpper
        ' The quoted slashes are literal, so the culture's own date separator is not used. For
        ' "dd/MM/yyyy", the upper-cased pattern has D before M and gives dd/MM/yyyy. For
        ' "M/d/yyyy", M comes first and gives MM/dd/yyyy. A pattern that starts with Y gives
        ' yyyy/MM/dd.
        Dim SchtasksDate As String = IIf(DateOrder.StartsWith("Y"), "yyyy'/'MM'/'dd", IIf(DateOrder.IndexOf("M") < DateOrder.IndexOf("D"), "MM'/'dd'/'yyyy", "dd'/'MM'/'yyyy"))
        b.AppendFormat("/sd {0} ", ObjBackUpParameterSettings.PeriodStartDate.ToString(SchtasksDate))
        'end date of backup 
        If ObjBackUpParameterSettings.PeriodHasEndDate Then
            b.AppendFormat("/ed  {0} ", ObjBackUpParameterSettings.PeriodEndDate.ToString(SchtasksDate))
        End If

        If optOccursRecoursivelyInADay.Checked Then
            ' The interval count is treated as hours and passed to /ri in minutes, so 2 becomes
            ' 120. /et stops the repeats at the saved end time.
            b.AppendFormat("/ri {0} ", ObjBackUpParameterSettings.OccurencePeriod * 60)
            b.AppendFormat("/et {0} ", ObjBackUpParameterSettings.OccurenceEndTime.ToString("HH:mm:ss"))
        End If
        'user credentials  ru- user name , rp - password 
        If ObjBackUpParameterSettings.UserName <> "" And optOtherUserDetails.Checked Then
            b.AppendFormat("/ru '{0}' ", ObjBackUpParameterSettings.UserName)
        End If
        If ObjBackUpParameterSettings.UserPassword <> "" And optOtherUserDetails.Checked Then
            ' The batch file holds only %BackUpUserPassword%, which cmd fills in from the
            ' environment that it inherits, so the password is not written to disk or the console.
            Environment.SetEnvironmentVariable("BackUpUserPassword", ObjBackUpParameterSettings.UserPassword)
            b.Append("/rp '%BackUpUserPassword%' ")
        End If

        ' Create text file with the string builder content 
        fileLocation = Application.StartupPath & "\" & "SolteRex.bat"
        ' The file is rebuilt on each run so that no earlier commands remain in it.
        If File.Exists(fileLocation) Then File.Delete(fileLocation)
        Dim fs As FileStream

        ' The 1024 is only the write buffer size.
        fs = File.Create(fileLocation, 1024)
        ' Quotes in the builder are written as single quotes and all turned into double quotes
        ' here. This applies to every single quote in the text, including any inside the user name.
        ' GetBytes writes no byte-order mark.
        Dim info As Byte() = (New UTF8Encoding(True)).GetBytes(b.ToString.Replace("'", """"))
        fs.Write(info, 0, info.Length)

        fs.Close()

        ' Echoes the batch text to the console. At this point the password appears only as the
        ' environment reference.
        Dim r As StreamReader = File.OpenText(fileLocation)
        Do While (r.Peek() >= 0)
            Console.WriteLine(r.ReadLine)
        Loop
        r.Close()
        ' cmd inherits this process's environment, which is how the variable set above reaches the
        ' batch file. Process.Start does not wait for cmd, so the message below appears without
        ' any check of what schtasks reported.
        Process.Start("cmd", "/c """ & fileLocation & """")

        MessageBox.Show("Backup is successfully scheduled...!!!")
        Me.Close()

    End Sub
    ''' <summary>
    ''' tsMain_SelectedIndexChanged disables Back on the first page, which keeps this index from
    ''' going below 0.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        tsMain.SelectedTab = tsMain.TabPages.Item(tsMain.SelectedTab.TabIndex - 1)
    End Sub


    ''' <summary>
    ''' The log file is created first because AddtoLogFile writes nothing until the file exists.
    ''' Defaults go onto the controls before the XML is loaded, so saved values overwrite them. If
    ''' the connection fails, the controls keep their defaults and no backup runs.
    ''' </summary>
    Private Sub LorlaLin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLogFile()
        AddtoLogFile("Application Strated - " & IIf(IsBackupProcess, "Called from taskmgr", "Called by user"))
        Me.Visible = False
        If Not Me.Visible Then
            Me.Hide()
        End If
        InitializeSettings()
        ObjXMLhandler = New XMLhandler(xmlFileName)
        ObjBackUpParameterSettings = New BackUpParameterSettings
        ObjXMLhandler.LoadXMLData(ObjBackUpParameterSettings)
        SetProcessType()
        AddtoLogFile("Setting Loaded ")

        If Create_Con(ObjBackUpParameterSettings.ConnectionString) Then
            AddtoLogFile("Connected to DB")
            SetValuesToControlsFromBackUpParameterObject()
            ' An unattended run needs either the saved ScheduledForBackUp flag or IsBackupProcess.
            ' It backs up and then closes the form.
            If CurrentProcessType = ProcessType.Backup Or IsBackupProcess Then
                ProcessBackup()
                AddtoLogFile("Application Closing.")
                Me.Close()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Resets the button caption on every change, so only the last page shows Finish and only the
    ''' first page disables Back.
    ''' </summary>
    Private Sub tsMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsMain.SelectedIndexChanged

        btnNext.Text = "&Next >>"
        btnBack.Enabled = True
        If tsMain.SelectedTab.Name = "FIRST_PAGE" Then
            btnBack.Enabled = False
        ElseIf tsMain.SelectedTab.Name = "LAST_PAGE" Then
            btnNext.Text = "&Finish"
        End If

        Select Case tsMain.SelectedTab.Name
            Case "FIRST_PAGE"
            Case "DATABASE"
            Case "OCCURENCE"
            Case "SAVEPATH"
            Case "LAST_PAGE"

        End Select

    End Sub

    ''' <summary>
    ''' A new connection string goes into both the settings and the application config, then the
    ''' database list is reloaded. An error is shown in a message box.
    ''' </summary>
    Private Sub btnCreateConString_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateConString.Click
        ' Connectionstring is read after the dialog closes. A blank value leaves the settings,
        ' config and list unchanged.
        Dim ConCreator As New frmNewConnection
        Try
            ConCreator.ShowDialog()
            If ConCreator.Connectionstring.Trim <> "" Then
                ObjBackUpParameterSettings.ConnectionString = ConCreator.Connectionstring
                ' The setting and the config are updated before the connection is tried, so a
                ' string that fails to connect is still kept. The list reloads only when the
                ' connection succeeds.
                ObjPublicmethods.SetApplicationConfigDetails(ConnectionStringKey, ConCreator.Connectionstring)

                If Create_Con(ObjBackUpParameterSettings.ConnectionString) Then
                    LoadDatabaseToLstv()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub optSltdDatabases_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSltdDatabases.CheckedChanged
        lstvDatabase.Enabled = optSltdDatabases.Checked
    End Sub

    ''' <summary>
    ''' One handler serves all three period options. Weekly and monthly share txtOccurenceWeekCount
    ''' for their count, with the label switched between weeks and months. Only weekly shows the day
    ''' boxes.
    ''' </summary>
    Private Sub optMonthly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optWeekly.CheckedChanged, optMonthly.CheckedChanged, optDaily.CheckedChanged
        If optDaily.Checked Then
            pnlDaysCheckBox.Visible = False
            txtOccurenceWeekCount.Visible = False
            lblWeeksMonths.Visible = False
            gbPeriodDetails.Text = "Daily"
        Else
            txtOccurenceWeekCount.Visible = True
            lblWeeksMonths.Visible = True
            If optWeekly.Checked Then
                pnlDaysCheckBox.Visible = True
                lblWeeksMonths.Text = "Week[s]"
                gbPeriodDetails.Text = "Weekly"
            Else
                pnlDaysCheckBox.Visible = False
                lblWeeksMonths.Text = "Month[s]"
                gbPeriodDetails.Text = "Monthly"
            End If
        End If

    End Sub

    Private Sub optNoEndDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEndDate.CheckedChanged, optNoEndDate.CheckedChanged
        dtEndDate.Enabled = optEndDate.Checked
    End Sub

    Private Sub optOccursOnce_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOccursRecoursivelyInADay.CheckedChanged, optOccursOnce.CheckedChanged
        pnlOccursRecursivelyInADay.Enabled = optOccursRecoursivelyInADay.Checked
        dtOccursAt.Enabled = optOccursOnce.Checked

    End Sub

    Private Sub optUserDefaultDirectoryPath_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUserDefaultDirectoryPath.CheckedChanged, opSpecificBackUpDir.CheckedChanged
        txtBackUpPath.Enabled = opSpecificBackUpDir.Checked
        btnBrowseBackUpPAth.Enabled = opSpecificBackUpDir.Checked
        If optUserDefaultDirectoryPath.Checked Then
            ' Choosing the default folder resets the path to the executable's folder.
            txtBackUpPath.Text = Application.StartupPath
        End If
    End Sub

    Private Sub chkRemoveOldBackUp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRemoveOldBackUp.CheckedChanged
        txtRemoveBakNoOfDays.Enabled = chkRemoveOldBackUp.Checked
        cmbRemoveType.Enabled = chkRemoveOldBackUp.Checked
        ' Resets the unit to the first item on every toggle, so the combo box must hold at least
        ' one item.
        cmbRemoveType.SelectedIndex = 0
    End Sub

    Private Sub btnBrowseBackUpPAth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseBackUpPAth.Click
        FBD_BackUp_PAth.ShowDialog()
        If FBD_BackUp_PAth.SelectedPath.Trim <> "" Then
            txtBackUpPath.Text = FBD_BackUp_PAth.SelectedPath.Trim
        End If
    End Sub

    ''' <summary>
    ''' Entering either time picker limits it against the other's current value, so the start cannot
    ''' be later than the end and the end cannot be earlier than the start.
    ''' </summary>
    Private Sub dtOccurecneDailyStartTime_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtOccurecneDailyStartTime.Enter
        dtOccurecneDailyStartTime.MaxDate = dtOccurecneDailyEndTime.Value
    End Sub

    Private Sub dtOccurecneDailyEndTime_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtOccurecneDailyEndTime.Enter
        dtOccurecneDailyEndTime.MinDate = dtOccurecneDailyStartTime.Value
    End Sub

    ''' <summary>
    ''' The start and end dates use the same pairing. CheckData still compares the two dates
    ''' whenever an end date is used.
    ''' </summary>
    Private Sub dtStartDate_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtStartDate.Enter
        dtStartDate.MaxDate = dtEndDate.Value
    End Sub

    Private Sub dtEndDate_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtEndDate.Enter
        dtEndDate.MinDate = dtStartDate.Value
    End Sub
    ''' <summary>
    ''' A saved ScheduledForBackUp of True selects Backup; anything else selects Installation.
    ''' </summary>
    Private Sub SetProcessType()
        Dim ProcessInBackUpMode As Boolean = ObjBackUpParameterSettings.ScheduledForBackUp
        CurrentProcessType = IIf(ProcessInBackUpMode, ProcessType.Backup, ProcessType.Installation)
    End Sub
    ''' <summary>
    ''' Puts the wizard on its first page with default values. The change handlers are called
    ''' directly because setting a radio button or check box to the value it already holds raises no
    ''' CheckedChanged. Without these calls, the dependent controls would stay in their designer
    ''' state.
    ''' </summary>
    Private Sub InitializeSettings()

        tsMain.SelectedTab = tsMain.TabPages.Item(0)
        tsMain.Width += 22
        btnBack.Enabled = False
        lstvDatabase.Enabled = False
        optDaily.Checked = True
        optMonthly_CheckedChanged(Nothing, Nothing)
        optOccursOnce.Checked = True
        cmbOccursInterval.SelectedIndex = 0
        optNoEndDate.Checked = True
        txtBackUpPath.Enabled = False
        btnBrowseBackUpPAth.Enabled = False
        chkCreateSubDirectory.Checked = False
        chkRemoveOldBackUp.Checked = False
        chkRemoveOldBackUp_CheckedChanged(Nothing, Nothing)
        txtBackUpFileExtension.Enabled = False
        ChkSunday.Checked = False
        ChkMonday.Checked = False
        ChkTuesday.Checked = False
        ChkWenesday.Checked = False
        ChkThursday.Checked = False
        ChkFriday.Checked = False
        ChkSaturday.Checked = False
        optUserDefaultDirectoryPath_CheckedChanged(Nothing, Nothing)
        optOtherUserDetails_CheckedChanged(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Copies the settings into the controls. AryDBName is split before LoadDatabaseToLstv so the
    ''' list shows the saved check marks. The period radio is set before the count, so the count
    ''' goes to whichever of the weekly or monthly values matches.
    ''' </summary>
    Public Sub SetValuesToControlsFromBackUpParameterObject()

        ObjPublicmethods.SetRadioButtonValue(pnlDbSelectionType, ObjBackUpParameterSettings.DbSelectionType)
        AryDBName = ObjBackUpParameterSettings.DbNames.Split(",")
        LoadDatabaseToLstv()
        ObjPublicmethods.SetRadioButtonValue(gbOccurs, ObjBackUpParameterSettings.PeriodBackUp)
        txtOccurenceDayCount.Value = ObjBackUpParameterSettings.PeriodDayOccurence

        If optWeekly.Checked Then
            txtOccurenceWeekCount.Value = ObjBackUpParameterSettings.PeriodWeekDays
        ElseIf optMonthly.Checked Then
            txtOccurenceWeekCount.Value = ObjBackUpParameterSettings.PeriodMonthOccurence
        Else
            'Not required.
        End If


        ObjPublicmethods.SetRadioButtonValue(pnlDailyProperties, ObjBackUpParameterSettings.OccurenceType)
        dtOccursAt.Value = ObjBackUpParameterSettings.OccurenceTime
        txtOccursHrCount.Value = ObjBackUpParameterSettings.OccurencePeriod
        cmbOccursInterval.Text = ObjBackUpParameterSettings.OccurencePeriodType
        dtOccurecneDailyStartTime.Value = ObjBackUpParameterSettings.OccurenceStartTime
        dtOccurecneDailyEndTime.Value = ObjBackUpParameterSettings.OccurenceEndTime

        optEndDate.Checked = ObjBackUpParameterSettings.PeriodHasEndDate
        dtStartDate.Value = ObjBackUpParameterSettings.PeriodStartDate
        dtEndDate.Value = ObjBackUpParameterSettings.PeriodEndDate

        ObjPublicmethods.SetRadioButtonValue(pnlBackUpPath, ObjBackUpParameterSettings.PathSelectionType)
        txtBackUpPath.Text = ObjBackUpParameterSettings.PathBackUpPath
        chkCreateSubDirectory.Checked = ObjBackUpParameterSettings.CreateSubDirectory
        ' Ticking this box raises its handler, which resets the unit combo box to its first item.
        ' The saved unit is applied two lines later, so it is not lost.
        chkRemoveOldBackUp.Checked = ObjBackUpParameterSettings.RemovePreviousFiles
        txtRemoveBakNoOfDays.Value = ObjBackUpParameterSettings.RemovePreviousFilesPeriod
        cmbRemoveType.Text = ObjBackUpParameterSettings.RemovePreviousFilesPeriodType
        txtBackUpFileExtension.Text = ObjBackUpParameterSettings.BackUpFileExtension
        ChkSunday.Checked = ObjBackUpParameterSettings.OccurenceWeekSun
        ChkMonday.Checked = ObjBackUpParameterSettings.OccurenceWeekMon
        ChkTuesday.Checked = ObjBackUpParameterSettings.OccurenceWeekTue
        ChkWenesday.Checked = ObjBackUpParameterSettings.OccurenceWeekWen
        ChkThursday.Checked = ObjBackUpParameterSettings.OccurenceWeekThu
        ChkFriday.Checked = ObjBackUpParameterSettings.OccurenceWeekFri
        ChkSaturday.Checked = ObjBackUpParameterSettings.OccurenceWeekSat
        txtUserName.Text = ObjBackUpParameterSettings.UserName
        txtPassword.Text = ObjBackUpParameterSettings.UserPassword
        chkScheduledForBackup.Checked = ObjBackUpParameterSettings.ScheduledForBackUp
        AddtoLogFile("Values set to all controls from the xml")
    End Sub
    ''' <summary>
    ''' Check whether ths application has to delete or not. 
    ''' If does, it will check whether any application is set, if not returns false
    ''' </summary>
    Public Function CheckDeleteOlderDBBackupFilesStatus() As Boolean
        ' All three settings are needed: removal switched on, a period above zero and a non-empty
        ' unit.
        If Not ObjBackUpParameterSettings.RemovePreviousFiles Then
            Return False
        End If
        If ObjBackUpParameterSettings.RemovePreviousFilesPeriod <= 0 Then
            Return False
        End If
        If ObjBackUpParameterSettings.RemovePreviousFilesPeriodType = "" Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Old files are deleted before the new backups are written.
    ''' </summary>
    Private Sub ProcessBackup()

        AddtoLogFile("Deletion of older files strated.")
        DeleteOldBackupFiles()
        AddtoLogFile("Deletion of older files Completed.")
        GetBackUp()

    End Sub

    ''' <summary>
    ''' Nothing is backed up unless the backup folder exists and, in "These Databases" mode,
    ''' DbNames is non-empty. Each database is backed up by the stored procedure usp_BackUp_DataBase
    ''' with the folder path as a parameter. The first failure stops the remaining databases and is
    ''' logged.
    ''' </summary>
    Public Function GetBackUp()
        If ObjBackUpParameterSettings.DbNames.Trim <> "" Or Not optSltdDatabases.Checked Then

            If ObjBackUpParameterSettings.PathBackUpPath.Trim <> "" Then
                If Directory.Exists(ObjBackUpParameterSettings.PathBackUpPath.Trim) Then
                    Try
                        Try
                            ' Runs the text of txtBackUpSPUpdate as a command before the backups.
                            ' Any error from it is ignored, so the backups still run.
                            SQL_Cmd.Parameters.Clear()
                            SQL_Cmd.CommandText = txtBackUpSPUpdate.Text
                            SQL_Cmd.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try
                        AddtoLogFile("Back up Process Strated")

                        'Get back from database
                        If optSltdDatabases.Checked Then

                            ' "These Databases" mode uses AryDBName: the saved names, or the
                            ' check marks when "Test a Backup now!" refreshed it.
                            For i As Integer = 0 To AryDBName.Length - 1
                                If AryDBName(i).Trim = "" Then Continue For
                                SQL_Cmd.CommandText = "EXEC usp_BackUp_DataBase @DbName, @BackUpPath"
                                SQL_Cmd.Parameters.Clear()
                                SQL_Cmd.Parameters.AddWithValue("@DbName", AryDBName(i))
                                SQL_Cmd.Parameters.AddWithValue("@BackUpPath", ObjBackUpParameterSettings.PathBackUpPath.Trim)
                                SQL_Cmd.ExecuteNonQuery()
                            Next
                        Else
                            ' In the other modes, the databases come from the rows loaded by
                            ' LoadDatabaseToLstv, so the list must already be filled. Each row's
                            ' Tag holds its database_id.
                            For Each lstTem As ListViewItem In lstvDatabase.Items
                                If lstTem.Text.Trim = "" Then Continue For
                                ' In user-databases mode, rows with a database_id of 4 or less are
                                ' skipped.
                                If optUserDatabases.Checked Then If ObjPublicmethods.GetInteger(lstTem.Tag) <= 4 Then Continue For

                                SQL_Cmd.CommandText = "EXEC usp_BackUp_DataBase @DbName, @BackUpPath"
                                SQL_Cmd.Parameters.Clear()
                                SQL_Cmd.Parameters.AddWithValue("@DbName", lstTem.Text.Trim)
                                SQL_Cmd.Parameters.AddWithValue("@BackUpPath", ObjBackUpParameterSettings.PathBackUpPath.Trim)
                                SQL_Cmd.ExecuteNonQuery()
                            Next
                        End If
                        AddtoLogFile("Back up Process Completed")

                    Catch ex As Exception
                        AddtoLogFile(ex.Message)
                    End Try
                Else
                    AddtoLogFile("Backup path not exists. . .")
                End If

            Else

                AddtoLogFile("Backup path not given. . .")
            End If

        Else
            AddtoLogFile("DB Name not given. . .")
        End If

    End Function
    ''' <summary>
    ''' Only *.bak files in the backup folder are considered. The database name is read from the
    ''' file name: it starts 15 characters after the last directory separator (the separator plus a
    ''' 14-character prefix) and stops before the 4-character ".bak". For example, a name made of a
    ''' 14-character prefix followed by "Sales.bak" yields "Sales". Files whose extracted name is
    ''' not in AryDBName are kept, and any name too short to cut is skipped.
    ''' </summary>
    Public Function DeleteOldBackupFiles() As Boolean
        ' Returns False without deleting anything when removal is not configured or the folder is
        ' missing.
        If Not CheckDeleteOlderDBBackupFilesStatus() Then Return False
        If Not Directory.Exists(ObjBackUpParameterSettings.PathBackUpPath) Then Return False
        Dim BackupFiles() As String = Directory.GetFiles(ObjBackUpParameterSettings.PathBackUpPath.Trim, "*.bak")

        For filecount As Integer = 0 To BackupFiles.Length - 1
            Dim fileName As String = BackupFiles(filecount)
            If fileName.Length > 8 Then
                Dim DbNameStartPosition As Integer
                Try
                    DbNameStartPosition = fileName.LastIndexOf(Path.DirectorySeparatorChar) + 15
                    If Array.IndexOf(AryDBName, fileName.Substring(DbNameStartPosition, fileName.Length - 4 - DbNameStartPosition)) < 0 Then Continue For
                Catch ex As Exception
                    Continue For
                End Try

                ' Age is judged by the file's creation time, through CheckDeleteDate.
                Dim FileInf As New IO.FileInfo(fileName)
                Dim FileDate As DateTime = FileInf.CreationTime
                If CheckDeleteDate(FileDate) Then
                    File.Delete(fileName)
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Check whether the file date is elegible to be deleted or not.
    ''' </summary>
    Public Function CheckDeleteDate(ByVal Date_ As DateTime) As Boolean
        ' The cutoff is today's midnight moved back by the period in the chosen unit. A file
        ' qualifies only when the day count from its date to the cutoff is positive. With 7 DAYS,
        ' a file created 10 days ago gives about 3 and is deleted, while one created 5 days ago
        ' gives a negative count and is kept. The unit is matched regardless of case and
        ' surrounding spaces.
        If ObjBackUpParameterSettings.RemovePreviousFilesPeriodType.Trim = "" Then Return False
        If Not IsDate(Date_) Then Return False
        Select Case ObjBackUpParameterSettings.RemovePreviousFilesPeriodType.ToUpper.Trim
            Case "DAYS"
                Return (DateDiff(DateInterval.Day, Date_, DateAdd(DateInterval.Day, -1 * ObjBackUpParameterSettings.RemovePreviousFilesPeriod, Now.Date)) > 0)
            Case "MONTHS"
                Return (DateDiff(DateInterval.Day, Date_, DateAdd(DateInterval.Month, -1 * ObjBackUpParameterSettings.RemovePreviousFilesPeriod, Now.Date)) > 0)
            Case "YEARS"
                Return (DateDiff(DateInterval.Day, Date_, DateAdd(DateInterval.Year, -1 * ObjBackUpParameterSettings.RemovePreviousFilesPeriod, Now.Date)) > 0)
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Read values from controks and set it to the object
    ''' </summary>
    Public Sub GetValuesFromControlsToBackUpParameterObject()
        ' Each count is stored only in the value for the selected period, so the other period's
        ' saved count stays as it was.
        ObjBackUpParameterSettings.DbSelectionType = ObjPublicmethods.GetRadioButtonValue(pnlDbSelectionType)
        ' DbNames is rebuilt from the list check marks, so the list must be loaded; otherwise the
        ' saved selection becomes empty.
        ObjBackUpParameterSettings.DbNames = GetDatabaseNames()
        ObjBackUpParameterSettings.PeriodBackUp = ObjPublicmethods.GetRadioButtonValue(gbOccurs)
        ObjBackUpParameterSettings.PeriodDayOccurence = ObjPublicmethods.GetInteger(txtOccurenceDayCount.Value)
        If optWeekly.Checked Then
            ObjBackUpParameterSettings.PeriodWeekDays = ObjPublicmethods.GetInteger(txtOccurenceWeekCount.Value)
        ElseIf optMonthly.Checked Then
            ObjBackUpParameterSettings.PeriodMonthOccurence = ObjPublicmethods.GetInteger(txtOccurenceWeekCount.Value)
        End If

        ObjBackUpParameterSettings.OccurenceType = ObjPublicmethods.GetRadioButtonValue(pnlDailyProperties)

        ObjBackUpParameterSettings.OccurenceTime = dtOccursAt.Value
        ObjBackUpParameterSettings.OccurencePeriod = ObjPublicmethods.GetInteger(txtOccursHrCount.Value)
        ObjBackUpParameterSettings.OccurencePeriodType = cmbOccursInterval.Text
        ObjBackUpParameterSettings.OccurenceStartTime = dtOccurecneDailyStartTime.Value
        ObjBackUpParameterSettings.OccurenceEndTime = dtOccurecneDailyEndTime.Value

        ObjBackUpParameterSettings.PeriodHasEndDate = ObjPublicmethods.GetRadioButtonValue(pnlDuration)
        ObjBackUpParameterSettings.PeriodStartDate = dtStartDate.Value
        ObjBackUpParameterSettings.PeriodEndDate = dtEndDate.Value


        ObjBackUpParameterSettings.PathSelectionType = ObjPublicmethods.GetRadioButtonValue(pnlBackUpPath)
        ObjBackUpParameterSettings.PathBackUpPath = txtBackUpPath.Text
        ObjBackUpParameterSettings.CreateSubDirectory = chkCreateSubDirectory.Checked
        ObjBackUpParameterSettings.RemovePreviousFiles = chkRemoveOldBackUp.Checked
        ObjBackUpParameterSettings.RemovePreviousFilesPeriod = txtRemoveBakNoOfDays.Value
        ObjBackUpParameterSettings.RemovePreviousFilesPeriodType = cmbRemoveType.Text
        ObjBackUpParameterSettings.BackUpFileExtension = txtBackUpFileExtension.Text

        ObjBackUpParameterSettings.OccurenceWeekSun = ChkSunday.Checked
        ObjBackUpParameterSettings.OccurenceWeekMon = ChkMonday.Checked
        ObjBackUpParameterSettings.OccurenceWeekTue = ChkTuesday.Checked
        ObjBackUpParameterSettings.OccurenceWeekWen = ChkWenesday.Checked
        ObjBackUpParameterSettings.OccurenceWeekThu = ChkThursday.Checked
        ObjBackUpParameterSettings.OccurenceWeekFri = ChkFriday.Checked
        ObjBackUpParameterSettings.OccurenceWeekSat = ChkSaturday.Checked
        ObjBackUpParameterSettings.UserName = txtUserName.Text
        ObjBackUpParameterSettings.UserPassword = txtPassword.Text
        ObjBackUpParameterSettings.ScheduledForBackUp = chkScheduledForBackup.Checked

        ObjBackUpParameterSettings.RefreshValues()
    End Sub

    ''' <summary>
    ''' Get the selected databases to be backed up.
    ''' </summary>
    Private Function GetDatabaseNames() As String
        ' Joins the ticked, non-blank names with commas. Ticks on A and B give "A,B,", and the
        ' final comma is removed to give "A,B". No ticks give an empty string.
        Dim dbNames As String = ""
        For i As Integer = 0 To lstvDatabase.Items.Count - 1
            If lstvDatabase.Items(i).Checked Then
                If lstvDatabase.Items(i).SubItems(0).Text.Trim <> "" Then
                    dbNames &= lstvDatabase.Items(i).SubItems(0).Text.Trim & ","
                End If
            End If

        Next
        If dbNames.Length > 0 Then
            dbNames = dbNames.Remove(dbNames.Length - 1, 1)
        End If
        Return dbNames
    End Function

    ''' <summary>
    ''' Load the currently available databases in the server to the lstvDatabase
    ''' </summary>
    Private Sub LoadDatabaseToLstv()
        ' Needs the open command from Create_Con. Clearing the list also removes the designer's
        ' placeholder item. A row is checked only when its name exactly matches an entry in
        ' AryDBName.
        Dim lst As ListViewItem
        lstvDatabase.Items.Clear()
        SQL_Cmd.CommandText = "SELECT name,database_id FROM sys.databases"
        Dim da As New SqlDataAdapter(SQL_Cmd)
        Dim dt As New DataTable
        da.Fill(dt)

        If Not dt Is Nothing Then
            For Each dr As DataRow In dt.Rows

                lst = New ListViewItem()
                lstvDatabase.Items.Add(lst)
                lst.SubItems(0).Text = dr(0).ToString
                ' The Tag keeps database_id for the user-databases filter in GetBackUp.
                lst.Tag = dr(1)
                If Not AryDBName Is Nothing Then
                    If Array.IndexOf(AryDBName, dr(0).ToString) >= 0 Then lst.Checked = True
                End If
            Next
        End If

    End Sub
    Private Function CalculateLastBackupTime() As Date
        Dim ObjectOccurDuration As Long = 0
        Select Case ObjBackUpParameterSettings.OccurenceType
            Case "DAY"
                ObjectOccurDuration = DateDiff(DateInterval.Day, ObjBackUpParameterSettings.PeriodStartDate, DateTime.Now)
            Case "WEEK"
                ObjectOccurDuration = DateDiff(DateInterval.Weekday, ObjBackUpParameterSettings.PeriodStartDate, DateTime.Now)
            Case "MONTH"
                ObjectOccurDuration = DateDiff(DateInterval.Day, ObjBackUpParameterSettings.PeriodStartDate, DateTime.Now)
        End Select
    End Function

    ''' <summary>
    ''' Calculates the next occurs time.
    ''' </summary>
    Private Function GetNextBackupDateTime(ByVal LastBackupDatetime As Date) As Date

        Dim nextBackupDateTime As DateTime = IIf(CObj(LastBackupDatetime) Is Nothing, DateTime.Now, LastBackupDatetime)
        ' When an end date is set and has already been reached, the last time is returned
        ' unchanged.
        If ObjBackUpParameterSettings.PeriodHasEndDate Then
            If ObjBackUpParameterSettings.PeriodEndDate <= LastBackupDatetime Then
                'Occurence end date reached
                nextBackupDateTime = LastBackupDatetime
                Return nextBackupDateTime
            End If
        End If

        'Check whether this task is reccorsive
        If ObjBackUpParameterSettings.OccurenceType <> "1" Then
            Dim EndTime As Date = New Date(LastBackupDatetime.Year, LastBackupDatetime.Month, LastBackupDatetime.Day, ObjBackUpParameterSettings.OccurenceEndTime.Hour, ObjBackUpParameterSettings.OccurenceEndTime.Minute, ObjBackUpParameterSettings.OccurenceEndTime.Second)
            ' A last run that is already past that day's end time goes straight to the next
            ' period.
            If LastBackupDatetime > EndTime Then
                'occurence end reached - Not a reccorsive
                nextBackupDateTime = SetBackUpForNextPeriod(LastBackupDatetime)
                Return nextBackupDateTime
            End If
            If LastBackupDatetime.AddHours(ObjBackUpParameterSettings.OccurencePeriod) > EndTime Then
                'occurence end reached - Not a reccorsive
                nextBackupDateTime = SetBackUpForNextPeriod(LastBackupDatetime)
                Return nextBackupDateTime
            Else
                nextBackupDateTime = LastBackupDatetime.AddHours(ObjBackUpParameterSettings.OccurencePeriod)
                nextBackupDateTime = GetColseDatePeriodForDailyOccurence(nextBackupDateTime, EndTime, ObjBackUpParameterSettings.OccurencePeriod)
                Return nextBackupDateTime
            End If
        End If
        nextBackupDateTime = SetBackUpForNextPeriod(LastBackupDatetime)
        Return nextBackupDateTime
    End Function

    ''' <summary>
    ''' Returns the next occurence time only if the occurence must be recoursive and less than the EndDate.
    ''' </summary>
    ''' <param name="LastDate">Date which increases with occurencePeriod till its equal or great than the EndateTime</param>
    ''' <param name="EndateTime">Date time which the occurence must bknot exceeded</param>
    ''' <param name="OccurPeriodInhrs">Time diference in which the occurence must be occur.</param>
    Private Function GetColseDatePeriodForDailyOccurence(ByRef LastDate As DateTime, ByVal EndateTime As DateTime, ByVal OccurPeriodInhrs As Integer)
        ' Steps forward by the period and returns the last step that does not pass the end. From
        ' 12:00 with 2 hours and an end of 18:00, it steps to 14:00, 16:00 and 18:00, then returns
        ' 18:00 because 20:00 is past the end. The period must be positive for the recursion to
        ' stop.
        If LastDate.AddHours(OccurPeriodInhrs) > EndateTime Then Return LastDate
        Return GetColseDatePeriodForDailyOccurence(LastDate.AddHours(OccurPeriodInhrs), EndateTime, OccurPeriodInhrs)
    End Function

    ''' <summary>
    ''' Set the backup date to the next period 
    ''' </summary>
    Private Function SetBackUpForNextPeriod(ByVal LastBackupDatetime As Date) As Date
        ' DAY adds PeriodDayOccurence days. WEEK and any other value return the last time
        ' unchanged.
        Dim nextBackupDateTime As Date = LastBackupDatetime
        Select Case ObjBackUpParameterSettings.PeriodBackUp
            Case "DAY"
                nextBackupDateTime = LastBackupDatetime.AddDays(ObjBackUpParameterSettings.PeriodDayOccurence)
            Case "WEEK"

                'Find the week day list and the reamining backups which has to be created before the next week.
                'Only if i get a requirement from the client

            Case "MONTH"
                'Probably thre may be a requirement for this option in some other point 
                'At this point this must be set to the same day in the next month
                Dim nextBackUpDay As Date = LastBackupDatetime.AddDays(ObjBackUpParameterSettings.PeriodMonthOccurence)
                ' Subtracting the day number lands on the last day of the month before
                ' nextBackUpDay. Adding PeriodDayOccurence then reaches that day number in
                ' nextBackUpDay's month, so 5 gives the 5th. The result is then moved ahead by
                ' PeriodMonthOccurence months.
                Dim thisMonthFirstDay As Date = nextBackUpDay.AddDays(-1 * nextBackUpDay.Day)
                Dim ThisMonthOccurance As Date = thisMonthFirstDay.AddDays(ObjBackUpParameterSettings.PeriodDayOccurence) ' This is the first available backup
                nextBackupDateTime = ThisMonthOccurance.AddMonths(ObjBackUpParameterSettings.PeriodMonthOccurence)
            Case Else
                nextBackupDateTime = LastBackupDatetime
        End Select
        Return nextBackupDateTime
    End Function
    Private Sub ChkFriday_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkFriday.CheckedChanged

    End Sub

    Private Sub ChkSaturday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSaturday.CheckedChanged

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If MessageBox.Show("Do you want to exit from this application ?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Copies the controls into the settings object without saving the XML, so a test backup uses
    ''' what is on screen.
    ''' </summary>
    Private Sub btnGetBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetBackup.Click
        GetValuesFromControlsToBackUpParameterObject()
        AryDBName = ObjBackUpParameterSettings.DbNames.Split(",")
        GetBackUp()
    End Sub

    Private Sub optOtherUserDetails_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optOtherUserDetails.CheckedChanged, optUseDefaultUser.CheckedChanged
        pnlOtherUserAccounts.Enabled = optOtherUserDetails.Checked
    End Sub
End Class
