''' <summary>
''' Saves the current settings to a one-line, space-separated file and edits it by hand. It then
''' loads files back through the main form's File menu and checks what reaches the board and the
''' boxes. Dialogs are answered through Answering, and writes that cannot happen point at paths
''' below NewFile(""). A rejected load must leave both the board's report and the form's boxes as
''' they were.
''' </summary>
<Collection("Program")>
Public Class FileTests
    ''' <summary>
    ''' J14: Save writes the one-line settings file to the file chosen (issue 11, 1); Load fills the
    ''' boxes and sends them, also when the file's thermostat call bits differ (issue 11, 2).
    ''' </summary>
    <Fact>
    Public Sub SaveThenLoad()
        Dim main As ECM_Configuration = Connected.Form()
        Dim file As String = NewFile(".txt")
        main.dlgSave.FileName = file
        Answering(Sub() main.SaveCurrentConfigurationToolStripMenuItem.PerformClick(), DialogResult.OK)
        Dim words As String() = IO.File.ReadAllText(file).Split(" "c)
        ' The file holds 19 space-separated words; words 3 to 8 are the six airflows, in the order
        ' of the G, Y1, Y2, W1, W2 and E boxes.
        Assert.Equal(19, words.Length)
        Assert.Equal(2, words(1) Mod 4)
        Assert.Equal(String.Join(" ", main.nudRequestedG.Text, main.nudRequestedY1.Text, main.nudRequestedY2.Text, main.nudRequestedW1.Text, main.nudRequestedW2.Text, main.nudRequestedE.Text), String.Join(" ", words, 3, 6))
        main.dlgSave.FileName = IO.Path.Combine(NewFile(""), "settings.txt")
        Assert.Equal("Save Configuration", Answering(Sub() main.SaveCurrentConfigurationToolStripMenuItem.PerformClick(), DialogResult.OK, DialogResult.OK)(1))
        ' Flips bit &H80 of the second word, so the loaded file's call bits differ from the saved
        ' ones.
        words(1) = words(1) Xor &H80
        Dim airflow As String() = {"580", "870", "1160", "870", "1160", "1160"}
        For i As Integer = 0 To 5
            words(3 + i) = airflow(i)
        Next
        IO.File.WriteAllText(file, String.Join(" ", words))
        main.dlgOpen.FileName = file
        Dim dialogs As List(Of String) = Answering(Sub() main.LoadSavedConfigurationToolStripMenuItem.PerformClick(), DialogResult.OK, DialogResult.OK)
        ' Only the open dialog appears, which means the differing bits bring no error message.
        Assert.Equal(1, dialogs.Count)
        Assert.True(BoardTook("airflow 580/870/1160/870/1160/1160,"))
        Assert.Equal("1160", main.nudRequestedY2.Text)
        Assert.Equal("580", main.nudRequestedG.Text)
    End Sub

    ''' <summary>J14: a file saved for another model is refused with the model-mismatch message, and nothing is loaded; a damaged file is named as such.</summary>
    <Fact>
    Public Sub LoadRefusesAnotherModel()
        Dim main As ECM_Configuration = Connected.Form()
        Dim file As String = NewFile(".txt")
        ' A hand-written 19-word file that the program must refuse as belonging to another model.
        IO.File.WriteAllText(file, "0 1 0 500 700 900 700 900 900 1800 1800 1800 1800 1800 1800 60 25 9 11")
        Dim before As String = BoardReport()
        Dim airCycle As String = String.Join("/", main.nudActualFreshAir.Text, main.nudFreshAir.Text, main.nudPeriod.Text, main.nudDuration.Text)
        main.dlgOpen.FileName = file
        Dim dialogs As List(Of String) = Answering(Sub() main.LoadSavedConfigurationToolStripMenuItem.PerformClick(), DialogResult.OK, DialogResult.OK)
        Assert.Equal("Model Number", dialogs(1))
        ' Gives any send time to happen before the board's report is compared with the snapshot.
        Pump(1)
        Assert.Equal(before, BoardReport())
        Assert.NotEqual("900", main.nudRequestedY2.Text)
        Assert.Equal(airCycle, String.Join("/", main.nudActualFreshAir.Text, main.nudFreshAir.Text, main.nudPeriod.Text, main.nudDuration.Text))
        ' The file is too short and not numeric, and the load reuses the dialog's file name from
        ' before.
        IO.File.WriteAllText(file, "0 x 0")
        Assert.Equal("Data File", Answering(Sub() main.LoadSavedConfigurationToolStripMenuItem.PerformClick(), DialogResult.OK, DialogResult.OK)(1))
    End Sub
End Class
