<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SERebuild
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SERebuild))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnUpdateFiles = New System.Windows.Forms.Button()
        Me.btnProcess = New System.Windows.Forms.Button()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.lstFiles = New System.Windows.Forms.ListBox()
        Me.lstPath = New System.Windows.Forms.ListBox()
        Me.txtFilesFound = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.chkPar = New System.Windows.Forms.CheckBox()
        Me.chkSub = New System.Windows.Forms.CheckBox()
        Me.chkAssembly = New System.Windows.Forms.CheckBox()
        Me.chkSheetmetal = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtZ = New System.Windows.Forms.TextBox()
        Me.txtY = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtX = New System.Windows.Forms.TextBox()
        Me.fbdPath = New System.Windows.Forms.FolderBrowserDialog()
        Me.ofdFiles = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.99998!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.00002!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnExit, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnUpdateFiles, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnProcess, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtStatus, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnBrowse, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lstFiles, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lstPath, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtFilesFound, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 6)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 5)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(5)
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1470, 699)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.MistyRose
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnExit.ForeColor = System.Drawing.Color.DarkRed
        Me.btnExit.Location = New System.Drawing.Point(738, 523)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(723, 42)
        Me.btnExit.TabIndex = 24
        Me.btnExit.Text = "&Exit"
        Me.btnExit.UseVisualStyleBackColor = false
        '
        'btnUpdateFiles
        '
        Me.btnUpdateFiles.BackColor = System.Drawing.Color.Ivory
        Me.btnUpdateFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnUpdateFiles.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.btnUpdateFiles.Location = New System.Drawing.Point(9, 184)
        Me.btnUpdateFiles.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUpdateFiles.Name = "btnUpdateFiles"
        Me.btnUpdateFiles.Size = New System.Drawing.Size(721, 42)
        Me.btnUpdateFiles.TabIndex = 23
        Me.btnUpdateFiles.Text = "Update File List"
        Me.btnUpdateFiles.UseVisualStyleBackColor = false
        '
        'btnProcess
        '
        Me.btnProcess.BackColor = System.Drawing.Color.Honeydew
        Me.btnProcess.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnProcess.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnProcess.Location = New System.Drawing.Point(9, 523)
        Me.btnProcess.Margin = New System.Windows.Forms.Padding(4)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.Size = New System.Drawing.Size(721, 42)
        Me.btnProcess.TabIndex = 21
        Me.btnProcess.Text = "&Process"
        Me.btnProcess.UseVisualStyleBackColor = false
        '
        'txtStatus
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtStatus, 2)
        Me.txtStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStatus.Location = New System.Drawing.Point(9, 573)
        Me.txtStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = true
        Me.txtStatus.Size = New System.Drawing.Size(1452, 22)
        Me.txtStatus.TabIndex = 20
        '
        'btnBrowse
        '
        Me.btnBrowse.BackColor = System.Drawing.Color.Azure
        Me.btnBrowse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBrowse.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnBrowse.Location = New System.Drawing.Point(738, 184)
        Me.btnBrowse.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(723, 42)
        Me.btnBrowse.TabIndex = 18
        Me.btnBrowse.Text = "Browse to Folder"
        Me.btnBrowse.UseVisualStyleBackColor = false
        '
        'lstFiles
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.lstFiles, 2)
        Me.lstFiles.ColumnWidth = 300
        Me.lstFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFiles.FormattingEnabled = true
        Me.lstFiles.HorizontalScrollbar = true
        Me.lstFiles.ItemHeight = 16
        Me.lstFiles.Location = New System.Drawing.Point(9, 234)
        Me.lstFiles.Margin = New System.Windows.Forms.Padding(4)
        Me.lstFiles.MultiColumn = true
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstFiles.Size = New System.Drawing.Size(1452, 281)
        Me.lstFiles.TabIndex = 16
        '
        'lstPath
        '
        Me.lstPath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstPath.FormattingEnabled = true
        Me.lstPath.HorizontalScrollbar = true
        Me.lstPath.ItemHeight = 16
        Me.lstPath.Location = New System.Drawing.Point(738, 34)
        Me.lstPath.Margin = New System.Windows.Forms.Padding(4)
        Me.lstPath.Name = "lstPath"
        Me.lstPath.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstPath.Size = New System.Drawing.Size(723, 142)
        Me.lstPath.Sorted = true
        Me.lstPath.TabIndex = 15
        '
        'txtFilesFound
        '
        Me.txtFilesFound.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtFilesFound.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFilesFound.Location = New System.Drawing.Point(738, 9)
        Me.txtFilesFound.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFilesFound.Name = "txtFilesFound"
        Me.txtFilesFound.ReadOnly = true
        Me.txtFilesFound.Size = New System.Drawing.Size(723, 22)
        Me.txtFilesFound.TabIndex = 22
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125!))
        Me.TableLayoutPanel2.Controls.Add(Me.chkPar, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.chkSub, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.chkAssembly, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.chkSheetmetal, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 8)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel1.SetRowSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(723, 169)
        Me.TableLayoutPanel2.TabIndex = 25
        '
        'chkPar
        '
        Me.chkPar.AutoSize = true
        Me.chkPar.Checked = true
        Me.chkPar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkPar.Location = New System.Drawing.Point(4, 123)
        Me.chkPar.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPar.Name = "chkPar"
        Me.chkPar.Size = New System.Drawing.Size(590, 42)
        Me.chkPar.TabIndex = 4
        Me.chkPar.Text = "Par&t documents"
        Me.chkPar.UseVisualStyleBackColor = true
        '
        'chkSub
        '
        Me.chkSub.AutoSize = true
        Me.chkSub.Checked = true
        Me.chkSub.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSub.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSub.Location = New System.Drawing.Point(602, 29)
        Me.chkSub.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSub.Name = "chkSub"
        Me.TableLayoutPanel2.SetRowSpan(Me.chkSub, 2)
        Me.chkSub.Size = New System.Drawing.Size(117, 86)
        Me.chkSub.TabIndex = 0
        Me.chkSub.Text = "Unter- verzeichnisse"
        Me.chkSub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSub.UseVisualStyleBackColor = true
        '
        'chkAssembly
        '
        Me.chkAssembly.AutoSize = true
        Me.chkAssembly.Checked = true
        Me.chkAssembly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAssembly.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkAssembly.Location = New System.Drawing.Point(4, 29)
        Me.chkAssembly.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAssembly.Name = "chkAssembly"
        Me.chkAssembly.Size = New System.Drawing.Size(590, 39)
        Me.chkAssembly.TabIndex = 2
        Me.chkAssembly.Text = "Assem&bly documents"
        Me.chkAssembly.UseVisualStyleBackColor = true
        '
        'chkSheetmetal
        '
        Me.chkSheetmetal.AutoSize = true
        Me.chkSheetmetal.Checked = true
        Me.chkSheetmetal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSheetmetal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSheetmetal.Location = New System.Drawing.Point(4, 76)
        Me.chkSheetmetal.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSheetmetal.Name = "chkSheetmetal"
        Me.chkSheetmetal.Size = New System.Drawing.Size(590, 39)
        Me.chkSheetmetal.TabIndex = 1
        Me.chkSheetmetal.Text = "Sheet &Metal documents"
        Me.chkSheetmetal.UseVisualStyleBackColor = true
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Document Types"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel3.Controls.Add(Me.txtZ, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.txtY, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label4, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.txtX, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(8, 597)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(723, 94)
        Me.TableLayoutPanel3.TabIndex = 26
        '
        'txtZ
        '
        Me.txtZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtZ.Location = New System.Drawing.Point(364, 65)
        Me.txtZ.Name = "txtZ"
        Me.txtZ.Size = New System.Drawing.Size(356, 22)
        Me.txtZ.TabIndex = 5
        Me.txtZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtY
        '
        Me.txtY.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtY.Location = New System.Drawing.Point(364, 34)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(356, 22)
        Me.txtY.TabIndex = 4
        Me.txtY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(355, 32)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "dZ"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(3, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(355, 31)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "dY"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(355, 31)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "dX"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtX
        '
        Me.txtX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtX.Location = New System.Drawing.Point(364, 3)
        Me.txtX.Name = "txtX"
        Me.txtX.Size = New System.Drawing.Size(356, 22)
        Me.txtX.TabIndex = 3
        Me.txtX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'fbdPath
        '
        Me.fbdPath.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'ofdFiles
        '
        Me.ofdFiles.FileName = "OpenFileDialog1"
        '
        'SERebuild
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"),System.Drawing.Image)
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(1480, 709)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MinimumSize = New System.Drawing.Size(18, 400)
        Me.Name = "SERebuild"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "SERebuild"
        Me.TopMost = true
        Me.TableLayoutPanel1.ResumeLayout(false)
        Me.TableLayoutPanel1.PerformLayout
        Me.TableLayoutPanel2.ResumeLayout(false)
        Me.TableLayoutPanel2.PerformLayout
        Me.TableLayoutPanel3.ResumeLayout(false)
        Me.TableLayoutPanel3.PerformLayout
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents lstFiles As ListBox
    Friend WithEvents lstPath As ListBox
    Friend WithEvents fbdPath As FolderBrowserDialog
    Friend WithEvents ofdFiles As OpenFileDialog
    Friend WithEvents btnBrowse As Button
    Friend WithEvents chkAssembly As CheckBox
    Friend WithEvents chkSheetmetal As CheckBox
    Friend WithEvents chkSub As CheckBox
    Friend WithEvents txtStatus As TextBox
    Friend WithEvents btnProcess As Button
    Friend WithEvents txtFilesFound As TextBox
    Friend WithEvents btnExit As Button
    Friend WithEvents btnUpdateFiles As Button
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents txtZ As TextBox
    Friend WithEvents txtY As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtX As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents chkPar As CheckBox
End Class
