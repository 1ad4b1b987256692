''' <summary>
''' Reads the header of every .fit file under a chosen folder and fills a grid with frame counts and
''' exposure time for each filter and frame type. fitsOpenItem_Click resets the state and picks the
''' folder. ProcessButton_Click then reads each file's header, and LoadLightsArrayData parses it
''' into one LightsArray row. Rows with equal settings are merged into LightSumArray,
''' LoadFilterTypes orders them by frame type into FilSorted, and GrandTotals sums them per filter
''' and type. CheckSelected and Detected add the notice and banner rows. All data passes through
''' class-level arrays, counters and single-letter indices that several methods read as implicit
''' arguments, so the order of calls matters.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' FitsHeader holds the text LineInput returned for the current file. LoadLightsArrayData cuts
    ''' it into cards and sets it back to Nothing when it is done.
    ''' </summary>
    Dim FitsFileName, FitsHeader, FitsData, FitsEnd, FitsFilter, FitsFilterName, Camera, CameraFound, Telescope, TelescopeFound As String
    ''' <summary>
    ''' FitsTargetFound, like CameraFound and TelescopeFound, keeps the first non-empty value seen
    ''' across the whole run, not a value per file.
    ''' </summary>
    Dim Version, FitsTemp, FitsTarget, FitsTargetFound, FitsType, FitsTotalTime, FitsKeyTest, FirstRec As String
    Dim FitsCCDTemp, FitsExpose, FitsCCDBin, ProcFldrName, GetLights, GetFlats, GetDarks, GetBias, FoundIt As String
    Dim compare1 As String
    ''' <summary>
    ''' 1 when a file's first nine characters are not "SIMPLE  =". Such files move the progress bar
    ''' but are never parsed or counted in FileCount.
    ''' </summary>
    Dim Compressed As Integer
    ''' <summary>
    ''' FoundLights to FoundBias take three values: 0 means not found, 1 means found by
    ''' LoadFilterTypes, and 2 means already reported by CheckSelected or Detected.
    ''' </summary>
    Dim FoundLights, FoundFlats, FoundDarks, FoundBias, Skip10Counter As Integer
    Dim LightsFrame, FlatsFrame, DarksFrame, BiasFrame As String
    Public EmptyFolder As Boolean
    ''' <summary>
    ''' i, x, y, z and a are shared row indices. WriteSumArrayRec, WriteGrandTotSumRec,
    ''' WriteGrandTotalRec and WriteSortedArray read them as their row arguments, and
    ''' LoadLightsArrayData writes row x and then advances it. A caller must set them before each
    ''' call, and a loop in one method can be moved by another.
    ''' </summary>
    Public i, x, y, z, MatchFound, TotalRec, GTRecCnt, FSRecCnt, FlRecCnt, FitsIndex, FitsStep, GotCam As Integer
    ''' <summary>
    ''' GotImg, GotFil, GotTmp, GotExp and GotBin are reset for each file. GotCam, GotTel and GotTar
    ''' are reset only when a folder is opened, so once they are 1 they stay 1 for the rest of the
    ''' run.
    ''' </summary>
    Public GotTel, GotTar, PB1Counter, Loaded, GotImg, GotFil, GotTmp, GotExp As Integer
    Public FileCount, GotBin, a, b, TempCounter As Integer
    Public NumConverter, NumConverter1, PB1Step As Double
    Public FitsFileNames() As String
    ''' <summary>
    ''' One row per parsed header. Column 0 is the object, 1 the frame type, 2 the filter, 3 the CCD
    ''' temperature, 4 the exposure and 5 the binning, all kept as text.
    ''' </summary>
    Public LightsArray(,) As String
    Public FitsTotalExpTime(,) As String
    ''' <summary>
    ''' One row per filter and frame-type pair. Column 0 is the filter, 1 the frame type, 2 the
    ''' summed frame count and 3 the summed exposure.
    ''' </summary>
    Public GrandTotals(,) As String
    ''' <summary>
    ''' Distinct filter and frame-type pairs in the order lights, flats, darks, bias.
    ''' LoadFilterTypes uses this order to sort FilSorted.
    ''' </summary>
    Public FilLoaded(,) As String
    ''' <summary>
    ''' The LightSumArray rows of the checked frame types, regrouped so that rows with the same
    ''' filter and frame type sit next to each other, in FilLoaded order.
    ''' </summary>
    Public FilSorted(,) As String
    ''' <summary>
    ''' One row per distinct setting. Column 0 is the filter, 1 the frame type, 2 the frame count, 3
    ''' the temperature, 4 the binning, 5 the single-frame exposure and 6 the summed exposure.
    ''' </summary>
    Public LightSumArray(,) As String
    ''' <summary>
    ''' LARecCnt is the number of filled LightsArray rows (rows 0 to LARecCnt - 1).
    ''' </summary>
    Dim LARecCnt As Integer
    ''' <summary>
    ''' LSARecCnt is the index of the last LightSumArray row written, not a count; a single row
    ''' gives 0.
    ''' </summary>
    Dim LSARecCnt As Integer

    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        ' Shows the version in a message box.
        MsgBox("Filter Times Version 1.6.3 " & vbCrLf & _
               "Written by Sam Example  08/23/2008" & vbCrLf & _
               "Email filtertimes@mail.example with questions or errors")
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub

    Private Sub fitsFileMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fitsFileMenu.Click

    End Sub


    ''' <summary>
    ''' Opening a folder re-checks all four frame types and resets their colours. It also clears
    ''' GotCam, GotTel and GotTar and the target, camera and telescope found last time, so the next run
    ''' takes them again from the first file that has them, or shows "Unable to determine".
    ''' </summary>
    Private Sub fitsOpenItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fitsOpenItem.Click
        FilterDataGridView.Rows.Clear()
        FolderBrowserDialog1.Description = "Select Folder to Process"

        Skip10Counter = 10
        GotCam = 0
        GotTel = 0
        GotTar = 0
        FitsTargetFound = Nothing
        CameraFound = Nothing
        TelescopeFound = Nothing
        FilterDataGridView.Rows.Clear()
        With LightsChkd
            .BackColor = Color.WhiteSmoke
            .Checked = True
        End With
        With DarksChkd
            .BackColor = Color.WhiteSmoke
            .Checked = True
        End With
        With FlatsChkd
            .BackColor = Color.WhiteSmoke
            .Checked = True
        End With
        With BiasChkd
            .BackColor = Color.WhiteSmoke
            .Checked = True
        End With
        ' TextBox1 to TextBox3 show the target, camera and telescope, so they are blanked until
        ' the next run fills them.
        TextBox1.Text = Nothing
        TextBox2.Text = Nothing
        TextBox3.Text = Nothing

        ' The trace in ListBox1 starts empty for each folder and is shown again only after a run
        ' with CheckBox3 checked.
        ListBox1.Items.Clear()
        ListBox1.Visible = False
        ' On Cancel, ProcFldrName keeps the previously selected folder and the Process button is
        ' left as it was.
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ProcFldrName = FolderBrowserDialog1.SelectedPath
            TextBox4.Text = "Selected " & ProcFldrName
            ProcessButton.Visible = True
        Else
            Exit Sub
        End If

    End Sub

    Private Sub ProcessButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessButton.Click
        FileCount = 0
        TempCounter = 0
        ' A first pass over all subfolders only counts the .fit files. The count sizes LightsArray
        ' and sets the progress bar range before any file is read.
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(ProcFldrName, FileIO.SearchOption.SearchAllSubDirectories, "*.fit")
            TempCounter = TempCounter + 1  'This variable is used to set the boundaries for the PB1 processing.
        Next
        ' ReDim uses upper bounds, so this gives TempCounter + 1 rows of six columns: room for
        ' every file even though skipped files fill no row.
        ReDim LightsArray(TempCounter, 5)
        ' i is the file number only during the read loop below. After that it is reused as a row
        ' index.
        i = FreeFile()
        ' x is the LightsArray row that LoadLightsArrayData fills next. It rises only for parsed
        ' files, so the filled rows stay contiguous.
        x = 0

        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = TempCounter
        ProgressBar1.Step = 1
        PB1Step = 0
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True

        Try
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(ProcFldrName, FileIO.SearchOption.SearchAllSubDirectories, "*.fit")
                FitsFileName = foundFile

                ' FITS header cards contain no line breaks, so the single line LineInput returns
                ' holds the cards back to back up to the first line-break byte. That is the string
                ' LoadLightsArrayData slices.
                FileOpen(i, FitsFileName, OpenMode.Input)
                FitsHeader = LineInput(i)
                FileClose(i)
                ' The value is set before PB1Step is raised, so the bar shows the number of files
                ' finished before the current one.
                ProgressBar1.Value = PB1Step
                ' A FITS file starts with the SIMPLE card. Any other start marks the file as
                ' compressed, and a first line shorter than nine characters makes Substring throw
                ' into the Catch below.
                If FitsHeader.Substring(0, 9).Equals("SIMPLE  =") Then
                    Compressed = 0
                Else
                    Compressed = 1
                End If

                ' Files whose path contains "SyncImage" are skipped entirely. They neither move
                ' the progress bar nor add a row.
                If Not FitsFileName.Contains("SyncImage") Then
                    If Compressed = 0 Then
                        FileCount = FileCount + 1
                        ' LoadLightsArrayData relies on FitsHeader and x being set here and
                        ' advances x itself.
                        LoadLightsArrayData()
                        PB1LabelCounter()
                        PB1Step = PB1Step + 1
                    Else
                        PB1LabelCounter()
                        PB1Step = PB1Step + 1
                    End If
                End If
            Next
        Catch
            ' An empty or unreadable file throws in LineInput before its FileClose, so it is closed here.
            FileClose(i)
            'In the event that someone selects the Root directory which would throw an exception.
            'or In the event that someone selects the Root folder for processing.
            MsgBox("A folder selected for processing is either empty or possibly compressed. " & _
                   "Please exclude those folder(s) from the ones selected for processing and retry")
            ProcessButton.Visible = False
            ProgressBar1.Visible = False
            Exit Sub
        End Try

        'So we get here only when all records are loaded into the 
        'Lights Array and FileCount = total # records
        LARecCnt = FileCount
        ' Reached when every file was skipped, compressed or a "SyncImage" file. Without this
        ' exit, the ReDim below would get an upper bound of -1.
        If FileCount = 0 Then
            MsgBox("There are no valid records available for processing in the selected folder(s)." & vbCrLf & _
                   "Please check to make sure " & ProcFldrName & " is not empty or compressed")
            ProcessButton.Visible = False
            ProgressBar1.Visible = False
            Exit Sub
        End If

        'Now it's time to take the Lights Array and sum up the time entries for those items
        'that have the same telescope, camera, filter, exposure temp, exposure time, and binning

        ProgressBar1.Visible = False

        ' Each LightsArray row creates at most one summary row, so LARecCnt rows are always
        ' enough.
        ReDim LightSumArray(LARecCnt - 1, 6)
        LSARecCnt = 0
        MatchFound = 0
        Me.a = 0
        ' FirstRec tells "no row written yet" apart from "row 0 written", because LSARecCnt is 0
        ' in both cases.
        FirstRec = 0

        ' Merges rows with equal filter, frame type, temperature, binning and exposure. For
        ' example, two Red Light frames at -20, bin 1 and 300 s become one row with count 2 and
        ' total 600, and a third at 60 s starts row 1. The first pass compares against the
        ' still-empty row 0, which cannot match a filled filter.
        For i = 0 To LARecCnt - 1
            For Me.a = 0 To LSARecCnt
                ' With FlatIgnoreChkd checked, flat frames leave exposure out of the match. Flats
                ' of different lengths then share one row, and column 5 keeps the first flat's
                ' exposure.
                If FlatIgnoreChkd.Checked = True And LightsArray(Me.i, 1).ToUpper.Contains("FLAT") = True Then
                    If LARecCnt <> 0 Then  'this is used in the event that they selected no folders to process
                        If LightsArray(Me.i, 2) = LightSumArray(Me.a, 0) And _
                            LightsArray(Me.i, 3) = LightSumArray(Me.a, 3) And _
                            LightsArray(Me.i, 5) = LightSumArray(Me.a, 4) And _
                            (LightsArray(Me.i, 1) = LightSumArray(Me.a, 1)) Then
                            MatchFound = 1
                            'Add 1 to the # of exposures 
                            NumConverter = LightSumArray(Me.a, 2)
                            NumConverter = NumConverter + 1
                            LightSumArray(Me.a, 2) = NumConverter
                            'Add the total exposure time in this record to the
                            'total filter exposure time in the corresponding array cell
                            NumConverter = LightSumArray(Me.a, 6)
                            NumConverter1 = LightsArray(Me.i, 4)
                            NumConverter = NumConverter + NumConverter1
                            LightSumArray(Me.a, 6) = NumConverter
                            Exit For
                        End If
                    End If
                Else
                    If LightsArray(Me.i, 2) = LightSumArray(Me.a, 0) And _
                        LightsArray(Me.i, 3) = LightSumArray(Me.a, 3) And _
                        LightsArray(Me.i, 5) = LightSumArray(Me.a, 4) And _
                        LightsArray(Me.i, 4) = LightSumArray(Me.a, 5) And _
                        (LightsArray(Me.i, 1) = LightSumArray(Me.a, 1)) Then
                        MatchFound = 1
                        'Add 1 to the # of exposures 
                        NumConverter = LightSumArray(Me.a, 2)
                        NumConverter = NumConverter + 1
                        LightSumArray(Me.a, 2) = NumConverter
                        'Add the total exposure time in this record to the
                        'total filter exposure time in the corresponding array cell
                        NumConverter = LightSumArray(Me.a, 6)
                        NumConverter1 = LightsArray(Me.i, 4)
                        NumConverter = NumConverter + NumConverter1
                        LightSumArray(Me.a, 6) = NumConverter
                    End If
                End If
            Next
            ' No existing row matched, so this frame starts a new summary row at the next index,
            ' or at 0 for the very first one.
            If MatchFound <> 1 Then
                If LSARecCnt = 0 And FirstRec = 0 Then
                    WriteSumArrayRec()
                    FirstRec = 1
                Else
                    LSARecCnt = LSARecCnt + 1
                    WriteSumArrayRec()
                End If
            Else
                MatchFound = 0
            End If
        Next

        ' LoadFilterTypes fills FilLoaded and FilSorted and sets FlRecCnt and FSRecCnt, which the
        ' loops below depend on.
        LoadFilterTypes()
        ListBox1.Items.Add("The Total number of records loaded into the Filter Sorted array = " & FSRecCnt + 1 & _
                               "    (0 to " & FSRecCnt & ")")
        ' GrandTotals has one row per FilLoaded pair, because it is keyed on filter and frame type
        ' only.
        ReDim GrandTotals(FlRecCnt, 3)
        GTRecCnt = 0
        FirstRec = 0
        MatchFound = 0
        ' Sums frame count and exposure per filter and frame type across rows that differ in
        ' temperature, binning or exposure. It uses the same FirstRec pattern as the merge above.
        For Me.i = 0 To FSRecCnt
            For Me.x = 0 To GTRecCnt
                If FilSorted(Me.i, 0) = GrandTotals(Me.x, 0) And _
                   FilSorted(Me.i, 1) = GrandTotals(Me.x, 1) Then
                    MatchFound = 1
                    'Need to add up all of the time for filters that are loaded into the GrandTotals array 
                    '(Total time per filter in the FilSorted array and the corresponding filter total time in the GrandTotals array
                    NumConverter = FilSorted(Me.i, 2)
                    NumConverter1 = GrandTotals(Me.x, 2)
                    NumConverter = NumConverter + NumConverter1
                    GrandTotals(Me.x, 2) = NumConverter
                    NumConverter = FilSorted(Me.i, 6)
                    NumConverter1 = GrandTotals(Me.x, 3)
                    NumConverter = NumConverter + NumConverter1
                    GrandTotals(Me.x, 3) = NumConverter
                    Exit For
                End If
            Next
            If MatchFound <> 1 Then
                If GTRecCnt = 0 And FirstRec = 0 Then
                    WriteGrandTotSumRec()
                    FirstRec = 1
                Else
                    GTRecCnt = GTRecCnt + 1
                    WriteGrandTotSumRec()
                End If
            Else
                MatchFound = 0
            End If

        Next
        ListBox1.Items.Add("The Total number of records loaded into the Grand Totals array = " & GTRecCnt + 1 & _
                            "    (0 to " & GTRecCnt & ")")
        ' In VB a string compared with Nothing is also equal when it is empty, so an empty value
        ' also shows "Unable to determine".
        If FitsTargetFound = Nothing Then
            FitsTargetFound = "Unable to determine"
        End If
        TextBox1.Text = FitsTargetFound
        If CameraFound = Nothing Then
            CameraFound = "Unable to determine"
        End If
        TextBox2.Text = CameraFound
        If TelescopeFound = Nothing Then
            TelescopeFound = "Unable to determine"
        End If
        TextBox3.Text = TelescopeFound

        If ProcFldrName = Nothing Then
            ProcFldrName = "Unable to determine"
        End If
        TextBox4.Text = ProcFldrName
        ' Trace of the four found flags before CheckSelected and Detected change them to 2.
        ListBox1.Items.Add(CStr(FoundLights) & "  " & CStr(FoundFlats) & "  " & CStr(FoundDarks) & "  " & CStr(FoundBias))
        ' CheckSelected must run first. It sets each checked-but-missing type to 2, so Detected
        ' passes over it.
        CheckSelected()
        ' Prints the banner for the first type in FilSorted order, before its rows are written.
        Detected()
        ListBox1.Items.Add(CStr(FoundLights) & "  " & CStr(FoundFlats) & "  " & CStr(FoundDarks) & "  " & CStr(FoundBias))
        Try
            ' FSRecCnt is -1 when nothing was loaded, so this loop then adds no rows.
            For i = 0 To FSRecCnt
                FitsTotalTime = FilSorted(i, 6)
                ' FitsTotalTime is a string, so the division converts it to a number and back. 600
                ' becomes "10" and 90 becomes "1.5", which are minutes when the header exposures
                ' are seconds.
                FitsTotalTime = FitsTotalTime / 60

                ' With FlatIgnoreChkd checked, the total for flat rows is left blank, matching the
                ' exposure cell that WriteSortedArray blanks.
                If FlatIgnoreChkd.Checked = True And FilSorted(Me.i, 1).ToUpper.Contains("FLAT") = True Then
                    FitsTotalTime = ""
                End If
                ' The grid columns are frame type, filter, count, temperature, binning, exposure
                ' and total minutes.
                FilterDataGridView.Rows.Add(FilSorted(Me.i, 1), FilSorted(Me.i, 0), FilSorted(Me.i, 2), _
                                           FilSorted(Me.i, 3), FilSorted(Me.i, 4), FilSorted(Me.i, 5), FitsTotalTime)
                ' Rows with the same filter and frame type are adjacent in FilSorted. The grand
                ' total for a run is written after its last row, meaning when the next row differs
                ' or the array ends.
                If GrandTotalsChkd.Checked = True Then
                    If Me.i = FSRecCnt Then
                        'It's only possible to hit this step if the only items in the array is
                        'lights. Else if all images are in the array when the array ends then
                        'the else clause will take over and print the GrandTotalRec for
                        'the last  element in the array which will be bias. Makes no difference
                        'if they are select or not
                        For x = 0 To GTRecCnt
                            If FilSorted(Me.i, 0) = GrandTotals(Me.x, 0) And FilSorted(Me.i, 1) = GrandTotals(Me.x, 1) Then
                                WriteGrandTotalRec()
                                Exit For
                            End If
                        Next
                    Else  'We are not at the end of the array so check all cases
                        For x = 0 To GTRecCnt
                            If FilSorted(Me.i, 0) = GrandTotals(Me.x, 0) And FilSorted(Me.i, 1) = GrandTotals(Me.x, 1) Then
                                ' i + 1 exists here because this branch runs only while i <
                                ' FSRecCnt.
                                If FilSorted(Me.i, 0) = FilSorted(Me.i + 1, 0) And _
                                FilSorted(Me.i, 1) = FilSorted(Me.i + 1, 1) Then
                                    'The next record has the same filter and frame type, so its grand total comes later
                                Else
                                    WriteGrandTotalRec()
                                    ' After a grand total, a change of frame type in the next row
                                    ' triggers the banner for the next reported type.
                                    If FilSorted(Me.i, 1) <> FilSorted(Me.i + 1, 1) Then
                                        Detected()
                                    End If
                                End If
                                Exit For
                            End If
                        Next
                    End If
                End If
                ' Without grand totals, the banner for the next type is printed at the same
                ' boundary, between the last row of one frame type and the first of the next.
                If i <> FSRecCnt Then
                    If GrandTotalsChkd.Checked = False And _
                       (FilSorted(Me.i, 1) <> FilSorted(Me.i + 1, 1)) Then
                        Detected()
                    End If
                End If
            Next
        Catch
            MsgBox("The Selected Folder is either empty or contains no Fits Files." & _
                   vbNewLine & "Please select a different folder to process.")
        End Try
        ListBox1.Items.Add(CStr(FoundLights) & "  " & CStr(FoundFlats) & "  " & CStr(FoundDarks) & "  " & CStr(FoundBias))
        If CheckBox3.Checked = True Then
            ListBox1.Visible = True
        End If

        ' A new run needs the folder to be chosen again through the Open item, which shows the
        ' button once more.
        ProcessButton.Visible = False

    End Sub
    ''' <summary>
    ''' Writes the grand total row for the pair in GrandTotals row x. The caller must set x to the
    ''' matching row and i to the FilSorted row that selects the flat blanking.
    ''' </summary>
    Public Sub WriteGrandTotalRec()

        FitsTotalTime = GrandTotals(Me.x, 3)
        FitsTotalTime = FitsTotalTime / 60

        If FlatIgnoreChkd.Checked = True And FilSorted(Me.i, 1).ToUpper.Contains("FLAT") = True Then
            FitsTotalTime = ""
        End If
        FilterDataGridView.Rows.Add("Grand Total", GrandTotals(Me.x, 0), GrandTotals(Me.x, 2), _
                                    "----------", "----------", "----------", FitsTotalTime)

    End Sub
    ''' <summary>
    ''' Starts a summary row at index LSARecCnt from LightsArray row i. Count is 1, and the frame's
    ''' exposure goes into both the single-exposure column and the total.
    ''' </summary>
    Public Sub WriteSumArrayRec()
        LightSumArray(LSARecCnt, 0) = LightsArray(Me.i, 2)
        LightSumArray(LSARecCnt, 1) = LightsArray(Me.i, 1)
        LightSumArray(LSARecCnt, 2) = 1
        LightSumArray(LSARecCnt, 3) = LightsArray(Me.i, 3)
        LightSumArray(LSARecCnt, 4) = LightsArray(Me.i, 5)
        LightSumArray(LSARecCnt, 5) = LightsArray(Me.i, 4)
        LightSumArray(LSARecCnt, 6) = LightsArray(Me.i, 4)
        MatchFound = 0
    End Sub
    ''' <summary>
    ''' Starts GrandTotals row GTRecCnt from FilSorted row i, taking its filter, frame type, count
    ''' and summed exposure.
    ''' </summary>
    Public Sub WriteGrandTotSumRec()
        GrandTotals(GTRecCnt, 0) = FilSorted(i, 0)
        GrandTotals(GTRecCnt, 1) = FilSorted(i, 1)
        GrandTotals(GTRecCnt, 2) = FilSorted(i, 2)
        GrandTotals(GTRecCnt, 3) = FilSorted(Me.i, 6)
        ListBox1.Items.Add(GrandTotals(Me.GTRecCnt, 0) & "  " & GrandTotals(Me.GTRecCnt, 1) & "  " & GrandTotals(Me.GTRecCnt, 2) & "  " & GrandTotals(Me.GTRecCnt, 3))
        MatchFound = 0
    End Sub
    ''' <summary>
    ''' Parses FitsHeader into LightsArray row x, one 80-character card at a time. Object, frame
    ''' type, filter, camera and telescope take the first non-empty match. Temperature, exposure and
    ''' binning take the last matching card.
    ''' </summary>
    Public Sub LoadLightsArrayData()
        FitsIndex = 0
        FitsStep = 80
        FitsEnd = Nothing
        FitsKeyTest = Nothing

        FitsTarget = Nothing
        FitsType = Nothing
        FitsFilterName = Nothing
        FitsCCDTemp = Nothing
        FitsExpose = Nothing
        FitsCCDBin = Nothing
        Camera = Nothing

        GotImg = 0
        GotFil = 0
        GotTmp = 0
        GotExp = 0
        GotBin = 0

        ' Runs until a card whose key is END. A header string that ends before such a card makes
        ' Substring throw, and the Catch in ProcessButton_Click handles it.
        While FitsKeyTest <> "END"
            FitsData = FitsHeader.Substring(FitsIndex, FitsStep)


            ' The key is the first eight characters with trailing spaces removed, so a key like
            ' "OBJECT  " compares as "OBJECT".
            FitsKeyTest = FitsData.Substring(0, 8)
            FitsKeyTest = FitsKeyTest.TrimEnd
            ' GotTar is not reset per file, so after the first file with an object value, later
            ' files leave column 0 empty.
            If GotTar <> 1 Then
                If (FitsKeyTest.ToUpper.Contains("OBJECT")) Then
                    ' The value is read from characters 11 to 29, which skips the opening quote at
                    ' index 10. For example, "FILTER  = 'Red     '" gives "Red     '", and the
                    ' trims then strip the quote and the spaces, leaving "Red".
                    FitsTarget = FitsData.Substring(11, 19)
                    FitsTarget = FitsTarget.Trim
                    FitsTarget = FitsTarget.TrimEnd("/")
                    FitsTarget = FitsTarget.TrimEnd
                    FitsTarget = FitsTarget.TrimEnd("'")
                    FitsTarget = FitsTarget.TrimEnd
                    LightsArray(Me.x, 0) = FitsTarget
                    If FitsTarget <> Nothing Then
                        GotTar = 1
                        FitsTargetFound = FitsTarget
                    End If
                End If
            End If

            If GotImg <> 1 Then
                ' The checks run in the order LIGHT, FLAT, DARK, BIAS, so a value containing two
                ' words keeps the later one.
                If FitsKeyTest = "IMAGETYP" Then
                    If FitsData.Substring(11, 19).ToUpper().Contains("LIGHT") Then
                        FitsType = "Light"
                    End If
                    If FitsData.Substring(11, 19).ToUpper().Contains("FLAT") Then
                        FitsType = "Flat"
                    End If
                    If FitsData.Substring(11, 19).ToUpper().Contains("DARK") Then
                        FitsType = "Dark"
                    End If
                    If FitsData.Substring(11, 19).ToUpper().Contains("BIAS") Then
                        FitsType = "Bias"
                    End If
                    ' A value with none of the four words leaves FitsType empty. GotImg stays 0,
                    ' and the row becomes "BLANK" after the loop.
                    If FitsType <> Nothing Then
                        GotImg = 1
                    End If
                    LightsArray(Me.x, 1) = FitsType
                End If
            End If

            If GotFil <> 1 Then
                ' Any key containing FILTER qualifies, and the first one with a non-empty value
                ' wins.
                If FitsKeyTest.ToUpper.Contains("FILTER") = True Then
                    FitsFilterName = FitsData.Substring(11, 19)
                    FitsFilterName = FitsFilterName.Trim
                    FitsFilterName = FitsFilterName.TrimEnd("/")
                    FitsFilterName = FitsFilterName.TrimEnd
                    FitsFilterName = FitsFilterName.TrimEnd("'")
                    FitsFilterName = FitsFilterName.TrimEnd

                    If FitsFilterName <> Nothing Then
                        GotFil = 1
                    End If
                    LightsArray(Me.x, 2) = FitsFilterName
                End If
            End If

            If (FitsKeyTest.ToUpper.Contains("CCD-TEMP")) Then
                FitsCCDTemp = FitsData.Substring(11, 19)
                FitsCCDTemp = FitsCCDTemp.Trim
                FitsCCDTemp = FitsCCDTemp.TrimEnd("/")
                FitsCCDTemp = FitsCCDTemp.TrimEnd
                FitsCCDTemp = FitsCCDTemp.TrimEnd("'")
                FitsCCDTemp = FitsCCDTemp.TrimEnd
                NumConverter = FitsCCDTemp
                ' A positive reading is stored as negative, so 5.2 becomes -5.2 before rounding.
                If NumConverter > 0 Then NumConverter = NumConverter * -1
                ' With CheckBox1 checked the temperature keeps three decimals. Otherwise -19.87
                ' becomes -20, so frames at slightly different readings merge into one summary
                ' row.
                If CheckBox1.Checked = True Then
                    NumConverter = (Math.Round(NumConverter, 3))
                Else
                    NumConverter = (Math.Round(NumConverter, 0))
                End If
                LightsArray(Me.x, 3) = NumConverter
            End If

            If (FitsKeyTest.ToUpper.Contains("EXPTIME")) Or (FitsKeyTest.ToUpper.Contains("EXPOSURE")) Then
                FitsExpose = FitsData.Substring(11, 19)
                FitsExpose = FitsExpose.Trim
                FitsExpose = FitsExpose.TrimEnd("/")
                FitsExpose = FitsExpose.TrimEnd
                FitsExpose = FitsExpose.TrimEnd("'")
                FitsExpose = FitsExpose.TrimEnd
                ' Converting to Double and back normalises the text, so "300.000" is stored as
                ' "300" and matches other 300 s frames.
                NumConverter = FitsExpose
                LightsArray(Me.x, 4) = NumConverter
            End If

            If FitsKeyTest.ToUpper.Contains("XBINNING") Then
                FitsCCDBin = FitsData.Substring(11, 19)
                FitsCCDBin = FitsCCDBin.Trim
                FitsCCDBin = FitsCCDBin.TrimEnd("/")
                FitsCCDBin = FitsCCDBin.TrimEnd
                FitsCCDBin = FitsCCDBin.TrimEnd("'")
                FitsCCDBin = FitsCCDBin.TrimEnd
                NumConverter = FitsCCDBin
                ' A binning value that converts to 0 is stored as "Undetermined", not "0".
                If NumConverter = 0 Then FitsCCDBin = "Undetermined"
                LightsArray(Me.x, 5) = FitsCCDBin
            End If

            ' The camera name is taken from the first card whose key contains USER_2 and has a
            ' non-empty value.
            If GotCam <> 1 Then
                If (FitsKeyTest.ToUpper.Contains("USER_2")) Then
                    Camera = FitsData.Substring(11, 19)
                    Camera = Camera.Trim
                    Camera = Camera.TrimEnd("/")
                    Camera = Camera.TrimEnd
                    Camera = Camera.TrimEnd("'")
                    Camera = Camera.TrimEnd
                    If Camera <> Nothing Then
                        GotCam = 1
                        CameraFound = Camera
                    End If
                End If
            End If

            If GotTel <> 1 Then
                If (FitsKeyTest.ToUpper.Contains("TELESCOP")) Then
                    Telescope = FitsData.Substring(11, 19)
                    Telescope = Telescope.Trim
                    Telescope = Telescope.TrimEnd("/")
                    Telescope = Telescope.TrimEnd
                    Telescope = Telescope.TrimEnd("'")
                    Telescope = Telescope.TrimEnd
                    If Telescope <> Nothing Then
                        GotTel = 1
                        TelescopeFound = Telescope
                    End If
                End If
            End If
            ' Moves to the next 80-character card.
            FitsIndex = FitsIndex + FitsStep
        End While
        ' FitsHeader is cleared so that no text from this file remains once the next file is read.
        FitsHeader = Nothing

        'Proper sequencing will not surface here since we already have correctly populated 
        'array data from above. This is done for appropriate cells missing data.
        If GotImg = 0 Then LightsArray(Me.x, 1) = "BLANK"
        If GotFil = 0 Then LightsArray(Me.x, 2) = "BLANK"

        ' Advances to the row the next parsed file will fill. ProcessButton_Click uses FileCount,
        ' not x, as the row count.
        x = x + 1

        ListBox1.Items.Add(FitsFileName + "  " + FitsType + "  " + FitsFilterName + "  " + FitsCCDBin + "  " + FitsCCDTemp)
    End Sub
    ''' <summary>
    ''' Builds FilLoaded and FilSorted through four blocks that work alike, for lights, flats, darks
    ''' and bias. Each checked type adds its distinct filters to FilLoaded. FilSorted then receives
    ''' every LightSumArray row of each pair in that order.
    ''' </summary>
    Public Sub LoadFilterTypes()
        'Lights, Flats, Darks, and Bias frames are the only names it will search for
        'Other filter types like WB without a frame (flat, light, dark, bias) are considered 
        'light frames.

        ReDim FilSorted(LSARecCnt, 6)
        ' Rows 0 to 32, so at most 33 distinct filter and frame-type pairs fit.
        ReDim FilLoaded(32, 1)

        Loaded = 0
        y = 0
        a = 0
        FoundIt = 0
        FoundLights = 0
        ' Frame types are matched by the word they contain, compared in upper case.
        If LightsChkd.Checked = True Then
            For Me.a = 0 To LSARecCnt
                If LightSumArray(Me.a, 1).ToUpper.Contains("LIGHT") = True Then
                    FoundIt = 1
                    FoundLights = 1
                    Exit For
                End If
            Next
            ' The first light pair found goes into row 0. The scan below finds it already present
            ' and skips it.
            If FoundIt = 1 Then
                FilLoaded(y, 0) = LightSumArray(Me.a, 0)
                FilLoaded(y, 1) = LightSumArray(Me.a, 1)
                FoundIt = 0
                Loaded = 1
                ListBox1.Items.Add(FilLoaded(y, 0) & "   " & FilLoaded(y, 1) & "   " & "Light Frame Type was selected and found")
            Else
                ListBox1.Items.Add("Light Frames were selected, but none were found")
            End If
            ' Adds each light filter not yet in FilLoaded. Only entries whose own frame type is a
            ' light count as a match, so a Red flat does not hide a Red light.
            For Me.i = 0 To LSARecCnt
                MatchFound = 0
                If LightSumArray(Me.i, 1).ToUpper.Contains("LIGHT") = True Then
                    For Me.x = 0 To Me.y
                        If LightSumArray(Me.i, 0) = FilLoaded(Me.x, 0) Then
                            If FilLoaded(Me.x, 1).ToUpper.Contains("LIGHT") = True Then
                                MatchFound = 1
                                Exit For
                            Else
                            End If
                        End If
                    Next
                End If
                If MatchFound <> 1 Then
                    If LightSumArray(Me.i, 1).ToUpper.Contains("LIGHT") = True Then
                        y = y + 1
                        FilLoaded(y, 0) = LightSumArray(Me.i, 0)
                        FilLoaded(y, 1) = LightSumArray(Me.i, 1)
                        ListBox1.Items.Add(FilLoaded(y, 0) & "   " & FilLoaded(y, 1))
                    End If
                End If
            Next
        End If

        a = 0
        FoundIt = 0
        FoundFlats = 0
        If FlatsChkd.Checked = True Then
            For Me.a = 0 To LSARecCnt
                If LightSumArray(Me.a, 1).ToUpper.Contains("FLAT") = True Then
                    FoundIt = 1
                    FoundFlats = 1
                    Exit For
                End If
            Next
            If FoundIt = 1 Then
                ' y advances only when an earlier block already loaded a pair. If no lights were
                ' loaded, the first flat pair takes row 0.
                If Loaded = 1 Then
                    y = y + 1
                End If
                FilLoaded(y, 0) = LightSumArray(Me.a, 0)
                FilLoaded(y, 1) = LightSumArray(Me.a, 1)
                Loaded = 1
                FoundIt = 0
                ListBox1.Items.Add(FilLoaded(y, 0) & "   " & FilLoaded(y, 1) & "   " & "Flat Frame Type was selected and found")
            Else
                ListBox1.Items.Add("Flat Frames were selected, but none were found")
            End If
            For Me.i = 0 To LSARecCnt
                MatchFound = 0
                If LightSumArray(Me.i, 1).ToUpper.Contains("FLAT") = True Then
                    For Me.x = 0 To Me.y
                        If LightSumArray(Me.i, 0) = FilLoaded(Me.x, 0) Then
                            If FilLoaded(Me.x, 1).ToUpper.Contains("FLAT") = True Then
                                MatchFound = 1
                                Exit For
                            Else
                            End If
                        End If
                    Next
                End If
                If MatchFound <> 1 Then
                    If LightSumArray(Me.i, 1).ToUpper.Contains("FLAT") = True Then
                        y = y + 1
                        FilLoaded(y, 0) = LightSumArray(Me.i, 0)
                        FilLoaded(y, 1) = LightSumArray(Me.i, 1)
                        ListBox1.Items.Add(FilLoaded(y, 0) & "   " & FilLoaded(y, 1))
                    End If
                End If
            Next
        End If

        a = 0
        FoundIt = 0
        FoundDarks = 0
        ' The dark block works like the flat block.
        If DarksChkd.Checked = True Then
            For Me.a = 0 To LSARecCnt
                If LightSumArray(Me.a, 1).ToUpper.Contains("DARK") = True Then
                    FoundIt = 1
                    FoundDarks = 1
                    Exit For
                End If
            Next
            If FoundIt = 1 Then
                If Loaded = 1 Then
                    y = y + 1
                End If
                FilLoaded(y, 0) = LightSumArray(Me.a, 0)
                FilLoaded(y, 1) = LightSumArray(Me.a, 1)
                Loaded = 1
                FoundIt = 0
                ListBox1.Items.Add(FilLoaded(y, 0) & "   " & FilLoaded(y, 1) & "   " & "Dark Frame Type was selected and found")
            Else
                ListBox1.Items.Add("Dark Frames were selected, but none were found")
            End If
            For Me.i = 0 To LSARecCnt
                MatchFound = 0
                If LightSumArray(Me.i, 1).ToUpper.Contains("DARK") = True Then
                    For Me.x = 0 To Me.y
                        If LightSumArray(Me.i, 0) = FilLoaded(Me.x, 0) Then
                            If FilLoaded(Me.x, 1).ToUpper.Contains("DARK") = True Then
                                MatchFound = 1
                                Exit For
                            Else
                            End If
                        End If
                    Next
                End If
                If MatchFound <> 1 Then
                    If LightSumArray(Me.i, 1).ToUpper.Contains("DARK") = True Then
                        y = y + 1
                        FilLoaded(y, 0) = LightSumArray(Me.i, 0)
                        FilLoaded(y, 1) = LightSumArray(Me.i, 1)
                        ListBox1.Items.Add(FilLoaded(y, 0) & "   " & FilLoaded(y, 1))
                    End If
                End If
            Next
        End If

        a = 0
        FoundIt = 0
        FoundBias = 0
        ' The bias block works like the flat block.
        If BiasChkd.Checked = True Then
            For Me.a = 0 To LSARecCnt
                If LightSumArray(Me.a, 1).ToUpper.Contains("BIAS") = True Then
                    FoundIt = 1
                    FoundBias = 1
                    Exit For
                End If
            Next
            If FoundIt = 1 Then
                If Loaded = 1 Then
                    y = y + 1
                End If
                FilLoaded(y, 0) = LightSumArray(Me.a, 0)
                FilLoaded(y, 1) = LightSumArray(Me.a, 1)
                Loaded = 1
                FoundIt = 0
                ListBox1.Items.Add(FilLoaded(y, 0) & "   " & FilLoaded(y, 1) & "   " & "Bias Frame Type was selected and found")
            Else
                ListBox1.Items.Add("Bias Frames were selected, but none were found")
            End If
            For Me.i = 0 To LSARecCnt
                MatchFound = 0
                If LightSumArray(Me.i, 1).ToUpper.Contains("BIAS") = True Then
                    For Me.x = 0 To Me.y
                        If LightSumArray(Me.i, 0) = FilLoaded(Me.x, 0) Then
                            If FilLoaded(Me.x, 1).ToUpper.Contains("BIAS") = True Then
                                MatchFound = 1
                                Exit For
                            Else
                            End If
                        End If
                    Next
                End If
                If MatchFound <> 1 Then
                    If LightSumArray(Me.i, 1).ToUpper.Contains("BIAS") = True Then
                        y = y + 1
                        FilLoaded(y, 0) = LightSumArray(Me.i, 0)
                        FilLoaded(y, 1) = LightSumArray(Me.i, 1)
                        ListBox1.Items.Add(FilLoaded(y, 0) & "   " & FilLoaded(y, 1))
                    End If
                End If
            Next
        End If
        ' FlRecCnt is the index of the last FilLoaded row, so GrandTotals gets FlRecCnt + 1 rows.
        FlRecCnt = y
        ListBox1.Items.Add("The Total number of records loaded into the FilLoaded array = " & y + 1 & _
                               "    (0 to " & CStr(y) & ")")
        a = 0
        z = 0
        FirstRec = 0
        ' The outer loop follows FilLoaded order and the inner loop copies every matching summary
        ' row. As a result FilSorted lists all Red lights, then all Green lights, and so on by
        ' type.
        For Me.z = 0 To FlRecCnt
            For Me.i = 0 To LSARecCnt
                If FilLoaded(Me.z, 0) = LightSumArray(Me.i, 0) And _
                    FilLoaded(Me.z, 1) = LightSumArray(Me.i, 1) Then
                    ' Row 0 is written without advancing a. Every later match first raises a, so
                    ' that a ends as the index of the last row.
                    If z = 0 And FirstRec = 0 Then
                        WriteSortedArray()
                        FirstRec = 1
                    Else
                        Me.a = Me.a + 1
                        WriteSortedArray()
                    End If
                End If
            Next
        Next
        ' FSRecCnt, like LSARecCnt, is the last index, not a count.
        FSRecCnt = Me.a
        ' With no checked type found, FilSorted holds no row, so -1 keeps the loops over it from
        ' reading an empty row 0.
        If Loaded = 0 Then FSRecCnt = -1
    End Sub
    ''' <summary>
    ''' Copies all seven columns of LightSumArray row i into FilSorted row a. It uses x as the
    ''' column counter, so x is left at 7 on return.
    ''' </summary>
    Public Sub WriteSortedArray()
        x = 0
        Do
            FilSorted(a, x) = LightSumArray(i, x)
            x = x + 1
        Loop While x <= 6
        ' For flats under FlatIgnoreChkd, the single-exposure cell is blanked because the merged
        ' row can mix exposures.
        If FlatIgnoreChkd.Checked = True And FilSorted(Me.a, 1).ToUpper.Contains("FLAT") = True Then
            FilSorted(a, 5) = ""
        End If
        ListBox1.Items.Add(FilSorted(Me.a, 0) + "   " + FilSorted(Me.a, 1) + "   " + _
                                                FilSorted(Me.a, 2) + "   " + FilSorted(Me.a, 3) + _
                                                "   " + FilSorted(Me.a, 4) + "   " + FilSorted(Me.a, 5) + _
                                                "   " + FilSorted(Me.a, 6))
    End Sub
    ''' <summary>
    ''' Each checked type still at 0 gets a notice row and a pink box, and its flag is set to 2.
    ''' That way Detected never prints a banner for it.
    ''' </summary>
    Public Sub CheckSelected()
        If LightsChkd.Checked = True And FoundLights = 0 Then
            FilterDataGridView.Rows.Add("Light", "Frames", "selected", "but", "none", "were", "found")
            LightsChkd.BackColor = Color.PaleVioletRed
            FoundLights = 2
        End If
        If FlatsChkd.Checked = True And FoundFlats = 0 Then
            FilterDataGridView.Rows.Add("Flat", "Frames", "selected", "but", "none", "were", "found")
            FlatsChkd.BackColor = Color.PaleVioletRed
            FoundFlats = 2
        End If
        If DarksChkd.Checked = True And FoundDarks = 0 Then
            FilterDataGridView.Rows.Add("Dark", "Frames", "selected", "but", "none", "were", "found")
            DarksChkd.BackColor = Color.PaleVioletRed
            FoundDarks = 2
        End If
        If BiasChkd.Checked = True And FoundBias = 0 Then
            FilterDataGridView.Rows.Add("Bias", "Frames", "selected", "but", "none", "were", "found")
            BiasChkd.BackColor = Color.PaleVioletRed
            FoundBias = 2
        End If
    End Sub
    ''' <summary>
    ''' Each call handles only the first checked type, in the order lights, flats, darks, bias,
    ''' whose flag is not 2. A flag of 1 prints the banner and colours the box green. In every case
    ''' the flag becomes 2, so the next call moves on to the next type.
    ''' </summary>
    Public Sub Detected()
        If FoundLights <> 2 And LightsChkd.Checked = True Then
            If FoundLights = 1 Then
                FilterDataGridView.Rows.Add("**********", "**********", "**********", "Light Frames", "**********", "**********", "**********")
                LightsChkd.BackColor = Color.LightGreen
            End If
            FoundLights = 2
            Exit Sub
        End If

        If FoundFlats <> 2 And FlatsChkd.Checked = True Then
            If FoundFlats = 1 Then
                FilterDataGridView.Rows.Add("**********", "**********", "**********", "Flat Frames", "**********", "**********", "**********")
                FlatsChkd.BackColor = Color.LightGreen
            End If
            FoundFlats = 2
            Exit Sub
        End If

        If FoundDarks <> 2 And DarksChkd.Checked = True Then
            If FoundDarks = 1 Then
                FilterDataGridView.Rows.Add("**********", "**********", "**********", "Dark Frames", "**********", "**********", "**********")
                DarksChkd.BackColor = Color.LightGreen
            End If
            FoundDarks = 2
            Exit Sub
        End If

        If FoundBias <> 2 And BiasChkd.Checked = True Then
            If FoundBias = 1 Then
                FilterDataGridView.Rows.Add("**********", "**********", "**********", "Bias Frames", "**********", "**********", "**********")
                BiasChkd.BackColor = Color.LightGreen
            End If
            FoundBias = 2
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' A busy counting loop used as a pause after each file: 2,000,000 passes when more than 200
    ''' files were counted, otherwise 10,000,000.
    ''' </summary>
    Public Sub PB1LabelCounter()
        If TempCounter > 200 Then
            Skip10Counter = 0
            Do
                Skip10Counter = Skip10Counter + 1
            Loop While Skip10Counter <= 2000000
        Else
            Skip10Counter = 0
            Do
                Skip10Counter = Skip10Counter + 1
            Loop While Skip10Counter <= 10000000
        End If
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub FolderBrowserDialog1_HelpRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FolderBrowserDialog1.HelpRequest

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    ''' <summary>
    ''' End stops the application at once, without raising the form's closing events.
    ''' </summary>
    Private Sub fitsExitPgm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fitsExitPgm.Click
        End
    End Sub

    Private Sub GrandTotalsChkd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrandTotalsChkd.CheckedChanged

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub OpenFileDialog1_FileOk_1(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

    End Sub

    Private Sub FilterDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FilterDataGridView.CellContentClick

    End Sub

    Private Sub ProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBar1.Click

    End Sub

    Private Sub LightsChkd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LightsChkd.CheckedChanged

    End Sub

    Private Sub FlatsChkd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlatsChkd.CheckedChanged

    End Sub

    Private Sub DarksChkd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DarksChkd.CheckedChanged

    End Sub

    Private Sub BiasChkd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BiasChkd.CheckedChanged

    End Sub

    Private Sub FlatIgnoreChkd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlatIgnoreChkd.CheckedChanged

    End Sub

End Class
