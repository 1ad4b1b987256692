''' <summary>The rules, branches and error paths that Process rests on, through Form1's own controls.</summary>
Public Class ProcessRuleTests

    ''' <summary>
    ''' Cells read type, filter, count, temperature, binning, exposure seconds and total minutes.
    ''' Files 2 and 4 match on every key and merge into one row, while files 5, 6 and 7 each differ
    ''' in exactly one key (binning, temperature, exposure) and stay separate.
    ''' </summary>
    <Fact>
    Public Sub RowsMergeOnlyWhenAllKeysMatchAndGroupByType()
        Dim folder = NewFolder()
        WriteFits(Path.Combine(folder, "1.fit"), Frame("Bias", "L", "-20", "0"))
        WriteFits(Path.Combine(folder, "2.fit"), Frame("Light", "L", "-20", "60"))
        WriteFits(Path.Combine(folder, "3.fit"), Frame("Dark", "L", "-20", "60"))
        WriteFits(Path.Combine(folder, "4.fit"), Frame("Light", "L", "-20", "60"))
        WriteFits(Path.Combine(folder, "5.fit"), Frame("Light", "L", "-20", "60", "2"))
        WriteFits(Path.Combine(folder, "6.fit"), Frame("Light", "L", "-15", "60"))
        WriteFits(Path.Combine(folder, "7.fit"), Frame("Light", "L", "-20", "120"))
        WriteFits(Path.Combine(folder, "8.fit"), Frame("Flat", "L", "-20", "1"))
        Using form = NewForm()
            ' With grand totals off, each type's section holds only its banner and rows, so the
            ' row positions below are fixed.
            form.GrandTotalsChkd.Checked = False
            Process(form, folder)
            Dim grid = Rows(form)
            Assert.Equal(Banner("Light"), grid(0))
            ' Rows within a type are compared sorted because the test does not fix their order.
            ' The types still come out Light, Flat, Dark, Bias, even though the first file is a
            ' bias.
            Assert.Equal({"Light|L|2|-20|1|60|2", "Light|L|1|-20|2|60|1", "Light|L|1|-15|1|60|1", "Light|L|1|-20|1|120|2"}.OrderBy(Function(r) r),
                         grid.Skip(1).Take(4).OrderBy(Function(r) r))
            Assert.Equal({Banner("Flat"), "Flat|L|1|-20|1||", Banner("Dark"), "Dark|L|1|-20|1|60|1", Banner("Bias"), "Bias|L|1|-20|1|0|0"},
                         grid.Skip(5))
        End Using
    End Sub

    <Fact>
    Public Sub IgnoreFlatExposureTimeMergesFlatsAndBlanksTheirTimes()
        Dim folder = NewFolder()
        ' These are two flats that differ only in exposure.
        WriteFits(Path.Combine(folder, "1.fit"), Frame("Flat", "R", "-20", "2"))
        WriteFits(Path.Combine(folder, "2.fit"), Frame("Flat", "R", "-20", "4"))
        Using form = NewForm()
            Process(form, folder)
            ' With the ignore box left checked, both flats fall into one row with a count of 2 and
            ' blank time cells. The total row then has no minutes.
            Assert.Contains("Flat|R|2|-20|1||", Rows(form))
            Assert.Contains("Grand Total|R|2|----------|----------|----------|", Rows(form))
            form.FlatIgnoreChkd.Checked = False
            Process(form, folder)
            ' Unchecked, the flats split by exposure, and the minutes are 2/60 and 4/60.
            Assert.Equal(Rows(form).Where(Function(r) r.StartsWith("Flat|")).OrderBy(Function(r) r),
                         {"Flat|R|1|-20|1|2|0.0333333333333333", "Flat|R|1|-20|1|4|0.0666666666666667"})
            ' The total adds to 6/60 = 0.1 minutes.
            Assert.Contains("Grand Total|R|2|----------|----------|----------|0.1", Rows(form))
        End Using
    End Sub

    <Fact>
    Public Sub ActualExposureTempKeepsThreePlacesElseWholeDegrees()
        Dim folder = NewFolder()
        WriteFits(Path.Combine(folder, "1.fit"), Frame("Dark", "R", "-10.2", "60"))
        WriteFits(Path.Combine(folder, "2.fit"), Frame("Dark", "R", "-9.8", "60"))
        WriteFits(Path.Combine(folder, "3.fit"), Frame("Dark", "R", "5.1234", "60"))
        Using form = NewForm()
            Process(form, folder)
            ' By default, temperatures become whole degrees: -10.2 and -9.8 both give -10 and
            ' merge into a count of 2 and 2 minutes.
            Assert.Equal({"Dark|R|1|-5|1|60|1", "Dark|R|2|-10|1|60|2"}, Rows(form).Where(Function(r) r.StartsWith("Dark|")).OrderBy(Function(r) r))
            ' CheckBox1 keeps the reading to three places, so the three darks stay apart and
            ' 5.1234 is cut to 5.123.
            form.CheckBox1.Checked = True
            Process(form, folder)
            Assert.Equal({"Dark|R|1|-10.2|1|60|1", "Dark|R|1|-5.123|1|60|1", "Dark|R|1|-9.8|1|60|1"},
                         Rows(form).Where(Function(r) r.StartsWith("Dark|")).OrderBy(Function(r) r))
        End Using
    End Sub

    <Fact>
    Public Sub GrandTotalFollowsEachFilterRun()
        Dim folder = NewFolder()
        WriteFits(Path.Combine(folder, "1.fit"), Frame("Light", "R", "-20", "60"))
        WriteFits(Path.Combine(folder, "2.fit"), Frame("Light", "R", "-20", "120"))
        WriteFits(Path.Combine(folder, "3.fit"), Frame("Light", "G", "-20", "60"))
        WriteFits(Path.Combine(folder, "4.fit"), Frame("Bias", "R", "-20", "0"))
        Using form = NewForm()
            ' Open rechecks all four types, so the boxes are cleared in the options callback,
            ' which runs after Open and before Process.
            Process(form, folder, Sub()
                                      form.FlatsChkd.Checked = False
                                      form.DarksChkd.Checked = False
                                  End Sub)
            Dim grid = Rows(form)
            Assert.Equal(2, grid.Where(Function(r) r.StartsWith("Light|R|")).Count())
            ' A total row follows each filter's run within a type: R lights give 60 + 120 = 180 s
            ' = 3 minutes, G gives 1.
            Assert.Equal("Grand Total|R|2|----------|----------|----------|3", grid(grid.FindLastIndex(Function(r) r.StartsWith("Light|R|")) + 1))
            Assert.Equal("Grand Total|G|1|----------|----------|----------|1", grid(grid.IndexOf("Light|G|1|-20|1|60|1") + 1))
            ' Bias keeps its own banner and total, with zero minutes.
            Assert.Equal({Banner("Bias"), "Bias|R|1|-20|1|0|0", "Grand Total|R|1|----------|----------|----------|0"}, grid.Skip(grid.Count - 3))
        End Using
    End Sub

    <Fact>
    Public Sub FrameTypeBoxesLeaveOutUncheckedAndMarkMissing()
        Dim folder = NewFolder()
        WriteFits(Path.Combine(folder, "1.fit"), Frame("Light", "R", "-20", "60"))
        WriteFits(Path.Combine(folder, "2.fit"), Frame("Dark", "R", "-20", "60"))
        Using form = NewForm()
            ' The dark file exists but its box is unchecked, so it must give no rows.
            Process(form, folder, Sub() form.DarksChkd.Checked = False)
            ' Types that are checked but have no files each get a "none were found" row, ahead of
            ' the banners.
            Assert.Equal({"Flat|Frames|selected|but|none|were|found", "Bias|Frames|selected|but|none|were|found", Banner("Light"),
                          "Light|R|1|-20|1|60|1", "Grand Total|R|1|----------|----------|----------|1"}, Rows(form))
            ' Found types show light green, checked but missing types show pale violet red, and
            ' unchecked types keep white smoke.
            Assert.Equal({Color.LightGreen, Color.PaleVioletRed, Color.WhiteSmoke, Color.PaleVioletRed},
                         {form.LightsChkd.BackColor, form.FlatsChkd.BackColor, form.DarksChkd.BackColor, form.BiasChkd.BackColor})
        End Using
    End Sub

    <Fact>
    Public Sub FileDetailShowsOnlyWhenChecked()
        Dim folder = NewFolder()
        WriteFits(Path.Combine(folder, "1.fit"), Frame("Light", "R", "-20", "60"))
        Using form = NewForm()
            Process(form, folder)
            Assert.False(form.ListBox1.Visible)
            ' ListBox1 shows file detail only while CheckBox3 is checked.
            form.CheckBox3.Checked = True
            Process(form, folder)
            Assert.True(form.ListBox1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub HeaderCardsAreRead()
        Dim folder = NewFolder()
        ' This file uses EXPOSURE instead of EXPTIME and has a binning of 0. Its OBJECT value
        ' carries a trailing comment after a slash.
        WriteFits(Path.Combine(folder, "1.fit"), Card("IMAGETYP", "'Light'"), Card("FILTER", "'R'"), Card("CCD-TEMP", "-20"),
                  Card("EXPOSURE", "60"), Card("XBINNING", "0"), Card("OBJECT", "'NGC 7000'         / the target"), Card("TELESCOP", "'Refractor'"))
        ' This file's image type is "Object" and it sits in a subfolder. It is the only one giving
        ' USER_2.
        WriteFits(Path.Combine(folder, "b", "2.fit"), Frame("Object", "R", "-20", "60").Concat({Card("OBJECT", "'M 1'"), Card("USER_2", "'ST-10'")}).ToArray())
        Using form = NewForm()
            Process(form, folder)
            ' A binning of 0 shows as "Undetermined", and the EXPOSURE value is still counted as
            ' 60 s = 1 minute.
            Assert.Equal({Banner("Light"), "Light|R|1|-20|Undetermined|60|1", "Grand Total|R|1|----------|----------|----------|1"},
                         Rows(form).Skip(3))
            ' The object is expected as NGC 7000 without its comment, and the USER_2 value comes
            ' from the second file.
            Assert.Equal({"NGC 7000", "ST-10", "Refractor"}, {form.TextBox1.Text, form.TextBox2.Text, form.TextBox3.Text})
        End Using
    End Sub

    <Fact>
    Public Sub SyncImageAndCompressedFilesAreSkipped()
        Dim folder = NewFolder()
        WriteFits(Path.Combine(folder, "1.fit"), Frame("Light", "R", "-20", "60"))
        WriteFits(Path.Combine(folder, "SyncImage", "2.fit"), Frame("Light", "R", "-20", "60"))
        ' This file has no FITS header, so it must be passed over without a message.
        System.IO.File.WriteAllText(Path.Combine(folder, "3.fit"), "compressed data")
        Using form = NewForm()
            ' The copy under SyncImage is left out, so only one light is counted.
            Assert.Empty(Process(form, folder))
            Assert.Contains("Light|R|1|-20|1|60|1", Rows(form))
        End Using
    End Sub

    <Fact>
    Public Sub FoldersWithoutValidHeadersShowMessages()
        Dim empty = NewFolder(), compressed = NewFolder(), noEnd = NewFolder()
        System.IO.File.WriteAllText(Path.Combine(compressed, "1.fit"), "compressed data")
        ' This header has cards but never reaches END.
        System.IO.File.WriteAllText(Path.Combine(noEnd, "1.fit"), Card("SIMPLE", "T") & Card("IMAGETYP", "'Light'"))
        Using form = NewForm()
            For Each folder In {empty, compressed}
                ' An empty folder and a folder with only headerless files each give a single "no
                ' valid records" message and an empty grid, and Process stays hidden.
                Assert.Contains("no valid records", Assert.Single(Process(form, folder)))
                Assert.Empty(Rows(form))
                Assert.False(form.ProcessButton.Visible)
            Next
            ' A header without END gives a different message.
            Assert.Contains("either empty or possibly compressed", Assert.Single(Process(form, noEnd)))
            Assert.False(form.ProcessButton.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub OpeningAgainClearsTheLastRun()
        Dim folder = NewFolder()
        WriteFits(Path.Combine(folder, "1.fit"), Frame("Light", "R", "-20", "60").Concat({Card("OBJECT", "'M 31'"), Card("USER_2", "'ST-8'"), Card("TELESCOP", "'Newt 200'")}).ToArray())
        Dim bare = NewFolder()
        WriteFits(Path.Combine(bare, "1.fit"), Frame("Dark", "R", "-10", "300"))
        Using form = NewForm()
            Process(form, folder, Sub() form.FlatsChkd.Checked = False)
            form.CheckBox3.Checked = True
            ' Opening again, even the same folder, must clear the grid, text boxes and file list.
            ' It also rechecks every type box and resets its colour.
            OpenFolder(form, folder)
            Assert.Empty(Rows(form))
            Assert.Equal({"", "", ""}, {form.TextBox1.Text, form.TextBox2.Text, form.TextBox3.Text})
            Assert.Equal(0, form.ListBox1.Items.Count)
            For Each box In {form.LightsChkd, form.FlatsChkd, form.DarksChkd, form.BiasChkd}
                Assert.True(box.Checked)
                Assert.Equal(Color.WhiteSmoke, box.BackColor)
            Next
            Process(form, bare)
            ' With no OBJECT, USER_2 or TELESCOP in any header, each box reads "Unable to
            ' determine" rather than keeping the previous run's values.
            Assert.Equal({"Unable to determine", "Unable to determine", "Unable to determine"}, {form.TextBox1.Text, form.TextBox2.Text, form.TextBox3.Text})
        End Using
    End Sub

End Class
