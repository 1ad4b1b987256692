''' <summary>
''' Writes FITS headers for the tests and drives Form1 as a user would: File > Open with the folder
''' dialog answered, the Process button, and the message boxes read and closed as they show.
''' </summary>
Module TestHelpers

    Function Card(key As String, value As String) As String
        If Not value.StartsWith("'") Then value = value.PadLeft(20)
        Return (key.PadRight(8) & "= " & value).PadRight(80)
    End Function

    ''' <summary>Writes SIMPLE, the cards and END, padded to 2880 bytes.</summary>
    Sub WriteFits(file As String, ParamArray cards() As String)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Dim header = Card("SIMPLE", "T") & String.Join("", cards) & "END".PadRight(80)
        System.IO.File.WriteAllText(file, header.PadRight(2880))
    End Sub

    Function Frame(type As String, filter As String, temp As String, exposure As String, Optional binning As String = "1") As String()
        Return {Card("IMAGETYP", "'" & type & "'"), Card("FILTER", "'" & filter & "'"), Card("CCD-TEMP", temp),
                Card("EXPTIME", exposure), Card("XBINNING", binning)}
    End Function

    Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "fits-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Runs the action while a timer answers each modal window: a message box has its text kept and
    ''' is closed, the folder dialog gets the given result. Returns the messages shown.
    ''' </summary>
    Function Answering(action As Action, Optional folderResult As DialogResult = DialogResult.OK) As List(Of String)
        Dim messages As New List(Of String)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If TypeOf f Is FITSReader.Form1 Then Continue For
                                   Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                   If text Is Nothing Then
                                       f.DialogResult = folderResult
                                   Else
                                       messages.Add(CStr(text.GetValue(f)))
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
        Return messages
    End Function

    Sub OpenFolder(form As FITSReader.Form1, folder As String, Optional result As DialogResult = DialogResult.OK)
        form.FolderBrowserDialog1.SelectedPath = folder
        Answering(AddressOf form.fitsOpenItem.PerformClick, result)
    End Sub

    ''' <summary>Opens the folder, sets the options (Open checks all four frame types), then presses Process; returns the messages shown.</summary>
    Function Process(form As FITSReader.Form1, folder As String, Optional options As Action = Nothing) As List(Of String)
        OpenFolder(form, folder)
        If options IsNot Nothing Then options()
        Return Answering(AddressOf form.ProcessButton.PerformClick)
    End Function

    Function NewForm() As FITSReader.Form1
        Dim form As New FITSReader.Form1()
        form.Show()
        Return form
    End Function

    ''' <summary>The banner row that starts a frame type's rows in the grid.</summary>
    Function Banner(type As String) As String
        Return "**********|**********|**********|" & type & " Frames|**********|**********|**********"
    End Function

    ''' <summary>The grid's rows, each as its cells joined by |.</summary>
    Function Rows(form As FITSReader.Form1) As List(Of String)
        Return form.FilterDataGridView.Rows.Cast(Of DataGridViewRow).
            Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))).ToList()
    End Function

End Module
