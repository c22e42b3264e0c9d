' Shows one month as a grid of day buttons and lets the user pick a date range with two clicks.
' showCalendar builds the buttons once on load and then calls setDate, which each month or year
' change also calls to relabel the grid for currentDateX. OnClickBtn alternates between setting
' the start and the end of the range, keeps the two in order, and raises sDateChanged and
' eDateChanged after every click. The year and month buttons move currentDateX forward on a left
' click and back on any other mouse button.
Option Strict On

Public Class solneTro

    Public Event eDateChanged(ByVal d As Date)
    Public Event sDateChanged(ByVal d As Date)

    Public dateFormat As String = Nothing
    Public msg As String = Nothing
    Public oneDate As Boolean = False
    Public twoDates As Boolean = False

    ''' <summary>
    ''' Indices into btn of the cell marked for today, the range start and the range end; 0 means
    ''' none, since btn(0) is never filled.
    ''' </summary>
    Private markedCell As Integer = 0
    Private startCell As Integer = 0
    Private endCell As Integer = 0

    Private sDate As Date = Date.Now
    Private eDate As Date = Date.Now

    Private firstDate As Boolean = False
    ''' <summary>
    ''' 0 while the next day click sets the start date, 1 while it sets the end date.
    ''' </summary>
    Private firstSelected As Integer = 0

    Private currentDateX As Date = Date.Now

    Public Property currentDate() As Date
        Get
            Return currentDateX
        End Get
        Set(ByVal Value As Date)
            currentDateX = Value
        End Set
    End Property

    Private showLeapYearX As Boolean = False

    Public Property showLeapYear() As Boolean
        Get
            Return showLeapYearX
        End Get
        Set(ByVal Value As Boolean)
            showLeapYearX = Value
        End Set
    End Property

    Private AFont As Font = New Font("Arial", 12, FontStyle.Bold)

    Private Sub solneTro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        showCalendar()

        ToolTip1.SetToolTip(btnYear, "Left Click add Year | Right Click sub Year")
        ToolTip1.SetToolTip(btnMonth, "Left Click add Month | Right Click sub Month")
        ToolTip1.Active = True

    End Sub

    ''' <summary>
    ''' Slots 1 to 37 hold day cells and slot 38 the LEAP cell; slot 0 stays empty so a cell's index
    ''' equals its Tag.
    ''' </summary>
    Private btn(38) As Buttons.Buttons

    Private Sub showCalendar()
        Dim row As Integer = 0
        Dim col As Integer = 0
        Dim button As Integer = 0
        Dim maxButtons As Integer = 37

        ' 37 cells cover the worst case, a 31-day month starting on Saturday: 6 blank cells plus
        ' 31 days end at cell 37.
        If showLeapYearX = True Then
            maxButtons = 38
        Else
            maxButtons = 37
        End If
        Me.SuspendLayout()
        For row = 0 To 5
            For col = 0 To 6
                If button < maxButtons Then
                    button = button + 1
                    btn(button) = New Buttons.Buttons
                    btn(button).Font = AFont
                    btn(button).Tag = button.ToString
                    btn(button).Name = "btn" + button.ToString
                    btn(button).Size = New System.Drawing.Size(56, 48)
                    ' Cell index is row * 7 + col + 1, so cell 9 sits at row 1, col 1: x 56, y
                    ' 144, below the 96-pixel header.
                    btn(button).Location = New Point((col * 56), ((row * 48) + 96))
                    btn(button).ButtonTheme = Buttons.Buttons.Themes.Office2
                    btn(button).ThemeColor = Color.LightSteelBlue
                    btn(button).ForeColor = Color.Black
                    btn(button).Transparency = 15
                    btn(button).ToggleBackColor = False
                    btn(button).ToggleColor = Color.SlateGray
                    Me.Controls.Add(btn(button))
                    If button < 38 Then
                        AddHandler btn(button).Click, AddressOf OnClickBtn
                    Else
                        ' The LEAP cell is no day: it takes no click, and stands in front of labMessage.
                        btn(button).BringToFront()
                    End If
                End If

            Next col
        Next row
        Me.ResumeLayout()
        ' setDate writes to cells 1 to 37, so it can run only after the loop has created them.
        setDate()

        labMessage.Font = AFont

        ' msg is shown once and then cleared.
        labMessage.Text = msg
        msg = Nothing

    End Sub
    Private Sub setDate()
        Dim firstDay As Integer = 0
        Dim lastDay As Integer = 0
        Dim currentDay As Integer = 0
        Dim actualMonth As Integer = 0
        Dim DF As Date

        DF = currentDateX

        Try
            ' d is the first day of the shown month; its DayOfWeek (Sunday = 0) is how many
            ' leading cells stay blank.
            Dim d As Date = DateValue(DF.AddDays(-(DF.Day - 1)).ToShortDateString)
            firstDay = CInt(d.DayOfWeek)
            lastDay = Date.DaysInMonth(DF.Year, DF.Month)

            actualMonth = Date.Now.Month

            btnMonth.Text = String.Format("{0:MMM}", DF).ToUpper
            btnYear.Text = String.Format("{0:yyyy}", DF).ToUpper

            Me.SuspendLayout()

            ' Each pass clears and disables the cell, then fills it once i passes firstDay, until
            ' lastDay is reached. Example: a 30-day month starting on Tuesday (firstDay 2) puts
            ' day 1 in cell 3 and day 30 in cell 32.
            For i As Integer = 1 To 37
                btn(i).Text = Nothing
                btn(i).ThemeColor = Color.LightSteelBlue
                btn(i).Enabled = False

                If currentDay < lastDay Then
                    If i > firstDay Then
                        currentDay = currentDay + 1

                        btn(i).Text = currentDay.ToString
                        btn(i).ThemeColor = Color.LightGray
                        btn(i).Enabled = True

                        ' Only the month number is compared with today's, not the year, and only
                        ' while no range is half chosen; a match reports a one-day range at DF and
                        ' records the cell in markedCell.
                        If currentDay = DF.Day And actualMonth = DF.Month And firstSelected = 0 Then
                            btn(i).ThemeColor = Color.ForestGreen
                            labDateRange.Text = DF.ToShortDateString + " - " + DF.ToShortDateString
                            RaiseEvent sDateChanged(DF)
                            RaiseEvent eDateChanged(DF)
                            markedCell = i

                        End If

                    End If
                End If

            Next

            ' btn(38) exists only if showLeapYear was True when showCalendar ran.
            If showLeapYearX = True AndAlso btn(38) IsNot Nothing Then
                If Date.IsLeapYear(DF.Year) = True Then
                    btn(38).Enabled = True
                    btn(38).Text = "LEAP"
                Else
                    btn(38).Enabled = False
                    btn(38).Text = Nothing

                End If
            End If
            Me.ResumeLayout()

        Catch ex As Exception
            ' Any failure while filling the grid is shown in labMessage instead of being thrown.
            labMessage.Text = ex.Message
        End Try

    End Sub

    Private Sub OnClickBtn(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Tag holds the cell index set in showCalendar; the day number is read from the cell's
        ' text.
        Dim btnTag As Integer = CInt(CType(sender, Control).Tag)

        currentDateX = New Date(currentDateX.Year, currentDateX.Month, CInt(btn(btnTag).Text))
        Select Case firstSelected

            ' A first click clears every highlight left from the previous range and records the
            ' start.
            Case 0
                If markedCell > 0 Then
                    btn(markedCell).ThemeColor = Color.LightGray
                End If
                If startCell > 0 Then
                    btn(startCell).ThemeColor = Color.LightGray
                End If
                If endCell > 0 Then
                    btn(endCell).ThemeColor = Color.LightGray
                End If
                startCell = btnTag
                btn(btnTag).ThemeColor = Color.SteelBlue
                sDate = currentDateX
                firstSelected = 1
            Case 1
                If endCell > 0 Then
                    btn(endCell).ThemeColor = Color.LightGray
                End If
                endCell = btnTag
                btn(btnTag).ThemeColor = Color.SteelBlue
                eDate = currentDateX
                firstSelected = 0
        End Select

        ' Keeps start before end. Example: start 20 then end 5 gives 5 - 20. On a first click
        ' eDate still holds the old end, so picking 15 after a 3 - 8 range makes both ends 15,
        ' while picking 5 reports 5 - 8 until the second click.
        If sDate > eDate Then
            eDate = sDate
            sDate = currentDateX
        End If
        labDateRange.Text = sDate.ToShortDateString + " - " + eDate.ToShortDateString
        ' Both events fire on every click, even when only one end changed.
        RaiseEvent sDateChanged(sDate)
        RaiseEvent eDateChanged(eDate)

    End Sub

    Private Sub btnYear_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnYear.MouseUp

        Dim d As Date
        ' AddYears clamps the day, so Feb 29 plus one year gives Feb 28; firstSelected is kept, so
        ' a range begun in one year can end in another.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            d = currentDateX.AddYears(1)

        Else
            d = currentDateX.AddYears(-1)
        End If

        btnYear.Text = String.Format("{0:yyyy}", d).ToUpper
        currentDateX = d
        setDate()

    End Sub

    Private Sub btnMonth_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMonth.MouseUp

        Dim d As Date

        ' AddMonths clamps the day, so Jan 31 plus one month gives the last day of February; the
        ' grid colours are reset by setDate, but a half-chosen range carries over.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            d = currentDateX.AddMonths(1)

        Else
            d = currentDateX.AddMonths(-1)
        End If

        btnMonth.Text = String.Format("{0:MMM}", d).ToUpper
        currentDateX = d
        setDate()


    End Sub

End Class
