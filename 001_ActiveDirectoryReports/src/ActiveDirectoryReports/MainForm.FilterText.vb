' Turns the comparison picked in ComboBox4 into filter text for one attribute, built by joining
' StringTable pieces around the attribute, the caller's value, or dates. The caller passes the
' attribute and the value, and BuildFilterText reads the rest from form state: ComboBox4's
' selection, CustomDayCount, the AttributeNames of the ShowQueryLive form and the two date pickers
' on the SelectDates form. The selection, the pickers and CustomDayCount must therefore be set
' before the call. Date cases choose between FormatDateValue/OffsetDateValue and their Alternate
' forms through UsesAlternateDateFormat. Relative-window cases also hand each computed date to
' Logger.AddSureDates before building the text.
Imports Resources2

Namespace ActiveDirectoryReports
Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Builds the filter text for the attribute from the comparison picked in ComboBox4. value is
    ''' the comparison value in the value cases and is inserted exactly as passed. attribute must
    ''' not be Nothing in any case that calls attribute.ToString, or a NullReferenceException is
    ''' thrown. Only the relative-window cases record dates through Logger.AddSureDates; the
    ''' picked-date cases record nothing.
    ''' </summary>
    Function BuildFilterText(ByVal attribute As String, ByVal value As String)
        ' fromDate and toDate are set only by the forward-window cases, and selectedDate only by
        ' the single-day cases. Any other branch leaves them at their default and never reads
        ' them.
        Dim toDate, fromDate As DateTime
        Dim selectedDate As DateTime, filterText As String
        ' This is the result when a matched case assigns nothing, which happens in the two
        ' attribute-lookup cases when the attribute equals none of their listed names.
        filterText = ""
        ' Select Case tests each Case text in order and stops at the first match. Every Case calls
        ' StringTable.GetString again, so if two entries ever returned equal text, the earlier
        ' case would win. SelectedItem is an Object compared late-bound against the returned
        ' strings.
        Select Case ComboBox4.SelectedItem
            Case StringTable.GetString(11008)
                filterText = StringTable.GetString(3628)
            Case StringTable.GetString(11020)
                ' Reading My.Forms.ShowQueryLive goes through the default form instance. An
                ' attribute already in its AttributeNames gets the same fallback text as Case
                ' Else. Only an attribute not in that list is wrapped, with opening piece 3564, so
                ' attribute.ToString runs only on that branch.
                If Not My.Forms.ShowQueryLive.AttributeNames.Contains(attribute) Then filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12460) Else filterText = StringTable.GetString(3628)
            Case StringTable.GetString(11032)
                ' This is the same test as the case above, but the text it builds opens with piece
                ' 12464 instead of 3564. Those two opening pieces pair up the same way through the
                ' value cases that follow.
                If Not My.Forms.ShowQueryLive.AttributeNames.Contains(attribute) Then filterText = StringTable.GetString(12464) & attribute.ToString & StringTable.GetString(12460) Else filterText = StringTable.GetString(3628)
            Case StringTable.GetString(12468)
                ' These three cases all open with 3564 and close with 12124, and differ only in
                ' the piece between attribute and value: 12472, 12480 or 12488.
                filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12472) & value & StringTable.GetString(12124)
            Case StringTable.GetString(12476)
                filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & value & StringTable.GetString(12124)
            Case StringTable.GetString(12484)
                ' It builds exactly the same text as the 12516 case further down, since both use
                ' opening 3564, middle 12488 and closing 12124.
                filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12488) & value & StringTable.GetString(12124)
            Case StringTable.GetString(11264)
                ' The eight cases from 11264 to 12520 form a grid. The opening is 3564 or 12464,
                ' the middle is 12492 or 12488, and the closing is 12496 or 12124. Each
                ' combination appears exactly once; for example 12504 is 12464, 12488, 12496.
                filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12492) & value & StringTable.GetString(12496)
            Case StringTable.GetString(11296)
                filterText = StringTable.GetString(12464) & attribute.ToString & StringTable.GetString(12492) & value & StringTable.GetString(12496)
            Case StringTable.GetString(12500)
                filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12488) & value & StringTable.GetString(12496)
            Case StringTable.GetString(12504)
                filterText = StringTable.GetString(12464) & attribute.ToString & StringTable.GetString(12488) & value & StringTable.GetString(12496)
            Case StringTable.GetString(12508)
                filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12492) & value & StringTable.GetString(12124)
            Case StringTable.GetString(12512)
                filterText = StringTable.GetString(12464) & attribute.ToString & StringTable.GetString(12492) & value & StringTable.GetString(12124)
            Case StringTable.GetString(12516)
                filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12488) & value & StringTable.GetString(12124)
            Case StringTable.GetString(12520)
                filterText = StringTable.GetString(12464) & attribute.ToString & StringTable.GetString(12488) & value & StringTable.GetString(12124)
            Case StringTable.GetString(12524)
                ' These are independent If statements, not ElseIf, and each compares attribute to
                ' one fixed name and assigns fixed text with no value or date inserted. If several
                ' names ever compared equal, the last matching If would decide the result.
                If attribute = StringTable.GetString(1808) Then
                    filterText = StringTable.GetString(12528)
                End If
                If attribute = StringTable.GetString(1896) Then
                    filterText = StringTable.GetString(12416)
                End If
                If attribute = StringTable.GetString(1816) Then
                    filterText = StringTable.GetString(12532)
                End If
                If attribute = StringTable.GetString(1820) Then
                    filterText = StringTable.GetString(12536)
                End If
                If attribute = StringTable.GetString(1832) Then
                    filterText = StringTable.GetString(12540)
                End If
                If attribute = StringTable.GetString(1864) Then
                    filterText = StringTable.GetString(12544)
                End If
                If attribute = StringTable.GetString(1868) Then
                    filterText = StringTable.GetString(12548)
                End If
                If attribute = StringTable.GetString(12552) Then
                    filterText = StringTable.GetString(12556)
                End If
            Case StringTable.GetString(12560)
                ' This case has the same shape as the one above. It tests the same attribute names
                ' except the second, which is 1900 here and 1896 above, and each name maps to its
                ' own fixed text.
                If attribute = StringTable.GetString(1808) Then
                    filterText = StringTable.GetString(12564)
                End If
                If attribute = StringTable.GetString(1900) Then
                    filterText = StringTable.GetString(12420)
                End If
                If attribute = StringTable.GetString(1816) Then
                    filterText = StringTable.GetString(12568)
                End If
                If attribute = StringTable.GetString(1820) Then
                    filterText = StringTable.GetString(12572)
                End If
                If attribute = StringTable.GetString(1832) Then
                    filterText = StringTable.GetString(12576)
                End If
                If attribute = StringTable.GetString(1864) Then
                    filterText = StringTable.GetString(12580)
                End If
                If attribute = StringTable.GetString(1868) Then
                    filterText = StringTable.GetString(12584)
                End If
                If attribute = StringTable.GetString(12552) Then
                    filterText = StringTable.GetString(12588)
                End If
            ' In a single-line If, every colon-separated statement after Then belongs to the Then
            ' branch until Else, so each branch both logs and assigns. The alternate branch logs
            ' label 12604 and the standard branch logs 12600. Both use piece 12480 with a date 30
            ' days back, and the logged offset of -30 matches the argument.
            Case StringTable.GetString(12592), StringTable.GetString(12596) : If UsesAlternateDateFormat(attribute) Then Logger.AddSureDates(attribute.ToString & StringTable.GetString(12480) & OffsetDateValueAlternate(-30).ToString, OffsetDateValueAlternate(-30).ToString, StringTable.GetString(12604), -30) : filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & OffsetDateValueAlternate(-30).ToString & StringTable.GetString(12124) Else Logger.AddSureDates(attribute.ToString & StringTable.GetString(12480) & OffsetDateValue(-30), OffsetDateValue(-30), StringTable.GetString(12600), -30) : filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & OffsetDateValue(-30) & StringTable.GetString(12124)
            Case StringTable.GetString(12608)
                ' DateTime.Today carries no time of day, so the window starts at midnight today.
                ' toDate is 30 days later; for example, a run on day D gives bounds D and D+30,
                ' logged with offsets 0 and 30.
                fromDate = DateTime.Today
                toDate = fromDate.AddDays(30)
                If Not UsesAlternateDateFormat(attribute) Then
                    Logger.AddSureDates(attribute.ToString & StringTable.GetString(12480) & FormatDateValue(fromDate), FormatDateValue(fromDate), StringTable.GetString(12612), 0)
                    Logger.AddSureDates(attribute.ToString & StringTable.GetString(12472) & FormatDateValue(toDate), FormatDateValue(toDate), StringTable.GetString(12612), 30)
                    ' The window text contains the attribute twice. The lower bound uses piece
                    ' 12480, the upper bound uses 12472, and the two comparisons are joined by
                    ' 12616, all inside opening 3564 and closing 12124.
                    filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & FormatDateValue(fromDate) & StringTable.GetString(12616) & attribute.ToString & StringTable.GetString(12472) & FormatDateValue(toDate) & StringTable.GetString(12124)
                Else
                    ' The alternate branch logs under label 12620 instead of 12612, and calls
                    ' FormatDateValueAlternate again for each use rather than storing its result.
                    Logger.AddSureDates(attribute.ToString & StringTable.GetString(12480) & FormatDateValueAlternate(fromDate).ToString, FormatDateValueAlternate(fromDate).ToString, StringTable.GetString(12620), 0)
                    Logger.AddSureDates(attribute.ToString & StringTable.GetString(12472) & FormatDateValueAlternate(toDate).ToString, FormatDateValueAlternate(toDate).ToString, StringTable.GetString(12620), 30)
                    filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & FormatDateValueAlternate(fromDate).ToString & StringTable.GetString(12616) & attribute.ToString & StringTable.GetString(12472) & FormatDateValueAlternate(toDate).ToString & StringTable.GetString(12124)
                End If
            Case StringTable.GetString(12624)
                ' Unlike the 12592/12596 pair, this case makes no UsesAlternateDateFormat test and
                ' always uses the alternate offset. It also compares with piece 12472 rather than
                ' 12480.
                Logger.AddSureDates(attribute.ToString & StringTable.GetString(12472) & OffsetDateValueAlternate(-30).ToString, OffsetDateValueAlternate(-30).ToString, StringTable.GetString(12604), -30)
                filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12472) & OffsetDateValueAlternate(-30).ToString & StringTable.GetString(12124)
            ' This is the same shape as the 30-day past case, with -60 as both the offset argument
            ' and the logged offset.
            Case StringTable.GetString(12628), StringTable.GetString(12632) : If UsesAlternateDateFormat(attribute) Then Logger.AddSureDates(attribute.ToString & StringTable.GetString(12480) & OffsetDateValueAlternate(-60).ToString, OffsetDateValueAlternate(-60).ToString, StringTable.GetString(12604), -60) : filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & OffsetDateValueAlternate(-60).ToString & StringTable.GetString(12124) Else Logger.AddSureDates(attribute.ToString & StringTable.GetString(12480) & OffsetDateValue(-60), OffsetDateValue(-60), StringTable.GetString(12600), -60) : filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & OffsetDateValue(-60) & StringTable.GetString(12124)

            ' This is the forward window again with 60 days, so toDate is today plus 60 and the
            ' upper bound is logged with offset 60.
            Case StringTable.GetString(12636)
                fromDate = DateTime.Today
                toDate = fromDate.AddDays(60)
                If Not UsesAlternateDateFormat(attribute) Then
                    Logger.AddSureDates(attribute.ToString & StringTable.GetString(12480) & FormatDateValue(fromDate), FormatDateValue(fromDate), StringTable.GetString(12612), 0)
                    Logger.AddSureDates(attribute.ToString & StringTable.GetString(12472) & FormatDateValue(toDate), FormatDateValue(toDate), StringTable.GetString(12612), 60)
                    filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & FormatDateValue(fromDate) & StringTable.GetString(12616) & attribute.ToString & StringTable.GetString(12472) & FormatDateValue(toDate) & StringTable.GetString(12124)
                Else
                    Logger.AddSureDates(attribute.ToString & StringTable.GetString(12480) & FormatDateValueAlternate(fromDate).ToString, FormatDateValueAlternate(fromDate).ToString, StringTable.GetString(12620), 0)
                    Logger.AddSureDates(attribute.ToString & StringTable.GetString(12472) & FormatDateValueAlternate(toDate).ToString, FormatDateValueAlternate(toDate).ToString, StringTable.GetString(12620), 60)
                    filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & FormatDateValueAlternate(fromDate).ToString & StringTable.GetString(12616) & attribute.ToString & StringTable.GetString(12472) & FormatDateValueAlternate(toDate).ToString & StringTable.GetString(12124)
                End If
            ' Like the 30-day case that always uses the alternate format, this one uses piece
            ' 12472 and offset -60 for every attribute.
            Case StringTable.GetString(12640)
                Logger.AddSureDates(attribute.ToString & StringTable.GetString(12472) & OffsetDateValueAlternate(-60).ToString, OffsetDateValueAlternate(-60).ToString, StringTable.GetString(12604), -60)
                filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12472) & OffsetDateValueAlternate(-60).ToString & StringTable.GetString(12124)
            ' This is the 90-day version of the past-window pair: the same labels 12604/12600,
            ' comparison piece 12480 and offset -90.
            Case StringTable.GetString(12644), StringTable.GetString(12648) : If UsesAlternateDateFormat(attribute) Then Logger.AddSureDates(attribute.ToString & StringTable.GetString(12480) & OffsetDateValueAlternate(-90).ToString, OffsetDateValueAlternate(-90).ToString, StringTable.GetString(12604), -90) : filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & OffsetDateValueAlternate(-90).ToString & StringTable.GetString(12124) Else Logger.AddSureDates(attribute.ToString & StringTable.GetString(12480) & OffsetDateValue(-90), OffsetDateValue(-90), StringTable.GetString(12600), -90) : filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & OffsetDateValue(-90) & StringTable.GetString(12124)
            ' This is the forward window for 90 days; the bounds are today and today plus 90,
            ' logged with offsets 0 and 90.
            Case StringTable.GetString(12652)
                fromDate = DateTime.Today
                toDate = fromDate.AddDays(90)
                If Not UsesAlternateDateFormat(attribute) Then
                    Logger.AddSureDates(attribute.ToString & StringTable.GetString(12480) & FormatDateValue(fromDate), FormatDateValue(fromDate), StringTable.GetString(12612), 0)
                    Logger.AddSureDates(attribute.ToString & StringTable.GetString(12472) & FormatDateValue(toDate), FormatDateValue(toDate), StringTable.GetString(12612), 90)
                    filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & FormatDateValue(fromDate) & StringTable.GetString(12616) & attribute.ToString & StringTable.GetString(12472) & FormatDateValue(toDate) & StringTable.GetString(12124)
                Else
                    Logger.AddSureDates(attribute.ToString & StringTable.GetString(12480) & FormatDateValueAlternate(fromDate).ToString, FormatDateValueAlternate(fromDate).ToString, StringTable.GetString(12620), 0)
                    Logger.AddSureDates(attribute.ToString & StringTable.GetString(12472) & FormatDateValueAlternate(toDate).ToString, FormatDateValueAlternate(toDate).ToString, StringTable.GetString(12620), 90)
                    filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & FormatDateValueAlternate(fromDate).ToString & StringTable.GetString(12616) & attribute.ToString & StringTable.GetString(12472) & FormatDateValueAlternate(toDate).ToString & StringTable.GetString(12124)
                End If
            ' It always uses the alternate format with piece 12472, and logs offset -90.
            Case StringTable.GetString(12656)
                Logger.AddSureDates(attribute.ToString & StringTable.GetString(12472) & OffsetDateValueAlternate(-90).ToString, OffsetDateValueAlternate(-90).ToString, StringTable.GetString(12604), -90)
                filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12472) & OffsetDateValueAlternate(-90).ToString & StringTable.GetString(12124)
            ' The same pairing holds here, but the test is negated, so the OffsetDateValue branch
            ' comes first. CustomDayCount supplies the day count, negated for the past window and
            ' passed negated as the logged offset.
            Case StringTable.GetString(12660), StringTable.GetString(12664) : If Not UsesAlternateDateFormat(attribute) Then Logger.AddSureDates(attribute.ToString & StringTable.GetString(12480) & OffsetDateValue(-CustomDayCount), OffsetDateValue(-CustomDayCount.ToString), StringTable.GetString(12600), -CustomDayCount) : filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & OffsetDateValue(-CustomDayCount) & StringTable.GetString(12124) Else Logger.AddSureDates(attribute.ToString & StringTable.GetString(12480) & OffsetDateValueAlternate(-CustomDayCount).ToString, OffsetDateValueAlternate(-CustomDayCount).ToString, StringTable.GetString(12604), -CustomDayCount) : filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & OffsetDateValueAlternate(-CustomDayCount).ToString & StringTable.GetString(12124)
            ' Unlike the fixed windows, the length here comes from CustomDayCount, so that value
            ' must be set before the call.
            Case StringTable.GetString(12668)
                fromDate = DateTime.Today
                ' CustomDayCount is used as the day count. The unary plus leaves its value unchanged,
                ' so toDate is CustomDayCount days after today and the logged offsets are 0 and
                ' CustomDayCount.
                toDate = fromDate.AddDays(+CustomDayCount)
                If Not UsesAlternateDateFormat(attribute) Then
                    Logger.AddSureDates(attribute.ToString & StringTable.GetString(12480) & FormatDateValue(fromDate), FormatDateValue(fromDate), StringTable.GetString(12612), 0)
                    Logger.AddSureDates(attribute.ToString & StringTable.GetString(12472) & FormatDateValue(toDate), FormatDateValue(toDate), StringTable.GetString(12612), +CustomDayCount)
                    filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & FormatDateValue(fromDate) & StringTable.GetString(12616) & attribute.ToString & StringTable.GetString(12472) & FormatDateValue(toDate) & StringTable.GetString(12124)
                Else
                    Logger.AddSureDates(attribute.ToString & StringTable.GetString(12480) & FormatDateValueAlternate(fromDate).ToString, FormatDateValueAlternate(fromDate).ToString, StringTable.GetString(12620), 0)
                    Logger.AddSureDates(attribute.ToString & StringTable.GetString(12472) & FormatDateValueAlternate(toDate).ToString, FormatDateValueAlternate(toDate).ToString, StringTable.GetString(12620), +CustomDayCount)
                    filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & FormatDateValueAlternate(fromDate).ToString & StringTable.GetString(12616) & attribute.ToString & StringTable.GetString(12472) & FormatDateValueAlternate(toDate).ToString & StringTable.GetString(12124)
                End If
            Case StringTable.GetString(12672)
                ' The alternate format is used for every attribute; the logged offset is the
                ' negated CustomDayCount.
                Logger.AddSureDates(attribute.ToString & StringTable.GetString(12472) & OffsetDateValueAlternate(-CustomDayCount).ToString, OffsetDateValueAlternate(-CustomDayCount).ToString, StringTable.GetString(12604), -CustomDayCount)
                filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12472) & OffsetDateValueAlternate(-CustomDayCount).ToString & StringTable.GetString(12124)
            ' The picked-date cases read the value of SelectDates.DateTimePicker1 as it stands,
            ' including any time of day it holds, and pass that full DateTime to the formatter.
            ' Nothing is logged. This pair compares with piece 12480.
            Case StringTable.GetString(11476), StringTable.GetString(12676)
                If Not UsesAlternateDateFormat(attribute) Then
                    filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & FormatDateValue(My.Forms.SelectDates.DateTimePicker1.Value) & StringTable.GetString(12124)
                Else
                    filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & FormatDateValueAlternate(My.Forms.SelectDates.DateTimePicker1.Value).ToString & StringTable.GetString(12124)
                End If
            ' It always uses the alternate format with piece 12472, whatever the attribute.
            Case StringTable.GetString(12680)
                filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12472) & FormatDateValueAlternate(My.Forms.SelectDates.DateTimePicker1.Value).ToString & StringTable.GetString(12124)
            ' This mirrors the 11476 pair but compares with piece 12472.
            Case StringTable.GetString(11488), StringTable.GetString(12684)
                If Not UsesAlternateDateFormat(attribute) Then
                    filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12472) & FormatDateValue(My.Forms.SelectDates.DateTimePicker1.Value) & StringTable.GetString(12124)
                Else
                    filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12472) & FormatDateValueAlternate(My.Forms.SelectDates.DateTimePicker1.Value).ToString & StringTable.GetString(12124)
                End If
            ' It always uses the alternate format with piece 12480.
            Case StringTable.GetString(12688)
                filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & FormatDateValueAlternate(My.Forms.SelectDates.DateTimePicker1.Value).ToString & StringTable.GetString(12124)
            ' It brackets one day. The lower bound is the picked value with piece 12480 and the
            ' upper bound is one day later with piece 12472, joined by 12616. A pick of D gives D
            ' to D+1.
            Case StringTable.GetString(11500), StringTable.GetString(12692)
                selectedDate = My.Forms.SelectDates.DateTimePicker1.Value
                Dim nextDate = selectedDate.AddDays(1)
                If Not UsesAlternateDateFormat(attribute) Then
                    filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & FormatDateValue(selectedDate) & StringTable.GetString(12616) & attribute.ToString & StringTable.GetString(12472) & FormatDateValue(nextDate) & StringTable.GetString(12124)
                Else
                    filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & FormatDateValueAlternate(selectedDate).ToString & StringTable.GetString(12616) & attribute.ToString & StringTable.GetString(12472) & FormatDateValueAlternate(nextDate).ToString & StringTable.GetString(12124)
                End If
            ' It uses the same two dates as the single-day case but different wrapper pieces:
            ' 12700 to open, 12704 to join and 12708 to close. The comparisons are reversed, with
            ' 12472 on the picked date and 12480 on the next day, and the alternate format is
            ' always used.
            Case StringTable.GetString(12696)
                selectedDate = My.Forms.SelectDates.DateTimePicker1.Value
                Dim nextDate = selectedDate.AddDays(1)
                filterText = StringTable.GetString(12700) & attribute.ToString & StringTable.GetString(12472) & FormatDateValueAlternate(selectedDate).ToString & StringTable.GetString(12704) & attribute.ToString & StringTable.GetString(12480) & FormatDateValueAlternate(nextDate).ToString & StringTable.GetString(12708)
            ' Nothing here checks that DateTimePicker1 is not later than DateTimePicker2; the
            ' values are used in whatever order the pickers hold.
            Case StringTable.GetString(11512), StringTable.GetString(12712)
                Dim rangeStart, rangeEnd As DateTime
                rangeStart = My.Forms.SelectDates.DateTimePicker1.Value
                ' The end is moved one day past the value of DateTimePicker2. If both pickers hold
                ' D, the bounds become D and D+1, the same as the single-day case.
                rangeEnd = My.Forms.SelectDates.DateTimePicker2.Value.AddDays(1)
                If Not UsesAlternateDateFormat(attribute) Then
                    filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & FormatDateValue(rangeStart) & StringTable.GetString(12616) & attribute.ToString & StringTable.GetString(12472) & FormatDateValue(rangeEnd) & StringTable.GetString(12124)
                Else
                    filterText = StringTable.GetString(3564) & attribute.ToString & StringTable.GetString(12480) & FormatDateValueAlternate(rangeStart).ToString & StringTable.GetString(12616) & attribute.ToString & StringTable.GetString(12472) & FormatDateValueAlternate(rangeEnd).ToString & StringTable.GetString(12124)
                End If
            ' It takes the range bounds from the pickers as the case above does, but is wrapped
            ' with pieces 12700/12704/12708 and uses reversed comparisons. The alternate format is
            ' always used.
            Case StringTable.GetString(12716)
                Dim rangeStart, rangeEnd As DateTime
                rangeStart = My.Forms.SelectDates.DateTimePicker1.Value
                rangeEnd = My.Forms.SelectDates.DateTimePicker2.Value.AddDays(1)
                filterText = StringTable.GetString(12700) & attribute.ToString & StringTable.GetString(12472) & FormatDateValueAlternate(rangeStart).ToString & StringTable.GetString(12704) & attribute.ToString & StringTable.GetString(12480) & FormatDateValueAlternate(rangeEnd).ToString & StringTable.GetString(12708)
            ' A selection that matches no Case text gets the same fallback text as the 11008 case.
            Case Else
                filterText = StringTable.GetString(3628)
        End Select
        ' The Function declares no return type, so the String comes back typed as Object, and
        ' callers convert it as needed.
        Return filterText
    End Function

End Class
End Namespace
