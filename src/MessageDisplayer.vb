Option Explicit On

Friend Class MessageDisplayer
    Private Sub Class_Initialize_Renamed()
        MsgBox("类初始化")
    End Sub
    ''' <summary>
    ''' Construction blocks on a modal message box until the user dismisses it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
    Private Sub Class_Terminate_Renamed()
        MsgBox("类终止")
    End Sub
    Protected Overrides Sub Finalize()
        Class_Terminate_Renamed()
        MyBase.Finalize()
    End Sub
    Public Sub ShowMessage(ByRef str_Renamed As String)
        MsgBox(str_Renamed)
    End Sub
End Class
