Imports System.Math

Partial Public Class ECM_Configuration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Upper bound 1 gives two elements, indexes 0 and 1.
    ''' </summary>
    Dim showNo(1) As Byte
    ''' <summary>
    ''' Each inner array stays Nothing until assigned.
    ''' </summary>
    Dim lastValue(1)() As String

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
