Namespace Sow
Partial Class dsRptTasks


    Partial Public Class reqRptTasksDataTable

    End Class

End Class
End Namespace
