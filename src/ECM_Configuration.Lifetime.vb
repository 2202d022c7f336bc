Imports System.Math

Partial Public Class ECM_Configuration
    Inherits System.Windows.Forms.Form

    Dim showNo(1) As Byte
    Dim lastValue(1)() As String

    ''' <summary>
    ''' InitializeComponent creates the designer's controls, so it must finish before any menu
    ''' handler uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not from the finalizer; the base
        ' form is always disposed afterward.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
