' Recolours two numeric inputs and a panel with its label on the form according to a byte value,
' greying the inputs when the value is zero.
Partial Public Class ECM_Configuration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A non-zero value makes both inputs black on white, and the branch below picks the panel and
    ''' label colour.
    ''' </summary>
    Private Sub highlightRow(ByVal value As Byte, ByVal requested As NumericUpDown, ByVal requestedLimit As NumericUpDown, ByVal panel As Panel, ByVal label As Label)
        If value <> 0 Then
            requested.BackColor = Color.White
            requested.ForeColor = Color.Black
            requestedLimit.BackColor = Color.White
            requestedLimit.ForeColor = Color.Black
            ' Value 32 turns orange only while lblDefrost has text. With an empty lblDefrost, 32
            ' falls through to the final Else and turns yellow.
            If lblDefrost.Text <> "" And value = 32 Then
                panel.BackColor = Color.Orange
                label.BackColor = Color.Orange
            ElseIf value = 128 Then
                ' Value 128 turns yellow unless both the ASHRAE panel and its label are already
                ' orange, in which case the highlight is cleared.
                If pnlAirCycleASHRAE.BackColor <> Color.Orange Or lblAirCycleASHRAE.BackColor <> Color.Orange Then
                    panel.BackColor = Color.Yellow
                    label.BackColor = Color.Yellow
                Else
                    panel.BackColor = Color.Transparent
                    label.BackColor = Color.Transparent
                End If
            Else
                panel.BackColor = Color.Yellow
                label.BackColor = Color.Yellow
            End If
        Else
            ' Zero greys out both inputs and clears any highlight.
            requested.BackColor = Color.WhiteSmoke
            requested.ForeColor = Color.Gray
            requestedLimit.BackColor = Color.WhiteSmoke
            requestedLimit.ForeColor = Color.Gray
            panel.BackColor = Color.Transparent
            label.BackColor = Color.Transparent
        End If
    End Sub

End Class
