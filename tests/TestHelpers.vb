Imports System.Reflection
Imports System.Xml
Imports SqlServerStandIn

' The forms share files next to the exe, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module TestHelpers
    Public ReadOnly Folder As String = Application.StartupPath
    Public ReadOnly DataFolder As String = Path.Combine(Folder, "sqldata")
    Private server As TdsServer

    ''' <summary>
    ''' Starts the SQL Server stand-in once, on a free port, with the databases Sales (a file made
    ''' ten days ago) and Stock.
    ''' </summary>
    Public Function ConnectionString() As String
        If server Is Nothing Then
            If Directory.Exists(DataFolder) Then Directory.Delete(DataFolder, True)
            server = New TdsServer(DataFolder)
            File.WriteAllText(Path.Combine(DataFolder, "Sales.mdf"), "sales data")
            File.SetLastWriteTime(Path.Combine(DataFolder, "Sales.mdf"), Now.AddDays(-10))
            File.WriteAllText(Path.Combine(DataFolder, "Stock.mdf"), "stock data")
            server.Start(0)
        End If
        Return "Data Source=127.0.0.1," & server.Port & ";User ID=sa;Password=pw"
    End Function

    ''' <summary>
    ''' Removes what earlier tests left next to the exe and returns a new, empty backup folder.
    ''' </summary>
    Public Function ResetFiles() As String
        For Each name As String In {"AlteTix", "xmltest.xml", "BackUpLog.txt", "SolteRex.bat"}
            File.Delete(Path.Combine(Folder, name))
        Next
        Dim backups As String = Path.Combine(Folder, "backups")
        If Directory.Exists(backups) Then Directory.Delete(backups, True)
        Directory.CreateDirectory(backups)
        Return backups
    End Function

    Public Function LogText() As String
        Return File.ReadAllText(Path.Combine(Folder, "BackUpLog.txt"))
    End Function

    Public Function BackupFiles(ByVal backups As String) As String()
        Dim names() As String = Directory.GetFiles(backups).Select(Function(f) Path.GetFileName(f)).ToArray()
        Array.Sort(names)
        Return names
    End Function

    ''' <summary>
    ''' Saves LorlaLin's settings through the program's own XMLhandler, as Finish does.
    ''' </summary>
    Public Sub SaveWizardSettings(ByVal change As Action(Of BackUpParameterSettings))
        Dim handler As New XMLhandler("AlteTix")
        Dim settings As New BackUpParameterSettings
        handler.LoadXMLData(settings)
        settings.ConnectionString = ConnectionString()
        change(settings)
        settings.RefreshValues()
        handler.UpdateXML(settings)
    End Sub

    ''' <summary>
    ''' Sets one element of Form1's xmltest.xml, as a user edits the file for the connection string.
    ''' </summary>
    Public Sub SetForm1Setting(ByVal element As String, ByVal value As String)
        Dim doc As New XmlDocument
        doc.Load(Path.Combine(Folder, "xmltest.xml"))
        doc.DocumentElement(element).InnerText = value
        doc.Save(Path.Combine(Folder, "xmltest.xml"))
    End Sub

    ''' <summary>
    ''' Saves the settings, then starts the wizard as the scheduled task does; it closes itself.
    ''' </summary>
    Public Sub RunScheduled(ByVal change As Action(Of BackUpParameterSettings))
        SaveWizardSettings(change)
        IsBackupProcess = True
        Try
            Dim wizard As New LorlaLin
            wizard.Show()
            Assert.True(wizard.IsDisposed)
        Finally
            IsBackupProcess = False
        End Try
    End Sub

    ''' <summary>
    ''' Opens Form1 once for its base xmltest.xml, sets the stand-in's connection string and the
    ''' given element/value pairs there, then opens the Form1 that the test uses.
    ''' </summary>
    Public Function StartForm1(ByVal ParamArray settings() As String) As Form1
        Using first As New Form1
            first.Show()
        End Using
        SetForm1Setting("ConString", ConnectionString())
        For i As Integer = 0 To settings.Length - 1 Step 2
            SetForm1Setting(settings(i), settings(i + 1))
        Next
        Dim form As New Form1
        form.Show()
        Return form
    End Function

    Public Function PrivateField(ByVal owner As Object, ByVal name As String) As Object
        Return owner.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    ''' <summary>
    ''' Runs action while a timer answers every modal form it opens (a message box or the
    ''' connection dialog) with answer; returns the message boxes' texts.
    ''' </summary>
    Public Function Answering(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Using timer As New Timer
            timer.Interval = 50
            AddHandler timer.Tick, Sub()
                                       For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
                                           If open.GetType().Name = "MessageBoxForm" Then
                                               texts.Add(CStr(PrivateField(open, "msgbox_text")))
                                               open.Close()
                                           ElseIf open.Modal AndAlso answer IsNot Nothing Then
                                               answer(open)
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return texts
    End Function
End Module
