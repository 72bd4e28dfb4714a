Imports System.Net
Imports System.Net.Sockets
Imports System.Xml

Public Class ConnectionTests
    Private Shared Function ConfiguredConnectionString() As String
        Dim doc As New XmlDocument
        doc.Load(Path.Combine(Folder, "LorlaLin.exe.config"))
        ' The XPath picks the value attribute of the add element under appSettings whose key is
        ' ConStr. The call throws if that element is missing, since SelectSingleNode then gives
        ' Nothing.
        Return doc.SelectSingleNode("/configuration/appSettings/add[@key='ConStr']/@value").Value
    End Function

    Private Shared Function Fill(ByVal port As Integer) As Action(Of Form)
        Return Sub(open As Form)
                   Dim dialog As frmNewConnection = CType(open, frmNewConnection)
                   dialog.txtServer.Text = "127.0.0.1"
                   dialog.txtPort.Value = port
                   dialog.txtUserName.Text = "sa"
                   dialog.txtPassword.Text = "pw"
                   dialog.btnOK.PerformClick()
               End Sub
    End Function

    Private Shared Function ListedDatabases(ByVal wizard As LorlaLin) As String()
        ' Items with empty text are left out before comparing.
        Return wizard.lstvDatabase.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).Where(Function(t) t <> "").ToArray()
    End Function

    <Fact>
    Public Sub DialogConnectionGoesIntoConfigAndListsTheDatabases()
        ResetFiles()
        ' Comments in the config file are passed over.
        Dim config As New XmlDocument
        config.Load(Path.Combine(Folder, "LorlaLin.exe.config"))
        config.DocumentElement.PrependChild(config.CreateComment(" settings "))
        config.SelectSingleNode("/configuration/appSettings").PrependChild(config.CreateComment(" ConStr is set by the wizard "))
        config.Save(Path.Combine(Folder, "LorlaLin.exe.config"))
        Dim port As Integer = New SqlClient.SqlConnectionStringBuilder(ConnectionString()).DataSource.Split(","c)(1)
        Using wizard As New LorlaLin
            wizard.Show()
            wizard.tsMain.SelectedTab = wizard.DATABASE
            Answering(Sub() wizard.btnCreateConString.PerformClick(), Fill(port))
            Assert.Equal({"master", "tempdb", "model", "msdb", "Sales", "Stock"}, ListedDatabases(wizard))
            Dim saved As New SqlClient.SqlConnectionStringBuilder(ConfiguredConnectionString())
            Assert.Equal("127.0.0.1," & port, saved.DataSource)
            Assert.Equal("sa", saved.UserID)
        End Using
    End Sub

    <Fact>
    Public Sub DialogWithAPortWhereNothingListensLogsTheFailure()
        ResetFiles()
        ' Port 0 lets the system pick a free port. Stopping the listener at once leaves a port on
        ' which nothing listens, so the connection is refused.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim deadPort As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Using wizard As New LorlaLin
            wizard.Show()
            wizard.tsMain.SelectedTab = wizard.DATABASE
            Answering(Sub() wizard.btnCreateConString.PerformClick(), Fill(deadPort))
            Assert.Empty(ListedDatabases(wizard))
            Assert.Contains("Connection failure", LogText())
        End Using
    End Sub

    <Fact>
    Public Sub CancelChangesNothing()
        ResetFiles()
        Dim before As String = ConfiguredConnectionString()
        Using wizard As New LorlaLin
            wizard.Show()
            wizard.tsMain.SelectedTab = wizard.DATABASE
            ' Cancel leaves frmNewConnection.Connectionstring empty, so the config must keep its
            ' old connection string and no databases get listed.
            Answering(Sub() wizard.btnCreateConString.PerformClick(), Sub(open) CType(open, frmNewConnection).btnCancel.PerformClick())
            Assert.Equal(before, ConfiguredConnectionString())
            Assert.Empty(ListedDatabases(wizard))
        End Using
    End Sub
End Class
