Imports System.Windows.Forms
Imports Microsoft.VisualStudio.TestTools.UnitTesting

<TestClass>
Public Class CommandTests
    ''' <summary>
    ''' Counts every form that CloseBoxes has closed, summed over all idle events; the StartHere
    ''' test expects 3.
    ''' </summary>
    Private boxes As Integer

    ''' <summary>
    ''' Passes the path of the assembly holding ThisDrawing, plus the command name, to the stub's
    ''' Main, which invokes the method whose command attribute name equals that string.
    ''' </summary>
    Private Sub Run(command As String)
        Autodesk.AutoCAD.ApplicationServices.Application.Main({GetType(工程1.ThisDrawing).Assembly.Location, command})
    End Sub

    Private Sub CloseBoxes()
        ' ToArray copies OpenForms first, because closing a form removes it from that collection
        ' during the loop.
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToArray()
            box.Close()
            boxes += 1
        Next
    End Sub

    <TestMethod>
    Public Sub MyRoutinePrompts()
        Dim output As New IO.StringWriter
        ' Redirects the console so that Prompt's output lands in this writer.
        Console.SetOut(output)
        Run("MyRoutine")
        Assert.AreEqual("MyRoutine working" & Environment.NewLine, output.ToString())
    End Sub

    <TestMethod>
    Public Sub StartHereShowsThreeBoxes()
        ' Idle fires whenever a running message loop empties, so boxes the command opens are
        ' closed without a user.
        AddHandler Application.Idle, AddressOf CloseBoxes
        Run("starthere")
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Assert.AreEqual(3, boxes)
    End Sub
End Class
