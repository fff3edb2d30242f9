Public Class StartTests

    <Fact>
    Public Sub StartShowsOpeningAndReadsTheDefaultTireLoad()
        Dim m = MainWindow()
        Assert.Equal(EvroVel.gSoftwareVersion, StartText)
        Assert.True(Run(Function() m.IsMdiContainer))
        Assert.Contains("Opening", StartTitles)
        ' The Opening window is shown at start and read the first tire row of Data\TireLoadLookup.xml.
        Assert.Equal("ESAL", EvroVel.gLoadDescription)
        Assert.Equal(110.0, EvroVel.gtirePressure)
        Assert.Equal(4500.0, EvroVel.gtireLoad)
    End Sub

End Class
