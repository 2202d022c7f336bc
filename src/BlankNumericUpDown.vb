''' <summary>
''' A NumericUpDown whose text can be emptied to mark a value not read yet, as the form's code
''' does: an empty Text stays empty until Value changes. Mono's NumericUpDown would otherwise parse
''' the empty text at once and put the old Value back.
''' </summary>
Public Class BlankNumericUpDown
    Inherits NumericUpDown

    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            If value = "" Then
                UserEdit = False
                ChangingText = True
            End If
            MyBase.Text = value
        End Set
    End Property
End Class
