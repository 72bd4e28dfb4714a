' Stores one set of backup settings in an XML file in the application's startup folder. The
' constructor fixes the path and writes a default file if none exists. LoadXMLData reads the
' root's children by position into a new BackUpParameterSettings, and UpdateXML writes the
' settings' _ColBackUpParameter table back one child at a time. Every read and write reloads the
' file from disk, and _fileName is the only state kept between calls. Callers set fields, call
' RefreshValues, then UpdateXML.
Imports System.Xml

Public Class XMLhandler

    ''' <summary>
    ''' Full path of the settings file, set once by the constructor and used by every method.
    ''' </summary>
    Private _fileName As String = ""

    Public Sub New(ByVal FileName As String)
        ' FileName is taken as relative to the startup folder, so a name such as Settings.xml
        ' becomes that folder plus \Settings.xml.
        _fileName = System.Windows.Forms.Application.StartupPath + "\" + FileName
        CreateBaseXML()
    End Sub

    Public Sub CreateBaseXML()
        ' An existing file is left as it is, even if it lacks elements, so changes to the defaults
        ' here reach only files created afterwards.
        If System.IO.File.Exists(_fileName) = False Then
            Dim settings As New System.Xml.XmlWriterSettings
            settings.Indent = True
            Dim objXmlWriter As Xml.XmlWriter = Xml.XmlWriter.Create(_fileName, settings)
            With objXmlWriter
                .WriteStartDocument()
                .WriteStartElement("BackUpDetails")
                ' Update_XML selects the root by this ID of 1. With any other value, every update
                ' fails with Couldn't find head.
                .WriteAttributeString("ID", "1")

                ' From here the children are written in BackUpParameter order, since the loader
                ' and the updater both address them by that index.
                .WriteStartElement("DbSelectionType")
                .WriteString("ALL")
                .WriteEndElement()

                .WriteStartElement("DbNames")
                .WriteString("USER")
                .WriteEndElement()

                .WriteStartElement("PeriodBackUp")
                .WriteString("DAILY")
                .WriteEndElement()

                .WriteStartElement("PeriodDayOccurence")
                .WriteString("1")
                .WriteEndElement()

                .WriteStartElement("PeriodWeekOccurence")
                .WriteString("1")
                .WriteEndElement()

                .WriteStartElement("PeriodMonthOccurence")
                .WriteString("1")
                .WriteEndElement()

                .WriteStartElement("PeriodWeekDays")
                .WriteString("1")
                .WriteEndElement()

                .WriteStartElement("OccurenceType")
                .WriteString("1")
                .WriteEndElement()

                .WriteStartElement("OccurenceTime")
                ' Dates are written as yyyy/MM/dd HH:mm:ss, which Convert.ToDateTime in
                ' LoadXMLData parses back.
                .WriteString(DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss"))
                .WriteEndElement()

                .WriteStartElement("OccurencePeriod")
                .WriteString("1")
                .WriteEndElement()

                .WriteStartElement("OccurencePeriodType")
                .WriteString("HRS")
                .WriteEndElement()

                .WriteStartElement("OccurenceStartTime")
                .WriteString(DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss"))
                .WriteEndElement()

                .WriteStartElement("OccurenceEndTime")
                ' By default the window ends one hour after it starts, and PeriodEndDate below
                ' lies one month ahead, both counted from creation time.
                .WriteString(DateTime.Now.AddHours(1).ToString("yyyy/MM/dd HH:mm:ss"))
                .WriteEndElement()

                .WriteStartElement("PeriodStartDate")
                .WriteString(DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss"))
                .WriteEndElement()

                .WriteStartElement("PeriodHasEndDate")
                ' Upper-case FALSE is accepted on load, because CBool compares the text without
                ' regard to case.
                .WriteString("FALSE")
                .WriteEndElement()

                .WriteStartElement("PeriodEndDate")
                .WriteString(DateTime.Now.AddMonths(1).ToString("yyyy/MM/dd HH:mm:ss"))
                .WriteEndElement()

                .WriteStartElement("PathSelectionType")
                .WriteString("DEF")
                .WriteEndElement()

                .WriteStartElement("PathDeafultPath")
                ' Both the default path and the chosen backup path start as the startup folder.
                .WriteString(System.Windows.Forms.Application.StartupPath)
                .WriteEndElement()

                .WriteStartElement("PathBackUpPath")
                .WriteString(System.Windows.Forms.Application.StartupPath)
                .WriteEndElement()

                .WriteStartElement("CreateSubDirectory")
                .WriteString("FALSE")
                .WriteEndElement()

                .WriteStartElement("RemovePreviousFiles")
                .WriteString("FALSE")
                .WriteEndElement()

                .WriteStartElement("RemovePreviousFilesPeriod")
                .WriteString("7")
                .WriteEndElement()

                .WriteStartElement("RemovePreviousFilesPeriodType")
                .WriteString("DAY")
                .WriteEndElement()

                .WriteStartElement("BackUpFileExtension")
                .WriteString("bak")
                .WriteEndElement()

                .WriteStartElement("OccurenceWeekSun")
                .WriteString("FALSE")
                .WriteEndElement()

                .WriteStartElement("OccurenceWeekMon")
                .WriteString("FALSE")
                .WriteEndElement()
                .WriteStartElement("OccurenceWeekTue")
                .WriteString("FALSE")
                .WriteEndElement()
                .WriteStartElement("OccurenceWeekWen")
                .WriteString("FALSE")
                .WriteEndElement()
                .WriteStartElement("OccurenceWeekThu")
                .WriteString("FALSE")
                .WriteEndElement()
                .WriteStartElement("OccurenceWeekFri")
                .WriteString("FALSE")
                .WriteEndElement()
                .WriteStartElement("OccurenceWeekSat")
                .WriteString("FALSE")
                .WriteEndElement()

                .WriteStartElement("ConnectionString")
                ' Empty elements load as empty strings, and Update_XML writes Nothing values the
                ' same way.
                .WriteString("")
                .WriteEndElement()

                .WriteStartElement("UserName")
                .WriteString("")
                .WriteEndElement()

                .WriteStartElement("UserPassword")
                .WriteString("")
                .WriteEndElement()

                .WriteStartElement("ScheduledForBackUp")
                .WriteString("FALSE")
                .WriteEndElement()

                ' WriteEndDocument closes the still-open BackUpDetails element, and Close flushes
                ' and releases the file before anything loads it.
                .WriteEndDocument()
                .Close()

            End With
        End If
    End Sub

    ''' <summary>
    ''' ByRef lets this replace the caller's object with a new one. Its fields come from the file,
    ''' but its _ColBackUpParameter was built by the constructor from default values, so
    ''' RefreshValues must run before the object is passed to UpdateXML.
    ''' </summary>
    Public Sub LoadXMLData(ByRef _ObjBackUpParameterSettings As BackUpParameterSettings)
        Dim xmlDoc As XmlDocument = New XmlDocument
        xmlDoc.XmlResolver = Nothing
        ' Nothing here catches errors, so a missing or malformed file throws to the caller.
        xmlDoc.Load(_fileName)
        Dim detailsNode As XmlNode
        ' A document has one root, so the loop runs once. It runs not at all when the root isn't
        ' BackUpDetails, which leaves the new object with default values.
        Dim detailsNodeList As System.Xml.XmlNodeList = xmlDoc.SelectNodes("/BackUpDetails")
        _ObjBackUpParameterSettings = New BackUpParameterSettings
        For Each detailsNode In detailsNodeList
            With _ObjBackUpParameterSettings
                ' Load drops insignificant whitespace, so indentation doesn't shift positions. A
                ' comment or extra element among the children would move every later value.
                .DbSelectionType = detailsNode.ChildNodes.Item(BackUpParameter.DbSelectionType).InnerText
                .DbNames = detailsNode.ChildNodes.Item(BackUpParameter.DbNames).InnerText
                .PeriodBackUp = detailsNode.ChildNodes.Item(BackUpParameter.PeriodBackUp).InnerText
                ' Convert.ToInt16 turns "1" into 1, throws FormatException on empty text and
                ' throws OverflowException above 32767.
                .PeriodDayOccurence = Convert.ToInt16(detailsNode.ChildNodes.Item(BackUpParameter.PeriodDayOccurence).InnerText)
                .PeriodWeekOccurence = Convert.ToInt16(detailsNode.ChildNodes.Item(BackUpParameter.PeriodWeekOccurence).InnerText)
                .PeriodMonthOccurence = Convert.ToInt16(detailsNode.ChildNodes.Item(BackUpParameter.PeriodMonthOccurence).InnerText)
                .PeriodWeekDays = Convert.ToInt16(detailsNode.ChildNodes.Item(BackUpParameter.PeriodWeekDays).InnerText)
                .OccurenceType = detailsNode.ChildNodes.Item(BackUpParameter.OccurenceType).InnerText
                ' Convert.ToDateTime parses with the current culture, which reads both the
                ' creation format and the culture format that Update_XML writes.
                .OccurenceTime = Convert.ToDateTime(detailsNode.ChildNodes.Item(BackUpParameter.OccurenceTime).InnerText)
                .OccurencePeriod = Convert.ToInt16(detailsNode.ChildNodes.Item(BackUpParameter.OccurencePeriod).InnerText)
                .OccurencePeriodType = detailsNode.ChildNodes.Item(BackUpParameter.OccurencePeriodType).InnerText
                .OccurenceStartTime = Convert.ToDateTime(detailsNode.ChildNodes.Item(BackUpParameter.OccurenceStartTime).InnerText)
                .OccurenceEndTime = Convert.ToDateTime(detailsNode.ChildNodes.Item(BackUpParameter.OccurenceEndTime).InnerText)
                .PeriodStartDate = Convert.ToDateTime(detailsNode.ChildNodes.Item(BackUpParameter.PeriodStartDate).InnerText)
                .PeriodHasEndDate = CBool(detailsNode.ChildNodes.Item(BackUpParameter.PeriodHasEndDate).InnerText)
                .PeriodEndDate = Convert.ToDateTime(detailsNode.ChildNodes.Item(BackUpParameter.PeriodEndDate).InnerText)
                .PathSelectionType = detailsNode.ChildNodes.Item(BackUpParameter.PathSelectionType).InnerText
                .PathDeafultPath = detailsNode.ChildNodes.Item(BackUpParameter.PathDeafultPath).InnerText
                .PathBackUpPath = detailsNode.ChildNodes.Item(BackUpParameter.PathBackUpPath).InnerText
                .CreateSubDirectory = CBool(detailsNode.ChildNodes.Item(BackUpParameter.CreateSubDirectory).InnerText)
                .RemovePreviousFiles = CBool(detailsNode.ChildNodes.Item(BackUpParameter.RemovePreviousFiles).InnerText)
                .RemovePreviousFilesPeriod = Convert.ToInt16(detailsNode.ChildNodes.Item(BackUpParameter.RemovePreviousFilesPeriod).InnerText)
                .RemovePreviousFilesPeriodType = detailsNode.ChildNodes.Item(BackUpParameter.RemovePreviousFilesPeriodType).InnerText
                .BackUpFileExtension = detailsNode.ChildNodes.Item(BackUpParameter.BackUpFileExtension).InnerText
                .OccurenceWeekSun = CBool(detailsNode.ChildNodes.Item(BackUpParameter.OccurenceWeekSun).InnerText)
                .OccurenceWeekMon = CBool(detailsNode.ChildNodes.Item(BackUpParameter.OccurenceWeekMon).InnerText)
                .OccurenceWeekTue = CBool(detailsNode.ChildNodes.Item(BackUpParameter.OccurenceWeekTue).InnerText)
                .OccurenceWeekWen = CBool(detailsNode.ChildNodes.Item(BackUpParameter.OccurenceWeekWen).InnerText)
                .OccurenceWeekThu = CBool(detailsNode.ChildNodes.Item(BackUpParameter.OccurenceWeekThu).InnerText)
                .OccurenceWeekFri = CBool(detailsNode.ChildNodes.Item(BackUpParameter.OccurenceWeekFri).InnerText)
                .OccurenceWeekSat = CBool(detailsNode.ChildNodes.Item(BackUpParameter.OccurenceWeekSat).InnerText)
                .ConnectionString = detailsNode.ChildNodes.Item(BackUpParameter.ConnectionString).InnerText
                .UserName = detailsNode.ChildNodes.Item(BackUpParameter.UserName).InnerText
                .UserPassword = detailsNode.ChildNodes.Item(BackUpParameter.UserPassword).InnerText
                .ScheduledForBackUp = CBool(detailsNode.ChildNodes.Item(BackUpParameter.ScheduledForBackUp).InnerText)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Returns True once all entries are written. On the first failure it shows the message and
    ''' returns False, leaving any elements already saved in the file.
    ''' </summary>
    Public Function UpdateXML(ByVal ObjBackUpParameterSettings As BackUpParameterSettings) As Boolean
        Dim boolUpdateStatus As Boolean = False
        Try
            Dim ItemIndex As Object
            ' Each of the 35 keys triggers its own load and save inside Update_XML.
            For Each ItemIndex In ObjBackUpParameterSettings._ColBackUpParameter.Keys
                ' The boxed enum key is converted to Update_XML's Integer parameter, so
                ' BackUpParameter.PeriodEndDate, for example, becomes child index 15.
                Update_XML(ItemIndex, ObjBackUpParameterSettings._ColBackUpParameter(ItemIndex))
            Next

            boolUpdateStatus = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
        Return boolUpdateStatus
    End Function

    ''' <summary>
    ''' Writes one value: loads the file, finds the root with ID 1, sets the text of the child at
    ''' ItemIndex and saves.
    ''' </summary>
    Private Function Update_XML(ByVal ItemIndex As Integer, ByVal Value As Object) As Boolean
        Try
            If System.IO.File.Exists(_fileName) Then
                Dim xmlDoc As New XmlDocument
                xmlDoc.XmlResolver = Nothing
                xmlDoc.Load(_fileName)
                Dim xmlHeadNode As XmlNode = xmlDoc.SelectSingleNode("/BackUpDetails[@ID='1']")

                If xmlHeadNode Is Nothing = False Then
                    If Value Is Nothing Then
                        ' Nothing, as in an unset String field, is stored as empty text.
                        xmlHeadNode.ChildNodes(ItemIndex).InnerText = ""
                    Else
                        ' ToString gives True or False for flags and the current culture's format
                        ' for dates.
                        xmlHeadNode.ChildNodes(ItemIndex).InnerText = Value.ToString
                    End If
                Else
                    ' Raised when the root is missing or has another ID, and the catch below
                    ' passes it on.
                    Throw New Exception("Couldn't find head")
                End If
                xmlDoc.Save(_fileName)
            Else
                ' If the file is gone, a default one is written and the same value applied again.
                ' The retry finds the file, so it recurses only once.
                CreateBaseXML()
                Update_XML(ItemIndex, Value)
            End If
        Catch ex As Exception
            ' The prefix is joined with no separator, giving messages such as Update_XMLCouldn't
            ' find head, which UpdateXML then shows.
            Throw New Exception("Update_XML" + ex.Message)
        End Try
    End Function


End Class
