' Stand-in for the program's web API (shared/api.md), not the real server: an HttpListener on
' 127.0.0.1 that keeps its data in memory, seeded from a JSON file.
' Usage: ApiStub.exe PORT APIKEY SEED.json
Module Program
    Sub Main(args As String())
        Dim server As New ApiServer(args(1), IO.File.ReadAllText(args(2)))
        server.Start(Integer.Parse(args(0)))
        Console.WriteLine($"Listening on http://127.0.0.1:{args(0)}/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
