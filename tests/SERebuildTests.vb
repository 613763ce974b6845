' Drives the real form, shown under Xvfb, with the stand-in's assembly open and a folder of
' Solid Edge files made in a temporary folder.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class SERebuildTests
    Implements IDisposable

    Private Const KeyName As String = "SOFTWARE\CadCam\SERebuild"
    Private ReadOnly sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private frm As SERebuild

    Public Sub New()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(KeyName, False)
        Environment.SetEnvironmentVariable("SE_ACTIVE_DOCUMENT", IO.Path.Combine(sDir, "top.asm"))
        bBrowsed = False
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

    Private Function Listed() As String()
        Return frm.lstFiles.Items.Cast(Of String).ToArray()
    End Function

    <Fact>
    Public Sub UpdateFileListListsTheChosenTypesOfTheFolderAndItsSubfoldersOnce()
        Start()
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
            Assert.Single(boxes, Function(other) other.Bounds.IntersectsWith(box.Bounds))
        Next

        frm.btnUpdateFiles.PerformClick()
        frm.chkSheetmetal.Checked = False
        Assert.Equal({"a.par", "c.asm", "sub/d.par"}, Listed())
        frm.chkSub.Checked = False
        Assert.Equal({"a.par", "c.asm"}, Listed())
    End Sub
End Class
