''' <summary>
''' The number of each member, from DbSelectionType = 0 to ScheduledForBackUp = 34, is used by
''' XMLhandler.Update_XML and LoadXMLData as a child element position. This order must therefore
''' match the element order in CreateBaseXML. Add or reorder members only in both places together.
''' </summary>
Public Enum BackUpParameter

    ''' <summary>
    ''' Besides ordering the XML elements, these members are the keys RefreshValues puts in the
    ''' settings table. UpdateXML passes each key on to Update_XML, where it becomes an Integer
    ''' child index.
    ''' </summary>
    DbSelectionType
    DbNames
    PeriodBackUp
    PeriodDayOccurence
    PeriodWeekOccurence
    PeriodMonthOccurence
    PeriodWeekDays
    OccurenceType
    OccurenceTime
    OccurencePeriod
    OccurencePeriodType
    OccurenceStartTime
    OccurenceEndTime
    PeriodStartDate
    PeriodHasEndDate
    PeriodEndDate
    PathSelectionType
    PathDeafultPath
    PathBackUpPath
    CreateSubDirectory
    RemovePreviousFiles
    RemovePreviousFilesPeriod
    RemovePreviousFilesPeriodType
    BackUpFileExtension
    OccurenceWeekSun
    OccurenceWeekMon
    OccurenceWeekTue
    OccurenceWeekWen
    OccurenceWeekThu
    OccurenceWeekFri
    OccurenceWeekSat
    ConnectionString
    UserName
    UserPassword
    ScheduledForBackUp

End Enum

''' <summary>
''' Holds one public field per BackUpParameter member, under the same name. LoadXMLData fills the
''' fields from the XML file, while UpdateXML writes only from the _ColBackUpParameter table and
''' never from the fields directly.
''' </summary>
Public Class BackUpParameterSettings

    Public DbSelectionType As String
    Public DbNames As String
    Public PeriodBackUp As String
    ''' <summary>
    ''' The Integer fields are read with Convert.ToInt16 in LoadXMLData, so the stored text must lie
    ''' between -32768 and 32767 or loading throws.
    ''' </summary>
    Public PeriodDayOccurence As Integer
    Public PeriodWeekOccurence As Integer
    Public PeriodMonthOccurence As Integer
    Public PeriodWeekDays As Integer
    Public OccurenceType As String
    ''' <summary>
    ''' DateTime fields are written back by Value.ToString in Update_XML. After an update they use
    ''' the current culture's format rather than the yyyy/MM/dd HH:mm:ss text of a newly created
    ''' file.
    ''' </summary>
    Public OccurenceTime As DateTime
    Public OccurencePeriod As Integer
    Public OccurencePeriodType As String
    Public OccurenceStartTime As DateTime
    Public OccurenceEndTime As DateTime
    Public PeriodStartDate As DateTime
    ''' <summary>
    ''' Boolean fields are written back as True or False, and CBool in LoadXMLData reads those as
    ''' well as the FALSE of a newly created file.
    ''' </summary>
    Public PeriodHasEndDate As Boolean
    Public PeriodEndDate As DateTime
    Public PathSelectionType As String
    Public PathDeafultPath As String
    Public PathBackUpPath As String
    Public CreateSubDirectory As Boolean
    Public RemovePreviousFiles As Boolean
    Public RemovePreviousFilesPeriod As Integer
    Public RemovePreviousFilesPeriodType As String
    Public BackUpFileExtension As String
    Public OccurenceWeekSun As Boolean
    Public OccurenceWeekMon As Boolean
    Public OccurenceWeekTue As Boolean
    Public OccurenceWeekWen As Boolean
    Public OccurenceWeekThu As Boolean
    Public OccurenceWeekFri As Boolean
    Public OccurenceWeekSat As Boolean
    Public ConnectionString As String
    Public UserName As String
    Public UserPassword As String
    Public ScheduledForBackUp As Boolean
    ''' <summary>
    ''' Snapshot of the fields keyed by BackUpParameter. Numbers, dates and flags are boxed copies,
    ''' so changing a field afterwards has no effect on what UpdateXML saves until RefreshValues is
    ''' called again.
    ''' </summary>
    Public _ColBackUpParameter As Hashtable


    ''' <summary>
    ''' Building the table here means a fresh instance already has all 35 keys, holding Nothing for
    ''' strings, 0 for numbers, False for flags and DateTime.MinValue for dates.
    ''' </summary>
    Public Sub New()

        RefreshValues()

    End Sub

    ''' <summary>
    ''' A new Hashtable is made on every call, so repeated calls don't trip Add's duplicate-key
    ''' exception or leave stale entries. Call it after setting the fields and before UpdateXML.
    ''' </summary>
    Public Sub RefreshValues()
        _ColBackUpParameter = New Hashtable
        ' Hashtable enumeration order is not insertion order, which does no harm because
        ' Update_XML finds each element by the key's number rather than by sequence.
        _ColBackUpParameter.Add(BackUpParameter.DbSelectionType, DbSelectionType)
        _ColBackUpParameter.Add(BackUpParameter.DbNames, DbNames)
        _ColBackUpParameter.Add(BackUpParameter.PeriodBackUp, PeriodBackUp)
        _ColBackUpParameter.Add(BackUpParameter.PeriodDayOccurence, PeriodDayOccurence)
        _ColBackUpParameter.Add(BackUpParameter.PeriodWeekOccurence, PeriodWeekOccurence)
        _ColBackUpParameter.Add(BackUpParameter.PeriodMonthOccurence, PeriodMonthOccurence)
        _ColBackUpParameter.Add(BackUpParameter.PeriodWeekDays, PeriodWeekDays)
        _ColBackUpParameter.Add(BackUpParameter.OccurenceType, OccurenceType)
        _ColBackUpParameter.Add(BackUpParameter.OccurenceTime, OccurenceTime)
        _ColBackUpParameter.Add(BackUpParameter.OccurencePeriod, OccurencePeriod)
        _ColBackUpParameter.Add(BackUpParameter.OccurencePeriodType, OccurencePeriodType)
        _ColBackUpParameter.Add(BackUpParameter.OccurenceStartTime, OccurenceStartTime)
        _ColBackUpParameter.Add(BackUpParameter.OccurenceEndTime, OccurenceEndTime)
        _ColBackUpParameter.Add(BackUpParameter.PeriodStartDate, PeriodStartDate)
        _ColBackUpParameter.Add(BackUpParameter.PeriodHasEndDate, PeriodHasEndDate)
        _ColBackUpParameter.Add(BackUpParameter.PeriodEndDate, PeriodEndDate)
        _ColBackUpParameter.Add(BackUpParameter.PathSelectionType, PathSelectionType)
        _ColBackUpParameter.Add(BackUpParameter.PathDeafultPath, PathDeafultPath)
        _ColBackUpParameter.Add(BackUpParameter.PathBackUpPath, PathBackUpPath)
        _ColBackUpParameter.Add(BackUpParameter.CreateSubDirectory, CreateSubDirectory)
        _ColBackUpParameter.Add(BackUpParameter.RemovePreviousFiles, RemovePreviousFiles)
        _ColBackUpParameter.Add(BackUpParameter.RemovePreviousFilesPeriod, RemovePreviousFilesPeriod)
        _ColBackUpParameter.Add(BackUpParameter.RemovePreviousFilesPeriodType, RemovePreviousFilesPeriodType)
        _ColBackUpParameter.Add(BackUpParameter.BackUpFileExtension, BackUpFileExtension)
        _ColBackUpParameter.Add(BackUpParameter.OccurenceWeekSun, OccurenceWeekSun)
        _ColBackUpParameter.Add(BackUpParameter.OccurenceWeekMon, OccurenceWeekMon)
        _ColBackUpParameter.Add(BackUpParameter.OccurenceWeekTue, OccurenceWeekTue)
        _ColBackUpParameter.Add(BackUpParameter.OccurenceWeekWen, OccurenceWeekWen)
        _ColBackUpParameter.Add(BackUpParameter.OccurenceWeekThu, OccurenceWeekThu)
        _ColBackUpParameter.Add(BackUpParameter.OccurenceWeekFri, OccurenceWeekFri)
        _ColBackUpParameter.Add(BackUpParameter.OccurenceWeekSat, OccurenceWeekSat)
        _ColBackUpParameter.Add(BackUpParameter.ConnectionString, ConnectionString)
        _ColBackUpParameter.Add(BackUpParameter.UserName, UserName)
        _ColBackUpParameter.Add(BackUpParameter.UserPassword, UserPassword)
        _ColBackUpParameter.Add(BackUpParameter.ScheduledForBackUp, ScheduledForBackUp)
    End Sub

End Class
