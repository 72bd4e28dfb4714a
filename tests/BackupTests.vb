Imports System.Text.RegularExpressions
Imports System.Xml

Public Class BackupTests
    ''' <summary>
    ''' The databases of LorlaLin's backup files, each name checked for the 14-character stamp.
    ''' </summary>
    Private Shared Function StampedDatabases(ByVal backups As String) As String()
        ' Keeps the part of each backup file name between a 14-digit prefix and .bak, so a name
        ' made of 14 digits followed by Sales.bak gives Sales. A name without that shape fails the
        ' test, with the name as the message.
        Return BackupFiles(backups).Select(Function(name)
                                               Dim found As Match = Regex.Match(name, "^\d{14}(.+)\.bak$")
                                               Assert.True(found.Success, name)
                                               Return found.Groups(1).Value
                                           End Function).ToArray()
    End Function

    <Fact>
    Public Sub WizardStartListsTheDatabasesAndChecksTheSavedOnes()
        ResetFiles()
        SaveWizardSettings(Sub(settings)
                               settings.DbSelectionType = "SELECTED"
                               settings.DbNames = "Sales"
                           End Sub)
        Using wizard As New LorlaLin
            wizard.Show()
            Dim items As List(Of ListViewItem) = wizard.lstvDatabase.Items.Cast(Of ListViewItem).ToList()
            ' The expected order matches how TdsServer.Databases lists them: the four system
            ' databases first, then the other .mdf files by name.
            Assert.Equal({"master", "tempdb", "model", "msdb", "Sales", "Stock"}, items.Select(Function(i) i.Text))
            Assert.Equal({"Sales"}, items.Where(Function(i) i.Checked).Select(Function(i) i.Text))
            Assert.True(wizard.optSltdDatabases.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub TestABackupNowBacksUpWhatEachModeChooses()
        Dim backups As String = ResetFiles()
        SaveWizardSettings(Sub(settings)
                           End Sub)
        Using wizard As New LorlaLin
            wizard.Show()
            wizard.tsMain.SelectedTab = wizard.DATABASE
            wizard.optSltdDatabases.Checked = True
            For Each item As ListViewItem In wizard.lstvDatabase.Items
                ' The first = assigns and the others compare, so only master and Stock end up
                ' checked.
                item.Checked = item.Text = "master" Or item.Text = "Stock"
            Next
            wizard.tsMain.SelectedTab = wizard.SAVEPATH
            wizard.opSpecificBackUpDir.Checked = True
            wizard.txtBackUpPath.Text = backups
            wizard.btnGetBackup.PerformClick()
            Assert.Equal({"master", "Stock"}, StampedDatabases(backups))

            ' The backups path kept from the first ResetFiles call is checked again after each
            ' later call, whose result is not kept.
            ResetFiles()
            wizard.optUserDatabases.Checked = True
            wizard.btnGetBackup.PerformClick()
            ' The user mode leaves out the four system databases.
            Assert.Equal({"Sales", "Stock"}, StampedDatabases(backups))

            ResetFiles()
            wizard.optAllDatabase.Checked = True
            wizard.btnGetBackup.PerformClick()
            ' Here the expected list is in alphabetical order, not in the order the server lists
            ' the databases.
            Assert.Equal({"master", "model", "msdb", "Sales", "Stock", "tempdb"}, StampedDatabases(backups))
        End Using
    End Sub

    <Fact>
    Public Sub ScheduledRunBacksUpAndCloses()
        Dim backups As String = ResetFiles()
        RunScheduled(Sub(settings)
                         settings.DbSelectionType = "USER"
                         settings.DbNames = ""
                         settings.PathBackUpPath = backups
                     End Sub)
        Assert.Equal({"Sales", "Stock"}, StampedDatabases(backups))
        Assert.Contains("Application Closing.", LogText())
    End Sub

    <Fact>
    Public Sub ScheduledRunLogsAMissingFolderAndTheServersError()
        ResetFiles()
        RunScheduled(Sub(settings) settings.PathBackUpPath = Path.Combine(Folder, "missing"))
        Assert.Contains("Backup path not exists. . .", LogText())

        Dim backups As String = ResetFiles()
        RunScheduled(Sub(settings)
                         settings.DbSelectionType = "SELECTED"
                         settings.DbNames = "Sales,Ghost"
                         settings.PathBackUpPath = backups
                     End Sub)
        ' The server's error for the missing database reaches the log, yet Sales is still backed
        ' up, so one failing database must not stop the others.
        Assert.Contains("Database 'Ghost' does not exist.", LogText())
        Assert.Equal({"Sales"}, StampedDatabases(backups))
    End Sub

    <Fact>
    Public Sub Form1SaveBacksUpTheCheckedDatabasesOnceADay()
        Dim backups As String = ResetFiles()
        Dim today As String = Now.ToString("yyyyMMdd")
        Using form As Form1 = StartForm1()
            form.Save_BackUpPath(backups)
            For Each item As ListViewItem In form.lstvDatabase.Items
                item.Checked = item.Text = "Sales" Or item.Text = "Stock"
            Next
            form.Btn_Save.PerformClick()
            ' Form1's files carry only the day as an 8-digit stamp, unlike the 14-digit stamp that
            ' StampedDatabases expects.
            Assert.Equal({today & "Sales.bak", today & "Stock.bak"}, BackupFiles(backups))
            Dim doc As New XmlDocument
            doc.Load(Path.Combine(Folder, "xmltest.xml"))
            ' The saved settings hold the checked names joined by commas, the backup path, and the
            ' day of the last backup in dd-MMM-yyyy form.
            Assert.Equal("Sales,Stock", doc.DocumentElement("DbName").InnerText)
            Assert.Equal(backups, doc.DocumentElement("BackUpPath").InnerText)
            Assert.Equal(Now.ToString("dd-MMM-yyyy"), doc.DocumentElement("LastBackUpDate").InnerText)

            ResetFiles()
            ' A second save on the same day, after the backup files were removed, is expected to
            ' make no new backup.
            form.Btn_Save.PerformClick()
            Assert.Empty(BackupFiles(backups))
        End Using
    End Sub

    <Fact>
    Public Sub Form1SaveOnLoadBacksUpAtStart()
        Dim backups As String = ResetFiles()
        ' With SaveOnLoad set to True, starting the form alone must back up Stock, with no button
        ' click.
        Using form As Form1 = StartForm1("BackUpPath", backups, "SaveOnLoad", "True", "DbName", "Stock")
            Assert.Equal({Now.ToString("yyyyMMdd") & "Stock.bak"}, BackupFiles(backups))
        End Using
    End Sub
End Class
