''' <summary>
''' Checks that removing old backups touches only backups of the chosen databases, once through
''' Form1's save button and once through a scheduled run of the wizard. Each test gets an empty
''' folder from ResetFiles, and MakeBackup drops a .bak file there with a chosen write time. In the
''' Form1 test every write time is Now, so a backup's age can come only from the yyyyMMdd date at
''' the front of its name. In the scheduled test the names share 2020 dates, and only the write
''' times differ.
''' </summary>
Public Class DeleteTests
    Private Shared Sub MakeBackup(ByVal backups As String, ByVal name As String, ByVal fileTime As Date)
        File.WriteAllText(Path.Combine(backups, name), "backup")
        File.SetLastWriteTime(Path.Combine(backups, name), fileTime)
    End Sub

    <Fact>
    Public Sub Form1DeletesOnlyOldBackupsOfTheCheckedDatabases()
        Dim backups As String = ResetFiles()
        Dim today As Date = Now.Date
        Using form As Form1 = StartForm1()
            form.Save_BackUpPath(backups)
            For Each item As ListViewItem In form.lstvDatabase.Items
                ' Only Sales is checked, so the Stock backup made below must survive even though
                ' it is older than the period.
                item.Checked = item.Text = "Sales"
            Next
            form.chk_del_Status.Checked = True
            form.NUD_BackUp_Days.Value = 7
            form.cmb_del_Freq.Text = "Day"
            Dim kept As New List(Of String)
            ' With 7 days, the file dated eight days ago is removed while the one dated exactly
            ' seven days ago stays, so a date on the cutoff is kept.
            For Each day As Date In {today.AddDays(-8), today.AddDays(-7), today}
                MakeBackup(backups, day.ToString("yyyyMMdd") & "Sales.bak", Now)
            Next
            MakeBackup(backups, today.AddDays(-8).ToString("yyyyMMdd") & "Stock.bak", Now)
            form.Btn_Save.PerformClick()
            kept.AddRange({today.AddDays(-7).ToString("yyyyMMdd") & "Sales.bak", today.ToString("yyyyMMdd") & "Sales.bak",
                           today.AddDays(-8).ToString("yyyyMMdd") & "Stock.bak"})
            Assert.Equal(kept.OrderBy(Function(n) n), BackupFiles(backups))

            ' A period of 1 with Month or Year puts the cutoff one month or one year back; on the
            ' 15th, Month removes the 14th of last month and keeps the 15th.
            form.NUD_BackUp_Days.Value = 1
            For Each unit As String In {"Month", "Year"}
                form.cmb_del_Freq.Text = unit
                Dim cutoff As Date = If(unit = "Month", today.AddMonths(-1), today.AddYears(-1))
                MakeBackup(backups, cutoff.AddDays(-1).ToString("yyyyMMdd") & "Sales.bak", Now)
                MakeBackup(backups, cutoff.ToString("yyyyMMdd") & "Sales.bak", Now)
                ' kept grows across both units, so each click must also leave every earlier
                ' survivor in place.
                kept.Add(cutoff.ToString("yyyyMMdd") & "Sales.bak")
                form.Btn_Save.PerformClick()
                Assert.Equal(kept.OrderBy(Function(n) n), BackupFiles(backups))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ScheduledRunRemovesOldBackupsOfTheSavedDatabasesOnlyWhenSwitchedOn()
        Dim backups As String = ResetFiles()
        For Each removal As Boolean In {False, True}
            ' Backup names are stamped to the second, so the second run starts a second later.
            If removal Then Threading.Thread.Sleep(1000)
            ' Ten days old is past the 7-day period, while two days is within it.
            MakeBackup(backups, "20200101000000Sales.bak", Now.AddDays(-10))
            MakeBackup(backups, "20200102000000Sales.bak", Now.AddDays(-2))
            MakeBackup(backups, "20200101000000Stock.bak", Now.AddDays(-10))
            RunScheduled(Sub(settings)
                             settings.DbSelectionType = "SELECTED"
                             settings.DbNames = "Sales"
                             settings.PathBackUpPath = backups
                             settings.RemovePreviousFiles = removal
                             settings.RemovePreviousFilesPeriod = 7
                             settings.RemovePreviousFilesPeriodType = "Days"
                         End Sub)
            Assert.Equal(Not removal, File.Exists(Path.Combine(backups, "20200101000000Sales.bak")))
            Assert.True(File.Exists(Path.Combine(backups, "20200102000000Sales.bak")))
            Assert.True(File.Exists(Path.Combine(backups, "20200101000000Stock.bak")))
        Next
        ' Both runs' backups of Sales stay, though Sales.mdf is older than the removal period.
        Assert.Equal(2, BackupFiles(backups).Count(Function(n) n.EndsWith("Sales.bak") AndAlso Not n.StartsWith("2020")))
    End Sub
End Class
