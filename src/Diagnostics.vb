''' <summary>
''' Saves the readings shown on this form to a comma-separated text file and resets those readings.
''' The save handler asks for confirmation when no five-minute total is shown, then asks for a file
''' path. It writes 48 numbered bucket rows from four multi-line labels, with a parameter column
''' beside the first five rows. ClearScreen runs on load and puts the labels back into the empty
''' state that the save handler checks for.
''' </summary>
Public Class Diagnostics

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        Dim i As Byte
        Dim dlgReturn As DialogResult
        Dim filename, saveText As String
        Dim data(11), curData1(11), curData2(11), curData3(11), total(2) As String
        Try
            ' An empty lblCFMnow counts as having no data. ClearScreen leaves it empty, so saving
            ' right after the form loads needs the user's confirmation.
            If lblCFMnow.Text = "" Then
                dlgReturn = MsgBox("There is no data, are you sure you want to save?", MsgBoxStyle.YesNo, Title:="ASHRAE 62.2 Monitor")
                If dlgReturn = Windows.Forms.DialogResult.No Then Exit Sub
            End If
            ' If the user chooses anything but OK in this dialog, the handler exits without
            ' writing a file.
            dlgReturn = dlgDiagnostics.ShowDialog()
            If dlgReturn = Windows.Forms.DialogResult.OK Then
                filename = dlgDiagnostics.FileName()
                ' Each label holds one value per line, split on LF. Any CR left over from CRLF
                ' endings is trimmed from each field below.
                data = lblFourHour0.Text.Split(vbLf)
                curData1 = lblFourHour12.Text.Split(vbLf)
                curData2 = lblFourHour24.Text.Split(vbLf)
                curData3 = lblFourHour36.Text.Split(vbLf)
                total = lblTotal.Text.Split(vbLf)
                ' The two header rows set out three bucket columns, then an empty column, then
                ' three parameter columns. The row for bucket 0 carries the Air Cycle Mode.
                saveText = "Cubic feet of Fresh Air 5 min totals,,,,Parameter,Value,U/M" + vbCrLf _
                    + "Bucket,Value,U/M,,Air Cycle Mode," & lblAutoFixed.Text & vbCrLf _
                    & 0 & "," & data(0).Trim(vbCr) & "," & Label7.Text
                ' The first five buckets share their rows with the parameter column. If a label
                ' holds fewer lines than its rows need, as after ClearScreen, the rows stop at the
                ' missing index, and the rows built so far are still written.
                Try
                    saveText &= ",,Damper State," & lblEACrelay.Text & vbCrLf _
                         & 1 & "," & data(1).Trim(vbCr) & "," & Label7.Text _
                        & ",,Delivered Fresh Air 4hr Total," & total(0).Trim(vbCr) & "," & Label7.Text & vbCrLf _
                        & 2 & "," & data(2).Trim(vbCr) & "," & Label7.Text _
                        & ",,Desired Fresh Air 4hr Total," & total(1).Trim(vbCr) & "," & Label7.Text & vbCrLf _
                        & 3 & "," & data(3).Trim(vbCr) & "," & Label7.Text _
                        & ",,Delivered Total / Desired Total," & total(2).Trim(vbCr) & ",%" & vbCrLf _
                        & 4 & "," & data(4).Trim(vbCr) & "," & Label7.Text & ",,Current 5-Minute Total," & lblCFMnow.Text & "," & Label7.Text

                    ' Buckets 5 to 11 have no parameter next to them, so their rows hold only the
                    ' three bucket columns.
                    For i = 5 To 11
                        saveText &= vbCrLf & i & "," & data(i).Trim(vbCr) & "," & Label7.Text
                    Next
                    ' Each later label covers 12 buckets, numbered from offsets 12, 24 and 36. For
                    ' example, index 3 of curData2 is written as bucket 27.
                    For i = 0 To 11
                        saveText &= vbCrLf & i + 12 & "," & curData1(i).Trim(vbCr) & "," & Label7.Text
                    Next
                    For i = 0 To 11
                        saveText &= vbCrLf & i + 24 & "," & curData2(i).Trim(vbCr) & "," & Label7.Text
                    Next
                    For i = 0 To 11
                        saveText &= vbCrLf & i + 36 & "," & curData3(i).Trim(vbCr) & "," & Label7.Text
                    Next
                Catch ex As Exception

                End Try

                ' Passing False overwrites any existing file instead of appending to it.
                My.Computer.FileSystem.WriteAllText(filename, saveText, False)

            End If
        Catch ex As Exception
            ' Failures from the dialog or the file write are reported here. Missing label lines
            ' are already absorbed by the inner Try.
            MsgBox("The data could not be saved." & vbCrLf & ex.Message, MsgBoxStyle.Critical, Title:="ASHRAE 62.2 Monitor")
        End Try
    End Sub

    Private Sub Diagnostics_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ClearScreen()
    End Sub

    Private Sub Diagnostics_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Text = ""
    End Sub

    Public Sub ClearScreen()
        ' The relay state and mode are reset to "Unknown", while the value labels are emptied.
        lblEACrelay.Text = "Unknown"
        lblAutoFixed.Text = "Unknown"
        lblCFMnow.Text = ""
        lblFourHour0.Text = ""
        lblFourHour12.Text = ""
        lblFourHour24.Text = ""
        lblFourHour36.Text = ""
        lblTotal.Text = ""
    End Sub
End Class
