' Converts a Gregorian date to its Shamsi counterpart and formats dates and the time of day as
' digits or as Persian words. FarsiDate is the entry point. It ties Gregorian 1997 and 1998 to
' Shamsi 1376 and 1377 and settles the Shamsi year with two every-fourth-year leap ranges. It then
' maps the Gregorian month and day onto a Shamsi month and day using fixed boundary days. Its word
' form passes the numbers to SpellDay, SpellMonth and SpellYear, which build their Persian word
' tables afresh on each call, while FarsiTime formats the clock on its own.
Option Explicit On 
''' <summary>
''' Every function reads the current clock; only FarsiDate can be given another date.
''' </summary>
Module FarsiDateTimeMdu

    ''' <summary>
    ''' Numerical gives digits joined by slashes, or the system time string in FarsiTime;
    ''' Alphabetical gives the spelled-out date, or the padded twelve-hour time in FarsiTime.
    ''' </summary>
    Public Enum ReturnAppearance
        Numerical = 0
        Alphabetical = 1
    End Enum
    ''' <summary>
    ''' Shamsi converts to the Persian solar calendar before formatting; Milady keeps the Gregorian
    ''' date and changes only how it is written.
    ''' </summary>
    Public Enum DateAppearance
        Milady = 0
        Shamsi = 1
    End Enum
    ''' <summary>
    ''' Str puts a leading space before a non-negative number, and Trim removes it, so 7 becomes
    ''' "7"; callers add their own "0" padding.
    ''' </summary>
    Public Function ConvertToStr(ByRef YourNumber As Object) As String
        On Error Resume Next
        ConvertToStr = Str(YourNumber)
        ConvertToStr = Trim(ConvertToStr)
    End Function

    ''' <summary>
    ''' Expects a four-digit year string and joins thousands, hundreds and the last two digits with
    ''' " و ". For Shamsi 1403 it takes NumbersNames(1) with the thousand word, then
    ''' NumberOfSadha(4), then NumbersNames(3) for the ending "03". For Gregorian 2025 the hundreds
    ''' part is skipped on the zero, and the ending 25 gives NumberOfDaha(2) then NumbersNames(5).
    ''' Under On Error Resume Next a failing CInt or index skips only its own statement, and the
    ''' text built so far is returned.
    ''' </summary>
    Private Function SpellYear(ByRef YearAppearance As DateAppearance, ByRef YearNumber As String) As String
        On Error Resume Next
        Dim i As Object
        Dim j As Object
        Dim k As Object
        Dim NumbersNames(20) As String
        Dim NumberOfDaha(9) As String
        Dim NumberOfSadha(10) As String
        NumbersNames(1) = "یک"
        NumbersNames(2) = "دو"
        NumbersNames(3) = "سه"
        NumbersNames(4) = "چهار"
        NumbersNames(5) = "پنج"
        NumbersNames(6) = "شش"
        NumbersNames(7) = "هفت"
        NumbersNames(8) = "هشت"
        NumbersNames(9) = "نه"
        NumbersNames(10) = "ده"
        NumbersNames(11) = "یازده"
        NumbersNames(12) = "دوازده"
        NumbersNames(13) = "سیزده"
        NumbersNames(14) = "چهارده"
        NumbersNames(15) = "پانزده"
        NumbersNames(16) = "شانزده"
        NumbersNames(17) = "هفده"
        NumbersNames(18) = "هیجده"
        NumbersNames(19) = "نوزده"
        NumbersNames(20) = "بیست"
        NumberOfDaha(2) = "بیست"
        NumberOfDaha(3) = "سى"
        NumberOfDaha(4) = "چهل"
        NumberOfDaha(5) = "پنجاه"
        NumberOfDaha(6) = "شصت"
        NumberOfDaha(7) = "هفتاد"
        NumberOfDaha(8) = "هشتاد"
        NumberOfDaha(9) = "نود"
        NumberOfSadha(1) = "صد"
        NumberOfSadha(2) = "دویست"
        NumberOfSadha(3) = "سیصد"
        NumberOfSadha(4) = "چهارصد"
        NumberOfSadha(5) = "پانصد"
        NumberOfSadha(6) = "ششصد"
        NumberOfSadha(7) = "هفتصد"
        NumberOfSadha(8) = "هشتصد"
        NumberOfSadha(9) = "نهصد"
        NumberOfSadha(10) = "هزار"
        SpellYear = NumbersNames(CInt(Mid(YearNumber, 1, 1))) & " " & _
        NumberOfSadha(10)
        If Mid(YearNumber, 2, 1) <> "0" Then
            SpellYear = SpellYear & " و " & _
            NumberOfSadha(CInt(Mid(YearNumber, 2, 1)))
        End If
        Select Case Mid(YearNumber, 3, 2)
            Case "01", "02", "03", "04", "05", "06", _
            "07", "08", "09", "10", "11", "12", "13", _
            "14", "15", "16", "17", "18", "19", "20"
                ' Shamsi years spell endings 01 to 20 as one word. Other endings take a tens word
                ' from NumberOfDaha, which is filled only for 2 to 9, plus a unit word when the
                ' last digit is not 0.
                If YearAppearance = DateAppearance.Shamsi Then
                    SpellYear = SpellYear & " و " & _
                    NumbersNames(CInt(Mid(YearNumber, 3, 2)))
                Else
                    SpellYear = SpellYear & " و " & _
                    NumberOfDaha(CInt(Mid(YearNumber, 3, 1)))
                    If Mid(YearNumber, 4, 1) <> "0" Then
                        SpellYear = SpellYear & " و " & _
                        NumbersNames(CInt(Mid(YearNumber, 4, 1)))
                    End If
                End If
            Case Else
                SpellYear = SpellYear & " و " & _
                NumberOfDaha(CInt(Mid(YearNumber, 3, 1)))
                If Mid(YearNumber, 4, 1) <> "0" Then
                    SpellYear = SpellYear & " و " & _
                    NumbersNames(CInt(Mid(YearNumber, 4, 1)))
                End If
        End Select
        ' These loops blank the local tables after the result string is complete, so the returned
        ' value is unaffected.
        For i = 1 To 20
            NumbersNames(i) = ""
        Next
        For j = 1 To 9
            NumberOfDaha(j) = ""
        Next
        For k = 1 To 10
            NumberOfSadha(k) = ""
        Next
    End Function

    ''' <summary>
    ''' Converts MonthNumber with CInt and picks the Shamsi month name, or the Persian spelling of
    ''' the Gregorian month for Milady. Index 0 is never filled, and an index above 12 raises an
    ''' error that On Error Resume Next skips, leaving the result Nothing.
    ''' </summary>
    Private Function SpellMonth(ByRef MonthAppearance As DateAppearance, _
    ByRef MonthNumber As String) As String
        On Error Resume Next
        Dim i As Object
        Dim MonthNames(12) As String
        Dim EnglishMonthNames(12) As String

        MonthNames(1) = "فروردین"
        MonthNames(2) = "اردبیهشت"
        MonthNames(3) = "خرداد"
        MonthNames(4) = "تیر"
        MonthNames(5) = "مرداد"
        MonthNames(6) = "شهریور"
        MonthNames(7) = "مهر"
        MonthNames(8) = "آبان"
        MonthNames(9) = "آذر"
        MonthNames(10) = "دی"
        MonthNames(11) = "بهمن"
        MonthNames(12) = "اسفند"

        EnglishMonthNames(1) = "ژانویه"
        EnglishMonthNames(2) = "فبریه"
        EnglishMonthNames(3) = "مارچ"
        EnglishMonthNames(4) = "آوریل"
        EnglishMonthNames(5) = "مى"
        EnglishMonthNames(6) = "جون"
        EnglishMonthNames(7) = "جولاى"
        EnglishMonthNames(8) = "آگوست"
        EnglishMonthNames(9) = "سپتامبر"
        EnglishMonthNames(10) = "اکتبر"
        EnglishMonthNames(11) = "نوامبر"
        EnglishMonthNames(12) = "دسامبر"
        If MonthAppearance = DateAppearance.Shamsi Then
            SpellMonth = MonthNames(CInt(MonthNumber))
        Else
            SpellMonth = EnglishMonthNames(CInt(MonthNumber))
        End If
        For i = 1 To 12
            MonthNames(i) = ""
            EnglishMonthNames(i) = ""
        Next
    End Function

    ''' <summary>
    ''' Returns the Persian ordinal for a day from 1 to 31. Unlike the other spelling functions it
    ''' has no On Error Resume Next, so a non-numeric string or a number above 31 raises an error to
    ''' the caller.
    ''' </summary>
    Private Function SpellDay(ByRef DayNumber As String) As String
        Dim c As Object
        Dim WorkingDayNames(31) As String
        WorkingDayNames(1) = "یکم"
        WorkingDayNames(2) = "دوم"
        WorkingDayNames(3) = "سوم"
        WorkingDayNames(4) = "چهارم"
        WorkingDayNames(5) = "پنجم"
        WorkingDayNames(6) = "ششم"
        WorkingDayNames(7) = "هفتم"
        WorkingDayNames(8) = "هشتم"
        WorkingDayNames(9) = "نهم"
        WorkingDayNames(10) = "دهم"
        WorkingDayNames(11) = "یازدهم"
        WorkingDayNames(12) = "دوازدهم"
        WorkingDayNames(13) = "سیزدهم"
        WorkingDayNames(14) = "چهاردهم"
        WorkingDayNames(15) = "پانزدهم"
        WorkingDayNames(16) = "شانزدهم"
        WorkingDayNames(17) = "هفدهم"
        WorkingDayNames(18) = "هیجدهم"
        WorkingDayNames(19) = "نوزدهم"
        WorkingDayNames(20) = "بیستم"
        ' Days 21 to 29 reuse the first nine ordinals behind the "twenty and" prefix, so 23 is the
        ' prefix joined to WorkingDayNames(3). This loop must therefore run after entries 1 to 9
        ' are filled.
        For c = 21 To 29
            WorkingDayNames(c) = "بیست و " & WorkingDayNames(c - 20)
        Next
        ' ChrW(&H200C) is the zero-width non-joiner, which keeps the two letter groups apart
        ' without inserting a space.
        WorkingDayNames(30) = "سى" & ChrW(&H200C) & "ام"
        WorkingDayNames(31) = "سى و یکم"
        SpellDay = WorkingDayNames(CInt(DayNumber))
        For c = 1 To 31
            WorkingDayNames(c) = ""
        Next
    End Function

    ''' <summary>
    ''' Weekday counted from Sunday returns 1 for Sunday through 7 for Saturday. Saturday, the first
    ''' day of the Persian week, is therefore stored at index 7, and index 0 stays empty. The
    ''' function always reads the system date.
    ''' </summary>
    Private Function GetFarsiDay() As String
        Dim WeekDayNames(7) As String
        WeekDayNames(7) = "شنبه"
        WeekDayNames(1) = "یکشنبه"
        WeekDayNames(2) = "دوشنبه"
        WeekDayNames(3) = "سه شنبه"
        WeekDayNames(4) = "چهارشنبه"
        WeekDayNames(5) = "پنجشنبه"
        WeekDayNames(6) = "جمعه"
        GetFarsiDay = WeekDayNames(Weekday(Today, _
        FirstDayOfWeek.Sunday))
    End Function

    Function FarsiTime(ByRef TimeAppearance As ReturnAppearance) As String
        Dim FarsiHour As String
        Dim FarsiDayTime As String
        Dim FarsiMinute As String
        Dim FarsiSecond As String
        Dim NewHour As Byte


        ' Hours below 12 keep their value and take the before-noon word. From 12 on, 12 is
        ' subtracted and the afternoon word is used, so 12 shows as "00" and 15 as "03". For
        ' example, 15:07:05 becomes "03:07:05" followed by that word.
        If Hour(TimeOfDay) < 10 Then
            FarsiHour = "0" & ConvertToStr(Hour(TimeOfDay))
            FarsiDayTime = "صبح"
        ElseIf Hour(TimeOfDay) >= 10 And Hour(TimeOfDay) < 12 Then
            FarsiHour = ConvertToStr(Hour(TimeOfDay))
            FarsiDayTime = "صبح"
        ElseIf Hour(TimeOfDay) >= 12 Then
            ' The hour is at least 12 here, so the result is 0 to 11 and fits in a Byte.
            NewHour = CByte(Hour(TimeOfDay) - 12)
            If NewHour < 10 Then
                FarsiHour = "0" & ConvertToStr(NewHour)
            Else
                FarsiHour = ConvertToStr(NewHour)
            End If
            FarsiDayTime = "عصر"
        End If

        ' Minutes and seconds below 10 get a leading "0", so 7 becomes "07".
        If Minute(TimeOfDay) < 10 Then
            FarsiMinute = "0" & ConvertToStr(Minute(TimeOfDay))
        Else
            FarsiMinute = ConvertToStr(Minute(TimeOfDay))
        End If

        If Second(TimeOfDay) < 10 Then
            FarsiSecond = "0" & ConvertToStr(Second(TimeOfDay))
        Else
            FarsiSecond = ConvertToStr(Second(TimeOfDay))
        End If

        Dim FarsDay As String
        FarsDay = GetFarsiDay()
        If TimeAppearance = ReturnAppearance.Alphabetical Then
            ' The word form carries hour, minutes and seconds, each padded to two digits, then the
            ' day-part word. The numeric form is the system TimeString.
            FarsiTime = FarsiHour & ":" & FarsiMinute & ":" & FarsiSecond & " " & FarsiDayTime
        Else
            FarsiTime = TimeString
        End If
    End Function

    ''' <summary>
    ''' Gives today's date, or the date passed as Today (which then stands in for the clock). The
    ''' Shamsi leap years are taken as every fourth year (1375, 1379, ...) and Nowruz as 20 March
    ''' only in Gregorian leap years, which holds from 1375 to 1407 (March 1996 to March 2029); in
    ''' 1408 (2029-30), 1412, 1416 and so on the Shamsi date comes out one day behind.
    ''' </summary>
    Function FarsiDate(ByRef MonthAppearance As DateAppearance, ByRef Appearance As ReturnAppearance, Optional ByVal Today As Date = Nothing) As String
        ' Any failing step is skipped, so the function still returns, possibly with empty parts.
        On Error Resume Next
        ' An omitted Today arrives as Nothing, which is the minimum Date value. That value is
        ' replaced by the system date, so passing 1 January of year 1 explicitly also gives today.
        If Today = Nothing Then Today = DateAndTime.Today
        Dim Add As Object
        Dim Add2 As Integer
        Dim FarsiMonth As Object
        Dim FarsYear As Object
        Dim FarsiDayOfMonth As Integer
        Dim FarsiDay As String
        Dim FarsiMonthNumeric As String
        Dim Add3 As Byte
        Dim IsKabiseh As Object
        Dim Day As Object
        Dim Month As Object
        Dim DayInt As Object
        Dim MonthInt As Object
        Dim YearInt As Object
        Dim YearInt1 As Object
        Dim YearInt2 As Object
        Dim Start1 As Object
        Dim Start2 As Object
        Dim End1 As Object
        Dim End2 As Object
        Dim IsKabiseh2 As Boolean
        ' Row 1 holds Gregorian anchor years and row 2 the Shamsi years that begin in them, for
        ' example Shamsi 1376 with Gregorian 1997. YearInt1 and YearInt2 are offsets from these
        ' anchors.
        Dim MiladyToShamsi(2, 2) As Short
        MiladyToShamsi(1, 1) = 1997
        MiladyToShamsi(1, 2) = 1998
        MiladyToShamsi(2, 1) = 1376
        MiladyToShamsi(2, 2) = 1377

        DayInt = DateAndTime.Day(Today)
        MonthInt = DateAndTime.Month(Today)
        YearInt = DateAndTime.Year(Today)
        YearInt1 = YearInt - MiladyToShamsi(1, 1)
        YearInt2 = YearInt - MiladyToShamsi(1, 2)

        ' Start1 to Start2 bound the Gregorian years treated as leap, every fourth year from 1596.
        ' End1 to End2 bound the Shamsi years treated as leap, every fourth year from 975, which
        ' are those equal to 3 modulo 4, such as 1403.
        Start1 = 1596
        Start2 = 2396
        End1 = 975
        End2 = 1775

        IsKabiseh2 = False

        ' Add becomes 1 in a Gregorian leap year, which moves each month boundary one day earlier.
        ' In 2024 the Shamsi year therefore turns on 20 March rather than 21 March.
        For Add2 = CShort(Start1) To CShort(Start2) Step 4
            If YearInt = Add2 Then
                IsKabiseh2 = True
                Exit For
            End If
        Next Add2
        If IsKabiseh2 = True Then
            Add = 1
        Else
            Add = 0
        End If
        If MonthInt = 3 And DayInt < 20 + Add Or MonthInt < 3 Then
            YearInt1 = YearInt1 - 1
        End If

        ' And binds tighter than Or, so the test reads: an odd year and either (March after day 20
        ' minus Add) or May onward. Those dates are past the new year, and 1376 plus the offset
        ' from 1997 gives the year, so 1 June 2025 yields 1376 + 28 = 1404.
        If YearInt Mod 2 <> 0 And (MonthInt = 3 And DayInt > 20 - Add Or _
        MonthInt > 4) Then
            FarsYear = MiladyToShamsi(2, 1) + YearInt1
        Else
            ' Every other date starts from the year before, counted from 1998, and adds one once
            ' the new year has passed. On 20 March 2024, 1376 + 26 = 1402, Add is 1 and Add3 is 0,
            ' so 20 > 19 lifts the year to 1403; on 19 March it stays 1402.
            FarsYear = MiladyToShamsi(2, 1) + YearInt2
            IsKabiseh = False
            For Add2 = CShort(End1) To CShort(End2) Step 4
                If FarsYear = Add2 Then
                    IsKabiseh = True
                    Exit For
                End If
            Next Add2
            ' Add3 marks the Shamsi year just found as leap, which moves the next new year one day
            ' later. On 20 March 2025, FarsYear is 1403 and Add3 is 1, so 20 > 21 fails and the
            ' year stays 1403.
            If IsKabiseh = True Then
                Add3 = 1
            Else
                Add3 = 0
            End If
            If MonthInt = 3 And DayInt > 20 + Add3 - Add _
            Or MonthInt > 3 Then
                FarsYear = FarsYear + 1
            End If

        End If
        ' In a Gregorian leap year the one-day shift comes from Add alone, so the month table
        ' below sees Add3 as 0 in those years.
        If Add = 1 Then
            Add3 = 0
        End If
        ' Each case splits the Gregorian month at the day the Shamsi month changes, then offsets
        ' the day. On 1 June 2025 (Add 0), 1 < 22 gives month 3 and day 1 + 10 = 11. On 1 January
        ' 2025, FarsYear is 1403, a leap year, so Add3 is 1 and 1 < 20 gives month 10 and day 1 +
        ' 10 + 1 = 12.
        Select Case MonthInt
            Case 1
                If DayInt < 21 - Add3 Then
                    FarsiMonth = 10
                    FarsiDayOfMonth = DayInt + 10 + Add3
                Else
                    FarsiMonth = 11
                    FarsiDayOfMonth = DayInt - 20 + Add3
                End If

            Case 2
                If DayInt < 20 - Add3 Then
                    FarsiMonth = 11
                    FarsiDayOfMonth = DayInt + 11 + Add3
                Else
                    FarsiMonth = 12
                    FarsiDayOfMonth = DayInt - 19 + Add3
                End If

            Case 3
                ' Before the new year the date falls in month 12, whose length depends on Add3. On
                ' 20 March 2025 this gives 20 + 9 + 0 + 1 = 30, the extra day of leap year 1403.
                ' From the boundary day on, days count from 1 in month 1.
                If DayInt < 21 - Add Then
                    FarsiMonth = 12
                    FarsiDayOfMonth = DayInt + 9 + Add + Add3
                Else
                    FarsiMonth = 1
                    FarsiDayOfMonth = DayInt - 20 + Add
                End If
            Case 4
                If DayInt < 21 - Add Then
                    FarsiMonth = 1
                    FarsiDayOfMonth = DayInt + 11 + Add
                Else
                    FarsiMonth = 2
                    FarsiDayOfMonth = DayInt - 20 + Add
                End If
            Case 5
                If DayInt < 22 - Add Then
                    FarsiMonth = 2
                    FarsiDayOfMonth = DayInt + 10 + Add
                Else
                    FarsiMonth = 3
                    FarsiDayOfMonth = DayInt - 21 + Add
                End If
            Case 6
                If DayInt < 22 - Add Then
                    FarsiMonth = 3
                    FarsiDayOfMonth = DayInt + 10 + Add
                Else
                    FarsiMonth = 4
                    FarsiDayOfMonth = DayInt - 21 + Add

                End If
            Case 7
                If DayInt < 23 - Add Then
                    FarsiMonth = 4
                    FarsiDayOfMonth = DayInt + 9 + Add
                Else
                    FarsiMonth = 5
                    FarsiDayOfMonth = DayInt - 22 + Add
                End If
            Case 8
                If DayInt < 23 - Add Then
                    FarsiMonth = 5
                    FarsiDayOfMonth = DayInt + 9 + Add
                Else
                    FarsiMonth = 6
                    FarsiDayOfMonth = DayInt - 22 + Add
                End If
            Case 9
                If DayInt < 23 - Add Then
                    FarsiMonth = 6
                    FarsiDayOfMonth = DayInt + 9 + Add
                Else
                    FarsiMonth = 7
                    FarsiDayOfMonth = DayInt - 22 + Add
                End If
            Case 10
                If DayInt < 23 - Add Then
                    FarsiMonth = 7
                    FarsiDayOfMonth = DayInt + 8 + Add
                Else
                    FarsiMonth = 8
                    FarsiDayOfMonth = DayInt - 22 + Add
                End If
            Case 11
                If DayInt < 22 - Add Then
                    FarsiMonth = 8
                    FarsiDayOfMonth = DayInt + 9 + Add
                Else
                    FarsiMonth = 9
                    FarsiDayOfMonth = DayInt - 21 + Add
                End If
            Case 12
                If DayInt < 22 - Add Then
                    FarsiMonth = 9
                    FarsiDayOfMonth = DayInt + 9 + Add
                Else
                    FarsiMonth = 10
                    FarsiDayOfMonth = DayInt - 21 + Add
                End If
        End Select
        FarsiMonthNumeric = Trim(Str(FarsiMonth))
        FarsiDay = Trim(Str(FarsiDayOfMonth))
        ' Only the Shamsi branch pads the converted month and day to two digits. The Milady branch
        ' pads the Gregorian day and month of Today instead.
        If MonthAppearance = DateAppearance.Shamsi Then
            If CInt(FarsiMonth) < 10 Then
                FarsiMonthNumeric = "0" & ConvertToStr(FarsiMonth)
            Else
                FarsiMonthNumeric = ConvertToStr(FarsiMonth)
            End If
            If FarsiDayOfMonth < 10 Then
                FarsiDay = "0" & ConvertToStr(FarsiDayOfMonth)
            Else
                FarsiDay = ConvertToStr(FarsiDayOfMonth)
            End If
        Else
            If DateAndTime.Day(Today) < 10 Then
                Day = "0" & ConvertToStr(DateAndTime.Day(Today))
            Else
                Day = ConvertToStr(DateAndTime.Day(Today))
            End If
            If DateAndTime.Month(Today) < 10 Then
                Month = "0" & ConvertToStr(DateAndTime.Month(Today))
            Else
                Month = ConvertToStr(DateAndTime.Month(Today))
            End If
        End If
        ' The numeric output is year/month/day, such as "1404/03/11" for 1 June 2025. The word
        ' form is the day ordinal, the month name and then the spelled year, built from the
        ' unpadded numbers through CStr.
        If MonthAppearance = DateAppearance.Shamsi Then
            If Appearance = ReturnAppearance.Numerical Then
                FarsiDate = ConvertToStr(FarsYear) & "/" & _
                FarsiMonthNumeric & "/" & FarsiDay
            Else
                FarsiDate = SpellDay(CStr(FarsiDayOfMonth)) & " " & _
                SpellMonth(DateAppearance.Shamsi, CStr(FarsiMonth)) & " " & _
                SpellYear(DateAppearance.Shamsi, CStr(FarsYear))
            End If
        Else
            ' For Milady the numeric form is the Gregorian year/month/day with a two-digit month
            ' and day. The word form spells the Gregorian values using the Persian spellings of
            ' the Gregorian month names.
            If Appearance = ReturnAppearance.Numerical Then
                FarsiDate = ConvertToStr(DateAndTime.Year(Today)) & "/" & _
                Month & "/" & Day
            Else
                FarsiDate = SpellDay(CStr(DateAndTime.Day(Today))) & " " & _
                SpellMonth(DateAppearance.Milady, CStr(DateAndTime.Month(Today))) & " " & _
                SpellYear(DateAppearance.Milady, CStr(DateAndTime.Year(Today)))
            End If
        End If
    End Function

End Module
