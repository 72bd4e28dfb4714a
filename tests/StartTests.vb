Imports System.Xml

Public Class StartTests
    <Fact>
    Public Sub WizardWritesAlteTixDefaultsAndReadsThemBack()
        ResetFiles()
        Using wizard As New LorlaLin
            wizard.Show()
            Dim doc As New XmlDocument
            doc.Load(Path.Combine(Folder, "AlteTix"))
            ' A first start with no AlteTix writes a default file of 35 elements and then loads it
            ' back into the private settings object.
            Assert.Equal(35, doc.DocumentElement.ChildNodes.Count)
            Assert.Equal("ALL", doc.DocumentElement("DbSelectionType").InnerText)
            Dim settings As BackUpParameterSettings = PrivateField(wizard, "ObjBackUpParameterSettings")
            Assert.Equal("ALL", settings.DbSelectionType)
            Assert.Equal("DAILY", settings.PeriodBackUp)
            Assert.Equal(7, settings.RemovePreviousFilesPeriod)
            Assert.Equal(Folder, settings.PathBackUpPath)
            Assert.Contains("Setting Loaded", LogText())
        End Using
    End Sub

    <Fact>
    Public Sub Form1WithoutConnectionStringLeavesSaveDisabled()
        ResetFiles()
        Using form As New Form1
            form.Show()
            Assert.True(File.Exists(Path.Combine(Folder, "xmltest.xml")))
            ' Without a connection string, Form1 still writes xmltest.xml and logs the problem
            ' stamped to the minute, which must match Now when the log is read.
            Assert.Contains("Connection String Not Set . . . ['" & Now.ToString("dd-MMM-yyyy HH:mm"), LogText())
            ' Save stays disabled until a connection string is set.
            Assert.False(form.Btn_Save.Enabled)
        End Using
    End Sub
End Class
