' Shows a message box when an instance is built, when it is finalized, and for each ShowMessage
' call.
Option Explicit On

Friend Class MessageDisplayer
    Private Sub Class_Initialize()
        MsgBox("类初始化")
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize()
    End Sub
    Private Sub Class_Terminate()
        MsgBox("类终止")
    End Sub
    ''' <summary>
    ''' This runs only when the garbage collector finalizes the object, so the termination box
    ''' appears at no fixed time.
    ''' </summary>
    Protected Overrides Sub Finalize()
        Class_Terminate()
        MyBase.Finalize()
    End Sub
    Public Sub ShowMessage(ByRef message As String)
        MsgBox(message)
    End Sub
End Class
