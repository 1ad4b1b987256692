<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>One test a job, through Form1 as the program joins it.</summary>
Public Class JobTests

    <Fact>
    Public Sub StartMakesForm1TheMainForm()
        Dim shown As Form = Nothing
        ' Run blocks in its message loop until the main form closes, so the timer starts first;
        ' its tick records the open form and closes it, which lets Run return.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               shown = Application.OpenForms(0)
                               shown.Close()
                           End Sub
        t.Start()
        Call New FITSReader.My.MyApplication().Run(New String() {})
        Assert.IsType(Of FITSReader.Form1)(shown)
        Assert.Equal("Fits Exposure Counter", shown.Text)
    End Sub

    <Fact>
    Public Sub OpenSelectsFolderOrCancels()
        Dim folder = NewFolder()
        Using form = NewForm()
            ' A cancelled folder dialog must leave the Process button hidden; only an accepted
            ' folder shows it and reports the path in TextBox4.
            OpenFolder(form, folder, DialogResult.Cancel)
            Assert.False(form.ProcessButton.Visible)
            OpenFolder(form, folder)
            Assert.Equal("Selected " & folder, form.TextBox4.Text)
            Assert.True(form.ProcessButton.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ProcessFillsGrid()
        Dim folder = NewFolder()
        ' Only the lights carry OBJECT, TELESCOP and USER_2, and the text boxes later show these
        ' values.
        Dim scope = {Card("OBJECT", "'M 42'"), Card("TELESCOP", "'Newt 200'"), Card("USER_2", "'ST-8'")}
        For n = 1 To 3
            ' Lights and calibration frames sit in different subfolders, so the run has to search
            ' below the chosen folder.
            WriteFits(Path.Combine(folder, "lights", "l" & n & ".fit"), Frame("Light Frame", "Red", "-20", "300").Concat(scope).ToArray())
        Next
        WriteFits(Path.Combine(folder, "cal", "f.fit"), Frame("Flat Field", "Red", "-20", "2"))
        WriteFits(Path.Combine(folder, "cal", "d.fit"), Frame("Dark Frame", "Red", "-20", "300"))
        WriteFits(Path.Combine(folder, "cal", "b.fit"), Frame("Bias Frame", "Red", "-20", "0"))
        Using form = NewForm()
            Assert.Empty(Process(form, folder))
            Dim dashes = "|----------|----------|----------|"
            ' The last cell is total minutes: three 300 s lights give 900/60 = 15 and the dark
            ' gives 300/60 = 5. The flat shows no exposure or minutes because flat exposure time
            ' is ignored by default.
            Assert.Equal({Banner("Light"), "Light|Red|3|-20|1|300|15", "Grand Total|Red|3" & dashes & "15",
                          Banner("Flat"), "Flat|Red|1|-20|1||", "Grand Total|Red|1" & dashes,
                          Banner("Dark"), "Dark|Red|1|-20|1|300|5", "Grand Total|Red|1" & dashes & "5",
                          Banner("Bias"), "Bias|Red|1|-20|1|0|0", "Grand Total|Red|1" & dashes & "0"},
                         Rows(form))
            ' TextBox1 to TextBox3 hold OBJECT, USER_2 and TELESCOP, and after the run TextBox4
            ' holds only the folder path instead of "Selected ...".
            Assert.Equal({"M 42", "ST-8", "Newt 200", folder}, {form.TextBox1.Text, form.TextBox2.Text, form.TextBox3.Text, form.TextBox4.Text})
            For Each box In {form.LightsChkd, form.FlatsChkd, form.DarksChkd, form.BiasChkd}
                Assert.Equal(Color.LightGreen, box.BackColor)
            Next
            ' Every type that was found turns its box light green, and the button stays hidden
            ' until the next Open.
            Assert.False(form.ProcessButton.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsVersion()
        Using form = NewForm()
            Dim messages = Answering(AddressOf form.AboutToolStripMenuItem1.PerformClick)
            Assert.Contains("Version 1.6.3", Assert.Single(messages))
        End Using
    End Sub

End Class
