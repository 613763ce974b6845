' Stand-in for Solid Edge, a CAD system that can't be had here: the application object and the
' document types, only as far as SERebuild uses them. CreateObject("SolidEdge.Application") makes
' SolidEdgeApplication by its ProgId.
Namespace SolidEdgeFramework
    Public Enum DocumentTypeConstants
        igPartDocument = 1
        igAssemblyDocument = 3
        igSheetMetalDocument = 4
    End Enum

    <System.Runtime.InteropServices.ProgId("SolidEdge.Application")>
    Public Class SolidEdgeApplication
        ' The document whose path the environment variable SE_ACTIVE_DOCUMENT names. Unset, it
        ' throws, as Solid Edge does with no document open.
        Public ReadOnly Property ActiveDocument As Object
            Get
                Dim sPath As String = Environment.GetEnvironmentVariable("SE_ACTIVE_DOCUMENT")
                If String.IsNullOrEmpty(sPath) Then Throw New InvalidOperationException("No document is open")
                Select Case IO.Path.GetExtension(sPath).ToLowerInvariant()
                    Case ".asm" : Return New SolidEdgeAssembly.AssemblyDocument(sPath)
                    Case ".par" : Return New SolidEdgePart.PartDocument(sPath)
                    Case ".psm" : Return New SolidEdgePart.SheetMetalDocument(sPath)
                End Select
                Throw New InvalidOperationException("Not a Solid Edge document: " & sPath)
            End Get
        End Property
    End Class
End Namespace
