' Holds module-wide helpers for project data and licensing. It fetches the project-server project
' list as a table, builds SQL text for listing and renaming projects, and applies a licence check
' result to the saved settings. getPDSProjectList sends an XML request through
' GlobalData.ExecutePds and shows any failure in a message box rather than raising it. The SQL
' builders only return strings, so the caller must execute them. checksoftware records trial days
' in the shared daysleft field.
Option Strict Off
Option Explicit On
Imports System.Data
Imports System.Xml

Module general
    ''' <summary>
    ''' Set only by checksoftware, from the licence duration, when the check returns code 1.
    ''' </summary>
    Friend daysleft As Integer = 0
    Friend LicenceNumber As String = ""

    Public Function getPDSProjectList() As DataTable
        Dim projectws As New DataSet
        Try

            Dim query As String = "<Request> <ProjectsStatus> </ProjectsStatus></Request>"
            Dim reply As String = GlobalData.ExecutePds(query)
            ' An exact "ERROR" reply opens the settings dialog so access details can be corrected.
            ' A reply prefixed "ERROR:" only shows its text, then falls through to the table-count
            ' check, which returns Nothing.
            If reply.Equals("ERROR") Then
                MsgBox("Could not access Projecterver due to missing or incorrect access information.")
                Dim settings As New PDSSetting
                settings.ShowDialog()
                Return Nothing
            ElseIf reply.StartsWith("ERROR:") Then
                MsgBox(reply.Replace("ERROR:", ""))
            Else
                Dim xmlDoc As New XmlDocument
                xmlDoc.LoadXml(reply)
                ' If either node is absent, reading InnerText throws and the Catch shows that
                ' message instead.
                Dim status As String = xmlDoc.SelectSingleNode("//STATUS").InnerText
                Dim hresult As String = xmlDoc.SelectSingleNode("//HRESULT").InnerText
                ' Both values must be "0", and the message reports STATUS.
                If status.Equals("0") And hresult.Equals("0") Then
                    projectws.ReadXml(New System.IO.StringReader(reply))
                Else
                    MsgBox("PDS Error number:" & status)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' After an exception above the dataset is empty, so this returns Nothing; the project list
        ' is the third table produced by ReadXml.
        If projectws.Tables.Count < 3 Then
            Return Nothing
        End If
        Return projectws.Tables(2)
    End Function
    Public Function getProjectList() As String
        ' The CASE columns turn flags into display text; a tracking method other than 1, 2 or 3
        ' yields NULL.
        Dim sql As String = "select Wproj_ID,a.proj_ID,a.Proj_name as Name,Res_Name as 'Project Manager',case a.proj_checkedout when 0 then 'No' else 'Yes' end as 'Checked out',case a.proj_checkedout when 0 then '' else proj_checkoutby end as 'Checkedout by'," & _
        "case proj_actuals_synch when 0 then 'No' else 'Yes' end  as 'Are act. Sync.',case wproj_tracking_method when 1 then 'Hours' when 2 then 'Percent Complet' when 3 then 'Act. Done & remain.' end  as 'Track. Method' from msp_projects a"
        ' Rows whose Proj_version is null are left out of the list.
        sql = sql & " inner join msp_Web_projects b on a.Proj_id=b.Proj_id inner join MSP_WEB_RESOURCES c on c.wres_ID=b.wres_ID where not Proj_version is null"
        Return sql
    End Function

    Private Function ProduceSQLQuery(ByVal sNewName As String, ByVal nProjID As Integer, ByVal version As String, ByVal ProjectAxaptaNumber As String) As String
        Dim sResult As String = ""
        ' Doubling single quotes keeps values inside their SQL literals. For example, name
        ' "Bob's", version "_v1" and number "A1" give PROJ_NAME 'A1_Bob''s_v1'.
        sNewName = Replace(sNewName, "'", "''")
        version = Replace(version, "'", "''")
        ProjectAxaptaNumber = Replace(ProjectAxaptaNumber, "'", "''")

        ' The statements are joined by CRLF into one batch. This PROJ_NAME carries the version,
        ' while MSP_WEB_PROJECTS.PROJ_NAME below omits it and WLOCAL_PATH omits the number.
        sResult += "UPDATE MSP_PROJECTS SET PROJ_NAME='" & ProjectAxaptaNumber & "_" & sNewName & version & "',PROJ_PROP_TITLE='" & sNewName & "',PROJ_PROJECT='<>\" & ProjectAxaptaNumber & "_" & sNewName & "' ,PROJ_EXT_EDITED=1 WHERE PROJ_ID=" & nProjID & vbCrLf
        sResult += "UPDATE MSP_WEB_PROJECTS SET PROJ_NAME='" & ProjectAxaptaNumber & "_" & sNewName & "',WLOCAL_PATH='<>\" & sNewName & version & "' WHERE PROJ_ID=" & nProjID & vbCrLf
        sResult += "UPDATE MSP_VIEW_PROJ_PROJECTS_STD SET ProjectTitle='" & sNewName & "' WHERE ProjectUniqueID=" & nProjID & vbCrLf
        ' Only the rows with task ID 0 take the new project name, here and in the web assignments
        ' below.
        sResult += "UPDATE MSP_VIEW_PROJ_TASKS_STD SET TaskName='" & sNewName & "' WHERE TaskUniqueID=0 And  ProjectUniqueID=" & nProjID & vbCrLf
        sResult += "UPDATE MSP_WEB_ASSIGNMENTS SET TASK_NAME='" & sNewName & "' WHERE TASK_UID=0 And WPROJ_ID in (SELECT WPROJ_ID from MSP_WEB_PROJECTS WHERE PROJ_ID=" & nProjID & ")" & vbCrLf

        Return sResult
    End Function

    Friend Function checksoftware(ByRef runtemp As Boolean) As Boolean
        GlobalData.mylicense.settrialversion(My.Settings.trialVersion)

        ' Codes 0 and 2 change nothing. Code 1 sets runtemp and the trial days, and code 3 copies
        ' the activated licence details into settings and saves them. Codes 1 and 4 change
        ' settings without calling Save.
        Select Case GlobalData.mylicense.checkLicense(My.Application.Info.ProductName)
            Case 0
            Case 1
                runtemp = True
                My.Settings.Expired = False
                daysleft = GlobalData.mylicense.Duration
            Case 2
            Case 3
                My.Settings.LicenseKey = GlobalData.mylicense.LicenseNumber
                My.Settings.ActivationKey = GlobalData.mylicense.ActivationKey
                My.Settings.LicenseTo = GlobalData.mylicense.LicenseTo
                My.Settings.isActivated = True
                My.Settings.Expired = False
                My.Settings.Save()
            Case 4
                MsgBox("Your trial of the software is over.")
                My.Settings.Expired = True
        End Select
        Return False
    End Function

End Module
