''' <summary>
''' Back test, reset cash, synchronise, shares, NT tweak, report, split tools and licence through
''' Form1's own handlers, behind the licence check.
''' </summary>
Public Class HandlerTests
    Implements IClassFixture(Of QuoteServerProcess)

    Public Sub New(ByVal server As QuoteServerProcess)
        QuoteServerProcess.Start()
    End Sub

    ''' <summary>
    ''' Gathers the Signal1 text of every row from top to bottom, so a signal's list index equals
    ''' its row index.
    ''' </summary>
    Private Shared Function Signals(ByVal h As Harness) As List(Of String)
        Return Enumerable.Range(0, h.Rows).Select(Function(i) CStr(h.Cell("Signal1", i))).ToList()
    End Function

    <Fact>
    Public Sub BackTestOpensAndClosesBothWaysAndKeepsValuesConsistent()
        Using h As New Harness()
            ' The catch-up loads 262 rows of history before the back test runs over them.
            h.Click("Button18_Click")
            h.Click("Button2_Click")
            Dim s As List(Of String) = Signals(h)
            Assert.Contains("Buy Ratio: Open", s)
            Assert.Contains("Sell Ratio:Open", s)
            Assert.Contains("Close: Profit", s)
            ' Row 0 is skipped. On every later row, Value1 must equal cash plus both holdings at
            ' their adjusted closes, to four decimals.
            For i As Integer = 1 To h.Rows - 1
                Dim value As Double = CDbl(h.Cell("Cash1", i)) + CDbl(h.Cell("SharesDSU", i)) * CDbl(h.Cell("JDSUAdjClose", i)) + CDbl(h.Cell("SharesNT", i)) * CDbl(h.Cell("NTAdjClose", i))
                Assert.Equal(value, CDbl(h.Cell("Value1", i)), 4)
            Next
            ' At the first long opening, DR must be at or below Lo, which is at least 5% under FR.
            Dim open As Integer = s.IndexOf("Buy Ratio: Open")
            Assert.True(CDbl(h.Cell("DR", open)) <= CDbl(h.Cell("Lo", open)))
            Assert.False(LongShortSignal.My.Settings.NagOnBackTestMS)
            ' The last signal must reach the database, not just the grid.
            Assert.Equal(CStr(h.Cell("Signal1", h.Rows - 1)), CStr(h.Stored("SELECT Signal1 FROM ABTable ORDER BY ID1 DESC LIMIT 1")))
        End Using
    End Sub

    <Fact>
    Public Sub BackTestClosesALongAtTheReflectedLevelAndThenLocksFiveRows()
        Using h As New Harness()
            h.Click("Button18_Click")
            h.Click("Button2_Click")
            Dim s As List(Of String) = Signals(h)
            Dim loss As Integer = s.IndexOf("Close: Loss")
            Dim open As Integer = s.LastIndexOf("Buy Ratio: Open", loss)
            Assert.True(open > 0 AndAlso s.IndexOf("Sell Ratio:Open", open) > loss)
            ' The closing level mirrors the opening DR about FR. For example, DR 0.47 and FR 0.50
            ' give 2·0.47 − 0.50 = 0.44. The loss close comes on the first day DR is at or below
            ' 0.44; every day in between must hold with DR above it.
            Dim level As Double = 2 * CDbl(h.Cell("DR", open)) - CDbl(h.Cell("FR", open))
            Assert.True(CDbl(h.Cell("DR", loss)) <= level)
            For i As Integer = open + 1 To loss - 1
                Assert.Equal("Hold Positions", s(i))
                Assert.True(CDbl(h.Cell("DR", i)) > level)
            Next
            ' Str puts a leading space before a positive number, so i = 1 expects "Locked:  5
            ' Days" (two spaces), counting down to 1. During the lock, NT shares are 0 and cash
            ' stays at the value from the loss row.
            For i As Integer = 1 To 5
                Assert.Equal("Locked: " & Str(6 - i) & " Days", s(loss + i))
                Assert.Equal(0, CDbl(h.Cell("SharesNT", loss + i)))
                Assert.Equal(CDbl(h.Cell("Cash1", loss)), CDbl(h.Cell("Cash1", loss + i)))
            Next
            ' The sixth row after the loss must be free again.
            Assert.DoesNotContain("Locked", s(loss + 6))
        End Using
    End Sub

    <Fact>
    Public Sub BackTestErrorResetsTheSeedCashOnlyWhenItIsEmpty()
        Using h As New Harness()
            h.Click("Button18_Click")
            h.Cell("Cash1", 0) = 2500.0
            ' A DBNull in DR at row 5 makes the back test fail partway through.
            h.Cell("DR", 5) = DBNull.Value
            h.Click("Button2_Click")
            ' The seed cash was set, so the error leaves it at 2500 and no cash message appears.
            ' Once row 0's cash is emptied, the error path restores 10000 and shows the cash
            ' message.
            Assert.Equal(2500, CDbl(h.Cell("Cash1", 0)))
            Assert.DoesNotContain("Cash must have a non-zero value.", h.Messages)
            Assert.Contains(h.Messages, Function(m) m.Contains("DBNull"))
            h.Cell("Cash1", 0) = DBNull.Value
            h.Click("Button2_Click")
            Assert.Equal(10000, CDbl(h.Cell("Cash1", 0)))
            Assert.Contains("Cash must have a non-zero value.", h.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ResetInitialCashSetsRowZeroAndRefusesBadInput()
        Using h As New Harness()
            h.Form.MaskedTextBox1.Text = "2500"
            h.Click("Button12_Click")
            ' The new cash goes into row 0 only; row 1 keeps cash 0 and the "100% Cash" signal.
            Assert.Equal(2500, CDbl(h.Cell("Cash1", 0)))
            Assert.Equal(0, CDbl(h.Cell("Cash1", 1)))
            Assert.Equal("100% Cash", CStr(h.Cell("Signal1", 1)))
            ' An empty value, text and an amount above the range are each refused. Cash returns to
            ' 10000, the box shows "10000.00", the grid's edit mode is restored, and exactly three
            ' range messages are shown.
            For Each bad As String In {"", "abc", "2000000"}
                h.Form.MaskedTextBox1.Text = bad
                h.Click("Button12_Click")
                Assert.Equal(10000, CDbl(h.Cell("Cash1", 0)))
                Assert.Equal("10000.00", h.Form.MaskedTextBox1.Text)
                Assert.Equal(DataGridViewEditMode.EditOnKeystrokeOrF2, h.Form.DataGridView1.EditMode)
            Next
            Assert.Equal(3, h.Messages.Where(Function(m) m.StartsWith("Initial cash must be between 0.01")).Count())
        End Using
    End Sub

    <Fact>
    Public Sub SynchroniseOnTheAllCashPathFindsTheStartingCash()
        Using h As New Harness()
            h.Form.MaskedTextBox2.Text = "20000"
            ' On this all-cash path the value at the chosen date equals the cash, so synchronising
            ' to 20000 must make the starting cash 20000. The setting keeps the text as typed.
            h.Form.DateTimePicker1.Value = New Date(1993, 11, 18)
            h.Click("Button3_Click")
            Assert.Equal(20000, CDbl(h.Cell("Cash1", 0)), 6)
            Assert.Equal("20000", LongShortSignal.My.Settings.ValueToSynchronizeBackTestStrMS)
        End Using
    End Sub

    <Fact>
    Public Sub NewtonReturnsTheStartingCashAndRefineStepsUpTowardTheTarget()
        Using h As New Harness()
            h.Click("Button18_Click")
            Dim x As Integer = h.Rows - 1
            ' Newton's result is written as the starting cash and value. A back test then confirms
            ' that row x reaches 15000 to two decimals.
            Dim cash As Double = CDbl(h.CallPrivate("Newton", x, 15000.0, 6))
            h.Cell("Cash1", 0) = cash
            h.Cell("Value1", 0) = cash
            h.Click("Button2_Click")
            Assert.Equal(15000, CDbl(h.Cell("Value1", x)), 2)
            ' The value at row x lies below the target, so each step raises the cash by a cent.
            Dim target As Double = CDbl(h.Cell("Value1", x)) + 0.05
            Dim before As Double = CDbl(h.Cell("Cash1", 0))
            ' Refine must raise the cash by between half a cent and ten cents and end within 0.05
            ' of the target.
            h.CallPrivate("Refine", x, target)
            Assert.InRange(CDbl(h.Cell("Cash1", 0)), before + 0.005, before + 0.1)
            Assert.True(Math.Abs(CDbl(h.Cell("Value1", x)) - target) < 0.05)
        End Using
    End Sub

    <Fact>
    Public Sub CalculateSharesSplitsTheCashOverBothStocks()
        Using h As New Harness()
            h.Click("Button23_Click")
            ' Each stock gets 5000 at the last closes: 5000 / 50.5 shows as "99.0" and 5000 / 25.1
            ' as "199.2".
            Assert.Equal(Format(5000 / 50.5, "###,###,###,###,##0.0"), h.Form.TextBox27.Text)
            Assert.Equal(Format(5000 / 25.1, "###,###,###,###,##0.0"), h.Form.TextBox28.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TweakNtMovesTheLastRowsNtPrices()
        Using h As New Harness()
            ' One click raises the last row's NT close from 50.5 to 50.51 in the grid and in the
            ' stored adjusted close, leaving JDSU unchanged.
            h.Click("Button19_Click")
            Assert.Equal(50.51, CDbl(h.Cell("NTClose", 1)), 9)
            Assert.Equal(25.1, CDbl(h.Cell("JDSUClose", 1)), 9)
            Assert.Equal(50.51, CDbl(h.Stored("SELECT NTAdjClose FROM ABTable WHERE ID1 = 2")), 9)
        End Using
    End Sub

    <Fact>
    Public Sub TweakNtUnderADecimalCommaCultureMovesThePricesByTheStep()
        Harness.InCulture("fr-FR",
            Sub()
                Using h As New Harness()
                    ' Under fr-FR, where the decimal separator is a comma, these five clicks
                    ' together must take NT from 50.5 to 50.6, in the grid and in the database.
                    For Each handler As String In {"Button19_Click", "Button21_Click", "Button21_Click", "Button22_Click", "Button20_Click"}
                        h.Click(handler)
                    Next
                    Assert.Equal(50.6, CDbl(h.Cell("NTAdjClose", 1)), 9)
                    Assert.Equal(25.1, CDbl(h.Cell("JDSUClose", 1)), 9)
                    Assert.Equal(50.6, CDbl(h.Stored("SELECT NTClose FROM ABTable WHERE ID1 = 2")), 9)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub ReportGivesGrowthAndRatesAndRefusesBadDates()
        Using h As New Harness()
            h.Click("Button18_Click")
            h.Click("Button9_Click")
            h.Click("Button10_Click")
            h.Click("Button14_Click")
            ' The expected report values follow from the back-tested rows: start 10,000.00, end at
            ' the last Value1, and growth as a percentage of 10000.
            Assert.Equal("10,000.00", h.Form.TextBox15.Text)
            Dim last As Double = CDbl(h.Cell("Value1", h.Rows - 1))
            Assert.Equal(Format(last, "###,###,###,##0.00"), h.Form.TextBox16.Text)
            Assert.Equal(Format(100 * last / 10000 - 100, "###,###,###,##0.00"), h.Form.TextBox17.Text)
            Assert.Equal(Format(365 / 365.2425, "###,###,###,##0.000000"), h.Form.TextBox26.Text)
            ' The cash percentage counts rows holding no shares of either stock, over all rows, to
            ' three decimals.
            Dim cashRows As Integer = Enumerable.Range(0, h.Rows).Count(Function(i) CDbl(h.Cell("SharesNT", i)) = 0 AndAlso CDbl(h.Cell("SharesDSU", i)) = 0)
            Assert.Equal(Format(100 * cashRows / h.Rows, "##0.000"), h.Form.TextBox25.Text)

            ' The three FROM dates are checked in turn. 1990-01-02 lies before the first row,
            ' 1993-11-20 is a Saturday with no row, and 1994-11-17 is the last day, so it is not
            ' older than TO. The last three messages must appear in that order.
            h.Form.DateTimePicker5.Value = New Date(1990, 1, 2)
            h.Click("Button14_Click")
            h.Form.DateTimePicker5.Value = New Date(1993, 11, 20)
            h.Click("Button14_Click")
            h.Form.DateTimePicker5.Value = New Date(1994, 11, 17)
            h.Click("Button14_Click")
            Assert.Equal({"FROM date outside database range.", "FROM date not in database.  Avoid weekends and holidays", "'FROM date' is not older than 'TO date'."}, h.Messages.Skip(h.Messages.Count - 3).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub SplitToolsScalePricesBeforeTheDateAndRefuseBadInput()
        Using h As New Harness()
            ' The values 2 and 1 must produce a multiplier of 2. Applied to NT at 1993-11-18, it
            ' takes row 0's adjusted close to 100 with factor 0.5 and leaves row 1 at 50.5.
            h.Form.TextBox8.Text = "2"
            h.Form.TextBox9.Text = "1"
            h.Click("Button15_Click")
            Assert.Equal("2", h.Form.TextBox7.Text)
            h.Form.DateTimePicker3.Value = New Date(1993, 11, 18)
            h.Form.RadioButton4.Checked = True
            h.Click("Button6_Click")
            Assert.Equal(100, CDbl(h.Cell("NTAdjClose", 0)))
            Assert.Equal(0.5, CDbl(h.Cell("NTAdjFactor", 0)))
            Assert.Equal(50.5, CDbl(h.Cell("NTAdjClose", 1)))
            ' An empty, a negative and a non-numeric multiplier are each refused and leave the
            ' prices as they were.
            h.Form.TextBox7.Text = ""
            h.Click("Button6_Click")
            h.Form.TextBox7.Text = "-1"
            h.Click("Button6_Click")
            h.Form.TextBox7.Text = "abc"
            h.Click("Button6_Click")
            Assert.Equal(100, CDbl(h.Cell("NTAdjClose", 0)))
            Assert.Contains("Multiplier is empty", h.Messages)
            Assert.Equal(2, h.Messages.Where(Function(m) m = "Multiplier must be a positive number").Count())
            ' The catch-up fills the range, so both a non-trading day inside it and a date before
            ' its first row can be refused.
            h.Click("Button18_Click")
            h.Form.TextBox7.Text = "2"
            h.Form.DateTimePicker3.Value = New Date(1993, 11, 20)
            h.Click("Button6_Click")
            h.Form.DateTimePicker3.Value = New Date(1990, 1, 2)
            h.Click("Button6_Click")
            Assert.Equal(100, CDbl(h.Cell("NTAdjClose", 0)))
            Assert.Equal({"Date not in database.", "Date outside database range."}, h.Messages.Skip(h.Messages.Count - 2).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub LicenceRefusesWhatDoesNotMatchAndKeepsTheComputerId()
        Dim id As String
        Using h As New Harness()
            id = h.Form.TextBox13.Text
            ' Three pasted strings that do not match are each refused, and Button2 stays disabled.
            For Each pasted As String In {"MDH", "ABCDEFGHIJKLMN", "MMMMMMMMMMMMMM"}
                Clipboard.SetText(pasted)
                h.Click("Button5_Click_1")
            Next
            Assert.Equal(3, h.Messages.Where(Function(m) m = "Clipboard does not contain a valid password").Count())
            Assert.False(h.Form.Button2.Enabled)
        End Using
        ' A second harness built with keepState:=True must show the same computer ID as the first.
        Using h As New Harness(keepState:=True)
            Assert.Equal(id, h.Form.TextBox13.Text)
        End Using
    End Sub

End Class
