''' <summary>
''' Tests GPXCHANGE conversion by writing a fixed GPX sample to a temp file, running GPXChange in a
''' given mode, joining its worker thread and then checking the output with XPath. The sample holds
''' metadata, one waypoint and two tracks with three timed points. Mode 0 sets elevations to zero
''' and mode 1 removes them. Both modes must keep the metadata and waypoint names, append "-NE" to
''' each track name and keep every time. A broken input must set errorMessage, write no output and
''' leave the same object usable for a later run.
''' </summary>
Public Class GPXCHANGETests

    Private Const Track As String =
        "<gpx><metadata><name>Meta</name></metadata>" +
        "<wpt lat=""35"" lon=""139""><ele>12.5</ele><name>Point</name></wpt>" +
        "<trk><name>Run</name><trkseg><trkpt lat=""35"" lon=""139""><ele>10</ele><time>2020-01-01T00:00:00Z</time></trkpt>" +
        "<trkpt lat=""35.1"" lon=""139.1""><ele>11</ele><time>2020-01-01T00:01:00Z</time></trkpt></trkseg></trk>" +
        "<trk><name>Walk</name><trkseg><trkpt lat=""36"" lon=""140""><ele>20</ele><time>2020-01-02T00:00:00Z</time></trkpt></trkseg></trk></gpx>"

    ' Converts the track as the window does, waits for the thread and returns the written document.
    Private Function Convert(mode As Integer) As XmlDocument
        Dim inFile = Path.GetTempFileName()
        Dim outFile = Path.GetTempFileName()
        File.WriteAllText(inFile, Track)
        Dim gpx As New GPXCHANGE
        gpx.GPXChange(inFile, outFile, mode)
        ' Joining first makes the worker's flags and output file final before they are read.
        gpx.threadSub.Join()
        Assert.False(gpx.flagBusy)
        Assert.Null(gpx.errorMessage)
        Dim doc As New XmlDocument
        doc.Load(outFile)
        File.Delete(inFile)
        File.Delete(outFile)
        Return doc
    End Function

    Private Sub AssertNamesAndTimes(doc As XmlDocument)
        Assert.Equal("Meta", doc.SelectSingleNode("/gpx/metadata/name").InnerText)
        Assert.Equal("Point", doc.SelectSingleNode("/gpx/wpt/name").InnerText)
        Dim names = doc.SelectNodes("/gpx/trk/name")
        Assert.Equal("Run-NE", names(0).InnerText)
        Assert.Equal("Walk-NE", names(1).InnerText)
        Dim times = doc.SelectNodes("//time")
        ' Three times come from the two points of Run and one of Walk, so times(1) checks the
        ' second point of Run in document order.
        Assert.Equal(3, times.Count)
        Assert.Equal("2020-01-01T00:01:00Z", times(1).InnerText)
    End Sub

    <Fact>
    Public Sub Mode0SetsEveryEleToZero()
        Dim doc = Convert(0)
        Dim eles = doc.SelectNodes("//ele")
        ' Four ele elements means one waypoint plus three track points, so waypoint elevation is
        ' changed too.
        Assert.Equal(4, eles.Count)
        For Each ele As XmlNode In eles
            Assert.Equal("0", ele.InnerText)
        Next
        AssertNamesAndTimes(doc)
    End Sub

    <Fact>
    Public Sub Mode1RemovesEveryEle()
        Dim doc = Convert(1)
        Assert.Equal(0, doc.SelectNodes("//ele").Count)
        AssertNamesAndTimes(doc)
    End Sub

    ' A broken file ends the job with an error instead of ending the program; the next job starts clean.
    <Fact>
    Public Sub BrokenInputIsReportedAndWritesNothing()
        Dim inFile = Path.GetTempFileName()
        ' GetTempFileName never creates this ".out" path, so File.Exists shows whether the run
        ' wrote anything.
        Dim outFile = inFile + ".out"
        File.WriteAllText(inFile, "<gpx><trk><name>Run</name>")
        Dim gpx As New GPXCHANGE
        gpx.GPXChange(inFile, outFile, 0)
        gpx.threadSub.Join()
        Assert.False(gpx.flagBusy)
        Assert.NotNull(gpx.errorMessage)
        Assert.False(File.Exists(outFile))
        File.WriteAllText(inFile, Track)
        ' Reusing the same object checks that the earlier errorMessage is cleared when the next
        ' run succeeds.
        gpx.GPXChange(inFile, outFile, 0)
        gpx.threadSub.Join()
        Assert.Null(gpx.errorMessage)
        Assert.True(File.Exists(outFile))
        File.Delete(inFile)
        File.Delete(outFile)
    End Sub
End Class
