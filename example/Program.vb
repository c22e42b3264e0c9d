''' <summary>
''' Puts the control on a form, as a program that uses it does, and writes each date it reports.
''' </summary>
Module Program

    Sub Main()
        Dim form As New Form With {.ClientSize = New Size(392, 384)}
        Dim cal As New SolneTro.solneTro With {.msg = "Choose two days", .showLeapYear = True}
        AddHandler cal.sDateChanged, Sub(d) Console.WriteLine("sDateChanged " + d.ToString("yyyy-MM-dd"))
        AddHandler cal.eDateChanged, Sub(d) Console.WriteLine("eDateChanged " + d.ToString("yyyy-MM-dd"))
        form.Controls.Add(cal)
        Application.Run(form)
    End Sub

End Module
