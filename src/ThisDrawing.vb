' The AutoCAD command MyRoutine writes a fixed prompt to the command line of whichever drawing is
' active.
Option Explicit On

Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices

Public Class ThisDrawing
    Private ReadOnly Property acDoc() As Autodesk.AutoCAD.Interop.AcadDocument
        Get
            ' The document is fetched again on each access, so the property follows the active
            ' drawing.
            Dim doc = Application.DocumentManager.MdiActiveDocument
            ' The cast exposes the COM Utility object used for prompting.
            Return CType(doc.AcadDocument, Autodesk.AutoCAD.Interop.AcadDocument)
        End Get
    End Property

    <CommandMethod("MyRoutine")> _
    Public Sub MyRoutine()
        Dim doc = acDoc()
        doc.Utility.Prompt("MyRoutine working")
    End Sub
End Class
