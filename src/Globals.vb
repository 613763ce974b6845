' Shared state of the form: its settings key, offsets, folders, filters and the Solid Edge
' documents that SolidEdgeTest finds.
Module Globals
    Public regApp As Microsoft.Win32.RegistryKey
    Public dX, dY, dZ As Double
    Public sFolderPath As String
    ' Slot 0 is the top folder, and the last slot stays empty (see GetSubFolders).
    Public sFolders(1) As String
    Public bTopLevelFolder As Boolean
    Public bBrowsed As Boolean
    Public Slash As String = "\"
    Public maxlen As Integer
    Public intTotFileNameCount As Integer
    Public nFilters As Integer
    Public Filters(2) As String
    Public strSEType As String
    Public objSEdoc As Object
    Public objAsmDoc As SolidEdgeAssembly.AssemblyDocument
End Module
