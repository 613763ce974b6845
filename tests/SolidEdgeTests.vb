''' <summary>
''' Checks SolidEdgeTest: an .asm path in SE_ACTIVE_DOCUMENT gives "assembly" and sets objAsmDoc,
''' and a .par path gives "part". With the variable unset, ActiveDocument throws and the function
''' returns False. Dispose clears the variable for later tests.
''' </summary>
Public Class SolidEdgeTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("SE_ACTIVE_DOCUMENT", Nothing)
    End Sub

    <Fact>
    Public Sub FindsTheOpenAssemblyAndRefusesWithoutOne()
        Environment.SetEnvironmentVariable("SE_ACTIVE_DOCUMENT", "/tmp/top.asm")
        Assert.True(SolidEdge.SolidEdgeTest())
        Assert.Equal("assembly", strSEType)
        Assert.Equal("top.asm", objAsmDoc.Name)

        Environment.SetEnvironmentVariable("SE_ACTIVE_DOCUMENT", "/tmp/bracket.par")
        Assert.True(SolidEdge.SolidEdgeTest())
        Assert.Equal("part", strSEType)

        Environment.SetEnvironmentVariable("SE_ACTIVE_DOCUMENT", Nothing)
        Assert.False(SolidEdge.SolidEdgeTest())
    End Sub
End Class
