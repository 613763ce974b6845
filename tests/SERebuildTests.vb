' Drives the real form, shown under Xvfb, with the stand-in's assembly open and a folder of
' Solid Edge files made in a temporary folder.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class SERebuildTests
    Implements IDisposable

    ''' <summary>
    ''' Settings key under HKEY_CURRENT_USER; the constructor deletes it so each test starts from
    ''' defaults unless Start writes values.
    ''' </summary>
    Private Const KeyName As String = "SOFTWARE\CadCam\SERebuild"
    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test gets its own random folder, removed
    ''' in Dispose.
    ''' </summary>
    Private ReadOnly sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private frm As SERebuild

    Public Sub New()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(KeyName, False)
        ' ActiveDocument reads this variable and returns an AssemblyDocument for the .asm
        ' extension; the file itself is never read.
        Environment.SetEnvironmentVariable("SE_ACTIVE_DOCUMENT", IO.Path.Combine(sDir, "top.asm"))
        bBrowsed = False
        ' Three Solid Edge types, a text file no filter should admit, and a part one folder down
        ' for the subfolder option.
        For Each sFile In {"a.par", "b.psm", "c.asm", "notes.txt", "sub/d.par"}
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(IO.Path.Combine(sDir, sFile)))
            IO.File.WriteAllText(IO.Path.Combine(sDir, sFile), "")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If frm IsNot Nothing Then frm.Dispose()
        Environment.SetEnvironmentVariable("SE_ACTIVE_DOCUMENT", Nothing)
        IO.Directory.Delete(sDir, True)
    End Sub

    ' Starts the form on a settings key holding the given values, the temporary folder among them.
    Private Sub Start(ParamArray values() As Object)
        ' FolderPath is written before the pairs, so a FolderPath pair in values overrides it, as
        ' the browse test does.
        Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(KeyName)
            key.SetValue("FolderPath", sDir)
            For i As Integer = 0 To values.Length - 1 Step 2
                key.SetValue(values(i), values(i + 1))
            Next
        End Using
        frm = New SERebuild
        frm.Show()
        Application.DoEvents()
    End Sub

    ' Presses Process and returns what the stand-in's assembly was given, one line an insert.
    Private Function Process() As String()
        Dim added As New IO.StringWriter
        Dim stdout = Console.Out
        ' AddWithTransform writes one line per insert to Console.Out, so redirecting it records
        ' what Process inserted; Finally restores it even if the click throws.
        Console.SetOut(added)
        Try
            frm.btnProcess.PerformClick()
        Finally
            Console.SetOut(stdout)
        End Try
        Return added.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Private Function Listed() As String()
        Return frm.lstFiles.Items.Cast(Of String).ToArray()
    End Function

    <Fact>
    Public Sub StartTakesTheDefaultsOrTheStoredSettingsWithinTheirBounds()
        Start()
        Assert.Equal({sDir}, frm.lstPath.Items.Cast(Of String))
        Assert.Equal({"0.00", "250.00", "0.00"}, {frm.txtX.Text, frm.txtY.Text, frm.txtZ.Text})
        Assert.Equal(New Drawing.Rectangle(50, 50, 600, 400), frm.Bounds)
        Assert.True(frm.chkPar.Checked And frm.chkSheetmetal.Checked And frm.chkAssembly.Checked And frm.chkSub.Checked)
        frm.Dispose()

        ' Expected: Xpos -20 becomes Left 0 and Breite 100 becomes Width 600, while Ypos 30 and
        ' Höhe 500 stay, and dX 12.5 shows as 12.50.
        Start("Xpos", "-20", "Ypos", "30", "Breite", "100", "Höhe", "500", "dX", "12.5", "dY", "0", "dZ", "-3", "psm", "False")
        Assert.Equal({"12.50", "0.00", "-3.00"}, {frm.txtX.Text, frm.txtY.Text, frm.txtZ.Text})
        Assert.Equal(New Drawing.Rectangle(0, 30, 600, 500), frm.Bounds)
        Assert.False(frm.chkSheetmetal.Checked)
    End Sub

    <Fact>
    Public Sub UpdateFileListListsTheChosenTypesOfTheFolderAndItsSubfoldersOnce()
        Start()
        ' Pressed twice to check that updating replaces the lists instead of appending, so each
        ' folder and file appears once.
        frm.btnUpdateFiles.PerformClick()
        frm.btnUpdateFiles.PerformClick()
        Assert.Equal({sDir, sDir & "\sub"}, frm.lstPath.Items.Cast(Of String))
        Assert.Equal({"a.par", "b.psm", "c.asm", "sub/d.par"}, Listed())
        Assert.Equal("4", frm.txtFilesFound.Text)
        Assert.Equal("Files found, proceed with processing or select options", frm.txtStatus.Text)
        Assert.True(frm.btnProcess.Enabled)

        For Each sFile In IO.Directory.GetFiles(sDir, "*.*", IO.SearchOption.AllDirectories)
            IO.File.Delete(sFile)
        Next
        frm.btnUpdateFiles.PerformClick()
        Assert.Empty(Listed())
        Assert.Equal("No files found, select options or browse to new location", frm.txtStatus.Text)
        Assert.False(frm.btnProcess.Enabled)
    End Sub

    <Fact>
    Public Sub CheckBoxesAllShowAndUncheckingOneNarrowsTheList()
        Start()
        Dim boxes = {frm.chkPar, frm.chkSheetmetal, frm.chkAssembly, frm.chkSub}
        For Each box In boxes
            ' Assert.Single counts the box itself, so it passes only if no other box overlaps it.
            Assert.Single(boxes, Function(other) other.Bounds.IntersectsWith(box.Bounds))
        Next

        frm.btnUpdateFiles.PerformClick()
        frm.chkSheetmetal.Checked = False
        Assert.Equal({"a.par", "c.asm", "sub/d.par"}, Listed())
        frm.chkSub.Checked = False
        Assert.Equal({"a.par", "c.asm"}, Listed())
    End Sub

    <Fact>
    Public Sub TypedOffsetsBecomeTheStepAndTextThatDoesNotParseCountsAsZero()
        Start()
        frm.btnUpdateFiles.PerformClick()
        frm.txtX.Text = "100"
        frm.txtY.Text = "abc"
        frm.txtZ.Text = "20"
        ' Expected position is row index times typed value over 1000: b.psm is row 1, so X is 1 ×
        ' 100 / 1000 = 0.1, Z is 0.02, and the unparsable Y gives 0.
        Assert.Equal("added " & sDir & "\b.psm at 0.1 0 0.02", Process()(1))
    End Sub

    <Fact>
    Public Sub ProcessAddsAllOrTheSelectedFilesInARowAndSkipsAGoneFile()
        Start()
        frm.btnUpdateFiles.PerformClick()
        ' AddWithTransform throws FileNotFoundException for this file; Process is expected to
        ' carry on with the rest.
        IO.File.Delete(IO.Path.Combine(sDir, "b.psm"))
        ' Default Y 250 gives a step of 0.25; c.asm is row 2 and d.par row 3, so the skipped file
        ' keeps its slot: 0.5 and 0.75.
        Assert.Equal({"added " & sDir & "\a.par at 0 0 0",
                      "added " & sDir & "\c.asm at 0 0.5 0",
                      "added " & sDir & "\sub/d.par at 0 0.75 0"}, Process())

        ' Rows now count from the first selected item, giving 0 and 0.25.
        frm.lstFiles.SetSelected(2, True)
        frm.lstFiles.SetSelected(3, True)
        Assert.Equal({"added " & sDir & "\c.asm at 0 0 0",
                      "added " & sDir & "\sub/d.par at 0 0.25 0"}, Process())
    End Sub

    <Fact>
    Public Sub DoubleClickOnTheFileListClearsTheSelectionSoProcessAddsAll()
        Start()
        frm.btnUpdateFiles.PerformClick()
        frm.lstFiles.SetSelected(1, True)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(frm.lstFiles, {EventArgs.Empty})
        Assert.Equal(4, Process().Length)
    End Sub

    <Fact>
    Public Sub ExitWritesTheSettingsBackForTheNextStart()
        Start()
        frm.Bounds = New Drawing.Rectangle(70, 80, 700, 450)
        frm.txtX.Text = "5"
        frm.txtZ.Text = "7"
        frm.chkAssembly.Checked = False
        ' The next form is made without Start, so it sees only what Exit wrote to the key.
        frm.btnExit.PerformClick()
        frm.Dispose()

        frm = New SERebuild
        frm.Show()
        Assert.Equal(New Drawing.Rectangle(70, 80, 700, 450), frm.Bounds)
        ' Y, never changed, keeps its default; lstPath holds only the top folder because Update
        ' wasn't pressed.
        Assert.Equal({"5.00", "250.00", "7.00"}, {frm.txtX.Text, frm.txtY.Text, frm.txtZ.Text})
        Assert.Equal({sDir}, frm.lstPath.Items.Cast(Of String))
        Assert.False(frm.chkAssembly.Checked)
        Assert.True(frm.chkSub.Checked)
    End Sub

    ' Presses Browse to Folder and answers the folder dialog with the button that answer picks.
    Private Sub Browse(answer As Func(Of Form, IButtonControl))
        ' This Windows Forms timer ticks on the UI thread, so it runs inside the modal dialog loop
        ' that the Browse click blocks in.
        Dim timer As New Timer With {.Interval = 10}
        AddHandler timer.Tick, Sub()
                                   For Each dialog As Form In Application.OpenForms
                                       ' The first open form other than frm with an AcceptButton
                                       ' is taken as the dialog; stopping first makes the press
                                       ' happen once.
                                       If dialog IsNot frm AndAlso dialog.AcceptButton IsNot Nothing Then
                                           timer.Stop()
                                           answer(dialog).PerformClick()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        frm.btnBrowse.PerformClick()
    End Sub

    <Fact>
    Public Sub BrowseToFolderListsTheChosenFolderAndCancelKeepsTheLists()
        Start()
        frm.btnUpdateFiles.PerformClick()
        Browse(Function(dialog) dialog.CancelButton)
        Assert.Equal({sDir, sDir & "\sub"}, frm.lstPath.Items.Cast(Of String))
        Assert.Equal({"a.par", "b.psm", "c.asm", "sub/d.par"}, Listed())

        frm.Dispose()
        Start("FolderPath", IO.Path.GetTempPath())
        ' Opening on sDir makes accepting pick a folder other than the stored one; the lists are
        ' expected to fill without Update.
        frm.fbdPath.SelectedPath = sDir
        Browse(Function(dialog) dialog.AcceptButton)
        Assert.Equal({sDir, sDir & "\sub"}, frm.lstPath.Items.Cast(Of String))
        Assert.Equal({"a.par", "b.psm", "c.asm", "sub/d.par"}, Listed())
    End Sub
End Class
