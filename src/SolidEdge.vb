' The connection to Solid Edge: its active document and that document's type.
Module SolidEdge
    ''' <summary>
    ''' Returns False without a running Solid Edge or without an open document.
    ''' </summary>
    Public Function SolidEdgeTest() As Boolean
        Dim objApp As Object
        Try
            objApp = GetObject(, "SolidEdge.Application")
        Catch
            Try
                objApp = CreateObject("SolidEdge.Application")
            Catch
                Return False
            End Try
        End Try

        Try
            objSEdoc = objApp.ActiveDocument
        Catch
            Return False
        End Try

        Select Case objSEdoc.Type
            Case SolidEdgeFramework.DocumentTypeConstants.igAssemblyDocument
                strSEType = "assembly"
                objAsmDoc = objSEdoc
            Case SolidEdgeFramework.DocumentTypeConstants.igPartDocument
                strSEType = "part"
            Case SolidEdgeFramework.DocumentTypeConstants.igSheetMetalDocument
                strSEType = "sheetmetal"
        End Select
        Return True
    End Function
End Module
