Imports System.Reflection

''' <summary>
''' xUnit tests that drive the ImposterExec form through its controls. Each test instance builds its
''' own random temporary folder and switches the current directory into it. Dispose undoes both.
''' </summary>
Public Class ImposterExecTests
    Implements IDisposable

    ReadOnly drive As String = Path.Combine(Path.GetTempPath(), "ie" & Path.GetRandomFileName())
    ReadOnly listFile As String = Path.Combine(drive, "\IgnoreList.txt")
    ''' <summary>
    ''' Field initializers run before the constructor body, so this holds the directory from before
    ''' the switch.
    ''' </summary>
    ReadOnly oldDir As String = Environment.CurrentDirectory
    ''' <summary>
    ''' This stays Nothing unless the test calls Open, which is why Dispose checks it.
    ''' </summary>
    Dim f As Global.ImposterExec.ImposterExec
    ''' <summary>
    ''' Answer's timer fills this with the text of the last message box it closed.
    ''' </summary>
    Dim message As String
    ''' <summary>
    ''' None of these six files is flagged. The pause and close tests use them only so the scan has
    ''' several entries to count.
    ''' </summary>
    ReadOnly plainFiles As String() = {"a.txt", "b.txt", "c.txt", "d.txt", "docs/e.txt", "docs/f.txt"}

    ' The stand-in drive: "c:\" and "c:\windows\" are folders of those literal names.
    Public Sub New()
        Directory.CreateDirectory(Path.Combine(drive, "c:\", "docs"))
        Directory.CreateDirectory(Path.Combine(drive, "c:\windows\"))
        Environment.CurrentDirectory = drive
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Tests that close the form have already disposed it, so it is disposed here only when
        ' still live.
        If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Dispose()
        ' The directory is restored first so that the recursive delete does not remove the
        ' process's current directory.
        Environment.CurrentDirectory = oldDir
        Directory.Delete(drive, True)
    End Sub

    Private Sub Touch(ParamArray names As String())
        For Each name In names
            File.WriteAllText(C(name), "")
        Next
    End Sub

    Private Function C(name As String) As String
        Return Path.Combine(drive, "c:\", name)
    End Function

    Private Sub Open()
        f = New Global.ImposterExec.ImposterExec()
        ' Show raises Load synchronously. DoEvents then runs any window messages that showing
        ' queued before the test acts.
        f.Show()
        Application.DoEvents()
    End Sub

    Private Shared Function Texts(list As ListView) As String()
        ' Returns the item texts in list order, so arrays can be compared with Assert.Equal.
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    ' Runs act at the scan's first DoEvents, as a click during a running scan would.
    Private Sub DuringScan(act As Action)
        ' The timer only fires while messages are pumped. Because the click runs the scan on the
        ' UI thread, the tick waits until the scan pumps messages.
        Dim t As New Timer With {.Interval = 1}
        AddHandler t.Tick, Sub()
                               ' Stopping first makes act run once, even if act itself pumps
                               ' messages.
                               t.Stop()
                               act()
                           End Sub
        t.Start()
        ' The sleep lets the 1 ms interval elapse before the click, so the tick is already due at
        ' the first pump.
        Threading.Thread.Sleep(50)
        f.cmdStart.PerformClick()
    End Sub

    ' Answers the next message box with result and keeps its text.
    Private Sub Answer(result As DialogResult)
        ' The timer polls every 50 ms and keeps ticking inside the message box's modal loop. It
        ' must therefore be started before the click that opens the box.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each box As Form In Application.OpenForms
                                   Dim text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                   ' Forms without the private field are not message boxes and are
                                   ' skipped. The timer keeps polling until one appears.
                                   If text Is Nothing Then Continue For
                                   t.Stop()
                                   message = text.GetValue(box)
                                   ' Setting DialogResult on the modal box closes it and becomes
                                   ' its return value.
                                   box.DialogResult = result
                                   Exit For
                               Next
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub LoadListsIgnoreEntriesCheckedWithTheirSpaces()
        ' Each entry ends in "|" and CRLF. The spaces inside a path survive loading.
        File.WriteAllText(listFile, "c:\my docs\notes.txt.exe|" & vbCrLf & "c:\a.doc.exe|" & vbCrLf)
        Open()
        Assert.Equal({"c:\my docs\notes.txt.exe", "c:\a.doc.exe"}, Texts(f.lstIgnore))
        Assert.All(f.lstIgnore.Items.Cast(Of ListViewItem), Sub(i) Assert.True(i.Checked))
    End Sub

    <Fact>
    Public Sub FullScanFlagsDisguisedExecutables()
        Touch("report.doc.exe", "docs/notes.txt.exe", "setup.exe", "docs/my.setup.exe", "readme.txt")
        File.WriteAllText(Path.Combine(drive, "c:\windows\", "sys.dll.exe"), "")
        Open()
        f.cmdStart.PerformClick()
        ' Of the six files, only the two with a document extension before .exe outside windows are
        ' expected in the list.
        Assert.Equal({C("report.doc.exe"), C("docs/notes.txt.exe")}, Texts(f.lstFound))
        Assert.Equal({"5", "4", "2", "Scan completed."}, {f.lblLib.Text, f.lblExam.Text, f.lblThreats.Text, f.lblPath.Text})
        Assert.True(f.cmdDelete.Enabled And f.cmdIgnore.Enabled And f.optFull.Enabled And f.optQuick.Enabled)
    End Sub

    <Fact>
    Public Sub QuickScanScansWindowsAlone()
        Touch("report.doc.exe")
        File.WriteAllText(Path.Combine(drive, "c:\windows\", "sys.dll.exe"), "")
        Open()
        ' In a quick scan, only the windows file is seen, counted and flagged.
        f.optQuick.Checked = True
        f.cmdStart.PerformClick()
        Assert.Equal({Path.Combine(drive, "c:\windows\", "sys.dll.exe")}, Texts(f.lstFound))
        Assert.Equal("1", f.lblLib.Text)
    End Sub

    <Fact>
    Public Sub PauseAnsweredNoGoesOnWithTheClockRunning()
        Touch(plainFiles)
        Open()
        Dim running As Boolean
        DuringScan(Sub()
                       Answer(DialogResult.No)
                       ' Cancel asks whether to stop. Answering No lets the scan finish all six
                       ' files while the runtime timer stays enabled.
                       f.cmdCancel.PerformClick()
                       running = f.tmrRuntime.Enabled
                   End Sub)
        Assert.True(running)
        Assert.Equal("6", f.lblLib.Text)
    End Sub

    <Fact>
    Public Sub PauseAnsweredYesStopsTheScan()
        Touch(plainFiles)
        Open()
        DuringScan(Sub()
                       Answer(DialogResult.Yes)
                       f.cmdCancel.PerformClick()
                       ' This runs inside the scan, right after the Yes answer, to check that the
                       ' controls are restored.
                       Assert.True(f.cmdStart.Visible And f.optFull.Enabled And f.optQuick.Enabled)
                   End Sub)
        Assert.Equal("3", f.lblLib.Text)
    End Sub

    <Fact>
    Public Sub DeleteRemovesCheckedFilesOrReportsProblems()
        Touch("a.doc.exe", "docs/b.txt.exe")
        Open()
        f.cmdStart.PerformClick()
        ' Unchecking the second item leaves that file on disk.
        f.lstFound.Items(1).Checked = False
        Answer(DialogResult.OK)
        f.cmdDelete.PerformClick()
        Assert.False(File.Exists(C("a.doc.exe")))
        Assert.True(File.Exists(C("docs/b.txt.exe")))
        Assert.Empty(f.lstFound.Items)
        ' The prefix is matched character for character with the form's text.
        Assert.StartsWith("The selected files have been quaratined", message)

        ' The rescan finds the remaining file again. Deleting it beforehand makes the form's
        ' delete fail, so the problem message appears.
        f.cmdStart.PerformClick()
        File.Delete(C("docs/b.txt.exe"))
        Answer(DialogResult.OK)
        f.cmdDelete.PerformClick()
        Assert.StartsWith("There were some problems deleting", message)
    End Sub

    <Fact>
    Public Sub IgnoreMovesCheckedItemsToTheSavedList()
        Touch("a.doc.exe", "docs/b.txt.exe")
        Open()
        f.cmdStart.PerformClick()
        f.lstFound.Items(1).Checked = False
        Answer(DialogResult.OK)
        f.cmdIgnore.PerformClick()
        Assert.Equal({C("a.doc.exe")}, Texts(f.lstIgnore))
        ' The saved list uses the same path, "|" and CRLF format that Load reads.
        Assert.Equal(C("a.doc.exe") & "|" & vbCrLf, File.ReadAllText(listFile))
        Assert.Equal({C("docs/b.txt.exe")}, Texts(f.lstFound))

        f.cmdStart.PerformClick()
        Assert.Equal({C("docs/b.txt.exe")}, Texts(f.lstFound))
        ' The rescan skips the ignored entry, so two files are examined and one is flagged.
        Assert.Equal({"2", "1"}, {f.lblExam.Text, f.lblThreats.Text})
    End Sub

    <Fact>
    Public Sub IgnoreListDeleteRewritesOrRemovesTheFile()
        File.WriteAllText(listFile, "c:\a.doc.exe|" & vbCrLf & "c:\b.txt.exe|" & vbCrLf)
        Open()
        f.TabControl1.SelectedIndex = 1
        ' Entries load checked, so only the second one is deleted.
        f.lstIgnore.Items(0).Checked = False
        f.cmdDelList.PerformClick()
        Assert.Equal({"c:\a.doc.exe"}, Texts(f.lstIgnore))
        Assert.Equal("c:\a.doc.exe|" & vbCrLf, File.ReadAllText(listFile))

        f.lstIgnore.Items(0).Checked = True
        f.cmdDelList.PerformClick()
        Assert.Empty(f.lstIgnore.Items)
        ' Deleting the last entry removes the list file instead of leaving it empty.
        Assert.False(File.Exists(listFile))
    End Sub

    <Fact>
    Public Sub RuntimeClockTicksAndCarriesOver()
        Open()
        f.cmdStart.PerformClick()
        ' The protected OnTick is invoked through reflection to simulate seconds without waiting.
        ' Sixty ticks show seconds carrying into minutes.
        Dim onTick = GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance)
        onTick.Invoke(f.tmrRuntime, {EventArgs.Empty})
        Assert.Equal("00:00:01", f.lblRuntime.Text)
        For i = 2 To 60
            onTick.Invoke(f.tmrRuntime, {EventArgs.Empty})
        Next
        Assert.Equal("00:01:00", f.lblRuntime.Text)
    End Sub

    <Fact>
    Public Sub AboutOpensAndOkClosesIt()
        Open()
        f.AboutToolStripMenuItem1.PerformClick()
        Dim about = Application.OpenForms.OfType(Of Global.ImposterExec.AboutBox1).Single()
        about.OKButton.PerformClick()
        Assert.Empty(Application.OpenForms.OfType(Of Global.ImposterExec.AboutBox1))
    End Sub

    <Fact>
    Public Sub ClosingTheWindowStopsTheScan()
        Touch(plainFiles)
        Open()
        ' Closing mid-scan stops it at the same count as answering Yes.
        DuringScan(AddressOf f.Close)
        Assert.Equal("3", f.lblLib.Text)
    End Sub
End Class
