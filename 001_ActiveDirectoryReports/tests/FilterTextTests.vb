Imports ActiveDirectoryReports
Imports Logging
Imports Resources2

Public Class FilterTextTests

    ''' <summary>
    ''' The form is the host's shared MainUI, so Build and the direct BuildFilterText call below
    ''' both drive the same ComboBox4.
    ''' </summary>
    Private ReadOnly Form As MainForm = MyServices.MyServicesHost.Forms.MainUI

    ''' <summary>
    ''' Selects a comparison by setting ComboBox4 to the text of its string-table entry, then builds
    ''' the filter for attribute and value; value defaults to "v".
    ''' </summary>
    Private Function Build(ByVal comparison As Integer, ByVal attribute As String, Optional ByVal value As String = "v") As String
        Form.ComboBox4.SelectedItem = StringTable.GetString(comparison)
        Return Form.BuildFilterText(attribute, value)
    End Function

    Private Shared Function S(ByVal id As Integer) As String
        Return StringTable.GetString(id)
    End Function

    <Fact>
    Public Sub PresenceValueAndFixedFiltersAndTheFallback()
        ' Only memberOf is listed in ShowQueryLive's attribute names; the asserts below expect
        ' comparison 11020 to build a filter for mail but give entry 3628 for memberOf.
        My.Forms.ShowQueryLive.AttributeNames.Clear()
        My.Forms.ShowQueryLive.AttributeNames.Add("memberOf")
        Assert.Equal(S(3628), Build(11008, "cn"))
        Assert.Equal(S(3564) & "mail" & S(12460), Build(11020, "mail"))
        Assert.Equal(S(3628), Build(11020, "memberOf"))
        Assert.Equal(S(12464) & "mail" & S(12460), Build(11032, "mail"))
        Assert.Equal(S(3564) & "sn" & S(12472) & "Smith" & S(12124), Build(12468, "sn", "Smith"))
        Assert.Equal(S(12464) & "sn" & S(12492) & "Sm" & S(12496), Build(11296, "sn", "Sm"))
        ' Comparison 12524 gives the fixed entry 12416 for the attribute S(1896), and an empty
        ' string for any other attribute such as cn.
        Assert.Equal(S(12416), Build(12524, S(1896)))
        Assert.Equal(S(12588), Build(12560, S(12552)))
        Assert.Equal("", Build(12524, "cn"))
        ' With nothing selected the builder falls back to entry 3628, the same text comparison
        ' 11008 gives for cn.
        Form.ComboBox4.SelectedIndex = -1
        Assert.Equal(S(3628), Form.BuildFilterText("cn", "v"))
    End Sub

    <Fact>
    Public Sub RelativeWindowsUseTheAttributesDateSyntaxAndAreRecorded()
        Logger.SureDates.Clear()
        ' Windows count from local midnight today: 30 days back, converted to UTC, as
        ' yyyyMMddHHmmss.0Z for a generalized-time attribute and as a FILETIME count for
        ' lastLogonTimestamp.
        Dim generalized As String = DateTime.Today.AddDays(-30).ToUniversalTime.ToString("yyyyMMddHHmmss") & ".0Z"
        Dim fileTime As Long = DateTime.Today.AddDays(-30).ToFileTimeUtc
        Assert.Equal(S(3564) & "whenChanged" & S(12480) & generalized & S(12124), Build(12592, "whenChanged"))
        Assert.Equal(S(3564) & "lastLogonTimestamp" & S(12480) & fileTime & S(12124), Build(12596, "lastLogonTimestamp"))
        ' Each relative window is recorded in Logger.SureDates as (clause, date text, entry, day
        ' offset): whenChanged records entry 12600 and -30, the FILETIME window entry 12604.
        Assert.Equal(Tuple.Create("whenChanged" & S(12480) & generalized, generalized, S(12600), -30), Logger.SureDates(0))
        Assert.Equal(-30, Logger.SureDates(1).Item4)
        Assert.Equal(S(12604), Logger.SureDates(1).Item3)
        ' The next 60 days, from today to today + 60, in generalized time.
        Dim today As String = DateTime.Today.ToUniversalTime.ToString("yyyyMMddHHmmss") & ".0Z"
        Dim later As String = DateTime.Today.AddDays(60).ToUniversalTime.ToString("yyyyMMddHHmmss") & ".0Z"
        ' The two bounds are joined by entry 12616, and each bound is recorded in turn, so the new
        ' entries carry offsets 0 and then 60.
        Assert.Equal(S(3564) & "whenCreated" & S(12480) & today & S(12616) & "whenCreated" & S(12472) & later & S(12124), Build(12636, "whenCreated"))
        Assert.Equal({0, 60}, Logger.SureDates.Skip(2).Select(Function(entry) entry.Item4))
        ' The day count of the custom windows is MainForm.CustomDayCount.
        MainForm.CustomDayCount = 45
        ' CustomDayCount is Shared, so 45 stays set after this test; here pwdLastSet is compared
        ' with entry 12472 against today minus 45 days as FILETIME, and -45 is recorded.
        Assert.Equal(S(3564) & "pwdLastSet" & S(12472) & DateTime.Today.AddDays(-45).ToFileTimeUtc & S(12124), Build(12672, "pwdLastSet"))
        Assert.Equal(-45, Logger.SureDates.Last.Item4)
    End Sub

    <Fact>
    Public Sub PickedDatesComeFromSelectDatesAndAreNotRecorded()
        Logger.SureDates.Clear()
        ' Picked ranges come from the two pickers on the SelectDates form, here 1 March to 3
        ' March.
        My.Forms.SelectDates.DateTimePicker1.Value = New DateTime(2026, 3, 1)
        My.Forms.SelectDates.DateTimePicker2.Value = New DateTime(2026, 3, 3)
        Dim first As Long = New DateTime(2026, 3, 1).ToFileTimeUtc
        ' The upper bound is the day after the last pick, 4 March, so all of 3 March falls inside
        ' the range.
        Dim afterLast As Long = New DateTime(2026, 3, 4).ToFileTimeUtc
        Assert.Equal(S(3564) & "lastLogon" & S(12480) & first & S(12616) & "lastLogon" & S(12472) & afterLast & S(12124), Build(11512, "lastLogon"))
        ' Comparison 12696 bounds x by the first date and by 2 March rather than 4 March, between
        ' entries 12700, 12704 and 12708.
        Assert.Equal(S(12700) & "x" & S(12472) & first & S(12704) & "x" & S(12480) & New DateTime(2026, 3, 2).ToFileTimeUtc & S(12708), Build(12696, "x"))
        Dim generalized As String = New DateTime(2026, 3, 1).ToUniversalTime.ToString("yyyyMMddHHmmss") & ".0Z"
        ' Comparison 11488 gives a single bound, 1 March in generalized time, for whenCreated.
        Assert.Equal(S(3564) & "whenCreated" & S(12472) & generalized & S(12124), Build(11488, "whenCreated"))
        ' None of these picked-date filters is recorded, unlike the relative windows above.
        Assert.Empty(Logger.SureDates)
    End Sub

End Class
