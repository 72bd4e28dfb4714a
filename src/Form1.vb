' Backs up the checked SQL Server databases into a folder through a stored procedure, deletes old
' .bak files there, and keeps its settings in xmltest.xml in the startup folder. On load,
' Write_Base_XML creates the settings file if it is missing, Load_XM_Data copies it into controls
' and fields, and Create_Con opens the shared connection that LoadDatabaseToLstv and Get_BackUp
' reuse. If save-on-load is set, pruning and a backup run at once. Btn_Save writes the controls
' back through Update_XML, rebuilds the database list, then prunes and backs up. Timer1 clears
' status messages, and Timer2 disposes the form after a backup when auto-close is checked.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml

Public Class Form1
    ''' <summary>
    ''' Set only by Create_Con. LoadDatabaseToLstv and Get_BackUp use them without checking, so they
    ''' run only after a successful Create_Con (Form1_Load checks its result, Btn_Save checks
    ''' Connected).
    ''' </summary>
    Private SQL_Con As SqlClient.SqlConnection
    Private SQL_Cmd As SqlClient.SqlCommand
    Private XML_Path As String = ""
    Private CloseParentAutomatically As Boolean = False
    ''' <summary>
    ''' Holds the last backup date as text, either from the XML or as "dd-MMM-yyyy" from Get_BackUp.
    ''' Empty text makes Check_BackUp_Date treat a backup as due.
    ''' </summary>
    Public Last_BackUpDate As String = ""
    ''' <summary>
    ''' After Load_XM_Data this holds the text of a Boolean ("True" or "False"), which converts back
    ''' when assigned to ChkSaveOnLoad.Checked.
    ''' </summary>
    Public SaveOnLoad As String = ""
    Private BackUpSaved As Boolean = False
    Private backUpLogFileName As String = Application.StartupPath & "\BackUpLog.txt"
    Private DBName As String = ""
    ''' <summary>
    ''' Comma-split of DBName. LoadDatabaseToLstv uses it to pre-check items, Delete_Previous_Files
    ''' to limit deletions, and Get_BackUp to loop over databases.
    ''' </summary>
    Private AryDBName() As String
    Private ConString As String = ""
    ''' <summary>
    ''' True only after SQL_Con.Open has succeeded inside Create_Con.
    ''' </summary>
    Private Connected As Boolean = False

    ''' <summary>
    ''' Each value is the position of a child element under BackUpDetails; Update_XML and
    ''' Load_XM_Data index ChildNodes by it, so the element order in Write_Base_XML must stay in
    ''' step. Index 9 is ConString, which has no entry here, so DbName is 10.
    ''' </summary>
    Public Enum Heads As Integer
        BackUpPath = 0
        LastBackUpDate = 1
        BackUpFreq = 2
        DelPrevStatus = 3
        DelDays = 4
        DelFreq = 5
        BackUpStartDate = 6
        Closeautomatically = 7
        SaveOnLoad = 8
        Database = 10
    End Enum

    ''' <summary>
    ''' Returns True only when ConString is non-empty and the connection opens. Any exception
    ''' becomes a status message and leaves Connected False.
    ''' </summary>
    Public Function Create_Con() As Boolean
        Try
            Connected = False
            If Not ConString = "" Then
                SQL_Con = New SqlConnection(get_Con_Str)
                SQL_Cmd = New SqlCommand
                ' A timeout of 0 makes the command wait without limit, so long backups are not cut
                ' off.
                SQL_Cmd.CommandTimeout = 0
                SQL_Con.Open()
                SQL_Cmd.Connection = SQL_Con
                Connected = True
                Return True
            Else
                AddtoLogFile("Connection String Not Set . . .")
                Return False
            End If
        Catch ex As Exception
            TSSL_1.Text = "Error while connectiong. . ."
            Return False
        End Try

    End Function

    Public Function get_Con_Str() As String
        Return ConString
    End Function

    Public Function get_DBName() As String
        Return DBName
    End Function

    ''' <summary>
    ''' Lists every database on the server and ticks those whose names exactly match an entry of
    ''' AryDBName, as saved by Update_Settings_File.
    ''' </summary>
    Private Sub LoadDatabaseToLstv()
        SQL_Cmd.CommandText = "SELECT name FROM sys.databases"

        Dim Sqlad As New SqlDataAdapter(SQL_Cmd)
        Dim Dtbl As New DataTable
        Sqlad.Fill(Dtbl)

        If Not Dtbl Is Nothing Then
            Dim LVI As ListViewItem
            For Each dr As DataRow In Dtbl.Rows
                LVI = New ListViewItem
                ' The item is added before its text is set; SubItems(0) is the item's own text,
                ' which GetDatabaseNames reads back.
                lstvDatabase.Items.Add(LVI)
                LVI.SubItems(0).Text = dr(0).ToString
                If Array.IndexOf(AryDBName, dr(0).ToString) >= 0 Then
                    LVI.Checked = True
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The log file is created first because AddtoLogFile writes nothing when the file is missing.
    ''' Write_Base_XML must run before Load_XM_Data so there is a file to read. The True given to
    ''' chk_auto here is replaced by the saved Closeautomatically value.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLogFile()
        XML_Path = Application.StartupPath
        chk_auto.Checked = True
        Write_Base_XML()
        Load_XM_Data()
        If Create_Con() Then
            LoadDatabaseToLstv()
            If ChkSaveOnLoad.Checked Then
                Delete_Previous_Files()
                Get_BackUp()
                BackUpSaved = chk_auto.Checked
            End If
            Btn_Save.Enabled = True
        Else
            Btn_Save.Enabled = False
        End If

    End Sub

    Private Sub CreateLogFile()
        If Not File.Exists(backUpLogFileName) Then
            ' File.Create returns an open stream; closing it frees the file for the later
            ' AppendAllText calls.
            File.Create(backUpLogFileName).Close()
        End If
    End Sub

    ''' <summary>
    ''' Appends a new line with the message and a dd-MMM-yyyy HH:mm timestamp. Write errors are
    ''' swallowed, and a missing log file means nothing is written.
    ''' </summary>
    Private Sub AddtoLogFile(ByVal LogSring As String)
        If File.Exists(backUpLogFileName) Then
            Try
                File.AppendAllText(backUpLogFileName, _
                       ControlChars.NewLine & " Comment : -  " & LogSring & " ['" & _
                        Format(Now, "dd-MMM-yyyy HH:mm") & "']")
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Scans *.bak files in the backup folder whose names start with 8 yyyyMMdd digits followed by
    ''' a database name. A file is deleted only if that name is in AryDBName and Check_Delete_Date
    ''' finds its date older than the cutoff. It returns False early when the settings are
    ''' incomplete or the folder is missing.
    ''' </summary>
    Public Function Delete_Previous_Files() As Boolean
        If Not check_delete_Settings() Then Return False
        If Not chk_del_Status.Checked Then Return False
        Dim FileDateDigits As String = ""
        Dim Dt As Date

        If Not IO.Directory.Exists(txt_BackUp.Text.Trim) Then
            Return False
        End If

        For Each DirString As String In IO.Directory.GetFiles(txt_BackUp.Text.Trim, "*.bak")
            FileDateDigits = ""
            ' This checks the length of the whole path. A file name too short for the date and
            ' extension makes Substring throw, and the Catch skips that file.
            If DirString.Length > 8 Then
                Try
                    ' For ".../20XXMMDDSales.bak" this takes the 8 date digits, and the next line
                    ' takes "Sales" by dropping the date prefix and the 4-character ".bak".
                    FileDateDigits = DirString.Substring(DirString.LastIndexOf(Path.DirectorySeparatorChar) + 1, 8)
                    Dim FileDbName As String = DirString.Substring(DirString.LastIndexOf(Path.DirectorySeparatorChar) + 9, DirString.Length - 4 - (DirString.LastIndexOf(Path.DirectorySeparatorChar) + 9))

                    If Array.IndexOf(AryDBName, FileDbName) < 0 Then
                        Continue For
                    End If
                Catch ex As Exception
                    Continue For
                End Try

                ' The digits are rebuilt as "dd-MMM-yyyy": "20XX0315" becomes "15-Mar-20XX".
                ' Spelling out the month avoids day/month order ambiguity. Month digits outside
                ' 01–12 give an empty month, IsDate fails, and the file is kept.
                If IsDate(FileDateDigits.Substring(6, 2) & "-" & getMonthString(FileDateDigits.Substring(4, 2)) & "-" & FileDateDigits.Substring(0, 4)) Then
                    Dim Str_ As String = FileDateDigits.Substring(6, 2) & "-" & getMonthString(FileDateDigits.Substring(4, 2)) & "-" & FileDateDigits.Substring(0, 4)
                    Dt = CDate(Str_)

                    If Check_Delete_Date(Dt) Then
                        File.Delete(DirString)
                        AddtoLogFile("file deleted " & DirString)
                    End If
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' The parameter is an Integer, so substring text such as "03" converts implicitly to 3.
    ''' Anything outside 1–12 yields "".
    ''' </summary>
    Private Function getMonthString(ByVal MonthIn As Integer) As String
        Dim MonthStr As String = ""
        Select Case MonthIn
            Case 1
                MonthStr = "Jan"
            Case 2 : MonthStr = "Feb"
            Case 3 : MonthStr = "Mar"
            Case 4 : MonthStr = "Apr"
            Case 5 : MonthStr = "May"
            Case 6 : MonthStr = "Jun"
            Case 7 : MonthStr = "Jul"
            Case 8 : MonthStr = "Aug"
            Case 9 : MonthStr = "Sep"
            Case 10 : MonthStr = "Oct"
            Case 11 : MonthStr = "Nov"
            Case 12 : MonthStr = "Dec"
        End Select
        Return MonthStr
    End Function

    ''' <summary>
    ''' Deletion needs the checkbox on, a unit chosen in cmb_del_Freq, and a positive count.
    ''' </summary>
    Public Function check_delete_Settings() As Boolean
        If Not chk_del_Status.Checked Then Return False
        If cmb_del_Freq.Text.Trim = "" Then Return False
        If Not NUD_BackUp_Days.Value > 0 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' The cutoff is today minus NUD_BackUp_Days units of the chosen unit (the unit text is
    ''' case-insensitive). Returns True only when the file date is strictly earlier than the cutoff.
    ''' Example with DAY and 7: a file 8 days old gives DateDiff 1, so it is deleted; a file exactly
    ''' 7 days old gives 0, so it is kept. An unknown unit returns False.
    ''' </summary>
    Public Function Check_Delete_Date(ByVal Date_ As Date) As Boolean
        If cmb_del_Freq.Text.ToUpper.Trim = "" Then Return False
        If Not IsDate(Date_) Then Return False

        Select Case cmb_del_Freq.Text.ToUpper.Trim
            Case "DAY"
                Return DateDiff(DateInterval.Day, Date_, DateAdd(DateInterval.Day, (-1) * NUD_BackUp_Days.Value, Now.Date)) > 0
            Case "MONTH"
                Return DateDiff(DateInterval.Day, Date_, DateAdd(DateInterval.Month, (-1) * NUD_BackUp_Days.Value, Now.Date)) > 0
            Case "YEAR"
                Return DateDiff(DateInterval.Day, Date_, DateAdd(DateInterval.Year, (-1) * NUD_BackUp_Days.Value, Now.Date)) > 0
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' This only fills the text box. The path reaches the XML when Btn_Save runs
    ''' Update_Settings_File, and an empty selection leaves the box unchanged.
    ''' </summary>
    Private Sub Btn_Path_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Path.Click
        FBD_BackUp_PAth.ShowDialog()
        If Not FBD_BackUp_PAth.SelectedPath.Trim = "" Then
            Save_BackUpPath(FBD_BackUp_PAth.SelectedPath.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when a backup is due; otherwise Str_ gets the reason. Formatting through
    ''' "dd-MMM-yyyy" drops the time of day so only dates are compared. Checks run in order: a
    ''' future start date blocks, an empty last date allows, and a last date of today or later
    ''' blocks.
    ''' </summary>
    Public Function Check_BackUp_Date(ByRef Str_ As String) As Boolean
        Dim StartDt As Date = CDate(Format(dtp_Start_Dt.Value, "dd-MMM-yyyy"))
        Dim CurDate As Date = CDate(Format(Now, "dd-MMM-yyyy"))

        If StartDt > CurDate Then
            Str_ = "Starting date is greater than the current date. . ."
            Return False
        End If

        If Last_BackUpDate.Trim = "" Then
            Return True
        End If

        If IsDate(Last_BackUpDate) Then
            If CDate(Last_BackUpDate) >= CurDate Then
                Str_ = "Last backup date is greater than or equal to the current date. . ."
                Return False
            End If
        End If

        ' Frequency is measured from the Dtp_Last_backUp picker, which Load_XM_Data fills from the
        ' same element as Last_BackUpDate. WEEKLY needs 7 or more days: 6 days since the last
        ' backup gives 6, not > 6, so it is not due. MONTHLY and YEARLY count calendar boundaries,
        ' so the 31st to the next day's 1st is already one month. A frequency that is not due or
        ' not recognised falls through to the generic message.
        Select Case CMB_Freq.Text.ToUpper.Trim
            Case "DAILY"
                If DateDiff(DateInterval.Day, Dtp_Last_backUp.Value, Now.Date) > 0 Then Return True
            Case "WEEKLY"
                If DateDiff(DateInterval.Day, Dtp_Last_backUp.Value, Now.Date) > 6 Then Return True
            Case "MONTHLY"
                If DateDiff(DateInterval.Month, Dtp_Last_backUp.Value, Now.Date) > 0 Then Return True
            Case "YEARLY"
                If DateDiff(DateInterval.Year, Dtp_Last_backUp.Value, Now.Date) > 0 Then Return True
        End Select

        Str_ = "Error while calculating the date formats . . ."
        Return False
    End Function

    ''' <summary>
    ''' Runs only when DBName is set, the folder exists and Check_BackUp_Date allows it. Each failed
    ''' guard is shown and logged.
    ''' </summary>
    Public Function Get_BackUp()
        If Not get_DBName.Trim = "" Then
            If Not (txt_BackUp.Text.Trim = "") Then
                If IO.Directory.Exists(txt_BackUp.Text.Trim) Then
                    Dim Str As String = ""
                    If Check_BackUp_Date(Str) Then
                        Try
                            Try
                                ' Any failure of this text-box command is ignored so the backups
                                ' below still run.
                                SQL_Cmd.CommandText = txtBackUpSPUpdate.Text
                                SQL_Cmd.ExecuteNonQuery()
                            Catch ex As Exception

                            End Try

                            If Not DBName = "" Then
                                ' Backs up each non-blank name through usp_BackUp_DataBase with
                                ' the folder path. An exception stops the remaining databases and
                                ' skips the date update, because control jumps to the outer Catch.
                                For i As Integer = 0 To AryDBName.Length - 1
                                    If AryDBName(i).Trim = "" Then Continue For
                                    SQL_Cmd.CommandText = " EXEC usp_BackUp_DataBase @DBName, @BackUpPath "
                                    ' SQL_Cmd is shared across iterations and calls, so parameters
                                    ' are cleared before each set is added.
                                    SQL_Cmd.Parameters.Clear()
                                    SQL_Cmd.Parameters.AddWithValue("@DBName", AryDBName(i))
                                    SQL_Cmd.Parameters.AddWithValue("@BackUpPath", txt_BackUp.Text.Trim)
                                    SQL_Cmd.ExecuteNonQuery()
                                    SQL_Cmd.Parameters.Clear()
                                Next
                            End If
                            Last_BackUpDate = Format(Now, "dd-MMM-yyyy")
                            ' The date string converts implicitly to the picker's DateTime value.
                            Me.Dtp_Last_backUp.Value = Format(Now, "dd-MMM-yyyy")
                            ' The picker's Text is stored, so its display format sets the saved
                            ' form that Load_XM_Data reads back into both Last_BackUpDate and the
                            ' picker.
                            Update_XML(Heads.LastBackUpDate, Me.Dtp_Last_backUp.Text)
                            BackUpSaved = True
                            AddtoLogFile("process completed successfully. . .")
                            TSSL_1.Text = "Updated successfully. . ."

                            ' Timer2_Tick disposes the form while chk_auto stays checked;
                            ' unchecking it stops the timer here.
                            If chk_auto.Checked Then
                                If Not Timer2.Enabled Then
                                    Timer2.Start()
                                End If
                            Else
                                Timer2.Stop()
                            End If
                        Catch ex As Exception
                            AddtoLogFile(ex.Message)
                            MsgBox(ex.Message)
                        End Try
                    Else
                        AddtoLogFile(Str)
                        TSSL_1.Text = Str
                    End If
                Else
                    TSSL_1.Text = "Backup path not exists. . ."
                    AddtoLogFile("Backup path not exists. . .")
                End If
            Else
                TSSL_1.Text = "Backup path not given. . ."
                AddtoLogFile("Backup path not given. . .")
            End If
        Else
            TSSL_1.Text = "DB Name not given. . ."
            AddtoLogFile("DB Name not given. . .")
        End If

    End Function

    Public Function Save_BackUpPath(ByVal PathStr As String) As Boolean
        Try
            txt_BackUp.Text = PathStr
            Return True
        Catch ex As Exception
            AddtoLogFile(ex.Message)
            TSSL_1.Text = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads each setting by child position (Heads, plus literal 9 for ConString). Empty Boolean
    ''' elements become False, and an empty DelDays leaves NUD_BackUp_Days as it is. An exception,
    ''' such as a bad Boolean, a missing element or a count outside the control's range, stops
    ''' loading: it is logged, and the fields after that point keep their earlier values.
    ''' </summary>
    Public Function Load_XM_Data()
        Try
            Dim xmldoc As New XmlDocument
            xmldoc.Load(XML_Path & "\xmltest.xml")
            Dim xmlnode As XmlNodeList
            ' The XPath matches the root element, so the loop body runs once for the file
            ' Write_Base_XML produces.
            xmlnode = xmldoc.SelectNodes("/BackUpDetails")

            For Each s As XmlNode In xmlnode
                txt_BackUp.Text = s.ChildNodes.Item(Heads.BackUpPath).InnerText
                Last_BackUpDate = s.ChildNodes.Item(Heads.LastBackUpDate).InnerText
                Dtp_Last_backUp.Text = s.ChildNodes.Item(Heads.LastBackUpDate).InnerText
                CMB_Freq.Text = s.ChildNodes.Item(Heads.BackUpFreq).InnerText
                If Not s.ChildNodes.Item(Heads.DelPrevStatus).InnerText.Trim = "" Then
                    chk_del_Status.Checked = CBool(s.ChildNodes.Item(Heads.DelPrevStatus).InnerText)
                Else
                    chk_del_Status.Checked = False
                End If
                If Not s.ChildNodes.Item(Heads.DelDays).InnerText.Trim = "" Then
                    NUD_BackUp_Days.Value = CDec(s.ChildNodes.Item(Heads.DelDays).InnerText)
                End If
                cmb_del_Freq.Text = s.ChildNodes.Item(Heads.DelFreq).InnerText
                dtp_Start_Dt.Text = s.ChildNodes.Item(Heads.BackUpStartDate).InnerText
                If Not s.ChildNodes.Item(Heads.Closeautomatically).InnerText.Trim = "" Then
                    CloseParentAutomatically = CBool(s.ChildNodes.Item(Heads.Closeautomatically).InnerText)
                Else
                    CloseParentAutomatically = False
                End If
                ' The auto-close checkbox follows the saved value, replacing the True set in
                ' Form1_Load.
                chk_auto.Checked = CloseParentAutomatically
                If Not s.ChildNodes.Item(Heads.SaveOnLoad).InnerText.Trim = "" Then
                    SaveOnLoad = CBool(s.ChildNodes.Item(Heads.SaveOnLoad).InnerText)
                Else
                    SaveOnLoad = False
                End If
                ChkSaveOnLoad.Checked = SaveOnLoad
                If Not s.ChildNodes.Item(9).InnerText.Trim = "" Then
                    ConString = s.ChildNodes.Item(9).InnerText
                Else
                    ConString = ""
                End If
                If Not s.ChildNodes.Item(Heads.Database).InnerText.Trim = "" Then
                    DBName = s.ChildNodes.Item(Heads.Database).InnerText
                Else
                    DBName = ""
                End If
                ' This is split on commas, matching GetDatabaseNames. An empty DbName gives one
                ' empty entry, which Get_BackUp skips.
                AryDBName = DBName.Split(",")
            Next s
        Catch ex As Exception
            AddtoLogFile(ex.Message)
            TSSL_1.Text = ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Creates the file only when it is missing and never overwrites it. The eleven children must
    ''' stay in Heads order, with ConString ninth from zero and DbName tenth. While ConString is
    ''' empty, Create_Con returns False and Save stays disabled.
    ''' </summary>
    Public Sub Write_Base_XML()
        If Not File.Exists(XML_Path & "\xmltest.xml") Then
            Dim xmlsett As New XmlWriterSettings
            xmlsett.Indent = True
            Dim xmlwrite As XmlWriter = XmlWriter.Create(XML_Path & "\xmltest.xml", xmlsett)
            With xmlwrite
                .WriteStartDocument()
                .WriteStartElement("BackUpDetails")
                ' Update_XML finds the root by this ID attribute.
                .WriteAttributeString("ID", "1")

                .WriteStartElement("BackUpPath")
                .WriteString(Application.StartupPath)
                .WriteEndElement()

                .WriteStartElement("LastBackUpDate")
                .WriteString("")
                .WriteEndElement()

                .WriteStartElement("BackUpFreq")
                .WriteString("Daily")
                .WriteEndElement()

                .WriteStartElement("DelPrevStatus")
                .WriteString("False")
                .WriteEndElement()

                .WriteStartElement("DelDays")
                .WriteString("")
                .WriteEndElement()

                .WriteStartElement("DelFreq")
                .WriteString("")
                .WriteEndElement()

                .WriteStartElement("BackUpStartDate")
                .WriteString("")
                .WriteEndElement()

                .WriteStartElement("Closeautomatically")
                .WriteString("False")
                .WriteEndElement()

                .WriteStartElement("SaveOnLoad")
                .WriteString("False")
                .WriteEndElement()

                .WriteStartElement("ConString")
                .WriteString("")
                .WriteEndElement()

                .WriteStartElement("DbName")
                .WriteString("")
                .WriteEndElement()

                .WriteEndDocument()
                ' Closing flushes the writer and releases the file before Load_XM_Data or
                ' Update_XML reads it.
                .Close()
            End With
            AddtoLogFile("Base xml created")
        End If
    End Sub

    ''' <summary>
    ''' Settings are saved first so the rebuilt AryDBName drives pruning and backup. A connection is
    ''' required because Get_BackUp uses SQL_Cmd.
    ''' </summary>
    Private Sub Btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Save.Click
        If Connected Then
            Update_Settings_File()
            Delete_Previous_Files()
            Get_BackUp()
            BackUpSaved = chk_auto.Checked
        Else
            MsgBox("Not conncted . . .", , "Information")
        End If
    End Sub

    ''' <summary>
    ''' Each Update_XML call reloads and rewrites the whole file. Boolean and Decimal arguments
    ''' convert implicitly to text such as "True" or "7", which CBool and CDec read back on load.
    ''' </summary>
    Public Function Update_Settings_File() As Boolean
        Update_XML(Heads.BackUpPath, txt_BackUp.Text.Trim)
        Update_XML(Heads.BackUpFreq, CMB_Freq.Text)
        Update_XML(Heads.DelPrevStatus, chk_del_Status.Checked)
        Update_XML(Heads.DelDays, NUD_BackUp_Days.Value)
        Update_XML(Heads.DelFreq, cmb_del_Freq.Text)
        Update_XML(Heads.BackUpStartDate, dtp_Start_Dt.Text)
        Update_XML(Heads.Closeautomatically, chk_auto.Checked)
        Update_XML(Heads.SaveOnLoad, ChkSaveOnLoad.Checked)
        ' Delete_Previous_Files and Get_BackUp, which follow a Save, read the names from here.
        DBName = GetDatabaseNames()
        AryDBName = DBName.Split(",")
        Update_XML(Heads.Database, DBName)
    End Function

    ''' <summary>
    ''' Joins the checked, non-blank item texts with commas and drops the trailing comma. Checking
    ''' "A" and "B" gives "A,B"; checking nothing gives "".
    ''' </summary>
    Private Function GetDatabaseNames() As String
        Dim Str As String = ""

        For i As Integer = 0 To lstvDatabase.Items.Count - 1
            If lstvDatabase.Items(i).Checked Then
                If Not lstvDatabase.Items(i).SubItems(0).Text.Trim = "" Then
                    Str += lstvDatabase.Items(i).SubItems(0).Text.Trim & ","
                End If
            End If
        Next

        If Str.Length > 0 Then
            Str = Str.Remove(Str.Length - 1, 1)
        End If
        Return Str
    End Function

    ''' <summary>
    ''' Sets the text of the child at position Header under the root with ID 1, then saves the file.
    ''' If the file is missing, it writes the defaults and calls itself once; the file then exists,
    ''' so the recursion ends.
    ''' </summary>
    Public Function Update_XML(ByVal Header As Heads, ByVal Value As String) As Boolean
        If File.Exists(XML_Path & "\xmltest.xml") Then
            Dim xmldoc As New XmlDocument
            xmldoc.Load(XML_Path & "\xmltest.xml")
            Dim xmlnode As XmlNode

            xmlnode = xmldoc.SelectSingleNode("/BackUpDetails[@ID='1']")

            If Not xmlnode Is Nothing Then
                xmlnode.ChildNodes(Header).InnerText = Value
            Else
                TSSL_1.Text = "Couldn't find head"
            End If
            ' The file is saved even when the root was not found, leaving its contents unchanged.
            xmldoc.Save(XML_Path & "\xmltest.xml")
        Else
            TSSL_1.Text = "The base xml file not found. . . , Creating the new one"
            Write_Base_XML()
            Update_XML(Header, Value)
        End If
    End Function

    ''' <summary>
    ''' Any status change starts Timer1 if it is not running; its tick then blanks the message.
    ''' Blanking raises this event again while the timer is already enabled.
    ''' </summary>
    Private Sub TSSL_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSSL_1.TextChanged
        If Not Timer1.Enabled Then
            Timer1.Start()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        TSSL_1.Text = ""
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        If MsgBox("Do you want to close ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Disposing the form closes it.
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Timer2 is started only by a successful Get_BackUp. The form closes on the first tick while
    ''' auto-close is still checked.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If chk_auto.Checked Then
            Me.Dispose()
        End If
    End Sub

    Private Sub chk_auto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_auto.CheckedChanged
    End Sub

End Class
