' Releases the form's component container on explicit disposal, then passes control to the base
' form's cleanup.
Imports System.ComponentModel

Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    <DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        Dim shouldDispose As Boolean
        Try
            shouldDispose = disposing AndAlso (Me.components IsNot Nothing)
            If shouldDispose Then
                Me.components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base cleanup still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
