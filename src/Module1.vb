' The AutoCAD command starthere shows the constructor's box first, then a fixed message.
Option Explicit On

Imports Autodesk.AutoCAD.Runtime

Public Module Module1

    <CommandMethod("starthere")> _
    Public Sub StartHere()
        Dim cl As New MessageDisplayer
        cl.ShowMessage("模块运行中")
    End Sub

End Module
