Imports System.Threading
Imports System.Xml

Public Class ScheduleTests
    ''' <summary>
    ''' The task file SQLbackUp appears in this folder, and Finish hands the folder on through
    ''' SCHTASKS_DIR.
    ''' </summary>
    Private Shared ReadOnly Tasks As String = Path.Combine(Folder, "tasks")

    ''' <summary>
    ''' Starts the wizard on saved settings, lets setup fill the pages, then clicks Finish on the
    ''' last page; returns the message boxes it showed.
    ''' </summary>
    Private Shared Function Finish(ByVal setup As Action(Of LorlaLin), Optional ByVal stayOn As String = Nothing) As List(Of String)
        ' Set before the wizard starts, so processes it launches inherit the variable.
        Environment.SetEnvironmentVariable("SCHTASKS_DIR", Tasks)
        Dim wizard As New LorlaLin
        wizard.Show()
        setup(wizard)
        ' Jumping to the last page makes btnNext act as Finish.
        wizard.tsMain.SelectedTab = wizard.LAST_PAGE
        Dim texts As List(Of String) = Answering(Sub() wizard.btnNext.PerformClick())
        ' A successful Finish disposes the wizard, while a failed check keeps it open on the page
        ' named by stayOn.
        Assert.Equal(stayOn IsNot Nothing, Not wizard.IsDisposed)
        If stayOn IsNot Nothing Then
            Assert.Equal(stayOn, wizard.tsMain.SelectedTab.Name)
            wizard.Dispose()
        End If
        Return texts
    End Function

    ''' <summary>
    ''' The switches of the one task the stand-in holds, once the batch file has made it.
    ''' </summary>
    Private Shared Function TaskSwitches(ByVal mo As String) As Dictionary(Of String, String)
        Dim task As String = Path.Combine(Tasks, "SQLbackUp")
        Dim deadline As Date = Now.AddSeconds(20)
        Do
            ' The file is polled every 100 ms for up to 20 seconds, and a task left by an earlier
            ' Finish is not accepted because its /mo count differs; waiting for 3 skips a file
            ' still holding /mo 2.
            If File.Exists(task) AndAlso File.ReadAllText(task).Contains("/mo " & mo & vbLf) Then Exit Do
            Assert.True(Now < deadline, "no task with /mo " & mo)
            Thread.Sleep(100)
        Loop
        ' Exactly one file means a new Finish replaces the task rather than adding another.
        Assert.Equal({"SQLbackUp"}, Directory.GetFiles(Tasks).Select(Function(f) Path.GetFileName(f)))
        ' Each line splits at its first space, so a /tr line holding a path and an argument yields
        ' the key /tr and the value path plus argument; a repeated switch would make ToDictionary
        ' throw.
        Return File.ReadAllLines(task).ToDictionary(Function(l) l.Split(" "c)(0), Function(l) l.Substring(l.IndexOf(" ") + 1))
    End Function

    Private Shared Function Saved(ByVal element As String) As String
        Dim doc As New XmlDocument
        doc.Load(Path.Combine(Folder, "AlteTix"))
        Return doc.DocumentElement(element).InnerText
    End Function

    <Fact>
    Public Sub FinishSchedulesEachScheduleTypeAndReplacesTheTask()
        ResetFiles()
        ' The folder is emptied so the one-file check in TaskSwitches sees only this test's task.
        If Directory.Exists(Tasks) Then Directory.Delete(Tasks, True)
        ' Saves the default settings with the connection string and no other change.
        SaveWizardSettings(Sub(settings)
                           End Sub)

        ' Under a month-first locale, schtasks reads its dates month first.
        Dim culture As Globalization.CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            ' Daily every 2 days; dates in the next year keep the start in the future.
            Assert.Contains("Backup is successfully scheduled...!!!", Finish(Sub(wizard)
                                                                                 wizard.txtOccurenceDayCount.Value = 2
                                                                                 wizard.dtStartDate.Value = New Date(Now.Year + 1, 1, 20)
                                                                                 wizard.optEndDate.Checked = True
                                                                                 wizard.dtEndDate.Value = New Date(Now.Year + 1, 2, 25)
                                                                             End Sub))
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
        Dim task As Dictionary(Of String, String) = TaskSwitches("2")
        ' Dates come out as MM/dd/yyyy.
        Assert.Equal("01/20/" & (Now.Year + 1), task("/sd"))
        Assert.Equal("02/25/" & (Now.Year + 1), task("/ed"))
        Assert.Equal(Application.ExecutablePath & " 1", task("/tr"))
        Assert.Equal("DAILY", task("/sc"))
        ' Daily tasks carry no /d, and without other user details there is no /ru.
        Assert.False(task.ContainsKey("/d") Or task.ContainsKey("/ru"))
        Assert.Equal("DAILY", Saved("PeriodBackUp"))

        ' Each later Finish starts from the settings the previous one saved.
        Finish(Sub(wizard)
                   wizard.optWeekly.Checked = True
                   wizard.txtOccurenceWeekCount.Value = 3
                   wizard.ChkMonday.Checked = True
                   wizard.ChkWenesday.Checked = True
               End Sub)
        task = TaskSwitches("3")
        Assert.Equal("WEEKLY", task("/sc"))
        ' Sorted because the order of days in /d is not fixed here.
        Assert.Equal({"MON", "WED"}, task("/d").Split(","c).OrderBy(Function(d) d))
        Assert.Equal("3", Saved("PeriodWeekDays"))
        Assert.Equal("True", Saved("OccurenceWeekWen"))

        Finish(Sub(wizard)
                   wizard.optMonthly.Checked = True
                   wizard.txtOccurenceWeekCount.Value = 4
                   wizard.txtOccurenceDayCount.Value = 15
                   wizard.optOtherUserDetails.Checked = True
                   wizard.txtUserName.Text = "backup"
                   wizard.txtPassword.Text = "s3cret"
                   wizard.txtConfirmPassword.Text = "s3cret"
               End Sub)
        ' Monthly takes its /mo from the week count field and its /d from the day count field.
        task = TaskSwitches("4")
        Assert.Equal("MONTHLY", task("/sc"))
        ' The password reaches schtasks but not the batch file.
        Assert.Equal({"backup", "s3cret"}, {task("/ru"), task("/rp")})
        Assert.DoesNotContain("s3cret", File.ReadAllText(Path.Combine(Folder, "SolteRex.bat")))
        Assert.Equal("15", task("/d"))
        Assert.Equal("4", Saved("PeriodMonthOccurence"))
        Assert.Equal("15", Saved("PeriodDayOccurence"))
    End Sub

    <Fact>
    Public Sub FinishWithAnInvalidFieldMakesNoTaskAndShowsItsPage()
        ResetFiles()
        SaveWizardSettings(Sub(settings)
                           End Sub)
        Dim texts As List(Of String) = Finish(Sub(wizard)
                                                  ' Mismatched passwords stop Finish on LAST_PAGE with
                                                  ' a single message.
                                                  wizard.optOtherUserDetails.Checked = True
                                                  wizard.txtUserName.Text = "backup"
                                                  wizard.txtPassword.Text = "one"
                                                  wizard.txtConfirmPassword.Text = "two"
                                              End Sub, "LAST_PAGE")
        Assert.Equal({"Miss match in passwords."}, texts)

        texts = Finish(Sub(wizard)
                           ' Zero days of removal sends the wizard back to SAVEPATH.
                           wizard.chkRemoveOldBackUp.Checked = True
                           wizard.txtRemoveBakNoOfDays.Value = 0
                       End Sub, "SAVEPATH")
        Assert.Equal({"Invalid delete previous days"}, texts)
        ' Neither failed Finish writes the batch file.
        Assert.False(File.Exists(Path.Combine(Folder, "SolteRex.bat")))
    End Sub
End Class
