Public Class StartTests
    ''' <summary>J1: the main form loads with its menus and tabs, and no exception.</summary>
    <Fact>
    Public Sub MainFormLoads()
        Using form As New ECM_Configuration()
            form.Show()
            Application.DoEvents()
            Dim menus = form.MainMenuStrip.Items.Cast(Of ToolStripItem)().Select(Function(item) item.Text).ToArray()
            Assert.Equal(New String() {"File", "Options", "Diagnostics", "Help"}, menus)
            Dim tabs = form.Controls.Find("tabSwitches", True).Single().Parent
            Assert.Equal(New String() {"Main", "Air Cycle", "Switches"}, CType(tabs, TabControl).TabPages.Cast(Of TabPage)().Select(Function(page) page.Text).ToArray())
            form.Close()
        End Using
    End Sub

    ''' <summary>Issue 6: an emptied box stays empty until its Value is set; a text set is its value.</summary>
    <Fact>
    Public Sub EmptiedBoxStaysEmptyUntilValueIsSet()
        Using box As New BlankNumericUpDown() With {.Maximum = 2000, .Value = 500}
            box.Text = ""
            Assert.Equal("", box.Text)
            Assert.Equal(500D, box.Value)
            Assert.Equal("", box.Text)
            box.Value = 600
            Assert.Equal("600", box.Text)
            box.Text = ""
            box.Text = ""
            box.Text = "700"
            Assert.Equal(700D, box.Value)
        End Using
    End Sub
End Class
