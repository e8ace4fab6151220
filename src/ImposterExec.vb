' Scans drive C for executable files whose names hide a second extension before ".exe", such as
' "invoice.pdf.exe". It lists them so the user can send them to the Recycle Bin or add them to an
' ignore list, which is kept in a hidden IgnoreList.txt beside the program. cmdStart_Click tests
' the root folder's own files and hands each subfolder to ScanFolder, which repeats the same test
' and recurses. Visibility of cmdStart serves as the shared cancel flag: the scan hides it, and
' cancelling, exiting or closing shows it again, which each scan loop checks after each file or
' folder. Application.DoEvents calls let those clicks and the runtime timer run during a scan, and
' the ignore list is read on Load and rewritten by the ignore and delete-list handlers.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Public Class ImposterExec
    ''' <summary>
    ''' Elapsed hours, minutes and seconds of the current scan, kept as text so they can be
    ''' zero-padded; cmdStart_Click resets them and tmrRuntime_Tick advances them.
    ''' </summary>
    Dim strH As String
    Dim strM As String
    Dim strS As String

    ''' <summary>
    ''' strFI holds the bare file name being tested, later with ".exe" removed, and strFII the
    ''' folder segment being stripped from its front; both are shared by cmdStart_Click and every
    ''' recursive ScanFolder call.
    ''' </summary>
    Dim strFI As String
    Dim strFII As String

    ''' <summary>
    ''' Tests each file directly in strPath with the same double-extension check as cmdStart_Click,
    ''' then recurses into each subfolder; callers ignore the returned value.
    ''' </summary>
    Public Function ScanFolder(ByVal strPath As String) As Boolean
        Dim strP As String
        For Each strFile As String In My.Computer.FileSystem.GetFiles(strPath)
            On Error Resume Next
            lblPath.Text = LCase(strFile)
            ' Drops "c:\" and then one leading folder per pass until only the file name is left,
            ' e.g. "c:\docs\new\report.pdf.exe" becomes "docs\new\report.pdf.exe", then
            ' "new\report.pdf.exe", then "report.pdf.exe".
            strFI = Split(LCase(strFile), "c:\")(1)
            While InStr(strFI, "\") <> 0
                strFII = Split(strFI, "\")(0)
                strFI = Replace(strFI, strFII & "\", "")
                Application.DoEvents()
            End While
            ' The label text itself is the counter of every file visited: it is parsed,
            ' incremented and reformatted with thousands separators, so 1233 becomes "1,234".
            lblLib.Text = Format(Int(CDbl(lblLib.Text) + 1), "###,###,###")

            If InStr(strFI, ".exe") > 0 Then
                ' A name goes on only when nothing follows its first ".exe"; "a.exe.txt" has
                ' ".txt" after it and is skipped.
                If Not Len(Split(strFI, ".exe")(1)) > 0 Then
                    strFI = Replace(strFI, ".exe", "")
                    If InStr(strFI, ".") > 0 Then
                        ' With ".exe" removed, the name is flagged only if a dot falls in its last
                        ' four characters: "report.pdf" ends in ".pdf" and is flagged, while
                        ' "my.program" ends in "gram" and is not.
                        strP = Strings.Right(strFI, 4)
                        If InStr(strP, ".") > 0 Then
                            For i As Integer = 0 To lstIgnore.Items.Count - 1
                                ' Ignored paths jump to NextExam, so they still count as examined
                                ' but are never listed as threats.
                                If LCase(strFile) = lstIgnore.Items(i).Text Then GoTo NextExam
                                Application.DoEvents()
                            Next
                            ' Paths are stored lowercase to match the lowercase comparison against
                            ' lstIgnore, and are checked so Delete and Ignore act on them by
                            ' default.
                            lstFound.Items.Add(LCase(strFile), 0)
                            lstFound.Items(lstFound.Items.Count - 1).Checked = True
                            lblThreats.Text = Format(Int(CDbl(lblThreats.Text) + 1), "###,###,###")
                        End If
                    End If
                End If
NextExam:
                ' Counts every name that passed the ".exe" test, whether flagged, unflagged or
                ' ignored.
                lblExam.Text = Format(Int(CDbl(lblExam.Text) + 1), "###,###,###")
            End If
            ' A visible cmdStart means a cancel, exit or close happened; see cmdCancel_Click.
            If cmdStart.Visible = True Then Exit For
            Application.DoEvents()
        Next

        For Each strDirec As String In My.Computer.FileSystem.GetDirectories(strPath)
            On Error Resume Next
            ScanFolder(strDirec)
            ' Each recursion level stops its own loop here, so a cancel unwinds the whole
            ' recursion without visiting more folders.
            If cmdStart.Visible = True Then Exit For
            Application.DoEvents()
        Next
    End Function

    ''' <summary>
    ''' Resets counters, timer and results, locks the options and action buttons, then scans the
    ''' chosen root. Its own file loop repeats ScanFolder's test because ScanFolder is only called
    ''' for subfolders.
    ''' </summary>
    Private Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        cmdStart.Visible = False
        cmdCancel.Visible = True
        cmdDelete.Enabled = False
        cmdIgnore.Enabled = False
        pBar.Maximum = 100
        ' Assigning 0 to these String fields stores "0", which tmrRuntime_Tick parses with CDbl.
        strS = 0
        strM = 0
        strH = 0
        lblRuntime.Text = "00:00:00"
        lblLib.Text = "0"
        lblExam.Text = "0"
        lblThreats.Text = "0"
        lblPath.Text = "..."
        lstFound.Items.Clear()
        tmrRuntime.Enabled = True
        optFull.Enabled = False
        optQuick.Enabled = False

        Dim strPath As String
        If optFull.Checked = True Then strPath = "c:\"
        If optQuick.Checked = True Then strPath = "c:\windows\"

        Dim strP As String
        For Each strFile As String In My.Computer.FileSystem.GetFiles(strPath)
            On Error Resume Next
            lblPath.Text = LCase(strFile)
            strFI = Split(LCase(strFile), "c:\")(1)
            While InStr(strFI, "\") <> 0
                strFII = Split(strFI, "\")(0)
                strFI = Replace(strFI, strFII & "\", "")
                Application.DoEvents()
            End While
            lblLib.Text = Format(Int(CDbl(lblLib.Text) + 1), "###,###,###")

            If InStr(strFI, ".exe") > 0 Then
                If Not Len(Split(strFI, ".exe")(1)) > 0 Then
                    strFI = Replace(strFI, ".exe", "")
                    If InStr(strFI, ".") > 0 Then
                        strP = Strings.Right(strFI, 4)
                        If InStr(strP, ".") > 0 Then
                            For i As Integer = 0 To lstIgnore.Items.Count - 1
                                If LCase(strFile) = lstIgnore.Items(i).Text Then GoTo NextExam
                                Application.DoEvents()
                            Next
                            lstFound.Items.Add(LCase(strFile), 0)
                            lstFound.Items(lstFound.Items.Count - 1).Checked = True
                            lblThreats.Text = Format(Int(CDbl(lblThreats.Text) + 1), "###,###,###")
                        End If
                    End If
                End If
NextExam:
                lblExam.Text = Format(Int(CDbl(lblExam.Text) + 1), "###,###,###")
            End If
            If cmdStart.Visible = True Then Exit For
            Application.DoEvents()
        Next

        ' Files in the root are handled above. Every subfolder goes through ScanFolder.
        For Each strDirec As String In My.Computer.FileSystem.GetDirectories(strPath)
            On Error Resume Next
            ScanFolder(strDirec)
            If cmdStart.Visible = True Then Exit For
            Application.DoEvents()
        Next

        ' cmdStart is still hidden only if no cancel ended the loops early.
        If cmdStart.Visible = False Then lblPath.Text = "Scan completed." Else lblPath.Text = "Scan cancelled."
        tmrRuntime.Enabled = False
        pBar.Maximum = 0
        cmdCancel.Visible = False
        cmdStart.Visible = True
        optFull.Enabled = True
        optQuick.Enabled = True
        ' Delete and Ignore are re-enabled only when something was found.
        If lstFound.Items.Count > 0 Then
            cmdDelete.Enabled = True
            cmdIgnore.Enabled = True
        End If
    End Sub

    Private Sub tmrRuntime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tmrRuntime.Tick
        ' Each tick adds one to the seconds, carrying into minutes at 60 and into hours at 60
        ' minutes, so 00:00:59 becomes 00:01:00. CDbl drops the leading zero, so the values are
        ' padded back to two digits below.
        strS = CDbl(strS) + 1
        If CDbl(strS) = 60 Then
            strS = 0
            strM = CDbl(strM) + 1
        End If
        If CDbl(strM) = 60 Then
            strM = 0
            strH = CDbl(strH) + 1
        End If
        If Len(strS) = 1 Then strS = "0" & strS
        If Len(strM) = 1 Then strM = "0" & strM
        If Len(strH) = 1 Then strH = "0" & strH
        lblRuntime.Text = strH & ":" & strM & ":" & strS
    End Sub

    ''' <summary>
    ''' Runs inside a DoEvents call made by the scan loop, so the scan stays paused while this modal
    ''' prompt is open.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdCancel.Click
        ' Stopping the timer keeps the paused time out of the runtime; answering No restarts it.
        tmrRuntime.Stop()
        lblPath.Text = "Scan paused."
        Dim ans As MsgBoxResult = MsgBox("Scanning has been paused." & vbNewLine & vbNewLine & _
        "Would you like to cancel the scan?", MsgBoxStyle.YesNo, "")
        If ans = MsgBoxResult.Yes Then
            tmrRuntime.Enabled = False
            pBar.Maximum = 0
            ' Showing cmdStart is what ends the scan: every scan loop sees it on its next check
            ' and exits.
            cmdStart.Visible = True
            cmdCancel.Visible = False
            optFull.Enabled = True
            optQuick.Enabled = True
            If lstFound.Items.Count > 0 Then
                cmdDelete.Enabled = True
                cmdIgnore.Enabled = True
            End If
            If lstFound.Items.Count > 0 Then lblPath.Text = "Parsing ignored items."
            lblPath.Text = "Scan cancelled."
        Else
            tmrRuntime.Start()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdDelete.Click
        ' String flag holding "0" until any deletion throws, then "1".
        Dim hasError As String = 0
        If lstFound.Items.Count > 0 Then
            For i = 0 To lstFound.Items.Count - 1
                If lstFound.Items(i).Checked = True Then
                    Try
                        ' Sends each checked path to the Recycle Bin rather than deleting it
                        ' outright; only error dialogs are shown, and a cancel in one is ignored
                        ' instead of thrown.
                        My.Computer.FileSystem.DeleteFile(lstFound.Items(i).Text, _
                        UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin, _
                        UICancelOption.DoNothing)
                    Catch ex As Exception
                        hasError = 1
                    End Try
                End If
                Application.DoEvents()
            Next
            cmdDelete.Enabled = False
            ' Clears the whole list afterwards, unchecked entries included.
            lstFound.Items.Clear()
            If hasError = 0 Then
                MsgBox("The selected files have been quaratined in your Recycle Bin.", _
                       vbInformation, "")
            Else
                MsgBox("There were some problems deleting all of the selected files." & _
                       " Please check your Recycle Bin to see which files were quarantined.", _
                       vbExclamation, "")
            End If
        End If
    End Sub

    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles AboutToolStripMenuItem1.Click
        AboutBox1.Show()
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ExitToolStripMenuItem1.Click
        ' Raising the cancel flag first lets a running scan loop exit.
        cmdCancel.Visible = False
        cmdStart.Visible = True
        Application.Exit()
        End
    End Sub

    Private Sub ImposterExec_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing raises the same cancel flag so an in-progress scan loop exits.
        cmdCancel.Visible = False
        cmdStart.Visible = True
    End Sub

    Private Sub cmdIgnore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdIgnore.Click

        ' Derives the program's folder by stripping "c:\", dropping leading segments until only
        ' the file name is left, then removing that name from the full path:
        ' "c:\tools\scan\app.exe" yields "c:\tools\scan\".
        Dim strP As String = Replace(LCase(Application.ExecutablePath), "c:\", "")
        While InStr(strP, "\") <> 0
            Dim strN As String = Split(strP, "\")(0)
            strP = Replace(strP, strN & "\", "")
            Application.DoEvents()
        End While
        strP = Replace(LCase(Application.ExecutablePath), strP, "")

        If lstFound.Items.Count > 0 Then
            For i = 0 To lstFound.Items.Count - 1
                ' Checked found paths are appended to lstIgnore, and every ignore entry is then
                ' checked.
                If lstFound.Items(i).Checked = True Then lstIgnore.Items.Add(lstFound.Items(i).Text)
                Application.DoEvents()
            Next
            For i = 0 To lstIgnore.Items.Count - 1
                lstIgnore.Items(i).Checked = True
                Application.DoEvents()
            Next

            ' Writes each entry as its path, "|" and a line break; ImposterExec_Load splits on "|"
            ' when reading it back.
            Dim stringList As String = ""
            For fileLines = 0 To lstIgnore.Items.Count - 1
                stringList = stringList & lstIgnore.Items(fileLines).Text & "|" & vbNewLine
                Application.DoEvents()
            Next

            ' The hidden attribute is cleared before overwriting and restored afterwards, since a
            ' hidden file cannot be opened for overwrite.
            If My.Computer.FileSystem.FileExists(strP & "\IgnoreList.txt") Then
                My.Computer.FileSystem.GetFileInfo(strP & "\IgnoreList.txt").Attributes = FileAttributes.Normal
            End If
            My.Computer.FileSystem.WriteAllText(strP & "\IgnoreList.txt", stringList, False)
            Dim txtFile As FileInfo = My.Computer.FileSystem.GetFileInfo(strP & "\IgnoreList.txt")
            txtFile.Attributes = FileAttributes.Hidden

            ' Removing an item shifts the next one into its index, so the index is stepped back to
            ' re-test that slot. The loop bound was fixed at the start, so once the index passes
            ' the shrunken list's end, the item access raises an error and the handler set below
            ' jumps to ListDone.
            For fileLines = 0 To lstFound.Items.Count - 1
                If lstFound.Items(fileLines).Checked = True Then
                    lstFound.Items(fileLines).Remove()
                    fileLines = fileLines - 1
                End If
                On Error GoTo ListDone
                Application.DoEvents()
            Next
ListDone:
            MsgBox("The select files have been added to the ignore list.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Removes checked entries from the ignore list, then rewrites IgnoreList.txt with the rest, or
    ''' deletes the file when none remain.
    ''' </summary>
    Private Sub cmdDelList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelList.Click

        ' Same folder derivation as in cmdIgnore_Click, leaving a trailing backslash.
        Dim strP As String = Replace(LCase(Application.ExecutablePath), "c:\", "")
        While InStr(strP, "\") <> 0
            Dim strN As String = Split(strP, "\")(0)
            strP = Replace(strP, strN & "\", "")
            Application.DoEvents()
        End While
        strP = Replace(LCase(Application.ExecutablePath), strP, "")

        If lstIgnore.Items.Count > 0 Then
            ' Same remove-and-step-back loop as in cmdIgnore_Click, ending through the ListDone
            ' handler.
            For fileLines = 0 To lstIgnore.Items.Count - 1
                If lstIgnore.Items(fileLines).Checked = True Then
                    lstIgnore.Items(fileLines).Remove()
                    fileLines = fileLines - 1
                End If
                On Error GoTo ListDone
                Application.DoEvents()
            Next
ListDone:
            Dim stringList As String = ""
            If lstIgnore.Items.Count > 0 Then
                For fileLines = 0 To lstIgnore.Items.Count - 1
                    stringList = stringList & lstIgnore.Items(fileLines).Text & "|" & vbNewLine
                    Application.DoEvents()
                Next
                If My.Computer.FileSystem.FileExists(strP & "\IgnoreList.txt") Then
                    My.Computer.FileSystem.GetFileInfo(strP & "\IgnoreList.txt").Attributes = FileAttributes.Normal
                End If
                My.Computer.FileSystem.WriteAllText(strP & "\IgnoreList.txt", stringList, False)
            Else
                My.Computer.FileSystem.DeleteFile(strP & "\IgnoreList.txt")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds lstIgnore from IgnoreList.txt in the program's folder, re-hides the file and checks
    ''' every loaded entry.
    ''' </summary>
    Private Sub ImposterExec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Me.Load
        Dim strP As String = Replace(LCase(Application.ExecutablePath), "c:\", "")
        While InStr(strP, "\") <> 0
            Dim strN As String = Split(strP, "\")(0)
            strP = Replace(strP, strN & "\", "")
            Application.DoEvents()
        End While
        strP = Replace(LCase(Application.ExecutablePath), strP, "")

        ' Removing the trailing backslash here means appending "\IgnoreList.txt" gives a single
        ' separator.
        If Strings.Right(strP, 1) = "\" Then strP = Strings.Left(strP, Len(strP) - 1)

        If My.Computer.FileSystem.FileExists(strP + "\IgnoreList.txt") Then
            Dim txtFile As FileInfo = My.Computer.FileSystem.GetFileInfo(strP & "\IgnoreList.txt")
            txtFile.Attributes = FileAttributes.Hidden

            Dim textLine As String = ""
            Dim stringFileText As String = My.Computer.FileSystem.ReadAllText(strP + "\IgnoreList.txt")
            ' For text "a.txt.exe|" CR LF "b.pdf.exe|" CR LF, each one-character value never
            ' equals the two-character vbNewLine, so CR and LF reach textLine; the second entry
            ' builds as CR LF plus "b.pdf.exe" before Replace trims it, and the break after the
            ' last "|" never becomes an entry.
            For i = 0 To stringFileText.Length - 1
                Dim character As String = stringFileText(i)
                If character <> "|" Then
                    If character <> vbNewLine Then
                        textLine = textLine & character
                    End If
                Else
                    ' "|" closes an entry. The line break carried over from the previous
                    ' entry is removed.
                    lstIgnore.Items.Add(Replace(textLine, vbNewLine, ""))
                    textLine = ""
                End If
                Application.DoEvents()
            Next

            For i = 0 To lstIgnore.Items.Count - 1
                lstIgnore.Items(i).Checked = True
                Application.DoEvents()
            Next
        End If
    End Sub
End Class
