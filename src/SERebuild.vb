' Builds a Windows form that lists Solid Edge part (.par), sheet metal (.psm) and assembly (.asm)
' files from a chosen folder, and can include every subfolder below it. It inserts the listed or
' selected files into the active assembly as occurrences, spaced by a fixed X/Y/Z step. On load,
' settings are read from a per-user registry key and the Solid Edge connection is checked; on
' closing, the window geometry, offsets, folder and check box states are written back to that key.
' Browsing or updating rebuilds the shared sFolders array through GetSubFolders, shows it with
' FolderList, then refills the file list through LoadSEFiles, SetFileList and FileList, so those
' steps must run in that order.
Imports System.ComponentModel
Imports SolidEdgeAssembly
Imports SolidEdgeFramework
Imports SolidEdgePart
Imports Microsoft.Win32

Public Class SERebuild
    ''' <summary>
    ''' LadeForm runs before the connection check so the settings and the registry handle are ready.
    ''' End stops the whole application when there is no session or the active document is not an
    ''' assembly, because the insertion later works on objAsmDoc's occurrences.
    ''' </summary>
    Private Sub SERebuild_Load( sender As Object,  e As EventArgs) Handles MyBase.Load
        LadeForm()

        If SolidEdge.SolidEdgeTest() = True Then
            If strSEType <> "assembly" Then
                MessageBox.Show("ATTENTION: active document" & vbCrLf & objSEdoc.name & vbCrLf & "is no assembly document!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End
            End If
        Else
            MessageBox.Show("Attention - no connection to Solid Edge, or no document opend!", "Error at SERebuild", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

    End Sub
    Private Sub LadeForm()
        '----------------------------------------------------------------------------
        '-----  ermitteln der gespeicherten Grundeinstellungen und Definitionen
        '----------------------------------------------------------------------------

        Text = Application.ProductName & " - " & Application.ProductVersion
        ' Opened writable because the closing handler writes back through this same regApp handle;
        ' the key is created when missing so the handle exists on first run.
        regApp = Registry.CurrentUser.OpenSubKey("SOFTWARE\CadCam\SERebuild", True)
        If regApp Is Nothing Then 'Anlegen bei Bedarf
            regApp = Registry.CurrentUser.CreateSubKey("SOFTWARE\CadCam\SERebuild")
        End If

        If regApp IsNot Nothing Then 'Alles anzeigen lassen
            ' CType accepts both the strings written at closing and the numeric defaults. Position
            ' is clamped to at least 0 and size to at least 600 x 400, so a saved width of 450
            ' opens at 600.
            Dim Xpos As Integer = CType(regApp.GetValue("Xpos", 50), Integer)
            If Xpos < 0 Then Xpos = 0
            Dim Ypos As Integer = CType(regApp.GetValue("Ypos", 50), Integer)
            If Ypos < 0 Then Ypos = 0
            Dim Breite As Integer = CType(regApp.GetValue("Breite", 600), Integer)
            If Breite < 600 Then Breite = 600
            Dim Höhe As Integer = CType(regApp.GetValue("Höhe", 400), Integer)
            If Höhe < 400 Then Höhe = 400

            ' Offsets default to 0, 250 and 0. Writing them into the text boxes can also fire the
            ' TextChanged handlers, which parse the formatted text back into dX, dY and dZ.
            dX = CType(regApp.GetValue("dX", 0), Double)
            dY = CType(regApp.GetValue("dY", 250), Double)
            dZ = CType(regApp.GetValue("dZ", 0), Double)
            Me.Left = Xpos
            Me.Top = Ypos
            Me.Height = Höhe
            Me.Width = Breite

            txtX.Text = dX.ToString("0.00")
            txtY.Text = dY.ToString("0.00")
            txtZ.Text = dZ.ToString("0.00")

            sFolderPath = CType(regApp.GetValue("FolderPath", Application.StartupPath), String)
            ' A default of 1 converts to True, so all four options start checked when nothing is
            ' stored.
            chkPar.Checked = CType(regApp.GetValue("par", 1), Boolean)
            chkSheetmetal.Checked = CType(regApp.GetValue("psm", 1), Boolean)
            chkAssembly.Checked = CType(regApp.GetValue("asm", 1), Boolean)
            chkSub.Checked = CType(regApp.GetValue("sub", 1), Boolean)
        End If

        lstPath.Items.Add(sFolderPath)          'Default value, the current working directory
        sFolders(0) = sFolderPath               'Keep track of the individual top folder (name)
        ToolTip1.SetToolTip(lstFiles, "Select files to be added to the assembly (CTRL or multiple)" + vbCrLf +
                            "or Double Click to clear the current select set")
        ToolTip1.SetToolTip(txtX, "Define an offset in X for every occurence")
        ToolTip1.SetToolTip(txtY, "Define an offset in Y for every occurence")
        ToolTip1.SetToolTip(txtZ, "Define an offset in Z for every occurence")
        ToolTip1.SetToolTip(btnProcess, "Import selected files to the currently opened assembly")
        ToolTip1.SetToolTip(btnBrowse, "Select a different folder for file listing")
        ToolTip1.SetToolTip(btnUpdateFiles, "Update or create the file list from selected folder")

    End Sub

    Private Sub btnBrowse_Click( sender As Object,  e As EventArgs) Handles btnBrowse.Click
        If fbdPath.ShowDialog() <> DialogResult.OK Then Exit Sub 'Allow a new selection from the directory
        ' Resizing to index 1 leaves the top folder in slot 0 and one empty spare slot. sFolders
        ' keeps that trailing spare throughout, so valid entries run from 0 to UBound minus 1.
        ReDim sFolders(1)                                       'Reset the list of sub folders
        sFolderPath = fbdPath.SelectedPath                      'SelectedPath updated by user selection
        FileIO.FileSystem.CurrentDirectory = sFolderPath        'We also change the current directory
        sFolders(0) = sFolderPath                               'Store the current selected path
        bTopLevelFolder = False                                 'Prepare hiding the whole path
        ' A path ending in a backslash, such as a drive root, already contains the separator, so
        ' FileList must not skip an extra character when it cuts the base path off file names.
        If sFolderPath.Substring(sFolderPath.Length - 1, 1) = "\" Then
            bTopLevelFolder = True                              'The selected path is a top level directory
        End If
        sFolders(0) = sFolderPath                               'First entry   -   Top directory
        GetSubFolders(sFolderPath)                              'Check the entire stucture under the top
        FolderList()                                            'Update the ListBox with this list
        LoadSEFiles()                                           'Update the file listing, respecting options
        bBrowsed = True
    End Sub

    ''' <summary>
    ''' Rebuilds the folder tree from the current sFolderPath without a dialog, for example after
    ''' files were added on disk, and clears the file list before refilling it.
    ''' </summary>
    Private Sub btnUpdateFiles_Click( sender As Object,  e As EventArgs) Handles btnUpdateFiles.Click
        lstFiles.Items.Clear()                                  'Prepare 
        ReDim sFolders(1)                                       'Reset the list of sub folders
        sFolders(0) = sFolderPath                               'First entry   -   Top directory
        GetSubFolders(sFolderPath)                              'Find sub folder
        FolderList()                                            'Update select folder list
        LoadFileList()                                          'Update the SE file list
        bBrowsed = True
    End Sub

    ''' <summary>
    ''' Collects the direct subfolders of strDir into arrSubFolders and appends each to sFolders
    ''' before recursing, because Dir keeps a single enumeration state that a nested Dir call would
    ''' restart. Children are therefore listed before grandchildren: if top holds A and B, and A
    ''' holds A1, sFolders becomes top, A, B, A1.
    ''' </summary>
    Private Sub GetSubFolders(strDir)                           '-----search sub folder
        Dim strEntry, arrSubFolders() As String

        ' A trailing Slash is removed so the "\" joins below do not double it.
        If strDir.substring(strDir.length - 1, 1) = Slash Then
            strDir = strDir.substring(0, strDir.length - 1)
        End If

        ' Dir with the Directory attribute returns files as well as folders, so GetAttr filters
        ' out the entries that are not folders.
        strEntry = Dir(strDir & "\", FileAttribute.Directory)
        Do While strEntry <> ""
            If strEntry <> "." And strEntry <> ".." Then        ' Skip .. and . as there's no doubt they have folders!
                If (GetAttr(strDir & "\" & strEntry) And FileAttribute.Directory) = FileAttribute.Directory Then
                    'this is the part that counts
                    If IsInitializedArrayOfStrings(arrSubFolders) = False Then
                        ReDim arrSubFolders(0)
                    Else
                        ReDim Preserve arrSubFolders(UBound(arrSubFolders) + 1)
                    End If
                    arrSubFolders(UBound(arrSubFolders)) = strDir & "\" & strEntry

                    '----- now recursive part...
                    ReDim Preserve sFolders(UBound(sFolders) + 1)
                    ' Growing by one and writing to UBound minus 1 fills the previous spare slot
                    ' and adds a new one; from [top, spare], adding A gives [top, A, spare].
                    sFolders(UBound(sFolders) - 1) = strDir & "\" & strEntry
                End If
            End If
            ' Dir() without arguments continues the enumeration started above and returns an empty
            ' string when no entries remain.
            strEntry = Dir()
        Loop

        If IsInitializedArrayOfStrings(arrSubFolders) = True Then
            For x As Integer = LBound(arrSubFolders) To UBound(arrSubFolders)
                GetSubFolders(arrSubFolders(x))
            Next x
        End If
    End Sub

    ''' <summary>
    ''' An array that was never ReDim'd makes LBound throw, and the catch returns False. An array
    ''' with zero elements also returns False, because its UBound is below its LBound.
    ''' </summary>
    Private Function IsInitializedArrayOfStrings(ByRef strArray() As String) As Boolean
        '----- this function tells us if the string array
        '----- provided has been properly initialized
        Try
            Dim i As Integer = LBound(strArray)
            IsInitializedArrayOfStrings = (UBound(strArray) >= i)
        Catch ex As Exception
            IsInitializedArrayOfStrings = False
        End Try
    End Function
    Private Sub FolderList()
        Dim i As Integer
        lstPath.Items.Clear()                               'Prepare by clearing the list box
        ' Stops at UBound minus 1 to skip the empty spare slot at the end of sFolders.
        For i = 0 To UBound(sFolders) - 1
            lstPath.Items.Add(sFolders(i))                  'Add the top selected folder and all its dependant folders
        Next
    End Sub
    Private Sub LoadSEFiles()                               'Load the currently selected file in the listbox
        Dim i As Integer
        ' All collected folders are scanned only when subfolders are enabled and nothing is
        ' selected in lstPath; otherwise only the files of sFolderPath are listed.
        If chkSub.Checked = True And lstPath.SelectedItems.Count = 0 Then
            For i = 0 To UBound(sFolders) - 1
                SetFileList(sFolders(i))                    'If multiple path are checked, use this
            Next
        Else
            SetFileList(sFolderPath)                        'Load only the selected path
        End If
    End Sub
    Public Sub SetFileList( strPath As Object)
        ' The scan starts at the top folder, so the list box is cleared there, and the subfolders
        ' scanned after it append to the same list.
        If sFolderPath = strPath Then           'Clear the file list box if new selected item
            lstFiles.Items.Clear()
        End If
        If chkPar.Checked = True Then FileList(strPath, "*.par")               'Add the list of specific file types (DIRECTORY)
        If chkSheetmetal.Checked = True Then FileList(strPath, "*.psm")        'If the check box is check
        If chkAssembly.Checked = True Then FileList(strPath, "*.asm")          'Where the * represent the list of files in one specific DIRECTORY

        SetFilters()                            'Make sure a list of select editors entries is available
    End Sub
    Public Sub SetFilters()                     'Set the individual filter lists for enumeration use
        ' nFilters holds the index of the last filter, so -1 means none. With .par and .asm
        ' checked, Filters(0) is "*.par", Filters(1) is "*.asm" and nFilters ends at 1.
        nFilters = -1                           'Reset number of file types to be considered
        If chkPar.Checked = True Then
            nFilters = nFilters + 1
            Filters(nFilters) = "*.par"
        End If
        If chkSheetmetal.Checked = True Then
            nFilters = nFilters + 1
            Filters(nFilters) = "*.psm"
        End If
        If chkAssembly.Checked = True Then
            nFilters = nFilters + 1
            Filters(nFilters) = "*.asm"
        End If
    End Sub
    ''' <summary>
    ''' Adds the files of one folder that match Filter. Each is shown as a path relative to
    ''' sFolderPath, so files in subfolders keep their subfolder prefix.
    ''' </summary>
    Private Sub FileList(Path As String, Filter As String)
        Dim FileEntry As String
        Dim FileNameLength As Integer
        Dim BasePathLength As Integer

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        BasePathLength = sFolderPath.Length
        My.Computer.FileSystem.CurrentDirectory = Path
        txtStatus.Text = "Generating file list"
        ' Update repaints the status box at once, because the listing runs on the UI thread
        ' without processing messages.
        txtStatus.Update()

        For Each foundFile As String In FileIO.FileSystem.GetFiles(
    Path, FileIO.SearchOption.SearchTopLevelOnly, Filter)
            FileNameLength = foundFile.Length
            ' maxlen keeps the longest relative name seen across all calls, since nothing here
            ' resets it.
            If FileNameLength - BasePathLength > maxlen Then maxlen = FileNameLength - BasePathLength
            If bTopLevelFolder = True Then
                FileEntry = foundFile.Substring(BasePathLength, FileNameLength - BasePathLength)
            Else
                ' The extra 1 skips the separator after the base. With sFolderPath "D:\Parts" (8
                ' characters) and the file "D:\Parts\Sub\a.par" (18), the entry starts at index 9
                ' with length 9, giving "Sub\a.par".
                FileEntry = foundFile.Substring(BasePathLength + 1, FileNameLength - BasePathLength - 1)
            End If
            lstFiles.Items.Add(FileEntry)
        Next

        ' Sets the column width at 5 pixels per character, but only once names exceed 50
        ' characters; a longest name of 60 gives 300.
        If 5 * maxlen > 250 Then
            lstFiles.ColumnWidth = 5 * maxlen
        End If

        ' Processing is enabled only when the list holds at least one file, counting entries added
        ' by every call since the last clear.
        If lstFiles.Items.Count > 0 Then
            txtStatus.Text = "Files found, proceed with processing or select options"
            txtStatus.Update()
            intTotFileNameCount = lstFiles.Items.Count
            btnProcess.Enabled = True
        Else
            txtStatus.Text = "No files found, select options or browse to new location"
            btnProcess.Enabled = False
        End If

        txtFilesFound.Text = lstFiles.Items.Count
        txtFilesFound.Update()
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub LoadFileList()
        lstFiles.Items.Clear()
        LoadSEFiles()
    End Sub

    ''' <summary>
    ''' Changing a file type or the subfolder option relists the files, but only when bBrowsed is
    ''' True, which the browse and update buttons set after building sFolders.
    ''' </summary>
    Private Sub chkDocs_CheckedChanged( sender As Object,  e As EventArgs) Handles chkSub.CheckedChanged, chkSheetmetal.CheckedChanged, chkPar.CheckedChanged, chkAssembly.CheckedChanged
        If bBrowsed = True Then
            lstFiles.Items.Clear()
            LoadFileList()
        End If
    End Sub

    Private Sub btnExit_Click( sender As Object,  e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' x, y and z start at 0, so the first file is placed at the origin with no rotation. Each step
    ''' adds the offset divided by 1000, so with dY at 250 the third file lands at y = 0.5.
    ''' </summary>
    Private Sub btnProcess_Click( sender As Object,  e As EventArgs) Handles btnProcess.Click
        Dim strFilePath As String = ""
        Dim SelItemsCount As Integer = lstFiles.SelectedItems.Count
        Dim Occur As SolidEdgeAssembly.Occurrences = objAsmDoc.Occurrences
        Dim Count As Integer
        Dim x, y, z As Double

        ' With nothing selected, every listed file is inserted; otherwise only the selected ones
        ' are.
        If SelItemsCount = 0 Then
            For Each lstItem In lstFiles.Items
                Try
                    ' List entries are relative to sFolderPath, so joining them rebuilds the full
                    ' path, including any subfolder prefix.
                    strFilePath = sFolderPath & "\" & lstItem
                    Occur.AddWithTransform(strFilePath, x, y, z, 0, 0, 0)
                    Count = Count + 1
                    txtStatus.Text = "document added:   " & Count & vbTab & strFilePath
                Catch ex As Exception
                End Try
                ' The position advances even when a file fails to insert, so a failed file leaves
                ' a gap in the row; the empty catch skips it without counting it.
                x = x + dX / 1000
                y = y + dY / 1000
                z = z + dZ / 1000
            Next
        Else
            For Each selItem In lstFiles.SelectedItems
                Try
                    strFilePath = sFolderPath & "\" & selItem
                    Occur.AddWithTransform(strFilePath, x, y, z, 0, 0, 0)
                    Count = Count + 1
                    txtStatus.Text = "document added:   " & Count & vbTab & strFilePath
                Catch ex As Exception
                End Try
                x = x + dX / 1000
                y = y + dY / 1000
                z = z + dZ / 1000
            Next
        End If
    End Sub

    Private Sub SERebuild_Closing( sender As Object,  e As CancelEventArgs) Handles MyBase.Closing
        ' Values are stored as strings, booleans and doubles, and LadeForm converts them back with
        ' CType; the trailing notes give the defaults it uses.
        regApp.SetValue("Xpos", Me.Left.ToString)              ' 50
        regApp.SetValue("Ypos", Me.Top.ToString)                ' 50
        regApp.SetValue("Breite", Me.Width.ToString)        ' 600
        regApp.SetValue("Höhe", Me.Height.ToString)         ' 400
        regApp.SetValue("dX", dX)
        regApp.SetValue("dY", dY)
        regApp.SetValue("dZ", dZ)
        regApp.SetValue("FolderPath", sFolderPath)
        regApp.SetValue("par", chkPar.Checked)
        regApp.SetValue("psm", chkSheetmetal.Checked)
        regApp.SetValue("asm", chkAssembly.Checked)
        regApp.SetValue("sub", chkSub.Checked)

    End Sub

    Private Sub txtX_TextChanged( sender As Object,  e As EventArgs) Handles txtX.TextChanged
        ' TryParse sets dX to 0 when the text is not a number, so an empty or invalid box gives no
        ' offset on that axis.
        Double.TryParse(txtX.Text, dX)
    End Sub
    Private Sub txtY_TextChanged( sender As Object,  e As EventArgs) Handles txtY.TextChanged
        Double.TryParse(txtY.Text, dY)
    End Sub

    Private Sub txtZ_TextChanged( sender As Object,  e As EventArgs) Handles txtZ.TextChanged
        Double.TryParse(txtZ.Text, dZ)
    End Sub

    ''' <summary>
    ''' Clearing the selection makes btnProcess insert every listed file.
    ''' </summary>
    Private Sub lstFiles_DoubleClick( sender As Object,  e As EventArgs) Handles lstFiles.DoubleClick
        lstFiles.SelectedItems.Clear()
    End Sub
End Class
