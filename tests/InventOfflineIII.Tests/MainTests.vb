''' <summary>
''' Checks startup. With no Inventory folder, the program creates it and opens only the refresh
''' form, and the version menu text reads like v.1.2.3. With a catalogue, it opens the survey form
''' and creates one Invent_*.txt file. A second start and tmiStartInvent reuse that file.
''' </summary>
Public Class MainTests
    <Fact>
    Public Sub WithoutCatalogueOpensRefreshAndCreatesInventoryFolder()
        Prepare()
        RunProgram(Sub(main)
                       Assert.True(Directory.Exists(Inventory))
                       Assert.NotNull(Child(Of InventOfflineIII.frmOn2Off)(main))
                       Assert.Null(Child(Of InventOfflineIII.frmInvent)(main))
                       Assert.Matches("^v\.\d+\.\d+\.\d+$", MenuItem(main, "tmiVersion").Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub WithCatalogueOpensSurveyWithOneSurveyFile()
        Prepare({"B0001"})
        RunProgram(Sub(main) Assert.NotNull(Child(Of InventOfflineIII.frmInvent)(main)))
        Dim files = Directory.GetFiles(Inventory, "Invent_*.txt")
        Assert.Single(files)
        RunProgram(Sub(main) Click(main, "tmiStartInvent"))
        Assert.Equal(files, Directory.GetFiles(Inventory, "Invent_*.txt"))
    End Sub
End Class
