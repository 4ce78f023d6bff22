''' <summary>
''' Decides when the next online picture upload is allowed. It keeps the last upload time and an
''' interval in minutes in the per-user settings store. The constructor and SaveNextInterval both
''' call ResetValues, which reloads those two values into properties. Before that reload,
''' SaveNextInterval stores the current time and the month, day, hour and minute list read from the
''' interval settings file, converted to minutes. TimeLeftTillNextUpdateInMins, CanIUploadNow and
''' TimeLeftTillNextUpdate all compare Now with the last upload time plus the interval.
''' </summary>
Public MustInherit Class OnlinePicsUpload
    ''' <summary>
    ''' The stored interval split into months, days, hours and minutes by ConvertMinsToXML,
    ''' refreshed on each ResetValues.
    ''' </summary>
    Private _previousTimeInterval As List(Of Integer)
    Private _timeLeftTillNextUpdate As String
    ''' <summary>
    ''' The four-part interval from the settings file. It is empty when the file is missing or can't
    ''' be read.
    ''' </summary>
    Private _currentTimeInterval As List(Of Integer)
    Private _timeIntervalInMins As Long
    Private _lastEmailAddressUsed As String
    Private _dateTimeOfLastUpload As Date
    Public Sub New()
        ResetValues()
        ' The settings file is read only here, so a change to it takes effect only in a new
        ' instance.
        CurrentTimeInterval = GetValuesConfig()
    End Sub
    Public Property DateTimeOfLastUpload As Date
        Get
            Return _dateTimeOfLastUpload
        End Get
        Set(ByVal value As Date)
            _dateTimeOfLastUpload = value
        End Set
    End Property
    Public Property LastEmailAddressUsed As String
        Get
            Return _lastEmailAddressUsed
        End Get
        Set(ByVal value As String)
            _lastEmailAddressUsed = value
        End Set
    End Property
    Public Property TimeIntervalInMins As Long
        Get
            Return _timeIntervalInMins
        End Get
        Set(ByVal value As Long)
            _timeIntervalInMins = value
        End Set
    End Property
    Public Property PreviousTimeInterval As List(Of Integer)
        Get
            Return _previousTimeInterval
        End Get
        Set(ByVal value As List(Of Integer))
            _previousTimeInterval = value
        End Set
    End Property
    Private Property CurrentTimeInterval() As List(Of Integer)
        Get
            Return _currentTimeInterval
        End Get
        Set(ByVal value As List(Of Integer))
            _currentTimeInterval = value
        End Set
    End Property
    Public ReadOnly Property TimeLeftTillNextUpdate As String
        Get
            Return ConvertMinsToLongText(TimeLeftTillNextUpdateInMins)
        End Get

    End Property
    Public Sub Save(ByVal xKey As String, ByVal Value As String)
        ' Values are saved as text under a fixed application and section name. Open returns an
        ' empty string for a key that was never saved.
        SaveSetting("prjPetRecord", "OnlinePicsUpload", xKey, Value)
    End Sub
    Public Function Open(ByVal xKey As String) As String
        Return GetSetting("prjPetRecord", "OnlinePicsUpload", xKey)
    End Function
    Public Sub SaveNextInterval()
        ' Written as general date text and read back by CDate in ResetValues, so both sides depend
        ' on the same culture settings.
        Save("DateTimeOfLastUpload", FormatDateTime(Now, DateFormat.GeneralDate))
        ' If CurrentTimeInterval is empty, ConvertXMLToMins fails on the index and stores 3
        ' minutes.
        Save("TimeIntervalInMins", ConvertXMLToMins(CurrentTimeInterval))
        ' Reloads the values just saved so the properties and the countdown restart from now.
        ResetValues()
    End Sub
    Public ReadOnly Property TimeLeftTillNextUpdateInMins As Long
        Get
            ' Minutes from now to the due time. For example, with the last upload at 10:00, an
            ' interval of 90 and now 10:30, the due time is 11:30 and the result is 60. A past due
            ' time gives a negative value, which is clamped to 0.
            Dim difference = DateDiff(DateInterval.Minute, Now, DateAdd(DateInterval.Minute, TimeIntervalInMins, DateTimeOfLastUpload))
            Return IIf(difference < 0, 0, difference)
        End Get
    End Property
    Public Function CanIUploadNow() As Boolean
        ' With no stored date the last upload falls back to Now, and with an interval of 0 this is
        ' true at once.
        If TimeLeftTillNextUpdateInMins <= 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Function ConvertMinsToXML(ByVal xMins As Long) As List(Of Integer)
        Dim xTime As New List(Of Integer)
        Dim tempTime As Date
        Dim xResult As String = Nothing
        Dim difference As Long = 0
        Dim xNow = Now
        ' Adds the interval to now, then takes whole months, days, hours and minutes in turn,
        ' removing each part from the end time before the next is counted. For example, 1500
        ' minutes gives 0 months, 1 day, 1 hour and 0 minutes.
        tempTime = DateAdd(DateInterval.Minute, TimeIntervalInMins, xNow)
        difference = WholeDiff(DateInterval.Month, xNow, tempTime)
        xTime.Add(CInt(Weigh(difference)))
        tempTime = DateAdd(DateInterval.Month, -difference, tempTime)
        difference = WholeDiff(DateInterval.Day, xNow, tempTime)
        xTime.Add(CInt(Weigh(difference)))
        tempTime = DateAdd(DateInterval.Day, -difference, tempTime)
        difference = WholeDiff(DateInterval.Hour, xNow, tempTime)
        xTime.Add(CInt(Weigh(difference)))
        tempTime = DateAdd(DateInterval.Hour, -difference, tempTime)
        difference = WholeDiff(DateInterval.Minute, xNow, tempTime)
        xTime.Add(CInt(Weigh(difference)))
        tempTime = DateAdd(DateInterval.Minute, -difference, tempTime)
        Return xTime
    End Function
    Private Function ConvertXMLToMins(ByVal xInterval As List(Of Integer)) As Long
        Dim xMins As Long
        Try
            ' A month is taken as 31 days here, while ConvertMinsToXML uses calendar months. For
            ' example, {0,1,2,30} gives 1440 + 120 + 30 = 1590 minutes.
            xMins = (xInterval(0) * 31 * 24 * 60) + (xInterval(1) * 24 * 60) + (xInterval(2) * 60) + xInterval(3)
        Catch ex As Exception
            ' Any failure, such as a list with fewer than four items, falls back to 3 minutes.
            xMins = 3
        End Try
        Return xMins


    End Function
    ''' <summary>
    ''' Works from the due time, not xMins. Each part counts whole months, days, hours or minutes,
    ''' and the parts are set apart by spaces. Non-positive parts are left out, so once the time is
    ''' due the result is Nothing.
    ''' </summary>
    Private Function ConvertMinsToLongText(ByVal xMins As Long) As String
        Dim tempTime As Date
        Dim xResult As String = Nothing
        Dim difference As Long = 0
        Dim xNow = Now
        tempTime = DateAdd(DateInterval.Minute, TimeIntervalInMins, DateTimeOfLastUpload)
        difference = WholeDiff(DateInterval.Month, xNow, tempTime)
        ' Weigh takes the value ByRef and sets a negative part to 0, so the next DateAdd removes
        ' nothing. For example, a due time 1 day, 2 hours and 5 minutes ahead reads "1 Day 2 Hours
        ' 5 Minutes".
        xResult += Weigh(difference, "Month")
        tempTime = DateAdd(DateInterval.Month, -difference, tempTime)
        difference = WholeDiff(DateInterval.Day, xNow, tempTime)
        xResult += Weigh(difference, "Day")
        tempTime = DateAdd(DateInterval.Day, -difference, tempTime)
        difference = WholeDiff(DateInterval.Hour, xNow, tempTime)
        xResult += Weigh(difference, "Hour")
        tempTime = DateAdd(DateInterval.Hour, -difference, tempTime)
        difference = WholeDiff(DateInterval.Minute, xNow, tempTime)
        xResult += Weigh(difference, "Minute")
        tempTime = DateAdd(DateInterval.Minute, -difference, tempTime)


        ' The null-conditional is needed because every part is Nothing once the time is due.
        Return xResult?.TrimEnd()
    End Function
    ''' <summary>
    ''' The whole months, days, hours or minutes from one time to a later one. DateDiff counts the
    ''' boundaries crossed, so a part not yet complete is taken off.
    ''' </summary>
    Private Function WholeDiff(ByVal interval As DateInterval, ByVal fromTime As Date, ByVal toTime As Date) As Long
        Dim difference As Long = DateDiff(interval, fromTime, toTime)
        ' For example, from 10:50 to 11:10 DateDiff counts 1 hour, but 10:50 plus 1 hour is 11:50,
        ' which is later than 11:10, so the result is 0.
        Return If(DateAdd(interval, difference, fromTime) > toTime, difference - 1, difference)
    End Function
    Private Function Pluralize(ByVal xVal As Long, ByVal xWord As String) As String
        ' Only values above 1 get a plural, so 1 stays singular.
        Return If(xVal > 1, String.Format("{0}s", xWord), xWord)
    End Function
    Private Function Weigh(ByRef xVal As Long, ByVal xWord As String) As String
        If xVal > 0 Then
            Return String.Format("{0} {1} ", xVal, Pluralize(xVal, xWord))
        Else
            xVal = 0
            Return Nothing
        End If
    End Function
    Private Function Weigh(ByVal xVal As Long) As Long
        ' Clamps a negative part to 0 for the numeric list.
        Return If(xVal > 0, xVal, 0)

    End Function
    Private Function GetValuesConfig() As List(Of Integer)
        Dim xIntervals As New List(Of Integer)
        Try
            Dim xFileName As String = String.Format("{0}\{1}", Application.StartupPath, IntervalSettingFileName)
            ' A missing file leaves the list empty, which later leads to the 3-minute fallback in
            ' ConvertXMLToMins.
            If FileIO.FileSystem.FileExists(xFileName) Then
                xIntervals.Add(Convert.ToInt32(ReadXml(String.Format("{0}\{1}", Application.StartupPath, IntervalSettingFileName), "Month")))
                xIntervals.Add(Convert.ToInt32(ReadXml(String.Format("{0}\{1}", Application.StartupPath, IntervalSettingFileName), "Day")))
                xIntervals.Add(Convert.ToInt32(ReadXml(String.Format("{0}\{1}", Application.StartupPath, IntervalSettingFileName), "Hour")))
                xIntervals.Add(Convert.ToInt32(ReadXml(String.Format("{0}\{1}", Application.StartupPath, IntervalSettingFileName), "Minute")))

            End If
        Catch ex As Exception
            ' Any read or conversion error discards the parts already read and returns an empty
            ' list.
            Return New List(Of Integer)
        End Try
        Return xIntervals
    End Function
    Private Sub ResetValues()
        Try
            ' A key that was never saved gives empty text, which CDate rejects, so a first run
            ' counts from now.
            DateTimeOfLastUpload = CDate(Open("DateTimeOfLastUpload"))
        Catch ex As Exception
            DateTimeOfLastUpload = Now
        End Try
        ' Val returns 0 for empty or non-numeric text, which makes the interval 0.
        TimeIntervalInMins = CLng(Val(Open("TimeIntervalInMins")))
        PreviousTimeInterval = ConvertMinsToXML(TimeIntervalInMins)
    End Sub


End Class

''' <summary>
''' Adds nothing and gives the abstract base a concrete type to create.
''' </summary>
Public Class OnlinePicsUploadingEx : Inherits OnlinePicsUpload

End Class
