' The rules that the jobs rest on, where a job's test does not reach them.
Public Class RuleTests
    <Fact>
    Public Sub GetWeekdaysCountsTheDayAmongItsWeekdaysInTheMonth()
        Using form As New Form1
            Assert.Equal("Sunday #1 out of 5", form.GetWeekdays(#9/1/2024#))
            Assert.Equal("Saturday #4 out of 4", form.GetWeekdays(#9/28/2024 11:59:59 PM#))
            Assert.Equal("Sunday #5 out of 5", form.GetWeekdays(#9/29/2024#))
        End Using
    End Sub
End Class
