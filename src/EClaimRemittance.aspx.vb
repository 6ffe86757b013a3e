Imports System.Globalization
Imports Cylaza.Mediware.CAS.Domain
Imports System.Data.OleDb
Imports System.IO
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Data.SqlClient
Imports Dhaservice
Imports System.Text
Imports System.Drawing
Imports System.Xml

''' <summary>
''' Imports remittance advice XML into the claims system and lets users search and view the
''' remittances already loaded. There are two import paths: a manually uploaded file
''' (CmdProcess_Click), or files listed and downloaded through the Transervice web-service client
''' (DownloadXmlFile, grdList_ItemCommand, btSave_Click). Both paths meet in LoadXmlFile, which
''' checks the header and receiver, hands the parsed document to EClaimRemittanceBLL.LoadXMLfile,
''' and then either marks the file downloaded and stores a copy, or shows the new remittance through
''' LoadRemittance. Page_Load copies the service logins into Session on the first request, because
''' the page fields are rebuilt on every postback. Which path LoadXmlFile takes depends on rdbdirect
''' and rdbmanageprocess, so their checked state must match the caller.
''' </summary>
Public Class EClaimRemittance
    Inherits System.Web.UI.Page

    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead
    Protected WithEvents CallingPageDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents hdnType As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnMode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnfileid As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnfilename As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents btndwnldxml As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents divLoadMessage As Global.System.Web.UI.UpdateProgress
    Protected WithEvents divpleasewait As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rdbmanageprocess As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents rdbdirect As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents Chkpharmacy As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents tdchk As Global.System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents Searchbtn As Global.System.Web.UI.WebControls.Button
    Protected WithEvents imageclosebtn As Global.System.Web.UI.WebControls.Button
    Protected WithEvents divtbledirect As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents tdDirect As Global.System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents Lblxmlfile As Global.System.Web.UI.WebControls.Label
    Protected WithEvents FileUpload As Global.System.Web.UI.WebControls.FileUpload
    Protected WithEvents Hidden1 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents CmdProcess As Global.System.Web.UI.WebControls.Button
    Protected WithEvents CmdClose As Global.System.Web.UI.WebControls.Button
    Protected WithEvents tbleprocess As Global.System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents divUpload As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents direct As Global.System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtSubFrom As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtSubTo As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents Label3 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtremid As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents Label4 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtFile As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents rdolInclude As Global.System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents lblIncludeCaption As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtTpa As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidTPACode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtInsurance As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents HidInsCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents btnSubClose As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnSubSearch As Global.System.Web.UI.WebControls.Button
    Protected WithEvents txtFileName As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents txtSenderid As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents divView As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents AppSearch As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents dgremi As Global.System.Web.UI.WebControls.DataGrid
    Protected WithEvents DivdgRemi As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblRemittanceDet As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblRemittanceNo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblFileName As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblTransDate As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblClaimCount As Global.System.Web.UI.WebControls.Label
    Protected WithEvents DgDetail As Global.System.Web.UI.WebControls.DataGrid
    Protected WithEvents btnExcel As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnClose As Global.System.Web.UI.WebControls.Button
    Protected WithEvents DgRemitaDetail As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents grdList As Global.System.Web.UI.WebControls.DataGrid
    Protected WithEvents trgrids As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents btSave As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnclear As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents CmdView As Global.System.Web.UI.WebControls.Button
    Protected WithEvents divdl As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents hdnHocDecimal As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' Used only for Datevalidnew, which returns error text for an invalid date and an empty string
    ''' for a valid one.
    ''' </summary>
    Dim classObject As New ClassDbFunctions
    Private oldebcon As OleDbConnection
    Private trans As OleDbTransaction
    Private scrcon As OleDbCommand
    ''' <summary>
    ''' erstring is shared by every handler. It holds the last date-validation result or exception
    ''' text, and each use overwrites it before reading it.
    ''' </summary>
    Private ssql, erstring As String
    ''' <summary>
    ''' dhalogin and dhapass are filled from the settings table by grdList_ItemCommand for each
    ''' Download command, not from Session.
    ''' </summary>
    Dim dhalogin As String
    Dim dhapass As String
    ''' <summary>
    ''' xmlTransactions and errorMessage are filled ByRef by the Transervice calls. xmlTransactions
    ''' carries the file list XML and errorMessage carries the failure text when a call returns a
    ''' nonzero code.
    ''' </summary>
    Dim xmlTransactions As String
    Dim errorMessage As String
    Dim SLogid As String
    Dim dsData As New DataSet
    Dim Rm_no As Long
    Dim Recount As Integer
    Dim cdataset As New DataSet
    Dim remfileid As String
    Dim remfilename As String = ""
    Dim claimId As String
    Dim claimBill() As String
    Dim claimBillNo As String
    Dim modules As String
    Dim billDte As String
    Dim billdt As String
    Dim year As String
    Dim senderid As String
    Dim ReciverID As String
    Dim reason As String
    Dim copay As String
    Dim TransactionDates As String
    Dim hossendid As String
    Dim Hocossenderid As String
    Dim refNo As String
    Dim idPayer As String
    Dim billSlno As String
    Dim prodesc As String
    Dim TransactionDate As String
    Dim ptno As String
    Dim ptname As String
    Dim tpcode As String
    Dim inscode As String
    Dim pocod As String
    Dim rejAmt As Double
    Dim RecordCount As Int32
    Dim Insub As Integer
    Dim Transdte As DateTime
    ''' <summary>
    ''' One XmlDocument for the page instance. LoadXmlFile reloads it on each call, so
    ''' btSave_Click's loop replaces its contents for every selected row before passing it to the
    ''' business layer.
    ''' </summary>
    Dim xmlDoc As New XmlDocument
    Dim xmlNod As XmlNode
    Dim cnt As Integer = 0
    'GenerParam----
    Dim sDHALINK As String = ""
    ''' <summary>
    ''' These setting fields live only for one request. Page_Load fills them on the first load and
    ''' mirrors the logins into Session, which later postbacks read back.
    ''' </summary>
    Dim sDHALoginName As String = ""
    Dim sDHALoginPassword As String = ""
    Dim sDHAeRxUploadFunction As String = ""
    Dim sDHAeRxEnvironment As String = ""
    Dim sDHAeRxSearchFunction As String = ""
    Dim sDHAValidateTransLink As String = ""
    Dim sPharmacyLoginName As String = ""
    Dim sPharmacyLoginPassword As String = ""
    Dim seAuthLink As String = ""

    Dim adpBill As OleDbDataAdapter
    ''' <summary>
    ''' Web-service client used to list new transactions, download a transaction file and mark a
    ''' file as downloaded. Each call returns 0 on success and reports errors through its
    ''' errorMessage argument.
    ''' </summary>
    Dim Transervice As New Dhaservice.ValidateTransactions
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Multipart encoding is needed so that FileUpload posts the file contents; without it
            ' CmdProcess_Click would have no file to save.
            Page.Form.Enctype = "multipart/form-data"
            Dim objSession As New GenFunction
            objSession.CheckSession()
            ' One-time setup. Settings, hospital decimals and the initial panel layout are loaded
            ' only on the first GET, and view state carries them across postbacks.
            If Not IsPostBack Then
                CmdView.Visible = False
                ' Keeps the hospital's decimal-place count in a hidden field so that
                ' LoadRemittance can format totals on later postbacks without querying again.
                hdnHocDecimal.Value = (New InsuranceBLL).GetHospitalSettings().HospitalDecimal
                Dim objSettings As New SettingsBLL()
                Dim dtsettings As New DataTable
                dtsettings = objSettings.GetEClaimSettings()
                ' Maps each PARAMID row onto its field. Unknown ids are ignored, and if an id
                ' appears twice the later row wins.
                For introw As Integer = 0 To dtsettings.Rows.Count - 1
                    Select Case dtsettings.Rows(introw)("PARAMID")
                        Case "DHALINK"
                            sDHALINK = dtsettings.Rows(introw)("PARAMVALUE")
                        Case "DHAERXUPLOADFUNCTION"
                            sDHAeRxUploadFunction = dtsettings.Rows(introw)("PARAMVALUE")
                        Case "DHALOGINNAME"
                            sDHALoginName = dtsettings.Rows(introw)("PARAMVALUE")
                            ' The Session copy is what DownloadXmlFile, btSave_Click and
                            ' LoadXmlFile read, since this field is empty on postbacks.
                            Session("Dhaloginname") = sDHALoginName
                        Case "DHALOGINPASSWORD"
                            sDHALoginPassword = dtsettings.Rows(introw)("PARAMVALUE")
                            Session("Dhaloginpassword") = sDHALoginPassword
                        Case "DHADISPOSITIONFLAG"
                            sDHAeRxEnvironment = dtsettings.Rows(introw)("PARAMVALUE")
                        Case "DHAERXSEARCHFUNCTION"
                            sDHAeRxSearchFunction = dtsettings.Rows(introw)("PARAMVALUE")
                        Case "DHAVALIDATETRANSLINK"
                            sDHAValidateTransLink = dtsettings.Rows(introw)("PARAMVALUE")
                        Case "EAUTHLINK"
                            ' A DBNull value becomes an empty string for these optional settings.
                            seAuthLink = IIf(IsDBNull(dtsettings.Rows(introw)("PARAMVALUE")), "", dtsettings.Rows(introw)("PARAMVALUE"))
                        Case "PHARMACYLOGINNAME"
                            sPharmacyLoginName = IIf(IsDBNull(dtsettings.Rows(introw)("PARAMVALUE")), "", dtsettings.Rows(introw)("PARAMVALUE"))
                            Session("Pharmacyloginname") = sPharmacyLoginName
                        Case "PHARMACYLOGINPASSWORD"
                            sPharmacyLoginPassword = IIf(IsDBNull(dtsettings.Rows(introw)("PARAMVALUE")), "", dtsettings.Rows(introw)("PARAMVALUE"))
                            Session("Pharmacyloginpassword") = sPharmacyLoginPassword
                    End Select
                Next
                ' Applies the initial rdolInclude selection, so that only the TPA or the insurance
                ' input is shown.
                FillDropDown()
                ' Starts in the direct-download layout: the upload panel and View button are
                ' hidden, the search-results wrapper is collapsed and the download grid row is
                ' shown.
                divUpload.Style("display") = "none"
                CmdView.Visible = False
                DivdgRemi.Style.Add("margin-top", "0px")
                DivdgRemi.Style.Add("display", "none")
                trgrids.Style.Add("display", "block")
            End If
            ' Runs on every request, including postbacks, so the client date pickers are set up
            ' again after each round trip.
            RunScript("DatePickerDesign();")
        Catch ex As Exception
            ' Errors are only written to the log file, so the user sees no message when this
            ' handler fails.
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Upload path. Saves the chosen file on the server and passes its path to LoadXmlFile, which
    ''' reads it from disk because rdbdirect is not checked in this layout.
    ''' </summary>
    Protected Sub CmdProcess_Click(sender As Object, e As EventArgs) Handles CmdProcess.Click
        Dim ufile As String
        Try
            ' An empty FileName means no file was chosen.
            If FileUpload.FileName.Length = 0 Then
                RunScript("ShowError('Warning','Please select XML file');")
                Exit Sub
            Else
                ' The check is only whether the name contains ".XML" in any letter case. For
                ' example, "ra.XML.txt" passes while "ra.txt" is rejected.
                If FileUpload.FileName.ToUpper.Contains(".XML") Then
                    ' Path.GetFileName drops any client-side folder part, so the file always lands
                    ' in the ReportFolder directory under the page's folder.
                    ufile = Server.MapPath(".") & "\ReportFolder\" & Path.GetFileName(FileUpload.FileName)
                Else
                    RunScript("ShowError('Warning','Please select XML file');")
                    Exit Sub
                End If
            End If
            ' An earlier upload with the same name is deleted first so that SaveAs writes a fresh
            ' copy.
            If File.Exists(ufile) = True Then
                Kill(ufile)
            End If
            FileUpload.SaveAs(ufile)
            ' The id and name arguments are empty here. In the upload path LoadXmlFile takes the
            ' file name from FileUpload instead.
            LoadXmlFile(ufile, "", "", "")


        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Registers a script to run after the response. The key is the current second plus a Rnd
    ''' value, so several calls in one request normally get distinct keys and all run. When
    ''' addScriptTag is True the script is wrapped in a jQuery ready handler; the script tags
    ''' themselves are always added by the final True argument.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag = True Then
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ScriptManager.RegisterClientScriptBlock(Page, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub
    ''' <summary>
    ''' Uses the fixed key "setalert", so only the first alert registered in a request is emitted.
    ''' The message is placed inside single quotes in the script, which is why DownloadXmlFile
    ''' strips quotes before calling it. Always returns True.
    ''' </summary>
    Public Function setalert(ByVal message As String) As Boolean
        ScriptManager.RegisterClientScriptBlock(Page, Page.GetType(), "setalert", "<script language='javascript'>alert('" + message + "');<" & "/" & "script>", False)
        Return True

    End Function
    ''' <summary>
    ''' An empty message clears and hides divMessage. Otherwise the text is shown and, by default,
    ''' fades out after 6000 ms.
    ''' </summary>
    Private Sub ShowMessage(ByVal sMessage As String, Optional ByVal bAutoHide As Boolean = True)
        Dim sScript As String
        If sMessage = "" Then
            sScript = "$('#divMessage').html('').hide();"
        Else
            sScript = "$('#divMessage').html('" & sMessage & "');" & _
               "$('#divMessage').show();"
            If bAutoHide = True Then
                sScript = sScript & "$('#divMessage').delay(6000).fadeOut('slow');"
            End If
        End If
        ScriptManager.RegisterClientScriptBlock(Page, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(500), sScript, True)
    End Sub
    ''' <summary>
    ''' Sends the given grid as an HTML page with an .xls attachment header, which spreadsheet
    ''' programs open as a table. The hospital header comes before the grid, and the print time and
    ''' user name follow it.
    ''' </summary>
    Private Sub ExportToExcel(ByVal dgGridId As DataGrid)
        Try
            Dim dssalist As New DataSet
            ' If Session has lost the user code, CheckSession is called before the code is read.
            If Len(Session("UserCode")) = 0 Then
                Dim objSession As New GenFunction
                objSession.CheckSession()
            End If
            SLogid = Session("UserCode")
            Dim filename As String = "Report.xls"

            Dim stringWrite As New System.IO.StringWriter()
            Dim htmlWrite As New HtmlTextWriter(stringWrite)
            Response.Clear()
            Response.Buffer = True
            Response.Charset = ""

            Response.AddHeader("content-disposition", "attachment; filename=" & filename)
            Response.ContentType = "application/excel"
            Dim obgal As New EClaimBLL
            Dim obgal1 As New EClaimRemittanceBLL
            ' The header uses only the first address row. If no row is found, the export has no
            ' header.
            Dim multhospcode As String = obgal.GetMultihosp()
            Dim table As New DataTable
            table = obgal1.GetHospitalAddr(multhospcode, Trim(Session("HoCode")))
            Dim Head1 As String = ""
            Dim Address As String = ""
            Dim hoc_Name As String = ""
            Dim PHONE As String = ""
            If table.Rows.Count > 0 Then
                hoc_Name = IIf(IsDBNull(table.Rows(0)("HOC_NAME")), "", table.Rows(0)("HOC_NAME"))
                Head1 = IIf(IsDBNull(table.Rows(0)("head1")), "", table.Rows(0)("head1"))
                PHONE = IIf(IsDBNull(table.Rows(0)("hoc_phone")), "", table.Rows(0)("hoc_phone"))
                Response.Write("<center><span style='color:Purple'><b>" & hoc_Name & "</b><br />" & Head1 & "<br />" & PHONE & "</span></center><br>")
            End If
            Dim uname As String = obgal1.GetUsername(SLogid)
            dgGridId.HeaderStyle.Font.Bold = True
            dgGridId.HeaderStyle.ForeColor = Color.Maroon
            ' Renders the grid into a string buffer so that its HTML can be written between the
            ' header and footer lines.
            dgGridId.RenderControl(htmlWrite)
            Response.Write(stringWrite.ToString())
            Response.Write("<br>" & "<span style='color:Purple;'>Date and Time : " & Format(DateTime.Now(), "MMM d yyyy dddd HH:mm:ss") & "</span>")
            Response.Write("<br>" & "<span style='color:Purple;'>Printed User  : " & uname & "</span>")
            ' Response.End sends the buffered output and stops page processing, so the normal page
            ' markup is not added to the file.
            Response.End()
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Despite its name, this only switches between the TPA and insurance inputs. It clears the
    ''' hidden text and code so that btnSubSearch_Click sees only the visible choice; any other
    ''' selected value changes nothing.
    ''' </summary>
    Private Sub FillDropDown()
        Try
            Dim objEclaim As New EClaimBLL
            If rdolInclude.SelectedValue = "TPA" Then
                lblIncludeCaption.Text = "TPA"
                txtTpa.Visible = True
                txtInsurance.Visible = False
                txtInsurance.Value = ""
                HidInsCode.Value = ""
            ElseIf rdolInclude.SelectedValue = "INSURANCE" Then
                lblIncludeCaption.Text = "Insurance Company"
                txtTpa.Visible = False
                txtTpa.Value = ""
                hidTPACode.Value = ""
                txtInsurance.Visible = True
            End If
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Searches remittances already loaded, filtered by remittance id, file name, date range and
    ''' TPA or insurance code, and binds the results to dgremi.
    ''' </summary>
    Protected Sub btnSubSearch_Click(sender As Object, e As EventArgs) Handles btnSubSearch.Click
        Try
            Dim objRemit As New EClaimRemittanceBLL
            Dim objGen As New GenFunction
            Dim Fromdate As String
            Dim Todate As String
            Dim TPACode As String

            Dim Insurance As String
            Dim FromDateDB As DateTime
            Dim ToDateDB As DateTime
            Dim dtView As New DataTable

            Fromdate = txtSubFrom.Value
            Todate = txtSubTo.Value
            ' A TPA code takes precedence. Only when it is empty is the insurance code used, and
            ' Insurance then carries the matching display text.
            If hidTPACode.Value <> "" Then
                TPACode = hidTPACode.Value
                Insurance = txtTpa.Value
            Else
                TPACode = HidInsCode.Value
                Insurance = txtInsurance.Value
            End If
            ' Dates are required only when no remittance id, file name or company code is given.
            ' Any one of those lets the search run without dates.
            If txtremid.Value.Trim() = "" And txtFile.Value.Trim() = "" And TPACode = "" Then
                If txtSubFrom.Value = "" Then
                    RunScript("ShowError('Warning','Please select from date.');", True)
                    Exit Sub
                ElseIf txtSubTo.Value = "" Then
                    RunScript("ShowError('Warning','Please select to date.');", True)
                    Exit Sub
                End If
            End If
            If Fromdate <> "" Then
                ' Datevalidnew returns an empty string for a valid date; any text means invalid.
                erstring = classObject.Datevalidnew(Fromdate, erstring)
                If erstring <> "" Then
                    RunScript("ShowError('Warning','Invalid from date.');", True)
                    Exit Sub
                Else
                    ' CDate parses using the server's current culture.
                    FromDateDB = CDate(Fromdate)
                End If
            End If
            If Todate <> "" Then
                erstring = classObject.Datevalidnew(Todate, erstring)
                If erstring <> "" Then
                    RunScript("ShowError('Warning','Invalid to date');", True)
                    Exit Sub
                Else
                    ToDateDB = CDate(Todate)
                End If
            End If
            ' The order check runs only when a To date is given. An empty From date leaves
            ' FromDateDB at DateTime.MinValue, so it never exceeds ToDateDB. Unset dates reach
            ' GetRemitanceDetails as DateTime.MinValue.
            If Todate <> "" AndAlso FromDateDB > ToDateDB Then
                RunScript("ShowError('Warning','From date cannot be greater than to date');", True)
                Exit Sub
            End If
            dtView = New DataTable
            dtView = objRemit.GetRemitanceDetails(txtremid.Value, txtFile.Value, FromDateDB, ToDateDB, rdolInclude.SelectedValue, TPACode, Insurance, "", "")
            If dtView.Rows.Count > 0 Then
                dgremi.DataSource = dtView
                dgremi.DataBind()
                dgremi.Visible = True
                dgremi.Style.Add("display", "block")
                ' GenFunction's RunScript is used here to call the client scrolltbl function after
                ' the grid is shown.
                objGen.RunScript(Me, "scrolltbl();", True)
            Else
                dgremi.Visible = False
                RunScript("ShowError('Warning','No data found');", True)
            End If
            ' The same table is bound again. When there are no rows this binds an empty table to
            ' the now-hidden grid.
            dgremi.DataSource = dtView
            dgremi.DataBind()
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Switches from the upload layout to the search panel. It clears the date filters and hides
    ''' the download grid and the direct-mode row.
    ''' </summary>
    Protected Sub CmdView_Click(sender As Object, e As EventArgs) Handles CmdView.Click
        Try
            Dim objGen As New GenFunction
            divUpload.Style("display") = "none"
            CmdView.Visible = False
            divView.Style("display") = "block"
            txtSubFrom.Value = ""
            txtSubTo.Value = ""
            trgrids.Style("display") = "none"
            direct.Style("display") = "none"
            objGen.RunScript(Me, "$('#txtSubFrom').focus();", True)
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The "Edit" command opens the detail view of the clicked remittance.
    ''' </summary>
    Protected Sub dgremi_ItemCommand(source As Object, e As DataGridCommandEventArgs) Handles dgremi.ItemCommand
        Try
            If e.CommandName = "Edit" Then
                ' The remittance number is read from the text of the third cell (index 2), so that
                ' column must stay in that position. Val returns 0 for empty or non-numeric text.
                Dim nRemitanceNo As Long = Val(e.Item.Cells(2).Text)
                LoadRemittance(nRemitanceNo)
            End If
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads one remittance's claim lines into DgDetail, adds a total row, fills the summary labels
    ''' that btnExcel_Click later writes into the export, and swaps the search list for the detail
    ''' panel.
    ''' </summary>
    Private Sub LoadRemittance(ByVal nRemitanceNo As Long)
        Try
            Dim dttremi As New DataTable
            Dim drow As DataRow
            Dim objRemit As New EClaimRemittanceBLL
            dttremi = objRemit.Getloadremitance(nRemitanceNo)
            ' The labels are cleared first so that values from an earlier remittance don't remain
            ' when this one returns no rows.
            lblFileName.Text = ""
            lblTransDate.Text = ""
            lblClaimCount.Text = ""
            lblRemittanceNo.Text = ""
            If dttremi.Rows.Count > 0 Then
                ' The file name, transaction date and record count are taken from the first row
                ' only.
                lblFileName.Text = dttremi.Rows(0)("FILENAME")
                lblTransDate.Text = CDate(dttremi.Rows(0)("TRANS_DATE")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
                lblClaimCount.Text = dttremi.Rows(0)("REC_COUNT")
                lblRemittanceNo.Text = nRemitanceNo
                ' The totals are computed before the new row is added, so they don't count
                ' themselves. For example, NETAMOUNT values 100 and 50.5 give 150.5. The "Total"
                ' label goes in Denialdesc.
                drow = dttremi.NewRow()
                drow("Denialdesc") = "Total"
                drow("Netamount") = dttremi.Compute("SUM(NETAMOUNT)", "")
                drow("Copay") = dttremi.Compute("sum(Copay)", "")
                drow("Rej") = dttremi.Compute("sum(Rej)", "")
                dttremi.Rows.Add(drow)

            End If
            dgremi.Style.Add("display", "none")
            DgDetail.DataSource = dttremi
            DgDetail.DataBind()
            ' When rows exist, the last grid item is the total row. The cell indexes 7 to 10
            ' depend on the column order in the grid markup.
            If DgDetail.Items.Count > 0 Then
                DgDetail.Items(DgDetail.Items.Count - 1).Style("font-weight") = "bold"
                DgDetail.Items(DgDetail.Items.Count - 1).Cells(7).Style("text-align") = "right"
                DgDetail.Items(DgDetail.Items.Count - 1).Cells(8).Style("font-weight") = "bold"
                DgDetail.Items(DgDetail.Items.Count - 1).Cells(9).Style("font-weight") = "bold"
                DgDetail.Items(DgDetail.Items.Count - 1).Cells(10).Style("font-weight") = "bold"
                ' Formats each total with the hospital's decimal places. For example, with
                ' hdnHocDecimal "3", the value 150.5 shows as 150.500, with digit grouping for
                ' larger values.
                DgDetail.Items(DgDetail.Items.Count - 1).Cells(8).Text = FormatNumber(DgDetail.Items(DgDetail.Items.Count - 1).Cells(8).Text, hdnHocDecimal.Value)
                DgDetail.Items(DgDetail.Items.Count - 1).Cells(9).Text = FormatNumber(DgDetail.Items(DgDetail.Items.Count - 1).Cells(9).Text, hdnHocDecimal.Value)
                DgDetail.Items(DgDetail.Items.Count - 1).Cells(10).Text = FormatNumber(DgDetail.Items(DgDetail.Items.Count - 1).Cells(10).Text, hdnHocDecimal.Value)
            End If
            DgRemitaDetail.Style.Add("display", "block")
            DivdgRemi.Style.Add("display", "none")
            RunScript("scrolltbl();", True)
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns from the search panel to the upload layout and clears the search text boxes.
    ''' </summary>
    Protected Sub btnSubClose_Click(sender As Object, e As EventArgs) Handles btnSubClose.Click
        Try
            divUpload.Style("display") = "block"
            CmdView.Visible = True
            divView.Style("display") = "none"
            dgremi.Style.Add("display", "none")
            DivdgRemi.Style.Add("margin-top", "0px")
            DivdgRemi.Style.Add("display", "block")
            trgrids.Style.Add("display", "none")
            ' "normal" is not a CSS display keyword, so the browser drops it and the row falls
            ' back to its default display.
            direct.Style.Add("display", "normal")
            txtFile.Value = ""
            txtremid.Value = ""
            txtTpa.Value = ""
            txtInsurance.Value = ""
            DgRemitaDetail.Style.Add("display", "none")
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the remittance detail in DgDetail. The label values set by LoadRemittance survive in
    ''' view state until this postback and are written as summary lines above the grid.
    ''' </summary>
    Protected Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Try
            Dim dssalist As New DataSet
            If Len(Session("UserCode")) = 0 Then
                Dim objSession As New GenFunction
                objSession.CheckSession()
            End If
            SLogid = Session("UserCode")
            Dim filename As String = "Report.xls"

            Dim stringWrite As New System.IO.StringWriter()
            Dim htmlWrite As New HtmlTextWriter(stringWrite)
            Dim obgal As New EClaimBLL
            Dim obgal1 As New EClaimRemittanceBLL
            Response.Clear()
            Response.Buffer = True
            Response.Charset = ""
            ' View state is turned off so that the page's hidden state field is not rendered into
            ' the exported file.
            Me.EnableViewState = False
            Response.AddHeader("content-disposition", "attachment; filename=" & filename)
            Response.ContentType = "application/vnd.ms-excel"
            Dim multhospcode As String = obgal.GetMultihosp()
            Dim table As New DataTable
            table = obgal1.GetHospitalAddr(multhospcode, Trim(Session("HoCode")))
            Dim Head1 As String = ""
            Dim Address As String = ""
            Dim hoc_Name As String = ""
            If table.Rows.Count > 0 Then
                hoc_Name = IIf(IsDBNull(table.Rows(0)("HOC_NAME")), "", table.Rows(0)("HOC_NAME"))
                Head1 = IIf(IsDBNull(table.Rows(0)("head1")), "", table.Rows(0)("head1"))
                Dim PHONE As String = IIf(IsDBNull(table.Rows(0)("hoc_phone")), "", table.Rows(0)("hoc_phone"))
                Response.Write("<center><span style='color:Purple'><b>" & hoc_Name & "</b><br />" & Head1 & "<br />" & PHONE & "</span></center><br>")

            End If
            ' The summary lines come from the labels, so an export before any remittance is opened
            ' has blank values.
            Response.Write("<br>" & "<span style='color:Purple;'>Rem_no  : " + lblRemittanceNo.Text + "</span>")
            Response.Write("<br>" & "<span style='color:Purple;'>File name  : " + lblFileName.Text + "</span>")
            Response.Write("<br>" & "<span style='color:Purple;'>Transaction Date  : " + lblTransDate.Text + "</span>")
            Response.Write("<br>" & "<span style='color:Purple;'>No.of Claims  : " + lblClaimCount.Text + "</span>")
            Dim uname As String = obgal1.GetUsername(SLogid)
            DgDetail.HeaderStyle.Font.Bold = True
            DgDetail.HeaderStyle.ForeColor = Color.Maroon
            DgDetail.RenderControl(htmlWrite)
            Response.Write(stringWrite.ToString())
            Response.Write("<br>" & "<span style='color:Purple;'>Date and Time : " & Format(DateTime.Now(), "MMM d yyyy dddd HH:mm:ss") & "</span>")
            Response.Write("<br>" & "<span style='color:Purple;'>Printed User  : " & uname & "</span>")
            ' Ends the response so that only the export content is sent.
            Response.End()
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Leaves the detail view and clicks btnSubSearch on the client, which reruns the search with
    ''' the filters still in the panel and refreshes the list.
    ''' </summary>
    Protected Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Try
            DgRemitaDetail.Style.Add("display", "none")
            DivdgRemi.Style.Add("display", "block")
            dgremi.Style.Add("display", "block")
            RunScript("$('#btnSubSearch').trigger('click');", True)

        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Re-applies the TPA or insurance input visibility when the choice changes.
    ''' </summary>
    Protected Sub rdolInclude_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rdolInclude.SelectedIndexChanged
        Try
            FillDropDown()

        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Switches to the direct-download layout: the upload panel and View button are hidden, and the
    ''' download table, pharmacy checkbox cell and direct cell are shown. The style changes run
    ''' after the Try block.
    ''' </summary>
    Protected Sub rdbdirect_CheckedChanged(sender As Object, e As EventArgs) Handles rdbdirect.CheckedChanged
        Try

        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
        DivdgRemi.Style.Add("display", "none")
        trgrids.Style.Add("display", "normal")
        divUpload.Style("display") = "none"
        CmdView.Visible = False
        divtbledirect.Style.Add("display", "block")
        tdchk.Style.Add("display", "normal")

        tdDirect.Style.Add("display", "normal")
    End Sub

    ''' <summary>
    ''' Switches to the upload layout. It shows the file upload panel and View button, hides the
    ''' direct-download table and pharmacy option, and focuses the file picker.
    ''' </summary>
    Protected Sub rdbmanageprocess_CheckedChanged(sender As Object, e As EventArgs) Handles rdbmanageprocess.CheckedChanged
        Try
            DivdgRemi.Style.Add("display", "block")
            trgrids.Style.Add("display", "none")
            divUpload.Style("display") = "block"
            CmdView.Visible = True
            divtbledirect.Style.Add("display", "none")
            tdchk.Style.Add("display", "none")
            tdDirect.Style.Add("display", "none")
            FileUpload.Focus()
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub

    Protected Sub Searchbtn_Click(sender As Object, e As EventArgs) Handles Searchbtn.Click
        Call DownloadXmlFile()
    End Sub
    ''' <summary>
    ''' Asks the service for new transaction files and lists them in grdList. The pharmacy checkbox
    ''' chooses which login pair is used. The logins come from Session, which Page_Load filled on
    ''' the first request.
    ''' </summary>
    Public Sub DownloadXmlFile()
        Try
            trgrids.Visible = True
            Dim objEclaim As New EClaimBLL
            Dim dttremi As New DataTable
            sDHALoginName = Session("Dhaloginname")
            sDHALoginPassword = Session("Dhaloginpassword")
            sPharmacyLoginName = Session("Pharmacyloginname")
            sPharmacyLoginPassword = Session("Pharmacyloginpassword")
            Dim returnValue As Int32
            Try

                If Chkpharmacy.Checked = True Then
                    returnValue = Transervice.GetNewTransactions(sPharmacyLoginName, sPharmacyLoginPassword, xmlTransactions, errorMessage)
                Else
                    returnValue = Transervice.GetNewTransactions(sDHALoginName, sDHALoginPassword, xmlTransactions, errorMessage)
                End If

            Catch ex As Exception
                erstring = ex.Message
                If erstring <> "" Then
                    RunScript("ShowError('Warning','" & erstring & "');", False)
                End If
            End Try
            ' A nonzero return means the call failed. Angle brackets, quotes and commas are
            ' removed so the text fits inside setalert's quoted script string; for example "Bad
            ' login, 'x'" becomes "Bad login x".
            If returnValue <> 0 Then
                errorMessage = errorMessage.Replace("<", "")
                errorMessage = errorMessage.Replace(">", "")
                errorMessage = errorMessage.Replace("'", "")
                errorMessage = errorMessage.Replace(",", "")

                setalert(errorMessage)
                Exit Sub
            End If
            Dim transDoc As New XmlDocument()
            Dim intcnt As Integer = 0
            Dim TransDetails As DataTable = New DataTable
            Dim SINo As Integer = 0
            ' With no resolver, the parser does not fetch external DTDs or entities referenced by
            ' the returned XML.
            transDoc.XmlResolver = Nothing
            transDoc.LoadXml(xmlTransactions)
            TransDetails.Columns.Add("SINo")
            TransDetails.Columns.Add("FileID")
            TransDetails.Columns.Add("FileName")
            TransDetails.Columns.Add("ReceiverID")
            TransDetails.Columns.Add("SenderID")
            TransDetails.Columns.Add("TransactionDate")
            TransDetails.Columns.Add("RecordCount")
            TransDetails.Columns.Add("IsDownloaded")
            ' Each Files/File element must carry all seven attributes. A missing one makes
            ' Attributes(...) return Nothing, the read throws, and the outer Catch logs it before
            ' the grid is bound.
            For Each Trans As XmlNode In transDoc.SelectNodes("Files/File")
                Dim FileID As String = Trans.Attributes("FileID").Value
                Dim FileName As String = Trans.Attributes("FileName").Value
                Dim ReceiverID As String = Trans.Attributes("ReceiverID").Value
                Dim FileSenderID As String = Trans.Attributes("SenderID").Value
                Dim TransactionDate As String = Trans.Attributes("TransactionDate").Value
                Dim RecordCount As String = Trans.Attributes("RecordCount").Value
                Dim IsDownloaded As String = Trans.Attributes("IsDownloaded").Value
                Dim drTransaction As DataRow = TransDetails.NewRow()
                ' SINo is a running serial number starting at 1, in the order the service returned
                ' the files.
                SINo = SINo + 1
                drTransaction("SINo") = SINo
                drTransaction("FileID") = FileID
                drTransaction("FileName") = FileName
                drTransaction("ReceiverID") = ReceiverID
                drTransaction("SenderID") = FileSenderID
                drTransaction("TransactionDate") = TransactionDate
                drTransaction("RecordCount") = RecordCount
                drTransaction("IsDownloaded") = IsDownloaded
                drTransaction.EndEdit()
                TransDetails.Rows.Add(drTransaction)
            Next

            grdList.DataSource = TransDetails
            grdList.DataBind()
            ' Shows the grid row and hides the search-results wrapper so that the new list is
            ' visible.
            trgrids.Style.Add("display", "normal")
            DivdgRemi.Style.Add("display", "none")
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub
    ''' <summary>
    ''' filePath is a disk path in upload mode but the raw XML text in direct mode, and the choice
    ''' follows rdbdirect, not the argument. strfileid and strfilename are empty in upload mode.
    ''' There is no outer Catch, so errors after parsing propagate to the calling handler's log.
    ''' </summary>
    Public Sub LoadXmlFile(ByVal filePath As String, ByVal strfileid As String, ByVal strfilename As String, ByVal StrRAFilename As String)
        Dim Insdt As String
        cnt = 1
        Dim objEclaim As New EClaimBLL
        Dim ObjRemit As New EClaimRemittanceBLL
        Dim adpbills As OleDbDataAdapter
        Dim hosfilename As String
        Dim btndisable As String
        Dim RApath As String
        RApath = ""
        ' Base folder for the copies of downloaded remittance files written after a successful
        ' import in direct mode.
        RApath = Server.MapPath(".") & "\ReportFolder\"
        Dim FIleID As String
        Try
            ' No resolver, so the parser does not fetch DTDs or external entities named in the
            ' document.
            xmlDoc.XmlResolver = Nothing
            If rdbdirect.Checked = True Then
                xmlDoc.LoadXml(filePath)
            Else
                xmlDoc.Load(filePath)
            End If

        Catch ex As Exception
            RunScript("ShowError('Warning','Invalid Xml format. Please verify it.');", True)
            Exit Sub
        End Try

        ' The root element must be Remittance.Advice with a Header child. If one of the four
        ' header elements is missing, the indexer returns Nothing and InnerText throws to the
        ' caller.
        xmlNod = xmlDoc.SelectSingleNode("/Remittance.Advice/Header")
        If IsNothing(xmlNod) = False Then
            senderid = xmlNod("SenderID").InnerText()
            TransactionDate = xmlNod("TransactionDate").InnerText()
            RecordCount = xmlNod("RecordCount").InnerText()
            ReciverID = xmlNod("ReceiverID").InnerText()
        Else
            RunScript("ShowError('Warning','Invalid  XML file.');", True)
            Exit Sub
        End If

        txtSenderid.Text = senderid
        Dim table As New DataTable
        Dim hosmulti As String = objEclaim.GetMultihosp()
        ' Only the first row of the hospital lookup is read for its two sender ids.
        table = ObjRemit.Gethossenderid(hosmulti, Trim(Session("HoCode")))
        hossendid = IIf(IsDBNull(table.Rows(0)("HOC_senderid")), "", table.Rows(0)("HOC_senderid"))
        Hocossenderid = IIf(IsDBNull(table.Rows(0)("HOC_OSSENDERID")), "", table.Rows(0)("HOC_OSSENDERID"))

        ' The file is accepted only if its ReceiverID matches, after trimming, either the hospital
        ' sender id or the OS sender id. For example, " H1 " matches "H1".
        If Trim(ReciverID) <> Trim(hossendid) AndAlso Trim(ReciverID) <> Trim(Hocossenderid) Then
            RunScript("ShowError('Warning','Selected Xml does not belongs to the current hospital remittance. Please verify remittance advice reciverID');", True)
            Exit Sub
        Else
            If rdbmanageprocess.Checked = True Then


                ' In upload mode the uploaded file's name serves as both the stored name and the
                ' RA file name. In direct mode the name edited in the grid row is used.
                txtFileName.Text = FileUpload.FileName
                hosfilename = txtFileName.Text
                StrRAFilename = txtFileName.Text

            Else
                hosfilename = strfilename
            End If
            ' Keeps only the first 10 characters as the date; a value shaped dd/MM/yyyy HH:mm
            ' keeps the dd/MM/yyyy part. A TransactionDate shorter than 10 characters makes
            ' Substring throw.
            TransactionDates = TransactionDate.Substring(0, 10)
            If TransactionDates <> "" Then
                erstring = classObject.Datevalidnew(TransactionDates, erstring)
                If erstring <> "" Then
                    RunScript("ShowError('Warning','Invalid date.');", True)
                    Exit Sub
                Else
                    TransactionDates = Trim(TransactionDates)
                    Transdte = CDate(TransactionDates)
                End If
            End If
            Try
                ' The business layer receives the whole document plus the header values. Ttansdate
                ' carries the raw header string and Trdate carries the parsed date. FileID is
                ' empty in upload mode.
                Dim Insval As New Cylaza.Mediware.CAS.Core.EclaimRemitanceLoadxmlDto
                Insval.RecordCount = RecordCount
                Insval.Ttansdate = TransactionDate
                Insval.SenderID = Trim(senderid)
                Insval.txtfilename = Trim(hosfilename)
                Insval.txtsenderID = Trim(txtSenderid.Text)
                Insval.UserID = Session("UserCode")
                Insval.XMLDoc = xmlDoc
                Insval.Trdate = Transdte
                Insval.hosmulti = hosmulti
                Insval.MHcode = Trim(Session("HoCode"))
                Insval.FileID = strfileid
                ' An empty return means the import succeeded. Any text is shown as a warning and
                ' stops the method before the file is marked downloaded or the detail is shown.
                Dim message As String = ObjRemit.LoadXMLfile(Insval, erstring)
                If message <> "" Then
                    RunScript("ShowError('Warning','" & message & "');", False)
                    Exit Sub
                Else
                    RunScript("ShowError('Warning','Data updated successfully.');", True)
                End If
            Catch ex As Exception
                erstring = ex.Message
                If erstring <> "" Then
                    RunScript("ShowError('Warning','" & erstring & "');", False)
                End If
            Finally
                ' The null-conditional operator makes this a no-op when the connection was never
                ' assigned.
                oldebcon?.Close()
            End Try
            ' Direct mode only: marks the service file as downloaded under the same login pair
            ' used to list it, then keeps a local copy.
            If rdbdirect.Checked = True Then
                sDHALoginName = Session("Dhaloginname")
                sDHALoginPassword = Session("Dhaloginpassword")
                sPharmacyLoginName = Session("Pharmacyloginname")
                sPharmacyLoginPassword = Session("Pharmacyloginpassword")
                Dim returnValue As Int32
                Try
                    If Chkpharmacy.Checked = True Then
                        returnValue = Transervice.SetTransactionDownloaded(sPharmacyLoginName, sPharmacyLoginPassword, strfileid, errorMessage)
                    Else
                        returnValue = Transervice.SetTransactionDownloaded(sDHALoginName, sDHALoginPassword, strfileid, errorMessage)
                    End If

                Catch ex As Exception
                    erstring = ex.Message
                    If erstring <> "" Then
                        RunScript("ShowError('Warning','" & erstring & "');", False)
                    End If

                End Try
                ' A nonzero return aborts before the local copy is written.
                If returnValue <> 0 Then
                    RunScript("ShowError('Warning','" & errorMessage & "');", False)
                    Exit Sub
                End If
                ' GetFileName keeps only the name part of the grid's stored file name. The XML
                ' text held in filePath is then written to the pharmacy or regular RA subfolder.
                Dim raFileName As String = Path.GetFileName(StrRAFilename)
                If Chkpharmacy.Checked = True Then
                    File.WriteAllText(RApath & "PharmacyRAFiles\" & raFileName, filePath)
                Else
                    File.WriteAllText(RApath & "RAFiles\" & raFileName, filePath)
                End If
            End If
            ' In upload mode the remittance number returned by Getrem_no is opened in the detail
            ' view right after the import.
            If rdbmanageprocess.Checked = True Then
                Rm_no = ObjRemit.Getrem_no()
                LoadRemittance(Rm_no)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Downloads and imports one listed file when its row's Download command fires. The edited name
    ''' in the row's text area becomes the stored file name, and the hidden original name becomes
    ''' the local RA file name.
    ''' </summary>
    Protected Sub grdList_ItemCommand(source As Object, e As DataGridCommandEventArgs) Handles grdList.ItemCommand
        Dim objGen As New GenFunction
        Dim FileBytes() As Byte
        Dim FileIDs As String
        Dim strError As String = ""
        Dim fileName As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ReturnValue As Int32
        Dim XMLData As String = ""
        hdnfileid.Value = ""
        hdnfilename.Value = ""
        Try
            If e.CommandName = "Download" Then
                Dim txtGridFileName As HtmlTextArea = e.Item.Cells(2).FindControl("txtfilename")
                fileName = e.Item.Cells(2).FindControl("hidfilename")
                ' Cell index 1 holds the service file id, which is used for the download and for
                ' marking the file downloaded.
                hdnfileid.Value = e.Item.Cells(1).Text

                If (txtGridFileName.Value = "") Then
                    RunScript("ShowError('Warning','File name cannot be null.');", True)
                    Exit Sub
                Else
                    ' ".xml" is appended when the name lacks it anywhere; for example "RA100"
                    ' becomes "RA100.xml", while "ra.XML" is left as is.
                    If txtGridFileName.Value.ToUpper.Contains(".XML") Then
                    Else
                        txtGridFileName.Value = txtGridFileName.Value.Trim & ".xml"

                    End If
                End If
                If fileName.Value.ToUpper.Contains(".XML") Then
                Else
                    fileName.Value = fileName.Value.Trim & ".xml"

                End If

                FileIDs = e.Item.Cells(1).Text
                Dim hosfilename As String = txtGridFileName.Value

                Dim object1loginname As New EClaimBLL
                Dim table As New DataTable
                ' This handler reads the login pair from the settings table rather than Session,
                ' and always uses the non-pharmacy login. A DBNull value becomes "0".
                table = object1loginname.GetParmval("DHALoginName")

                If table.Rows.Count > 0 Then
                    dhalogin = IIf(IsDBNull(table.Rows(0)("paramvalue")), 0, table.Rows(0)("paramvalue"))
                Else
                    RunScript("ShowError('Warning','Please set DHA login name in eclaim settings.');", True)
                    Exit Sub
                End If

                table.Clear()
                table = object1loginname.GetParmval("DHALoginPassword")
                If table.Rows.Count > 0 Then
                    dhapass = IIf(IsDBNull(table.Rows(0)("paramvalue")), 0, table.Rows(0)("paramvalue"))
                Else
                    RunScript("ShowError('Warning','Please set DHA login password in eclaim settings.');", True)
                    Exit Sub
                End If
                ' On success FileBytes receives the file contents ByRef, and a nonzero return ends
                ' the handler with an alert.
                ReturnValue = Transervice.DownloadTransactionFile(dhalogin, dhapass, FileIDs, strError, FileBytes, errorMessage)
                If ReturnValue <> 0 Then
                    setalert(errorMessage)
                    Exit Sub
                End If
                ' Drops anything before the first "<", such as a byte-order mark decoded as
                ' U+FEFF. Text that already starts with "<" gives an empty prefix, so Remove(0, 0)
                ' changes nothing.
                If Not IsNothing(FileBytes) Then
                    XMLData = System.Text.Encoding.UTF8.GetString(FileBytes)
                    Dim arrstring() As String = Split(XMLData, "<")
                    Dim srXml As String = arrstring(0)
                    If XMLData.StartsWith(srXml) Then
                        XMLData = XMLData.Remove(0, srXml.Length)
                    End If
                End If

                ' The XML text is passed where LoadXmlFile expects a path, which works only while
                ' rdbdirect is checked. If FileBytes was Nothing, the empty text fails to parse
                ' and the invalid-format warning is shown.
                LoadXmlFile(XMLData, FileIDs, hosfilename, fileName.Value)
            End If
        Catch ex As Exception
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub

    Protected Sub btndwnldxml_ServerClick(sender As Object, e As EventArgs) Handles btndwnldxml.ServerClick
        Dim FileBytes() As Byte
        Dim FileIDs As String
        Dim strError As String = ""
        Dim filename As String
        Dim ReturnValue As Int32
        Dim XMLData As String = ""
        FileIDs = hdnfileid.Value
        filename = hdnfilename.Value

    End Sub

    Protected Sub imageclosebtn_Click(sender As Object, e As EventArgs) Handles imageclosebtn.Click

    End Sub

    ''' <summary>
    ''' Imports every checked row in grdList one after another, using the Session logins and the
    ''' pharmacy choice. A service failure exits the whole loop, leaving rows already processed
    ''' imported. A LoadXmlFile warning ends only that row.
    ''' </summary>
    Protected Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        Dim objGen As New GenFunction
        Dim FileBytes() As Byte
        Dim FileIDs As String
        Dim strError As String = ""
        Dim fileName As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ReturnValue As Int32
        Dim XMLData As String = ""

        Try
            hdnfileid.Value = ""
            hdnfilename.Value = ""
            For intcount As Integer = 0 To grdList.Items.Count - 1
                If CType(grdList.Items(intcount).FindControl("chkSelect"), CheckBox).Checked = True Then
                    Dim txtGridFileName As HtmlTextArea = grdList.Items(intcount).FindControl("txtfilename")
                    fileName = grdList.Items(intcount).FindControl("hidfilename")
                    ' hdnfileid ends up holding the id of the last checked row processed.
                    hdnfileid.Value = grdList.Items(intcount).Cells(1).Text

                    If (txtGridFileName.Value = "") Then
                        RunScript("ShowError('Warning','File name cannot be null.');", True)
                        Exit Sub
                    Else
                        If txtGridFileName.Value.ToUpper.Contains(".XML") Then
                        Else
                            txtGridFileName.Value = txtGridFileName.Value.Trim & ".xml"

                        End If
                    End If
                    If fileName.Value.ToUpper.Contains(".XML") Then
                    Else
                        fileName.Value = fileName.Value.Trim & ".xml"

                    End If

                    FileIDs = grdList.Items(intcount).Cells(1).Text
                    Dim hosfilename As String = txtGridFileName.Value

                    sDHALoginName = Session("Dhaloginname")
                    sDHALoginPassword = Session("Dhaloginpassword")
                    sPharmacyLoginName = Session("Pharmacyloginname")
                    sPharmacyLoginPassword = Session("Pharmacyloginpassword")

                    If Chkpharmacy.Checked = True Then
                        ReturnValue = Transervice.DownloadTransactionFile(sPharmacyLoginName, sPharmacyLoginPassword, FileIDs, strError, FileBytes, errorMessage)
                    Else
                        ReturnValue = Transervice.DownloadTransactionFile(sDHALoginName, sDHALoginPassword, FileIDs, strError, FileBytes, errorMessage)
                    End If

                    If ReturnValue <> 0 Then
                        setalert(errorMessage)
                        Exit Sub
                    End If
                    ' Same prefix stripping as in grdList_ItemCommand: text before the first "<"
                    ' is removed so the document starts at its first tag.
                    If Not IsNothing(FileBytes) Then
                        XMLData = System.Text.Encoding.UTF8.GetString(FileBytes)
                        Dim arrstring() As String = Split(XMLData, "<")
                        Dim srXml As String = arrstring(0)
                        If XMLData.StartsWith(srXml) Then
                            XMLData = XMLData.Remove(0, srXml.Length)
                        End If
                    End If
                    LoadXmlFile(XMLData, FileIDs, hosfilename, fileName.Value)
                End If
            Next
        Catch ex As Exception
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the download grid and returns to the direct-download layout with the pharmacy option
    ''' cleared.
    ''' </summary>
    Protected Sub btnclear_ServerClick(sender As Object, e As EventArgs) Handles btnclear.ServerClick
        Try
            grdList.DataSource = Nothing
            grdList.DataBind()
            DivdgRemi.Style.Add("display", "none")
            trgrids.Style.Add("display", "normal")
            divUpload.Style("display") = "none"
            CmdView.Visible = False
            divtbledirect.Style.Add("display", "block")
            Chkpharmacy.Checked = False

        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Puts the header row in the table's thead section, which DataGrid does not do by default, so
    ''' that client-side scripts and styles can treat it apart from the body rows.
    ''' </summary>
    Protected Sub dgremi_ItemDataBound(sender As Object, e As DataGridItemEventArgs) Handles dgremi.ItemDataBound
        Try
            If e.Item.ItemType = ListItemType.Header Then
                e.Item.TableSection = TableRowSection.TableHeader
            End If
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same thead placement for the detail grid's header row.
    ''' </summary>
    Protected Sub DgDetail_ItemDataBound(sender As Object, e As DataGridItemEventArgs) Handles DgDetail.ItemDataBound
        Try
            If e.Item.ItemType = ListItemType.Header Then
                e.Item.TableSection = TableRowSection.TableHeader
            End If
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub

End Class
