''' <summary>
''' Starting on each sample type opens its own menu: a part opens frmPart and stays locked by
''' StartOn, an assembly opens frmAssembly and a drawing opens frmDrawing.
''' </summary>
Public Class StartTests

    <Fact>
    Sub StartOnAPartLocksItAndOpensThePartMenu()
        Dim doc = StartOn("Bracket.SLDPRT")
        Dim forms = DriveModal(AddressOf OpenMenuForCurrentFileType, AddressOf CloseQuietly)
        Assert.IsType(Of frmPart)(forms.Single)
        Assert.True(doc.Locked)
    End Sub

    <Fact>
    Sub AssemblyAndDrawingGetTheirOwnMenus()
        StartOn("Frame.SLDASM")
        Assert.IsType(Of frmAssembly)(DriveModal(AddressOf OpenMenuForCurrentFileType, AddressOf CloseQuietly).Single)
        StartOn("Bracket.SLDDRW")
        Assert.IsType(Of frmDrawing)(DriveModal(AddressOf OpenMenuForCurrentFileType, AddressOf CloseQuietly).Single)
    End Sub

End Class
