''' <summary>
''' Checks frmMain's default list: only alice's open tasks, High before Low and, within Low, Not
''' Started before In Progress, with the count label matching the three rows.
''' </summary>
Public Class TaskListTests
    Inherits FormTests

    <Fact>
    Public Sub ListsOnlyTheLoggedInUsersOpenTasksInTheOrderItsSqlSets()
        AddTask("t1", UserA, "Low and in progress", "In Progress", "Low")
        AddTask("t2", UserA, "High and not started", "Not Started", "High")
        AddTask("t3", UserA, "Done already", "Completed", "High")
        AddTask("t4", UserB, "Bob's task", "Not Started", "High")
        AddTask("t5", UserA, "Low and not started", "Not Started", "Low")
        Dim f As frmMain = ShowMain()
        Assert.Equal({"High and not started", "Low and not started", "Low and in progress"}, Column(f.ListView1, MailListCol_e.Subject))
        Assert.Equal("3", f.lblListCount.Text)
    End Sub
End Class
