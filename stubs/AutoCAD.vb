' A stand-in for AutoCAD, which loads the plug-in and runs a command.
Namespace Runtime
    Public Class CommandMethodAttribute
        Inherits Attribute
        Public ReadOnly GlobalName As String
        Public Sub New(globalName As String)
            Me.GlobalName = globalName
        End Sub
    End Class
End Namespace

Namespace Interop
    Public Class AcadUtility
        ''' <summary>
        ''' This stub prints the message to the console, whereas AutoCAD shows it on its command
        ''' line.
        ''' </summary>
        Public Sub Prompt(message As String)
            Console.WriteLine(message)
        End Sub
    End Class

    Public Class AcadDocument
        Public ReadOnly Utility As New AcadUtility
    End Class
End Namespace

Namespace ApplicationServices
    Public Module Application
        Public ReadOnly DocumentManager As Object = New With {.MdiActiveDocument = New With {.AcadDocument = New Interop.AcadDocument}}

        Sub Main(args As String())
            For Each t In Reflection.Assembly.LoadFrom(args(0)).GetTypes()
                For Each m In t.GetMethods()
                    For Each command As Object In m.GetCustomAttributes(GetType(Runtime.CommandMethodAttribute), False)
                        If command.GlobalName = args(1) Then m.Invoke(If(m.IsStatic, Nothing, Activator.CreateInstance(t)), Nothing)
                    Next
                Next
            Next
        End Sub
    End Module
End Namespace
