''' <summary>
''' One test a job of the control, each hosting it on a Form that is shown, as a program does.
''' </summary>
Public Class SolneTroTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test gets its own form and
    ''' control, and Dispose closes them afterwards.
    ''' </summary>
    Private ReadOnly form As New Form
    Private ReadOnly cal As New SolneTro.solneTro
    Private sDate As Date
    Private eDate As Date

    Public Sub New()
        form.Controls.Add(cal)
        ' The handlers keep only the last date each event reported, which is what the tests
        ' compare.
        AddHandler cal.sDateChanged, Sub(d) sDate = d
        AddHandler cal.eDateChanged, Sub(d) eDate = d
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ' Showing the form raises the control's Load.
    Private Sub Load(ByVal current As Date)
        ' The date is set before Show, so the month grid is built for it when Load runs.
        cal.currentDate = current
        form.Show()
    End Sub

    Private Function Cell(ByVal n As Integer) As Buttons.Buttons
        ' Day cells are looked up by the Name "btn" plus their number.
        Return CType(cal.Controls("btn" & n), Buttons.Buttons)
    End Function

    Private Shared Sub MouseUp(ByVal target As Control, ByVal button As MouseButtons)
        ' OnMouseUp is protected on Control, so reflection calls it to raise the control's MouseUp
        ' handlers with the chosen button, one click, and zero position and wheel delta.
        GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(target, {New MouseEventArgs(button, 1, 0, 0, 0)})
    End Sub

    Private Sub AssertBlank(ByVal ParamArray cells() As Integer)
        For Each n In cells
            ' A cell with no day in it is expected to be both empty and disabled.
            Assert.Equal("", Cell(n).Text)
            Assert.False(Cell(n).Enabled)
        Next
    End Sub

    <Fact>
    Public Sub MonthGridPutsDayOneUnderItsWeekday()
        ' February 1, 2028 is a Tuesday (DayOfWeek 2), so day d sits in cell d + 2: day 1 in cell
        ' 3, day 29 in cell 31, and cells 1, 2, 32 and 37 are blank.
        Load(#2/10/2028#)

        AssertBlank(1, 2, 32, 37)
        Assert.Equal("1", Cell(3).Text)
        Assert.True(Cell(3).Enabled)
        Assert.Equal("29", Cell(31).Text)
        Assert.Equal("FEB", cal.btnMonth.Text)
        Assert.Equal("2028", cal.btnYear.Text)
    End Sub

    <Fact>
    Public Sub TodayIsMarkedAndReportedAtLoad()
        Dim today As Date = Date.Today
        ' Date.Now carries a time of day, so the reported dates are compared by their Date part.
        Load(Date.Now)

        ' This is the same rule as in February 2028: cell = day + weekday of the 1st.
        Dim firstDay As Integer = CInt(today.AddDays(1 - today.Day).DayOfWeek)
        Assert.Equal(Color.ForestGreen, Cell(today.Day + firstDay).ThemeColor)
        Assert.Equal(today.ToShortDateString + " - " + today.ToShortDateString, cal.labDateRange.Text)
        Assert.Equal(today, sDate.Date)
        Assert.Equal(today, eDate.Date)
    End Sub

    <Fact>
    Public Sub MessageIsShownOnceAtLoad()
        cal.msg = "Choose two days"
        Load(#2/10/2028#)

        Assert.Equal("Choose two days", cal.labMessage.Text)
        Assert.Null(cal.msg)
    End Sub

    <Fact>
    Public Sub TwoClicksChooseARangeInOrder()
        Load(#2/10/2028#)

        Cell(12).PerformClick()
        Cell(15).PerformClick()
        ' Cell 12 is day 10 and cell 15 is day 13, and ToShortDateString builds the expected text
        ' in the current culture.
        Assert.Equal(#2/10/2028#.ToShortDateString + " - " + #2/13/2028#.ToShortDateString, cal.labDateRange.Text)
        Assert.Equal(#2/10/2028#, sDate)
        Assert.Equal(#2/13/2028#, eDate)
        Assert.Equal(Color.SteelBlue, Cell(12).ThemeColor)
        Assert.Equal(Color.SteelBlue, Cell(15).ThemeColor)

        ' A range chosen backwards comes out in order.
        Cell(22).PerformClick()
        ' Cell 22 is day 20 and cell 7 is day 5.
        Cell(7).PerformClick()
        Assert.Equal(#2/5/2028#, sDate)
        Assert.Equal(#2/20/2028#, eDate)
    End Sub

    <Fact>
    Public Sub YearStepsForwardOnLeftAndBackOnRight()
        Load(#2/10/2028#)

        MouseUp(cal.btnYear, MouseButtons.Left)
        Assert.Equal("2029", cal.btnYear.Text)
        MouseUp(cal.btnYear, MouseButtons.Right)
        MouseUp(cal.btnYear, MouseButtons.Right)
        Assert.Equal("2027", cal.btnYear.Text)
        Assert.Equal(#2/10/2027#, cal.currentDate)
    End Sub

    <Fact>
    Public Sub MonthStepsForwardOnLeftAndBackOnRight()
        Load(#1/31/2028#)

        MouseUp(cal.btnMonth, MouseButtons.Left)
        Assert.Equal("FEB", cal.btnMonth.Text)
        ' Moving from January 31 clamps the day to February's last day, 29, in 2028.
        Assert.Equal(#2/29/2028#, cal.currentDate)
        Assert.Equal("29", Cell(31).Text)
        MouseUp(cal.btnMonth, MouseButtons.Right)
        Assert.Equal("JAN", cal.btnMonth.Text)
    End Sub

    <Fact>
    Public Sub LeapCellShowsInLeapYearsAndTakesNoClick()
        cal.showLeapYear = True
        Load(#2/10/2028#)
        Cell(12).PerformClick()
        Dim range As String = cal.labDateRange.Text
        Dim before As Date = sDate

        Assert.Equal("LEAP", Cell(38).Text)
        Assert.True(Cell(38).Enabled)
        ' A lower child index puts the cell higher in the z-order, so it is drawn over the message
        ' label.
        Assert.True(cal.Controls.GetChildIndex(Cell(38)) < cal.Controls.GetChildIndex(cal.labMessage))
        Cell(38).PerformClick()
        Assert.Equal(range, cal.labDateRange.Text)
        Assert.Equal(before, sDate)

        MouseUp(cal.btnYear, MouseButtons.Right)
        ' 2027 is not a leap year, so cell 38 goes blank.
        AssertBlank(38)
    End Sub

    <Fact>
    Public Sub ToolTipsTellWhatTheMouseButtonsDo()
        Load(#2/10/2028#)

        Assert.Equal("Left Click add Year | Right Click sub Year", cal.ToolTip1.GetToolTip(cal.btnYear))
        Assert.Equal("Left Click add Month | Right Click sub Month", cal.ToolTip1.GetToolTip(cal.btnMonth))
    End Sub

End Class
