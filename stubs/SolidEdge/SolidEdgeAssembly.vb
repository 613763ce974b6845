' Stand-in for Solid Edge's assembly document, which can't be had here: inserting a file only
' checks that it exists and writes the insert to standard output.
Namespace SolidEdgeAssembly
    Public Class AssemblyDocument
        Public ReadOnly Property Name As String
        Public ReadOnly Property Type As SolidEdgeFramework.DocumentTypeConstants = SolidEdgeFramework.DocumentTypeConstants.igAssemblyDocument
        Public ReadOnly Property Occurrences As New Occurrences

        Public Sub New(sPath As String)
            Name = IO.Path.GetFileName(sPath)
        End Sub
    End Class

    Public Class Occurrences
        Public Sub AddWithTransform(OccurrenceFileName As String, OriginX As Double, OriginY As Double, OriginZ As Double,
                                    AngleX As Double, AngleY As Double, AngleZ As Double)
            If Not IO.File.Exists(OccurrenceFileName) Then
                Throw New IO.FileNotFoundException("Cannot add occurrence", OccurrenceFileName)
            End If
            Console.WriteLine("added " & OccurrenceFileName & " at " & OriginX & " " & OriginY & " " & OriginZ)
        End Sub
    End Class
End Namespace
