''' <summary>
''' Catch-Up and Delayed Quote against the stand-in quote server.
''' </summary>
Public Class DownloadTests
    Implements IClassFixture(Of QuoteServerProcess)

    ''' <summary>
    ''' Start runs before every test because WithTheServerDownBothSayTheyCannotReachIt stops the
    ''' shared server, and the tests can run in any order.
    ''' </summary>
    Public Sub New(ByVal server As QuoteServerProcess)
        QuoteServerProcess.Start()
    End Sub

    <Fact>
    Public Sub CatchUpAppendsEveryMissingDayThenTheQuoteOverwritesTheLastDay()
        Using h As New Harness()
            h.Click("Button18_Click")
            ' The two rows present before the click (see the server-down test) plus 260 appended
            ' days give 262, both in the grid and in the database.
            Assert.Equal(262, h.Rows)
            Assert.Equal(262L, h.Stored("SELECT COUNT(*) FROM ABTable"))
            Assert.Equal(New Date(1993, 11, 19), CDate(h.Cell("Date1", 2)))
            Assert.Equal(50.81, CDbl(h.Cell("NTAdjClose", 2)))
            ' DR is JDSU's adjusted close over NT's: 25.35 / 50.81 ≈ 0.4989.
            Assert.Equal(25.35 / 50.81, CDbl(h.Cell("DR", 2)), 9)
            ' FR moves one tenth of the way from the previous row's FR toward the new DR. Lo and
            ' Hi are 5% below and above it.
            Dim fr As Double = CDbl(h.Cell("FR", 1)) + 0.1 * (25.35 / 50.81 - CDbl(h.Cell("FR", 1)))
            Assert.Equal(fr, CDbl(h.Cell("FR", 2)), 9)
            Assert.Equal(fr * 0.95, CDbl(h.Cell("Lo", 2)), 9)
            Assert.Equal(fr * 1.05, CDbl(h.Cell("Hi", 2)), 9)
            ' Row 261 holds the newest day served, 1994-11-17.
            Assert.Equal(New Date(1994, 11, 17), CDate(h.Cell("Date1", 261)))
            Assert.Equal(24.66, CDbl(h.Cell("JDSUAdjClose", 261)))
            Assert.Contains(h.Messages, Function(m) m.StartsWith("Signals are not valid until Back Test is run."))
        End Using
    End Sub

    <Fact>
    Public Sub DelayedQuoteAppendsALaterDayThenOverwritesTheSameDay()
        Using h As New Harness()
            ' The first quote is later than the stored last day, so it is appended as row 2. The
            ' second click brings the same date, so row 2 is overwritten instead: the row count
            ' stays 3, FR keeps its value and row 1 is left alone.
            h.Click("Button13_Click")
            Assert.Equal(3, h.Rows)
            Assert.Equal(New Date(1994, 11, 17), CDate(h.Cell("Date1", 2)))
            Assert.Equal(47.65, CDbl(h.Cell("NTClose", 2)))
            Dim before As Object = h.Cell("FR", 2)
            h.Click("Button13_Click")
            Assert.Equal(3, h.Rows)
            Assert.Equal(47.65, CDbl(h.Cell("NTClose", 2)))
            Assert.Equal(before, h.Cell("FR", 2))
            Assert.Equal(50.5, CDbl(h.Cell("NTClose", 1)))
        End Using
    End Sub

    <Fact>
    Public Sub DelayedQuoteReadsItsMonthFirstDateUnderADayFirstCulture()
        ' Under en-GB a month-first date such as 11/17/1994 cannot be read day-first. The test
        ' checks that the quote's date still lands on 1994-11-17.
        Harness.InCulture("en-GB",
            Sub()
                Using h As New Harness()
                    h.Click("Button13_Click")
                    Assert.Equal(3, h.Rows)
                    Assert.Equal(New Date(1994, 11, 17), CDate(h.Cell("Date1", 2)))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub WithTheServerDownBothSayTheyCannotReachIt()
        ' With the server stopped, neither the quote nor the catch-up may add rows, and each must
        ' show its own message.
        QuoteServerProcess.Stop()
        Using h As New Harness()
            h.Click("Button13_Click")
            h.Click("Button18_Click")
            Assert.Equal(2, h.Rows)
            Assert.Contains("Unable to reach Yahoo server.", h.Messages)
            Assert.Contains("Download from Yahoo historical quotes is not available", h.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub UpdateFromFilesStopsAtADateMismatchOrUnequalFiles()
        Using h As New Harness()
            ' The first day agrees and is appended; the second day's dates differ.
            Dim header As String = "Date,Open,High,Low,Close,Volume,Adj Close" & vbLf
            ' The files are newest first, so the matching 1993-11-19 lines are handled before the
            ' 1993-11-22 and 1993-11-23 lines, which disagree.
            IO.File.WriteAllText("C:\dbLongShortSignal\Temp_csv\NT.csv", header & "1993-11-22,1,1,1,51,1,51" & vbLf & "1993-11-19,1,1,1,50.8,1,50.8" & vbLf)
            IO.File.WriteAllText("C:\dbLongShortSignal\Temp_csv\JDSU.csv", header & "1993-11-23,1,1,1,26,1,26" & vbLf & "1993-11-19,1,1,1,25.3,1,25.3" & vbLf)
            Assert.False(CBool(h.CallPrivate("UpdateDatabaseFromFiles")))
            Assert.Equal(3, h.Rows)
            ' One NT line against two JDSU lines also gives False and appends nothing.
            IO.File.WriteAllText("C:\dbLongShortSignal\Temp_csv\NT.csv", header & "1993-11-22,1,1,1,51,1,51" & vbLf)
            IO.File.WriteAllText("C:\dbLongShortSignal\Temp_csv\JDSU.csv", header & "1993-11-23,1,1,1,26,1,26" & vbLf & "1993-11-22,1,1,1,26,1,26" & vbLf)
            Assert.False(CBool(h.CallPrivate("UpdateDatabaseFromFiles")))
            Assert.Equal(3, h.Rows)
            ' A file that cannot be opened gives False as well.
            IO.File.Delete("C:\dbLongShortSignal\Temp_csv\JDSU.csv")
            ' A missing JDSU file, and then both files missing, each return False without touching
            ' the rows.
            Assert.False(CBool(h.CallPrivate("UpdateDatabaseFromFiles")))
            IO.File.Delete("C:\dbLongShortSignal\Temp_csv\NT.csv")
            Assert.False(CBool(h.CallPrivate("UpdateDatabaseFromFiles")))
            Assert.Equal(3, h.Rows)
        End Using
    End Sub

End Class
