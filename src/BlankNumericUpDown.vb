''' <summary>
''' A NumericUpDown whose text can be emptied to mark a value not read yet, as the form's code
''' does: an empty Text stays empty until Value changes. Mono's NumericUpDown would otherwise parse
''' the empty text at once and put the old Value back. A text that is set is taken as the value.
''' Mono lays the inner text box (the second child) under the spin buttons (the first), so it is
''' made to end where they begin, and right-aligned text shows whole.
''' </summary>
Public Class BlankNumericUpDown
    Inherits NumericUpDown

    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            ' Only a real change of text raises TextChanged, which clears ChangingText; a flag left
            ' set would keep the next text typed or set from being taken as the box's value.
            If value = "" Then
                UserEdit = False
                ChangingText = MyBase.Text <> ""
            Else
                ChangingText = False
            End If
            MyBase.Text = value
        End Set
    End Property

    Protected Overrides Sub OnLayout(e As LayoutEventArgs)
        MyBase.OnLayout(e)
        Controls(1).Width = Controls(0).Left - Controls(1).Left
    End Sub
End Class
