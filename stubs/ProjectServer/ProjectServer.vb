' Stand-in for three servers that cannot be had here, in one program on http://127.0.0.1:<port>/:
'  1. Microsoft Project Server 2003: the logon pages .../LgnPsAu.asp (user and password) and
'     .../LgnIntAu.asp (integrated logon: signs in the data file's default resource), and the PDS web
'     service .../PDS.wsdl (SOAP SoapXMLRequest: PDSInfo, AssignmentsGet, AssignmentsSave).
'  2. The vendor's web service (any path ending in Service.asmx, namespace http://tempuri.org/):
'     SoftwareCheck, InstalledSetup, UNInstalledSetup; other operations get a SOAP fault.
'  3. The licence web service (any path ending in QlmService.asmx): refuses every call with a SOAP fault.
' Every answer is computed from the data file (default data.xml beside the exe), which is read at start
' and written back after every change. Usage: mono ProjectServer.exe <port> [data file]. Runs until
' killed; one line per request goes to stdout.
Option Strict On
Option Infer On
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml
Imports System.Xml.Linq
Imports <xmlns:soap="http://schemas.xmlsoap.org/soap/envelope/">

''' <summary>
''' Main loads the data file, checks it with CheckData and then serves requests one at a time in a
''' single loop, so no two requests touch the shared XDocument or the session table together. Handle
''' picks the service from the last path segment, compared in lower case. A PDS call must carry a
''' cookie that Logon stored in the in-memory session table, so sessions end when the process stops.
''' A PdsFault comes back as a Reply with a nonzero STATUS inside a 200 SOAP response, while SOAP
''' faults use status 500 and any other exception gets a plain-text 500.
''' </summary>
Module ProjectServer
    ReadOnly PdsNs As XNamespace = "http://schemas.microsoft.com/office/project/server/webservices/PDS/"
    ReadOnly VendorNs As XNamespace = "http://tempuri.org/"
    ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    ' PDS STATUS values of this stand-in; 0 is success. The logon pages answer STATUS 1 on failure.
    Const NotSignedIn = 2, UnknownRequest = 3, UnknownResource = 4, UnknownAssignment = 5, BadValue = 6
    Const MaxDayWork As Long = 24 * 60000L
    Dim dataFile As String
    Dim data As XDocument
    ReadOnly sessions As New Dictionary(Of String, String)   ' session cookie -> resource name

    Class PdsFault
        Inherits Exception
        Public ReadOnly Status As Integer
        Sub New(status As Integer, message As String)
            MyBase.New(message) : Me.Status = status
        End Sub
    End Class

    Function Main(args As String()) As Integer
        Dim port As Integer
        If args.Length < 1 OrElse Not Integer.TryParse(args(0), port) OrElse port < 1 OrElse port > 65535 Then
            Console.Error.WriteLine("usage: mono ProjectServer.exe <port> [data file]") : Return 2
        End If
        dataFile = Path.GetFullPath(If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data.xml")))
        Dim listener As New HttpListener
        Try
            data = XDocument.Load(dataFile)
            CheckData()
            listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
            listener.Start()
        Catch ex As Exception
            Console.Error.WriteLine("ProjectServer: " & ex.Message) : Return 1
        End Try
        Console.WriteLine("ProjectServer listening on http://127.0.0.1:" & port & "/ with data file " & dataFile)
        Do
            Dim ctx = listener.GetContext()
            Try
                Handle(ctx)
            Catch ex As Exception
                Try : Send(ctx, 500, "text/plain", "Internal error: " & ex.Message, "internal error: " & ex.Message) : Catch : End Try
            End Try
        Loop
    End Function

    ' Refuses to start on a data file whose references or numbers are broken.
    Sub CheckData()
        If data.Root.Name <> "ProjectServerData" Then Throw New Exception(dataFile & ": the root must be ProjectServerData")
        If Not data.Root.<Hours>.Any() Then data.Root.Add(<Hours/>)
        For Each a In data.Root.<Assignments>.<Assignment>
            If FindTask(a) Is Nothing OrElse FindResource(a.@Resource) Is Nothing OrElse a.@WUID = "" Then Throw New Exception("Assignment " & a.ToString() & ": no such task or resource")
            Work(a.@RemainingWork)
        Next
        For Each h In data.Root.<Hours>.<Entry>
            ParseDate(h.@Day) : Work(h.@Value)
        Next
    End Sub

    Sub Handle(ctx As HttpListenerContext)
        Dim page = ctx.Request.Url.AbsolutePath.Split("/"c).Last().ToLowerInvariant()
        If page = "lgnpsau.asp" Then
            Logon(ctx, FindResource(ctx.Request.QueryString("un")), ctx.Request.QueryString("pwd"), ctx.Request.QueryString("un"))
        ElseIf page = "lgnintau.asp" Then
            Dim res = data.Root.<Resources>.<Resource>.FirstOrDefault(Function(r) r.@Default = "1")
            Logon(ctx, res, If(res Is Nothing, Nothing, res.@Password), "(integrated logon)")
        ElseIf page = "pds.wsdl" Then
            Pds(ctx)
        ElseIf page.EndsWith("qlmservice.asmx") Then
            Fault(ctx, "soap:Server", "The licence service refuses this request.", "licence service refused")
        ElseIf page.EndsWith("service.asmx") Then
            Vendor(ctx)
        Else
            Send(ctx, 404, "text/plain", "Not found", "")
        End If
    End Sub

#Region "Project Server: logon and PDS"
    Sub Logon(ctx As HttpListenerContext, res As XElement, password As String, userText As String)
        If res Is Nothing OrElse res.@Password <> password Then
            Send(ctx, 200, "text/xml", <Reply><STATUS>1</STATUS><HRESULT>0</HRESULT><Message>Unknown user or wrong password</Message></Reply>, "logon failed for " & userText)
            Return
        End If
        Dim bytes(23) As Byte
        Using rng = RandomNumberGenerator.Create() : rng.GetBytes(bytes) : End Using
        Dim cookie = BitConverter.ToString(bytes).Replace("-", "")
        sessions(cookie) = res.@Name
        Send(ctx, 200, "text/xml", <Reply><HRESULT>0</HRESULT><STATUS>0</STATUS><UserName><%= res.@Name %></UserName><Cookie><%= cookie %></Cookie></Reply>, "signed in " & res.@Name)
    End Sub

    Sub Pds(ctx As HttpListenerContext)
        Dim body = SoapBody(ctx)
        If body Is Nothing OrElse body.Name <> PdsNs + "SoapXMLRequest" Then
            Fault(ctx, "soap:Client", "PDS offers SoapXMLRequest only (POST a SOAP 1.1 request).", "not a SoapXMLRequest") : Return
        End If
        Dim user As String = Nothing, op = "?", reply As XElement
        Try
            If Not sessions.TryGetValue(If(CStr(body.Element(PdsNs + "sCookie")), ""), user) Then Throw New PdsFault(NotSignedIn, "Not signed in: the cookie is not a valid session")
            Dim request As XElement
            Try
                request = XElement.Parse(If(CStr(body.Element(PdsNs + "sXml")), ""))
            Catch ex As XmlException
                Throw New PdsFault(BadValue, "The request is not XML: " & ex.Message)
            End Try
            Dim q = request.Elements().FirstOrDefault()
            If q IsNot Nothing Then op = q.Name.LocalName
            If request.Name = "Request" AndAlso op = "PDSInfo" Then
                reply = Ok(<PDSInfo><PDSVersion><%= data.Root.<ServerVersion>.Value %></PDSVersion><UserName><%= user %></UserName></PDSInfo>)
            ElseIf request.Name = "Request" AndAlso op = "AssignmentsGet" Then
                reply = AssignmentsGet(q)
            ElseIf request.Name = "Request" AndAlso op = "AssignmentsSave" Then
                reply = AssignmentsSave(q)
            Else
                Throw New PdsFault(UnknownRequest, "Unknown request " & op)
            End If
        Catch ex As PdsFault
            reply = <Reply><HRESULT>0</HRESULT><STATUS><%= ex.Status %></STATUS><Message><%= ex.Message %></Message></Reply>
        End Try
        Dim result = New XElement(PdsNs + "SoapXMLRequestResponse", New XElement(PdsNs + "SoapXMLRequestResult", reply.ToString(SaveOptions.DisableFormatting)))
        Send(ctx, 200, "text/xml; charset=utf-8", <soap:Envelope><soap:Body><%= result %></soap:Body></soap:Envelope>,
             If(user, "(no session)") & " " & op & " STATUS " & reply.<STATUS>.Value & If(reply.<Message>.Any(), ": " & reply.<Message>.Value, ""))
    End Sub

    Function Ok(content As XElement) As XElement
        Return <Reply><HRESULT>0</HRESULT><STATUS>0</STATUS><%= content %></Reply>
    End Function

    ' All assignments of the named resources (of all with AllResources 1; with AllAssignments 0 only those
    ' whose task overlaps the period). IncludeTimephasedData 1 adds, for each day of the period (the end
    ' day excluded), a Type 1 row (0 where nothing is stored) and a Type 2 row where overtime is stored.
    Function AssignmentsGet(q As XElement) As XElement
        Dim names = q.<Resources>.<Resource>.<ResourceName>.Select(Function(n) n.Value.Trim()).ToList()
        If q.<AllResources>.Value <> "1" AndAlso names.Count = 0 Then Throw New PdsFault(UnknownResource, "No resource named")
        For Each n In names
            If FindResource(n) Is Nothing Then Throw New PdsFault(UnknownResource, "Unknown resource " & n)
        Next
        Dim hasPeriod = q.<PeriodDateRange>.Any(), timephased = q.<IncludeTimephasedData>.Value = "1"
        Dim first, last As Date
        If hasPeriod Then
            first = ParseDay(q.<PeriodDateRange>.<PeriodStartDate>.Value) : last = ParseDay(q.<PeriodDateRange>.<PeriodEndDate>.Value)
            If last <= first Then Throw New PdsFault(BadValue, "PeriodEndDate must be after PeriodStartDate")
        ElseIf timephased Then
            Throw New PdsFault(BadValue, "IncludeTimephasedData needs a PeriodDateRange")
        End If
        Dim list = <Assignments/>
        For Each a In data.Root.<Assignments>.<Assignment>
            If q.<AllResources>.Value <> "1" AndAlso Not names.Contains(a.@Resource, StringComparer.OrdinalIgnoreCase) Then Continue For
            Dim task = FindTask(a), project = task.Parent
            If q.<AllAssignments>.Value <> "1" AndAlso hasPeriod AndAlso (ParseDate(task.@Finish).Date < first OrElse ParseDate(task.@Start) >= last) Then Continue For
            Dim hours = HoursOf(a.@WUID).ToList()
            Dim actual = hours.Sum(Function(h) Work(h.@Value)), remaining = Work(a.@RemainingWork)
            Dim x = <Assignment>
                        <ProjectName><%= project.@Name %></ProjectName>
                        <ProjectID><%= project.@ID %></ProjectID>
                        <TaskName><%= task.@Name %></TaskName>
                        <TaskUID><%= task.@UID %></TaskUID>
                        <WUID><%= a.@WUID %></WUID>
                        <ResourceName><%= a.@Resource %></ResourceName>
                        <Start><%= ParseDate(task.@Start).ToString("yyyyMMddHHmmss", Inv) %></Start>
                        <Finish><%= ParseDate(task.@Finish).ToString("yyyyMMddHHmmss", Inv) %></Finish>
                        <Work><%= actual + remaining %></Work>
                        <ActualWork><%= actual %></ActualWork>
                        <RemainingWork><%= remaining %></RemainingWork>
                        <PercentWorkComplete><%= If(actual + remaining > 0, actual * 100 \ (actual + remaining), 0) %></PercentWorkComplete>
                        <TaskIsSummary><%= Flag(task.@Summary) %></TaskIsSummary>
                        <TaskIsMilestone><%= Flag(task.@Milestone) %></TaskIsMilestone>
                        <IsDeletedFromProj><%= Flag(a.@Deleted) %></IsDeletedFromProj>
                        <CurrentTrackingMode><%= If(a.@TrackingMode = "2", "2", "1") %></CurrentTrackingMode>
                        <UpdateStatus><%= Flag(a.@UpdateStatus) %></UpdateStatus>
                        <Comments><%= If(a.@Comments, "") %></Comments>
                    </Assignment>
            If timephased Then
                Dim segments = <TimephasedDataSegments/>
                For n As Integer = 0 To CInt((last - first).TotalDays) - 1
                    Dim key = first.AddDays(n).ToString("yyyy-MM-dd", Inv)
                    For Each kind In {"1", "2"}
                        Dim h = hours.FirstOrDefault(Function(e) e.@Day = key AndAlso e.@Type = kind)
                        If h IsNot Nothing OrElse kind = "1" Then
                            segments.Add(<TimephasedData>
                                             <Type><%= kind %></Type>
                                             <WUID><%= a.@WUID %></WUID>
                                             <Day><%= first.AddDays(n).ToString("yyyyMMdd", Inv) %>000000</Day>
                                             <Value><%= If(h Is Nothing, "0", h.@Value) %></Value>
                                             <ApprovalStatus><%= If(h Is Nothing, "0", Flag(h.@ApprovalStatus)) %></ApprovalStatus>
                                         </TimephasedData>)
                        End If
                    Next
                Next
                x.Add(segments)
            End If
            list.Add(x)
        Next
        Return Ok(<AssignmentsGet><%= list %></AssignmentsGet>)
    End Function

    ' Checks the whole request first, then applies it and writes the data file, so a refused request
    ' changes nothing.
    Function AssignmentsSave(q As XElement) As XElement
        Dim changes As New List(Of Action)
        Dim items = q.<Assignments>.<Assignment>.ToList()
        If items.Count = 0 Then Throw New PdsFault(BadValue, "AssignmentsSave holds no Assignment")
        For Each item In items
            Dim wuid = item.<WUID>.Value?.Trim()
            Dim a = data.Root.<Assignments>.<Assignment>.FirstOrDefault(Function(e) e.@WUID = wuid)
            If a Is Nothing Then Throw New PdsFault(UnknownAssignment, "Unknown assignment WUID " & wuid)
            If item.<Comments>.Any() Then
                Dim text = item.<Comments>.Value
                changes.Add(Sub() a.SetAttributeValue("Comments", text))
            End If
            If item.<RemainingWork>.Any() Then
                Dim remaining = Work(item.<RemainingWork>.Value)
                changes.Add(Sub() a.SetAttributeValue("RemainingWork", remaining))
            End If
            For Each t In item.<TimephasedDataSegments>.<TimephasedData>
                Dim kind = t.<Type>.Value?.Trim(), day = ParseDay(t.<Day>.Value).ToString("yyyy-MM-dd", Inv), value = Work(t.<Value>.Value)
                If kind <> "1" AndAlso kind <> "2" Then Throw New PdsFault(BadValue, "Type must be 1 (hours) or 2 (overtime)")
                If t.<WUID>.Any() AndAlso t.<WUID>.Value.Trim() <> wuid Then Throw New PdsFault(BadValue, "TimephasedData WUID " & t.<WUID>.Value & " is not the assignment's")
                If value > MaxDayWork Then Throw New PdsFault(BadValue, "More than 24 hours on " & day)
                If a.@TrackingMode = "2" Then Throw New PdsFault(BadValue, "Assignment " & wuid & " takes remaining work only")
                changes.Add(Sub() SetHours(wuid, day, kind, value))
            Next
            If item.<UpdateProjectManager>.Value = "1" Then changes.Add(Sub() a.SetAttributeValue("UpdateStatus", "1"))
        Next
        For Each change In changes : change() : Next
        Save()
        Return Ok(<AssignmentsSave><Saved><%= items.Count %></Saved></AssignmentsSave>)
    End Function

    ' A value of 0 removes the day's entry: no entry and 0 read back the same.
    Sub SetHours(wuid As String, day As String, kind As String, value As Long)
        Dim h = HoursOf(wuid).FirstOrDefault(Function(e) e.@Day = day AndAlso e.@Type = kind)
        If value = 0 Then
            If h IsNot Nothing Then h.Remove()
        ElseIf h Is Nothing Then
            data.Root.<Hours>.Single().Add(<Entry WUID=<%= wuid %> Day=<%= day %> Type=<%= kind %> Value=<%= value %> ApprovalStatus="0"/>)
        Else
            h.SetAttributeValue("Value", value) : h.SetAttributeValue("ApprovalStatus", "0")
        End If
    End Sub
#End Region

#Region "The vendor's web service"
    Sub Vendor(ctx As HttpListenerContext)
        Dim body = SoapBody(ctx)
        Dim op = If(ctx.Request.Headers("SOAPAction"), "").Trim(""""c).Split("/"c).Last()
        If op = "" AndAlso body IsNot Nothing Then op = body.Name.LocalName
        If body Is Nothing Then Fault(ctx, "soap:Client", "POST a SOAP 1.1 request.", "not SOAP") : Return
        Dim answer As String
        Select Case op
            Case "SoftwareCheck"
                answer = data.Root.<Vendor>.<LatestVersion>.Value
            Case "InstalledSetup", "UNInstalledSetup"
                Dim report = <Report Operation=<%= op %> Time=<%= DateTime.UtcNow.ToString("yyyy-MM-dd HH:mm:ss", Inv) & " UTC" %> Client=<%= ctx.Request.RemoteEndPoint.Address.ToString() %>/>
                If op = "UNInstalledSetup" Then
                    report.SetAttributeValue("Reason", If(CStr(body.Element(VendorNs + "Reason")), ""))
                    report.SetAttributeValue("Country", If(CStr(body.Element(VendorNs + "Country")), ""))
                End If
                If Not data.Root.<Vendor>.Any() Then data.Root.Add(<Vendor/>)
                If Not data.Root.<Vendor>.<SetupReports>.Any() Then data.Root.<Vendor>.Single().Add(<SetupReports/>)
                data.Root.<Vendor>.<SetupReports>.Single().Add(report)
                Save()
                answer = If(op = "InstalledSetup", "Installation registered.", "Uninstallation registered.")
            Case Else
                Fault(ctx, "soap:Client", "Operation " & op & " is not offered by this stand-in of the vendor's web service.", op & " not offered") : Return
        End Select
        Dim result = New XElement(VendorNs + (op & "Response"), New XElement(VendorNs + (op & "Result"), answer))
        Send(ctx, 200, "text/xml; charset=utf-8", <soap:Envelope><soap:Body><%= result %></soap:Body></soap:Envelope>, op & ": " & answer)
    End Sub
#End Region

#Region "Helpers"
    ' The first element in the SOAP Body of a POST, or Nothing.
    Function SoapBody(ctx As HttpListenerContext) As XElement
        If ctx.Request.HttpMethod <> "POST" Then Return Nothing
        Try
            Dim settings As New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit, .XmlResolver = Nothing}
            Using reader = XmlReader.Create(ctx.Request.InputStream, settings)
                Dim doc = XDocument.Load(reader)
                Return doc.Root.Elements().Where(Function(e) e.Name.LocalName = "Body").Elements().FirstOrDefault()
            End Using
        Catch ex As XmlException
            Return Nothing
        End Try
    End Function

    Sub Fault(ctx As HttpListenerContext, code As String, text As String, note As String)
        Send(ctx, 500, "text/xml; charset=utf-8",
             <soap:Envelope><soap:Body><soap:Fault><faultcode><%= code %></faultcode><faultstring><%= text %></faultstring></soap:Fault></soap:Body></soap:Envelope>,
             "SOAP fault: " & note)
    End Sub

    Sub Send(ctx As HttpListenerContext, code As Integer, contentType As String, content As XElement, note As String)
        Send(ctx, code, contentType, "<?xml version=""1.0"" encoding=""utf-8""?>" & content.ToString(SaveOptions.DisableFormatting), note)
    End Sub

    Sub Send(ctx As HttpListenerContext, code As Integer, contentType As String, text As String, note As String)
        Console.WriteLine(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", Inv) & " " & ctx.Request.HttpMethod & " " & ctx.Request.Url.AbsolutePath & " " & code & If(note = "", "", " " & note))
        Dim bytes = New UTF8Encoding(False).GetBytes(text)
        ctx.Response.StatusCode = code
        ctx.Response.ContentType = contentType
        ctx.Response.ContentLength64 = bytes.Length
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.Close()
    End Sub

    ' Writes a copy first and then swaps it in, so a kill never leaves half a data file.
    Sub Save()
        File.WriteAllText(dataFile & ".tmp", "<?xml version=""1.0"" encoding=""utf-8""?>" & vbLf & data.ToString() & vbLf, New UTF8Encoding(False))
        File.Replace(dataFile & ".tmp", dataFile, Nothing)
    End Sub

    Function FindResource(name As String) As XElement
        Return data.Root.<Resources>.<Resource>.FirstOrDefault(Function(r) String.Equals(r.@Name, If(name, "").Trim(), StringComparison.OrdinalIgnoreCase))
    End Function

    Function FindTask(a As XElement) As XElement
        Return data.Root.<Projects>.<Project>.Where(Function(p) p.@ID = a.@Project).<Task>.FirstOrDefault(Function(t) t.@UID = a.@Task)
    End Function

    Function HoursOf(wuid As String) As IEnumerable(Of XElement)
        Return data.Root.<Hours>.<Entry>.Where(Function(h) h.@WUID = wuid)
    End Function

    Function Flag(value As String) As String
        Return If(value = "1", "1", "0")
    End Function

    ' A work value in 1/60000 hour: a whole number from 0 up.
    Function Work(text As String) As Long
        Dim value As Long
        If Not Long.TryParse(If(text, "").Trim(), NumberStyles.None, Inv, value) Then Throw New PdsFault(BadValue, "Not a work value: '" & text & "'")
        Return value
    End Function

    ' A PDS date: yyyyMMddHHmmss (or yyyyMMdd); the day is kept.
    Function ParseDay(text As String) As Date
        Dim value As Date
        If Not Date.TryParseExact(If(text, "").Trim(), {"yyyyMMddHHmmss", "yyyyMMdd"}, Inv, DateTimeStyles.None, value) Then Throw New PdsFault(BadValue, "Not a date: '" & text & "'")
        Return value.Date
    End Function

    ' A date in the data file: yyyy-MM-dd or yyyy-MM-dd HH:mm.
    Function ParseDate(text As String) As Date
        Return Date.ParseExact(text, {"yyyy-MM-dd HH:mm", "yyyy-MM-dd"}, Inv, DateTimeStyles.None)
    End Function
#End Region
End Module
