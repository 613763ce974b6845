' Stand-in for Solid Edge's part and sheet-metal documents, which can't be had here: a name and
' a type.
Namespace SolidEdgePart
    Public Class PartDocument
        Public ReadOnly Property Name As String
        Public ReadOnly Property Type As SolidEdgeFramework.DocumentTypeConstants = SolidEdgeFramework.DocumentTypeConstants.igPartDocument

        Public Sub New(sPath As String)
            Name = IO.Path.GetFileName(sPath)
        End Sub
    End Class

    Public Class SheetMetalDocument
        Public ReadOnly Property Name As String
        Public ReadOnly Property Type As SolidEdgeFramework.DocumentTypeConstants = SolidEdgeFramework.DocumentTypeConstants.igSheetMetalDocument

        Public Sub New(sPath As String)
            Name = IO.Path.GetFileName(sPath)
        End Sub
    End Class
End Namespace
