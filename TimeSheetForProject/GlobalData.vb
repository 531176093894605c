Imports System.Xml
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Security.Principal
Imports TimeSheetForProject.PDSService
Imports System.ComponentModel
''' <summary>
''' Define building block for all database operation
''' </summary>
Module GlobalData
#Region "Common Variable"

    ''' <summary>
    ''' For checking if ProjectDoctor is running
    ''' </summary>
    Friend ProjectDoctorOn As Boolean = False


    ''' <summary>
    ''' Use by the event log to identify the running program name
    ''' </summary>
    Friend strProgram As String = "MSProjectDoctor"

    ''' <summary>
    ''' Assume no transaction being use 
    ''' </summary>
    Friend bTransactionEnabled As Boolean = False

    ''' <summary>
    ''' String definition that is use for opening the connection
    ''' </summary>
    Friend strADODB As String = ""

    ''' <summary>
    ''' Define the connection object
    ''' </summary>
    Friend cnDB As New SqlConnection
    ''' <summary>
    ''' Shared transaction object. OpenConnection creates it when bTransactionEnabled is True.
    ''' getDataReader, RunScalar and GetDataTable attach it to their commands, and CloseConnection
    ''' disposes it.
    ''' </summary>
    Friend Transaction As SqlClient.SqlTransaction
#End Region

    ''' <summary>
    ''' Members are numbered from 0 in declaration order, so ProjectName is 0 and Calenderstart is
    ''' 15. Inserting or reordering members shifts every later value.
    ''' </summary>
    Friend Enum SheetCount
        ProjectName
        TaskName
        WUID
        Start
        Finish
        Remaingwork
        Type
        Reserved
        Hourschaned
        Remainingchaned
        Summary
        Milestone
        taskupdated
        Note
        Tracking
        Calenderstart


    End Enum


    ''' <summary>
    ''' Assume the connection is close
    ''' </summary>
    Friend BConnected As Boolean = False
    ''' <summary>
    ''' CheckForUpdate compares this exact string with the version the web service reports, so any
    ''' difference in text counts as a newer version.
    ''' </summary>
    Friend versionNumber As String = "1.0.0.0"
    ''' <summary>
    ''' OpenConnection builds its connection string from My.Settings, not from this field or the
    ''' next.
    ''' </summary>
    Friend DBUsername As String = "1.0.0.1"
    Friend DBPassword As String = "1.0.0.1"
    ''' <summary>
    ''' checkprojectsin matches this value against Proj_Checkoutby, so it must be set before that
    ''' call does anything.
    ''' </summary>
    Friend UserName As String = ""
    Friend UserResEUID As Integer = 0


    Friend mylicense As New LicenseManager.AdeptLicense


    ''' <summary>
    ''' Load the assignments of the project user from PDS
    ''' </summary>
    Friend Function LoadAssignmentFromPds(ByVal pickedDate As Date, ByVal days As Integer, Optional ByVal Newdate As Boolean = True, Optional ByVal TP As Boolean = True) As DataSet
        ' Builds an AssignmentsGet request for the configured project user and sends it through
        ' ExecutePds. Assignment nodes in the reply are merged into one DataSet. Every failure
        ' path shows a message and gives Nothing, so callers must check for Nothing.
        Dim StartDate As Date
        Dim FinishDate As Date
        Dim MethodDetail As String
        Dim TempDS As New DataSet
        Try


            ' FindFirstDay moves the date back to the first day of its week. When Newdate is True
            ' that result is discarded and the picked date is used as is.
            StartDate = FindFirstDay(pickedDate)
            If Newdate = True Then StartDate = pickedDate

            ' The end of the period is always days calendar days after the chosen start, whichever
            ' start was used.
            FinishDate = DateAdd(DateInterval.Day, days, StartDate)


            MethodDetail = "<Request><AssignmentsGet><AllResources>0</AllResources>"
            ' The user name is concatenated without escaping. The resulting text must still be
            ' well-formed XML, or the LoadXml call inside ExecutePds fails and an "ERROR:" reply
            ' comes back.
            MethodDetail += "<Resources><Resource><ResourceName>" + My.Settings.ProjectUserName + "</ResourceName></Resource></Resources> <AllAssignments>1</AllAssignments>"

            ' The date is written as year, two-digit month, two-digit day and then "000000". Month
            ' 3 and day 4 become "0304" after the year, because IIf pads values below 10 with a
            ' leading zero.
            MethodDetail += " <PeriodDateRange><PeriodStartDate>" + StartDate.Year.ToString + IIf(StartDate.Month > 9, StartDate.Month.ToString, "0" + StartDate.Month.ToString) + IIf(StartDate.Day > 9, StartDate.Day.ToString, "0" + StartDate.Day.ToString) + "000000</PeriodStartDate>"
            MethodDetail += " <PeriodEndDate>" + FinishDate.Year.ToString + IIf(FinishDate.Month > 9, FinishDate.Month.ToString, "0" + FinishDate.Month.ToString) + IIf(FinishDate.Day > 9, FinishDate.Day.ToString, "0" + FinishDate.Day.ToString) + "000000</PeriodEndDate></PeriodDateRange>"
            ' Timephased data is requested only when TP is True. Without this element the reply
            ' holds only the assignment rows.
            If TP = True Then MethodDetail += "<IncludeTimephasedData>1</IncludeTimephasedData>"
            MethodDetail += "</AssignmentsGet></Request>"
            ' ExecutePds gives exactly "ERROR" when logon fails and "ERROR:" followed by the
            ' exception text when the request throws. Any other text is treated as the XML reply.
            MethodDetail = ExecutePds(MethodDetail)
            If MethodDetail.Equals("ERROR") Then
                MsgBox("Could not access Projecterver due to missing or incorrect access information.")
                ' After a logon failure the settings dialog is shown modally so the user can
                ' correct the access details. The caller still gets Nothing and must request the
                ' data again.
                Dim Fset As PDSSetting
                Fset = New PDSSetting
                Fset.ShowDialog()
                Return Nothing
            ElseIf MethodDetail.StartsWith("ERROR:") Then
                MsgBox(MethodDetail.Replace("ERROR:", ""))
                Return Nothing
            End If

            Dim xml As New XmlDocument
            xml.LoadXml(MethodDetail)
            ' If the reply lacks a STATUS or HRESULT node, SelectSingleNode gives Nothing and
            ' reading InnerText throws. The outer Catch then shows the message and returns
            ' Nothing.
            Dim STATUS As String = xml.SelectSingleNode("//STATUS").InnerText
            Dim hresult As String = xml.SelectSingleNode("//HRESULT").InnerText

            If STATUS.Equals("0") And hresult.Equals("0") Then
                ' Each Assignments node is rewrapped in its own root and read into the same
                ' DataSet. Rows from all nodes therefore accumulate in tables whose schema is
                ' inferred from the first read.
                Dim xmlnodelist As XmlNodeList = xml.SelectNodes("//Reply/AssignmentsGet/Assignments")
                Dim xmlnoder As XmlNode

                Dim mresult As String
                For Each xmlnoder In xmlnodelist
                    mresult = "<Assignments>" + xmlnoder.InnerXml + "</Assignments>"
                    TempDS.ReadXml(New StringReader(mresult))

                Next
            Else
                ' On a non-zero status TempDS is cleared, so the final Return also gives Nothing
                ' after the error number is shown.
                TempDS = Nothing
                MsgBox("PDS Error number:" + STATUS)
            End If


        Catch ex As Exception
                MsgBox(ex.Message)
                Return Nothing

        End Try
        Return TempDS
    End Function
#Region "ProjectServer connection"

    ''' <summary>
    ''' Get the logon status from the returened xmldocument
    ''' </summary>
    Private Function GetLogonStatus(ByVal XMLDoc As XmlDocument) As String
        ' If the root's last child is a Cookie element, its text is returned as the session
        ' cookie. Otherwise the first child's text, the logon status, is returned. Any exception,
        ' such as an empty document, yields an empty string.
        Dim LogonStatus As String = ""

        Try
            Dim root As XmlNode = XMLDoc.DocumentElement
            If root.LastChild.Name.Equals("Cookie") Then
                LogonStatus = root.LastChild.InnerText
            Else
                LogonStatus = root.FirstChild.InnerText


            End If
        Catch ex As Exception

        End Try
        Return LogonStatus
    End Function

    ''' <summary>
    ''' Set by LogonToProjectServer and passed by ExecutePds to every PDS request. Each ExecutePds
    ''' call logs on again and overwrites it.
    ''' </summary>
    Private sCookie As String
    Private Function LogonToProjectServer() As Integer
        'Determind how to logon to the project server
        Dim cookieContainer As System.Net.CookieContainer
        Dim logonRequest As System.Net.HttpWebRequest
        Dim LogonStatus As String
        Dim theResponse As System.Net.HttpWebResponse
        Dim xmlDOC As XmlDocument
        Dim LogonURL As String
        ' ProjectTrusted selects the integrated-authentication logon page. Otherwise the user name
        ' and password from settings are placed in the query string of the other logon page.
        If My.Settings.ProjectTrusted Then
            LogonURL = My.Settings.ProjectURL + "/LgnIntAu.asp"
        Else
            LogonURL = My.Settings.ProjectURL + "/LgnPsAu.asp" & "?un=" & My.Settings.ProjectUserName & "&pwd=" & My.Settings.ProjectPassword
        End If

        logonRequest = HttpWebRequest.Create(LogonURL)
        cookieContainer = New System.Net.CookieContainer
        logonRequest.CookieContainer = cookieContainer
        ' DefaultCredentials supplies the current Windows identity, which the integrated logon
        ' page uses.
        logonRequest.Credentials = CredentialCache.DefaultCredentials
        ' ServicePointManager.CertificatePolicy is process-wide, so this policy stays in effect
        ' for later HTTPS requests, including the PDS call in ExecutePds.
        System.Net.ServicePointManager.CertificatePolicy = New MyCertificateValidation() 'Overriding Trust!!
        Try

            theResponse = DirectCast(logonRequest.GetResponse(), System.Net.HttpWebResponse)
            xmlDOC = New System.Xml.XmlDocument
            Try
                ' The Finally closes the response even if the XML cannot be loaded. Only
                ' WebException is caught below, so a load error propagates out of this function
                ' and out of ExecutePds.
                xmlDOC.Load(theResponse.GetResponseStream)
            Finally
                theResponse.Close()
            End Try
            sCookie = GetLogonStatus(xmlDOC)
            ' A reply shorter than 10 characters is taken as a status code rather than a cookie.
            ' This includes the empty string GetLogonStatus gives on error. The cookie is cleared
            ' and 0 is returned.
            If sCookie.Length < 10 Then
                MessageBox.Show("Microsoft Project Server logon failed. " & vbCrLf & "Logon Status = " & sCookie, Application.ProductName)
                sCookie = ""
                LogonToProjectServer = 0
                Exit Function
            End If
        Catch ex As System.Net.WebException
            ' Response is Nothing when no HTTP reply arrived, such as when the server could not be
            ' reached. Otherwise the address of the failing response is appended.
            If IsNothing(ex.Response) Then

                LogonStatus = "Logon Exception Occurred,:" + ex.Message
            Else

                LogonStatus = "Logon Exception Occurred:" & ex.Message & vbCrLf & ex.Response.ResponseUri.AbsoluteUri
            End If
            LogonStatus = LogonStatus + vbCrLf + " If this problem keep coming you can login by inserting the database information by clicking the Database setting..."
            MessageBox.Show(LogonStatus, Application.ProductName)
            LogonToProjectServer = 0
            Exit Function
        End Try
        ' ExecutePds treats only 1 as success. Both failure paths return 0 after showing their
        ' message.
        LogonToProjectServer = 1
    End Function

#Region "Activation and update check"

    Public Sub checkprojectsin()
        Try

            ' Clears the checkout flag on every project checked out by the current UserName.
            ' Quotes in the name are doubled, so O'Neil is sent as O''Neil. Any failure is ignored
            ' here.
            Dim sql As String = "update msp_projects set proj_checkedout = 0 where (proj_checkedout = 1) and (Proj_Checkoutby = '" + Replace(UserName, "'", "''") + "')"
            RunCommand(sql, "", "")
        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Always opens and closes the connection itself through OpenConnection and CloseConnection,
    ''' and does not attach the shared Transaction to the command. QueryString is passed ByRef but
    ''' never changed.
    ''' </summary>
    Friend Sub RunCommand(ByRef QueryString As String, ByVal className As String, ByVal methodName As String)

        Try
            Call OpenConnection()                                                            'Open the connection first

            Dim commandObject As New SqlClient.SqlCommand
            commandObject.CommandType = CommandType.Text
            commandObject.CommandText = QueryString
            commandObject.Connection = cnDB
            commandObject.ExecuteNonQuery()


        Catch ex As Exception
            ' Failures show a message box, because show defaults to True, and are logged with the
            ' position built from the two names.
            Call Error_Handler(ex, className & ":" & methodName)
        Finally

            ' Besides closing cnDB, CloseConnection disposes any open transaction and sets
            ' bTransactionEnabled back to False.
            Call CloseConnection()

        End Try
    End Sub


    ''' <summary>
    ''' Get the dataReader from the connection. If the connection has been open by the transaction or
    '''  not. If the connection  has been open by a transaction the True
    ''' </summary>
    ''' <returns>data reader</returns>
    ''' <remarks>this will read the data and should not be use if the
    ''' connection need to be close.</remarks>
    Friend Function getDataReader(ByVal CommandString As String, ByVal className As String, ByVal methodName As String) As SqlClient.SqlDataReader

        ' Leaves the connection open because the reader needs it while rows are read. The caller
        ' must close the reader and then call CloseConnection. On failure the error is logged
        ' without a message and Nothing is returned.
        Dim MyReader As SqlClient.SqlDataReader
        Dim commandObject As New SqlCommand

        Try

            commandObject.CommandText = CommandString

            ' Under a transaction, OpenConnection is skipped. It is assumed that an earlier
            ' OpenConnection call with the flag already set opened cnDB and began Transaction.
            If bTransactionEnabled = True Then
                'A transaction has open we thinked above but no open connection.
                commandObject.Transaction = Transaction                         'Connect the object transaction to the global
            Else
                'If we are not under a Transaction we must open the connection.
                Call OpenConnection()                                                        'Open the connection first.
            End If

            commandObject.Connection = cnDB
            MyReader = commandObject.ExecuteReader


        Catch ex As Exception
            Call Error_Handler(ex, className & ":" & methodName, False)
            MyReader = Nothing
        End Try

        Return MyReader

    End Function

    ''' <summary>
    ''' We will close the db connection here.
    ''' </summary>
    Friend Sub CloseConnection()

        Try
            ' Disposing a SqlTransaction that was not committed rolls it back, so its work is kept
            ' only if the caller commits before closing.
            If bTransactionEnabled = True Then
                Transaction.Dispose()                                'Take care of open connection
                bTransactionEnabled = False                 'Reset the flag for start/commit transaction
            End If

            ' Close is called only when the connection is not already closed, so repeated
            ' CloseConnection calls are harmless.
            If cnDB.State <> ConnectionState.Closed Then
                cnDB.Close()                                         'Close the connection
            End If

        Catch ex As Exception
            Call Error_Handler(ex, "Global:CloseConnection", False)

        End Try
    End Sub
    ''' <summary>
    ''' Sets the project's web owner to the web resource whose RES_EUID matches. If no resource
    ''' matches, the subquery yields NULL and the update still succeeds. Any exception, including a
    ''' ResEUID or projectID that is not numeric for the Int parameters, returns False.
    ''' </summary>
    Public Function SetProjectOwner(ByVal ResEUID As String, projectID As String) As Boolean
        SetProjectOwner = False
        Try
            Dim sql As String = "update MSP_WEB_PROJECTS set WRES_ID = (SELECT WRES_ID from MSP_WEB_RESOURCES where RES_EUID= @ResEUID) WHERE PROJ_ID=@ProjectID"

            OpenConnection()
            Dim cmd As New SqlCommand(sql, cnDB)
            cmd.Parameters.Add("@ResEUID", SqlDbType.Int).Value = ResEUID
            cmd.Parameters.Add("@ProjectID", SqlDbType.Int).Value = projectID
            cmd.ExecuteNonQuery()
            SetProjectOwner = True
        Catch ex As Exception
            SetProjectOwner = False

        Finally
            Call CloseConnection()
        End Try
    End Function
    Public Sub installedSetup()
        Try

            ' Reports the installation to the web service with a 5-second timeout. Every failure
            ' is ignored, so setup continues without it.
            Dim servicet As New dk.selrolia.adeptwebservice.Service1
            servicet.Timeout = 5000

            servicet.InstalledSetup()
        Catch ex As Exception

        End Try
    End Sub
    Public Sub UninstalledSetup(ByVal Rason As String, ByVal Country As String)
        Try

            Dim servicet As New dk.selrolia.adeptwebservice.Service1
            servicet.Timeout = 5000

            ' The Async variant starts the call and returns at once. Errors that occur after the
            ' call starts are not raised inside this Try.
            servicet.UNInstalledSetupAsync(Rason, Country)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Check if there is a newer software on the Web
    ''' </summary>
    Public Sub CheckForUpdate(ByVal showmsg As Boolean)
        Try

            Dim servicet As New dk.selrolia.adeptwebservice.Service1
            servicet.Timeout = 15000
            ' Any reply that differs from versionNumber leads to the newer-software message.
            ' showmsg only controls whether the up-to-date message is shown.
            If servicet.SoftwareCheck.Equals(versionNumber) Then
                If showmsg = True Then MsgBox("Your software is UpToDate.")
            Else
                MsgBox("There is a newer software please, download it from www.vendor.example and then downloads. (Remember to uninstall the previous version first. )")
            End If
        Catch ex As Exception
            MsgBox("Vendor server cannot be connected, please try later.")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Splits on "-" and joins the three parts in reverse order. For example, "12-34-5678" becomes
    ''' "56783412". Empty input is returned unchanged. Input with fewer than three parts throws, is
    ''' logged silently, and the original text is returned, because the result was set to the input
    ''' first.
    ''' </summary>
    Public Function convertToDataTabelDate(ByVal EuropeanDate As String) As String
        convertToDataTabelDate = EuropeanDate
        Dim strdates() As String
        Try
            If EuropeanDate <> "" Then
                strdates = EuropeanDate.Split("-")
                convertToDataTabelDate = strdates(2) & strdates(1) & strdates(0)
            End If
        Catch ex As Exception
            Error_Handler(ex, "Global:convertToDataTabelDate", False)
        End Try
    End Function

    ''' <summary>
    ''' Maps 1 to 7 to Sun through Sat, the same numbering as VB's Weekday with Sunday first. Any
    ''' other value returns an empty string.
    ''' </summary>
    Public Function getDay(ByVal day As Integer) As String
        getDay = ""

        Select Case day
            Case 1
                Return "Sun"
            Case 2
                Return "Mon"
            Case 3
                Return "Tue"
            Case 4
                Return "Wed"
            Case 5
                Return "Thu"
            Case 6
                Return "Fri"
            Case 7
                Return "Sat"
        End Select

    End Function
    ''' <summary>
    ''' Same mapping with two-letter names. Values outside 1 to 7 are returned as their own digits;
    ''' for example, 9 gives "9".
    ''' </summary>
    Public Function getDaybynumber(ByVal thisvalue As Integer) As String
        getDaybynumber = ""

        Select Case thisvalue
            Case 1
                Return "Su"
            Case 2
                Return "Mo"
            Case 3
                Return "Tu"
            Case 4
                Return "We"
            Case 5
                Return "Th"
            Case 6
                Return "Fr"
            Case 7
                Return "Sa"
            Case Else
                Return thisvalue
        End Select

    End Function
    Public Function getMSPDay(ByVal CurrDate As Date) As String
        getMSPDay = ""
        Try
            ' Produces year, two-digit month and two-digit day with no separators. Month 3 and day
            ' 7 become "03" and "07". This matches the date text used in the SQL builders below.
            getMSPDay = CurrDate.Year & IIf(CurrDate.Month < 10, "0" + CurrDate.Month.ToString, CurrDate.Month) & IIf(CurrDate.Day < 10, "0" + CurrDate.Day.ToString, CurrDate.Day)
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' DatePart counts the weekday from My.Settings.Firstday, so the first day of the week gives 1.
    ''' Moving back NumDays - 1 days lands on that first day. With Monday as first day, a Wednesday
    ''' gives 3 and moves back 2 days. On error the input date is returned unchanged.
    ''' </summary>
    Public Function FindFirstDay(ByVal CurrDate As Date) As Date
        Try


            Dim NumDays As Integer
            Dim Direc As Integer
            NumDays = DatePart(DateInterval.Weekday, CurrDate, My.Settings.Firstday)
            Direc = 1 - NumDays
            CurrDate = DateAdd(DateInterval.Day, Direc, CurrDate)
        Catch ex As Exception
        End Try
        Return CurrDate
    End Function


    Friend Function getPM(ByVal PID As Integer) As String
        ' Only builds the query text. The caller runs it with GetDataTable or a similar method.
        ' PID is an Integer, so only digits enter the SQL.
        getPM = "SELECT  RES_EUID,Res_name from MSP_WEB_RESOURCES where WRES_ID=(select WRES_ID from MSP_WEB_PROJECTS where Proj_ID=" & PID & ")"
    End Function
    Friend Function getAllPM() As String
        ' Selects members of the security group whose id is 4 who can log in and count against the
        ' license, ordered by name.
        getAllPM = "select R.RES_EUID,R.RES_NAME from MSP_WEB_SECURITY_GROUPS G INNER JOIN MSP_WEB_SECURITY_GROUP_MEMBERS GM ON (G.WSEC_GRP_ID=(select WSEC_GRP_ID from MSP_WEB_SECURITY_GROUPS where WSEC_GRP_ID =4) "
        getAllPM = getAllPM + " and G.WSEC_GRP_GUID=GM.WSEC_GRP_GUID) INNER JOIN MSP_WEB_RESOURCES R ON (GM.WRES_GUID=R.WRES_GUID and R.WRES_CAN_LOGIN=1 and R.WRES_COUNT_LICENSE=1) order by R.RES_NAME"
    End Function

    ''' <summary>
    ''' Get the timephased data from the database even when it has been register in a different period
    ''' </summary>
    Friend Function getTimepahedataApproved(ByVal DBUniqeID As Integer, ByVal start As Date, ByVal finish As Date, Optional ByVal TaskUIID As Integer = 0, Optional ByVal RES_UIID As Integer = 0) As String
        ' The wd column is the number of calendar days a work row covers, counting both ends. A
        ' row starting and finishing on the same day gives 1. cleanUpDataTable later relies on
        ' this column.
        getTimepahedataApproved = "select distinct   WRES_ID_MGR,r.Res_Name,task_Name,WWORK_TYPE,res_EUID,task_UID,WASSN_ACTUALS_PENDING,WASSN_UPDATE_STATUS, WWORK_START,WWORK_FINISH,   datediff(day, WWORK_START, WWORK_FINISH)+1 as wd,"
        getTimepahedataApproved = getTimepahedataApproved & " WWORK_VALUE / 60000 as WWORK_VALUE,   PROJ_ID,p.WPROJ_ID from "
        getTimepahedataApproved = getTimepahedataApproved & " MSP_WEB_WORK w,MSP_WEB_RESOURCES r, MSP_WEB_ASSIGNMENTS a,MSP_WEB_PROJECTS p where  a.WPROJ_ID = p.WPROJ_ID and   a.WASSN_ID = w.WASSN_ID and   r.WRES_ID = a.WRES_ID and WASSN_DELETED_IN_PROJ=0 and p.PROJ_ID= " & DBUniqeID
        ' A row is included when it starts on or before finish and ends on or after start. Rows
        ' that only partly overlap the window are therefore returned too. Rows with WWORK_TYPE 0
        ' are excluded.
        getTimepahedataApproved = getTimepahedataApproved & " and   w.WWORK_TYPE <>0 and   ('" & start.Year & IIf(start.Month < 10, "0" + start.Month.ToString, start.Month.ToString) & IIf(start.Day < 10, "0" + start.Day.ToString, start.Day.ToString) & "' <= WWORK_FINISH and '" & finish.Year & IIf(finish.Month < 10, "0" + finish.Month.ToString, finish.Month.ToString) & IIf(finish.Day < 10, "0" + finish.Day.ToString, finish.Day.ToString) & "'>= WWORK_START) "
        ' A zero TaskUIID or RES_UIID, the defaults, leaves that filter out.
        If TaskUIID > 0 Then getTimepahedataApproved = getTimepahedataApproved & " and Task_ID=" & TaskUIID
        If RES_UIID > 0 Then getTimepahedataApproved = getTimepahedataApproved & " and RES_EUID=" & RES_UIID
        getTimepahedataApproved = getTimepahedataApproved & " order by   WWORK_START"

    End Function

    Friend Function getTimephasedatainMSP(ByVal wField As String, ByVal Proj_ID As Integer, ByVal Task_UID As Integer, ByVal RES_UID As Integer, ByVal sDate As Date, ByVal fDate As Date) As String
        ' wField is inserted verbatim as the column list. RES_UID is matched against res_ID to
        ' find the project's RES_UID. Unlike the overlap test in getTimepahedataApproved, only
        ' slices lying wholly inside the window are selected.
        getTimephasedatainMSP = "select  " + wField + ",AssignmentTimeStart from msp_Assignments inner join MSP_VIEW_PROJ_ASSN_TP_BY_DAY on proj_ID=ProjectUniqueID and AssignmentUniqueID=ASSN_UID "
        getTimephasedatainMSP = getTimephasedatainMSP + " where task_UID=" + Task_UID.ToString + " and msp_Assignments.RES_UID=(select RES_UID from MSP_resources where res_ID =" + RES_UID.ToString + " and proj_ID=" + Proj_ID.ToString + ")  "
        getTimephasedatainMSP = getTimephasedatainMSP + " and proj_ID= " + Proj_ID.ToString
        getTimephasedatainMSP = getTimephasedatainMSP + " and (AssignmentTimeStart>='" & sDate.Year & IIf(sDate.Month < 10, "0" + sDate.Month.ToString, sDate.Month.ToString) & IIf(sDate.Day < 10, "0" + sDate.Day.ToString, sDate.Day.ToString) & "' and AssignmentTimeFinish <='" & fDate.Year & IIf(fDate.Month < 10, "0" + fDate.Month.ToString, fDate.Month.ToString) & IIf(fDate.Day < 10, "0" + fDate.Day.ToString, fDate.Day.ToString) & "')"
        Try
            ' Every built query is written to the event log as an Information entry. Creating the
            ' source or writing the entry may fail, and such failures are ignored.
            If EventLog.Exists(strProgram) = False Then EventLog.CreateEventSource(strProgram, strProgram)
            EventLog.WriteEntry(strProgram, getTimephasedatainMSP, EventLogEntryType.Information)
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' 'reuntrn -1 if the command could not be execute
    ''' </summary>
    Friend Function RunScalar(ByVal CommandString As String, ByVal className As String, ByVal methodName As String) As Object

        ' -1 is returned when the command throws. ExecuteScalar itself gives Nothing when the
        ' query returns no rows, so callers must handle both values.
        Dim ScalarValue As Object = -1
        Dim objCommand As New SqlClient.SqlCommand

        Try
            objCommand.CommandText = CommandString
            objCommand.Connection = cnDB


            If bTransactionEnabled = True Then
                objCommand.Transaction = Transaction             'Connect the object transaction to the global
            Else
                Call OpenConnection()                                     'If we are not under a Transaction we must open the connection.
            End If

            ScalarValue = objCommand.ExecuteScalar()             'Get a record count back

        Catch ex As Exception
            Call Error_Handler(ex, "Global:RunScalar", False)

        Finally
            ' Under a transaction the connection is left open so the transaction can continue.
            ' Otherwise it is closed after each scalar query.
            If bTransactionEnabled = False Then Call CloseConnection()
            objCommand.Dispose()

        End Try

        Return ScalarValue
    End Function

    Friend Function getResEUIDByResID(ByVal Proj_ID As Integer, ByVal RES_ID As Integer) As String
        getResEUIDByResID = " select RES_EUID from MSP_RESOURCES where PROJ_ID=" & Proj_ID & " and RES_ID=" & RES_ID
    End Function
    Friend Function getWRES_IDBYRES_EUID(ByVal RES_EUID As Integer) As String
        getWRES_IDBYRES_EUID = "select WRES_ID from MSP_WEB_RESOURCES where RES_EUID=" & RES_EUID
    End Function
    Friend Function getResNameBYWRES_ID(ByVal WRES_ID As Integer) As String
        getResNameBYWRES_ID = "select RES_NAME from MSP_WEB_RESOURCES where WRES_ID=" & WRES_ID
    End Function
    ''' <summary>
    ''' Split rows with work equal to several days
    ''' </summary>
    Friend Sub cleanUpDataTable(ByVal ApprovedPWAData As DataTable)

        Try
            Dim tempNewRow As DataRow
            Dim mrow As DataRow
            Dim AL As DataRow()
            ' Select() takes a snapshot of the existing rows, so rows added inside the loop are
            ' not split again.
            AL = ApprovedPWAData.Select
            Dim i, j, k As Integer
            Dim cd, d1 As Date

            For i = 0 To AL.Length - 1
                mrow = AL(i)
                ' A row covering k days keeps its first day with finish set to start, and k - 1
                ' copies are added, one for each following day. For example, wd 3 starting on day
                ' D gives rows for D, D+1 and D+2, each with wd 1 and the same WWORK_VALUE, which
                ' is copied rather than divided.
                k = CInt(mrow.Item("wd"))

                cd = CDate(mrow.Item("WWORK_START"))
                d1 = CDate(mrow.Item("WWORK_START"))
                mrow.Item("wd") = 1
                For j = 1 To k - 1
                    cd = DateAdd(DateInterval.Day, j, d1)
                    If j = 1 Then mrow.Item("WWORK_FINISH") = mrow.Item("WWORK_START")
                    tempNewRow = ApprovedPWAData.NewRow

                    ' These column names must exist in the table, as produced by
                    ' getTimepahedataApproved. A missing column throws, the exception is
                    ' swallowed, and the table is left partly split and without AcceptChanges.
                    tempNewRow.Item("WRES_ID_MGR") = mrow.Item("WRES_ID_MGR")
                    tempNewRow.Item("Res_NAme") = mrow.Item("Res_NAme")
                    tempNewRow.Item("task_Name") = mrow.Item("task_Name")
                    tempNewRow.Item("WWORK_TYPE") = mrow.Item("WWORK_TYPE")
                    tempNewRow.Item("res_EUID") = mrow.Item("res_EUID")
                    tempNewRow.Item("task_UID") = mrow.Item("task_UID")
                    tempNewRow.Item("WWORK_START") = cd
                    tempNewRow.Item("WWORK_FINISH") = cd
                    tempNewRow.Item("WASSN_ACTUALS_PENDING") = mrow.Item("WASSN_ACTUALS_PENDING")
                    tempNewRow.Item("WASSN_UPDATE_STATUS") = mrow.Item("WASSN_UPDATE_STATUS")
                    tempNewRow.Item("WWORK_VALUE") = mrow.Item("WWORK_VALUE")
                    tempNewRow.Item("PROJ_ID") = mrow.Item("PROJ_ID")
                    tempNewRow.Item("WPROJ_ID") = mrow.Item("WPROJ_ID")

                    tempNewRow.Item("wd") = 1
                    ApprovedPWAData.Rows.Add(tempNewRow)

                Next
            Next

            ' Marks the added and edited rows as unchanged, so later change tracking does not see
            ' the split as edits.
            ApprovedPWAData.AcceptChanges()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Get the dataTable from the connection. If a Transaction is open we thinked above
    ''' and uses the open connection allready opened (NOT SAFE) !!
    ''' </summary>
    Friend Function GetDataTable(ByVal CommandString As String, ByVal className As String, ByVal methodName As String) As DataTable

        ' Returns the first result table of the query. On failure the error is shown, the command
        ' text is logged, and Nothing is returned. A query with no result set also fails at
        ' Tables(0).
        Dim commandObject As New SqlCommand
        Dim DtSet As New DataSet
        Dim MyDataAdapter As New SqlDataAdapter
        Dim TT As New DataTable


        Try
            commandObject.CommandText = CommandString
            commandObject.Connection = cnDB

            If bTransactionEnabled = True Then
                commandObject.Transaction = Transaction             'Connect the object transaction to the global
            Else
                Call OpenConnection()                                     'If we are not under a Transaction we must open the connection.
            End If

            MyDataAdapter.SelectCommand = commandObject
            MyDataAdapter.Fill(DtSet)
            TT = DtSet.Tables(0)


        Catch ex As Exception
            Call Error_Handler(ex, className + ":" + methodName)
            ' The command text is logged as a separate entry from Error_Handler's, so the failing
            ' SQL can be found next to the stack trace.
            If EventLog.Exists(strProgram) = False Then EventLog.CreateEventSource(strProgram, strProgram)
            EventLog.WriteEntry(strProgram, CommandString, EventLogEntryType.Error)
            TT = Nothing

        Finally
            commandObject.Dispose()
            MyDataAdapter.Dispose()

            If bTransactionEnabled = False Then Call CloseConnection()

        End Try

        Return TT
    End Function
    ''' <summary>
    ''' We will open the db connection here.
    ''' </summary>
    Public Function OpenConnection() As Boolean

        OpenConnection = False

        Try
            ' An empty database name throws an ApplicationException that is caught silently. The
            ' function then returns False with no message or log entry.
            If My.Settings.DatabaseName.Length = 0 Then
                Throw New ApplicationException
            End If

            ' The connection string is rebuilt from settings on every call, so changed settings
            ' take effect at the next open.
            strADODB = "Data Source=" & My.Settings.MachineName & ";Initial Catalog=" & My.Settings.DatabaseName & ";User ID=" _
            & My.Settings.DbUserName & ";password=" & My.Settings.DbPassword & ";"

            If IsNothing(cnDB) Then
                cnDB = New SqlConnection
            End If

            ' Any connection that is not closed is closed and reopened here. Calling this while a
            ' reader from getDataReader or a transaction is using cnDB ends that work.
            If cnDB.State <> ConnectionState.Closed Then
                cnDB.Close()
            End If

            ' If bTransactionEnabled was set before this call, the freshly opened connection also
            ' begins a new transaction, which is stored in Transaction.
            If Not (cnDB.State = ConnectionState.Open) Then
                cnDB.ConnectionString = strADODB         'Set the connectionString
                cnDB.Open()                                                'Open the connection

                'Start transactions
                If bTransactionEnabled = True Then
                    'Start a transaction by open a connection
                    Transaction = cnDB.BeginTransaction
                End If

            End If

            ' True is returned only when the connection string was set and the open succeeded.
            OpenConnection = True

        Catch ex As ApplicationException
        Catch ex As Exception
            Call Error_Handler(ex, "Global:OpenConnection", False)
        End Try

    End Function


    ''' <summary>
    ''' Make it more explecit to track the error and how it happen
    ''' </summary>
    ''' <param name="strPosition">class name and then method</param>
    ''' <param name="show">if you want to show an message or not</param>
    ''' <remarks>Show a window if error is true and if the eventlog is exist then write if not and wirte there</remarks>
    Friend Function Error_Handler(ByVal err As Exception, ByVal strPosition As String, Optional ByVal show As Boolean = True) As Boolean
        ' Shows the message only when show is True, then always writes an Error entry with
        ' location, message, source and stack. The function never assigns a result, so it returns
        ' False.
        If show = True Then message(err.Message, " In:" + strPosition)
        Dim strMessage As String = ""
        strMessage += "Location:" + strPosition + vbNewLine + vbNewLine
        strMessage += "Message:" + err.Message + vbNewLine + vbNewLine
        strMessage += "Source:" + err.Source + vbNewLine + vbNewLine
        strMessage += "Stack:" + err.StackTrace + vbNewLine

        If EventLog.Exists(strProgram) = False Then EventLog.CreateEventSource(strProgram, strProgram)
        EventLog.WriteEntry(strProgram, strMessage, EventLogEntryType.Error)

    End Function
    ''' <summary>
    ''' Giving you more information on the error meesage
    ''' </summary>
    ''' <param name="where">Give information on.</param>
    Friend Sub message(ByVal strMsg As String, Optional ByVal where As String = "")

        ' The program name is used as the message box title.
        MsgBox(strMsg + where, MsgBoxStyle.OkOnly, strProgram)

    End Sub
    ''' <summary>
    ''' Log on to the project server and send the request to PDS
    ''' </summary>
    ''' <returns>The reply from PDS, or an error text if the logon or the request fails</returns>
    Friend Function ExecutePds(ByVal txtMethodDetail As String) As String
        ' Logs on again for every request. It returns the PDS reply text on success, "ERROR" when
        ' logon fails, and "ERROR:" plus the exception text when the request fails. LoadXml
        ' rejects malformed request text before anything is sent.
        ExecutePds = ""
        If LogonToProjectServer() = 1 Then
            Try

                Dim MyPDS As New PDSService.PDS
                MyPDS.Url = My.Settings.ProjectURL + "/PDS.wsdl"

                MyPDS.Credentials = CredentialCache.DefaultCredentials


                Dim temp As New XmlDocument
                temp.LoadXml(txtMethodDetail)

                ExecutePds = MyPDS.SoapXMLRequest(sCookie, temp.InnerXml)

            Catch ex As Exception
                ExecutePds = "ERROR:" + ex.Message
            Finally
                ' Runs after every request, successful or not, so DefaultValidate is False once
                ' ExecutePds returns from a successful logon.
                MyCertificateValidation.DefaultValidate = False

            End Try
        Else
            ExecutePds = "ERROR"
        End If
    End Function
#Region "Background worker"
    ''' <summary>
    ''' InitializeComponent creates a new worker on each call and passes 2000 as the argument. The
    ''' DoWork handler does not read that argument, and the operation returns 0 at once.
    ''' </summary>
    Private WithEvents backgroundWorker1 As BackgroundWorker
    Friend Sub InitializeComponent()
        backgroundWorker1 = New BackgroundWorker()
        backgroundWorker1.WorkerSupportsCancellation = True
        backgroundWorker1.RunWorkerAsync(2000)
    End Sub 'InitializeComponent
    ' This event handler is where the time-consuming work is done.
    Private Function TimeConsumingOperation(ByVal bw As BackgroundWorker) As Integer
        Return 0


    End Function 'TimeConsumingOperation
    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles backgroundWorker1.DoWork
        Dim worker As BackgroundWorker = DirectCast(sender, BackgroundWorker)

        e.Result = TimeConsumingOperation(worker)
        ' Cancellation is checked only after the operation has finished, so a cancel request
        ' cannot stop it midway.
        If worker.CancellationPending Then
            e.Cancel = True
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Get the actual user
    ''' </summary>
    Friend Function getUser() As String
        Dim user = WindowsIdentity.GetCurrent()
        Return user.Name
    End Function
End Module
