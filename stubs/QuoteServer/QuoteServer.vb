' Stand-in for the quote server, which cannot be reached here. It listens on 127.0.0.1 at the port
' given on its command line and answers the program's two requests (the program reaches it as an
' HTTP proxy, so its URLs stay as they are) from the price files beside it, one per symbol:
'   table.csv?s=SYMBOL&a=..&b=..&c=..&d=..&e=..&f=..  the rows from a/b/c to d/e/f (months from 0),
'                                                     newest first, or 404 when none falls there;
'   quotes.csv?s=SYMBOL&f=sl1d1t1c1ohgv               one line for the symbol's newest row.
Module QuoteServer

    Private ReadOnly Invariant As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

    Sub Main(ByVal args() As String)
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Console.WriteLine("Quote server on 127.0.0.1:" & args(0))
        Do
            Using client As Net.Sockets.TcpClient = listener.AcceptTcpClient()
                Try
                    Answer(client.GetStream())
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                End Try
            End Using
        Loop
    End Sub

    Private Sub Answer(ByVal stream As IO.Stream)
        Dim reader As New IO.StreamReader(stream)
        Dim requestLine As String = reader.ReadLine()
        Do While reader.ReadLine() <> ""
        Loop
        Dim target As String = requestLine.Split(" "c)(1)
        Dim query As New Dictionary(Of String, String)
        If target.Contains("?") Then
            For Each pair As String In target.Substring(target.IndexOf("?"c) + 1).Split("&"c)
                Dim parts() As String = pair.Split("="c)
                query(parts(0)) = If(parts.Length > 1, Uri.UnescapeDataString(parts(1)), "")
            Next
        End If
        Dim path As String = target.Split("?"c)(0)
        Dim status As String = "404 Not Found"
        Dim body As String = ""
        Dim rows As List(Of String()) = Nothing
        If query.ContainsKey("s") Then rows = PriceRows(query("s"))
        If rows IsNot Nothing AndAlso path.EndsWith("/table.csv") Then
            Dim first As New Date(CInt(query("c")), CInt(query("a")) + 1, CInt(query("b")))
            Dim last As New Date(CInt(query("f")), CInt(query("d")) + 1, CInt(query("e")))
            Dim inRange = rows.Where(Function(r) RowDate(r) >= first AndAlso RowDate(r) <= last).Reverse().ToList()
            If inRange.Count > 0 Then
                status = "200 OK"
                body = "Date,Open,High,Low,Close,Volume,Adj Close" & vbLf & String.Concat(inRange.Select(Function(r) String.Join(",", r) & vbLf))
            End If
        ElseIf rows IsNot Nothing AndAlso rows.Count > 0 AndAlso path.EndsWith("/quotes.csv") Then
            Dim newest() As String = rows(rows.Count - 1)
            Dim change As Double = Double.Parse(newest(4), Invariant) - If(rows.Count > 1, Double.Parse(rows(rows.Count - 2)(4), Invariant), Double.Parse(newest(1), Invariant))
            status = "200 OK"
            body = String.Format(Invariant, """{0}"",{1},""{2}"",""4:00pm"",{3},{4},{5},{6},{7}" & vbCrLf,
                                 query("s"), newest(4), RowDate(newest).ToString("M/d/yyyy", Invariant), change.ToString("+0.00;-0.00;0.00", Invariant),
                                 newest(1), newest(2), newest(3), newest(5))
        End If
        Dim bytes() As Byte = Text.Encoding.ASCII.GetBytes(body)
        Dim head As String = "HTTP/1.0 " & status & vbCrLf & "Content-Type: text/csv" & vbCrLf & "Content-Length: " & bytes.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf
        Dim headBytes() As Byte = Text.Encoding.ASCII.GetBytes(head)
        stream.Write(headBytes, 0, headBytes.Length)
        stream.Write(bytes, 0, bytes.Length)
        stream.Flush()
    End Sub

    ''' <summary>The rows of SYMBOL.csv, oldest first, without the header; Nothing for an unknown symbol.</summary>
    Private Function PriceRows(ByVal symbol As String) As List(Of String())
        Dim file As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, symbol & ".csv")
        If Not IO.File.Exists(file) OrElse symbol.IndexOfAny(IO.Path.GetInvalidFileNameChars()) >= 0 Then Return Nothing
        Return IO.File.ReadAllLines(file).Skip(1).Where(Function(l) l <> "").Select(Function(l) l.Split(","c)).ToList()
    End Function

    Private Function RowDate(ByVal row() As String) As Date
        Return Date.ParseExact(row(0), "yyyy-MM-dd", Invariant)
    End Function

End Module
