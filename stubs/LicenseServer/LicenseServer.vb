'Stand-in for the licence server, for runs and tests on this machine only: it listens on 127.0.0.1
'and answers every check_license.xml request with an activationInfo row that refuses the key (602).
Imports System.Net

Public Module LicenseServer
    Sub Main(args As String())
        Dim listener = Start(CInt(args(0)))
        Console.WriteLine("Licence server stand-in listening on " & listener.Prefixes.First())
        Serve(listener)
    End Sub

    Public Function Start(port As Integer) As HttpListener
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Return listener
    End Function

    Public Sub Serve(listener As HttpListener)
        Do While listener.IsListening
            Dim context = listener.GetContext()
            Console.WriteLine(context.Request.RawUrl)
            If context.Request.Url.AbsolutePath.EndsWith("/check_license.xml") Then
                Dim query = context.Request.QueryString
                Dim answer As New DataSet("licenseServer")
                Dim info = answer.Tables.Add("activationInfo")
                For Each column In {"as_status", "license_key", "product_id", "hid"}
                    info.Columns.Add(column)
                Next
                info.Rows.Add("602", query("sn"), query("product_id"), query("hid"))
                context.Response.ContentType = "text/xml"
                answer.WriteXml(context.Response.OutputStream)
            Else
                context.Response.StatusCode = 404
            End If
            context.Response.Close()
        Loop
    End Sub
End Module
