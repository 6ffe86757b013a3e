Imports System.Drawing
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class insurance_eclaimremittance_aspx
        Inherits Global.EClaimRemittance
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Insurance/EClaimRemittance.aspx"
            If Not insurance_eclaimremittance_aspx.__initialized Then
                insurance_eclaimremittance_aspx.__stringResource = Me.ReadStringResource()
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/Insurance/EClaimRemittance.aspx"
                dependencies(1) = "~/Insurance/EClaimRemittance.aspx.vb"
                insurance_eclaimremittance_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                insurance_eclaimremittance_aspx.__initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlTitle
            Dim ctrl As HtmlTitle = New HtmlTitle()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("E Claim Remitance"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/EMRStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/NSStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "css/StyleForms.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            ctrl.Href = ""
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim ctrl As HtmlHead = New HtmlHead("head")
            Me.Head1 = ctrl
            ctrl.ID = "Head1"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control2())
            parser.AddParsedSubObject(Me.__BuildControl__control3())
            parser.AddParsedSubObject(Me.__BuildControl__control4())
            parser.AddParsedSubObject(Me.__BuildControl__control5())
            parser.AddParsedSubObject(Me.__BuildControl__control6())
            parser.AddParsedSubObject(Me.__BuildControl__control7())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 32947, True))
            parser.AddParsedSubObject(Me.__BuildControl__control8())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32947, 19959, True))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCallingPageDiv() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("iframe")
            Me.CallingPageDiv = ctrl
            ctrl.ID = "CallingPageDiv"
            ctrl.ClientIDMode = Global.System.Web.UI.ClientIDMode.Static
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none; width: 700px; height: 700px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnType() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnType = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnType"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnMode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnMode = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnfileid() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnfileid = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnfileid"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnfilename() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnfilename = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnfilename"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtndwnldxml() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btndwnldxml = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btndwnldxml"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As ScriptManager = New ScriptManager()
            Me.ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""divLoadStatus"">" & vbCrLf & "                        Processing... Please wait..." & vbCrLf & "                    </div>" & vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim ctrl As UpdateProgress = New UpdateProgress()
            Me.divLoadMessage = ctrl
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
            ctrl.ID = "divLoadMessage"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivpleasewait() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divpleasewait = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divpleasewait"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <caption>" & vbCrLf & "                            <img src=""../img/PageLoader.gif"" alt="""" style=""display: none"" class=""loader"" />" & vbCrLf & "                        </caption>" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlrdbmanageprocess() As RadioButton
            Dim ctrl As RadioButton = New RadioButton()
            Me.rdbmanageprocess = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "rdbmanageprocess"
            ctrl.GroupName = "remit"
            ctrl.Text = "Process Remittance"
            ctrl.AutoPostBack = True
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "border-radius: 10px 10px 10px 10px !important; padding-right: 10px !important; padding: 7px 10px 5px 21px !important; margin-left: 5px !important")
            ctrl.TabIndex = 5
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlrdbdirect() As RadioButton
            Dim ctrl As RadioButton = New RadioButton()
            Me.rdbdirect = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "rdbdirect"
            ctrl.GroupName = "remit"
            ctrl.Text = "Direct Download"
            ctrl.AutoPostBack = True
            ctrl.Checked = True
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "border-radius: 10px 10px 10px 10px !important; padding-right: 10px !important; padding: 7px 10px 5px 21px !important; margin-left: 5px !important")
            ctrl.TabIndex = 5
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            ctrl.Align = "left"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 25px; width: 35%")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    " & vbCrLf & "                                    " & vbCrLf & "                                    "))
            parser.AddParsedSubObject(Me.__BuildControlrdbmanageprocess())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                    "))
            parser.AddParsedSubObject(Me.__BuildControlrdbdirect())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    " & vbCrLf & "                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlChkpharmacy() As HtmlInputCheckBox
            Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.Chkpharmacy = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "Chkpharmacy"
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "5")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltdchk() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            Me.tdchk = ctrl
            ctrl.ID = "tdchk"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 11%;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            parser.AddParsedSubObject(Me.__BuildControlChkpharmacy())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    Pharmacy RA" & vbCrLf & "                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSearchbtn() As Button
            Dim ctrl As Button = New Button()
            Me.Searchbtn = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Searchbtn"
            ctrl.Text = "Search [Alt+R]"
            ctrl.CssClass = "NewButton"
            ctrl.UseSubmitBehavior = False
            CType(ctrl, IAttributeAccessor).SetAttribute("autofocus", "")
            ctrl.ToolTip = "Search"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlimageclosebtn() As Button
            Dim ctrl As Button = New Button()
            Me.imageclosebtn = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "imageclosebtn"
            ctrl.Text = "Close [Alt+O]"
            ctrl.CssClass = "NewButton"
            ctrl.UseSubmitBehavior = False
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivtbledirect() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divtbledirect = ctrl
            ctrl.ID = "divtbledirect"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControlSearchbtn())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControlimageclosebtn())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltdDirect() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            Me.tdDirect = ctrl
            ctrl.ID = "tdDirect"
            ctrl.Align = "center"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 25px; width: 9%;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            parser.AddParsedSubObject(Me.__BuildControldivtbledirect())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLblxmlfile() As Label
            Dim ctrl As Label = New Label()
            Me.Lblxmlfile = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Lblxmlfile"
            ctrl.Text = "Xml File"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "background-color: inherit")
            ctrl.CssClass = "UserName"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%;")
            ctrl.Align = "right"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            parser.AddParsedSubObject(Me.__BuildControlLblxmlfile())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlFileUpload() As Global.System.Web.UI.WebControls.FileUpload
            Dim ctrl As Global.System.Web.UI.WebControls.FileUpload = New Global.System.Web.UI.WebControls.FileUpload()
            Me.FileUpload = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FileUpload"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-left: 5px")
            ctrl.CssClass = "MandatoryNew"
            ctrl.TabIndex = 5
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 20%;")
            ctrl.Align = "left"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            parser.AddParsedSubObject(Me.__BuildControlFileUpload())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    " & vbCrLf & "                                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHidden1() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.Hidden1 = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.Value = ""
            ctrl.ID = "Hidden1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCmdProcess() As Button
            Dim ctrl As Button = New Button()
            Me.CmdProcess = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CmdProcess"
            ctrl.Text = "Process [Alt+S]"
            ctrl.CssClass = "NewButton"
            ctrl.UseSubmitBehavior = False
            ctrl.AccessKey = "S"
            ctrl.ToolTip = "Process"
            ctrl.TabIndex = 5
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCmdClose() As Button
            Dim ctrl As Button = New Button()
            Me.CmdClose = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CmdClose"
            ctrl.Text = "Close [Alt+O]"
            ctrl.CssClass = "NewButton"
            ctrl.UseSubmitBehavior = False
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: center; width: 50%")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            parser.AddParsedSubObject(Me.__BuildControlHidden1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            parser.AddParsedSubObject(Me.__BuildControlCmdProcess())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                                  " & vbCrLf & vbCrLf & "                                                    "))
            parser.AddParsedSubObject(Me.__BuildControlCmdClose())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control17())
            __ctrl.Add(Me.__BuildControl__control18())
            __ctrl.Add(Me.__BuildControl__control19())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlTableRow
            Dim ctrl As HtmlTableRow = New HtmlTableRow()
            Me.__BuildControl__control16(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As HtmlTableRowCollection)
            __ctrl.Add(Me.__BuildControl__control15())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltbleprocess() As HtmlTable
            Dim ctrl As HtmlTable = New HtmlTable()
            Me.tbleprocess = ctrl
            ctrl.ID = "tbleprocess"
            ctrl.Width = "100%"
            ctrl.Height = ""
            ctrl.CellSpacing = 0
            ctrl.CellPadding = 0
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "tblFormInner")
            Me.__BuildControl__control14(ctrl.Rows)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivUpload() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divUpload = ctrl
            ctrl.ID = "divUpload"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControltbleprocess())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    " & vbCrLf & "                                    "))
            parser.AddParsedSubObject(Me.__BuildControldivUpload())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control12())
            __ctrl.Add(Me.__BuildControltdchk())
            __ctrl.Add(Me.__BuildControltdDirect())
            __ctrl.Add(Me.__BuildControl__control13())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldirect() As HtmlTableRow
            Dim ctrl As HtmlTableRow = New HtmlTableRow()
            Me.direct = ctrl
            ctrl.ID = "direct"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: normal")
            Me.__BuildControl__control11(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim ctrl As Label = New Label()
            Me.Label1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label1"
            ctrl.Text = "From"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSubFrom() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtSubFrom = ctrl
            ctrl.ID = "txtSubFrom"
            ctrl.MaxLength = 10
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TXTFROM Mandatory")
            CType(ctrl, IAttributeAccessor).SetAttribute("required", "")
            ctrl.Size = 13
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "6")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim ctrl As Label = New Label()
            Me.Label2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label2"
            ctrl.Text = "To"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSubTo() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtSubTo = ctrl
            ctrl.ID = "txtSubTo"
            ctrl.MaxLength = 10
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TXTTO Mandatory")
            CType(ctrl, IAttributeAccessor).SetAttribute("required", "")
            ctrl.Size = 13
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "6")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel3() As Label
            Dim ctrl As Label = New Label()
            Me.Label3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label3"
            ctrl.Text = "Remittance ID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtremid() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtremid = ctrl
            ctrl.ID = "txtremid"
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "6")
            CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel4() As Label
            Dim ctrl As Label = New Label()
            Me.Label4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label4"
            ctrl.Text = "File Name"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFile() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtFile = ctrl
            ctrl.ID = "txtFile"
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "6")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 60%")
            CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "TPA"
            item.Selected = True
            item.Text = "Based On TPA"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "INSURANCE"
            item.Text = "Based On Insurance Company"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As ListItemCollection)
            __ctrl.Add(Me.__BuildControl__control21())
            __ctrl.Add(Me.__BuildControl__control22())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrdolInclude() As RadioButtonList
            Dim ctrl As RadioButtonList = New RadioButtonList()
            Me.rdolInclude = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "rdolInclude"
            ctrl.TabIndex = 6
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            ctrl.AutoPostBack = True
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-left: 15px;")
            Me.__BuildControl__control20(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblIncludeCaption() As Label
            Dim ctrl As Label = New Label()
            Me.lblIncludeCaption = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblIncludeCaption"
            ctrl.Text = "TPA"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTpa() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtTpa = ctrl
            ctrl.ID = "txtTpa"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TPANAME")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "6")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidTPACode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidTPACode = ctrl
            ctrl.ID = "hidTPACode"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TPACODE")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtInsurance() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtInsurance = ctrl
            ctrl.ID = "txtInsurance"
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TXTINSURANCE")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 98%")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "5")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHidInsCode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.HidInsCode = ctrl
            ctrl.ID = "HidInsCode"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "INSCODE")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSubClose() As Button
            Dim ctrl As Button = New Button()
            Me.btnSubClose = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSubClose"
            ctrl.CssClass = "NewButton"
            ctrl.Text = "Clear [Alt+C]"
            ctrl.AccessKey = "C"
            ctrl.UseSubmitBehavior = False
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "float: right;")
            ctrl.TabIndex = 7
            ctrl.ToolTip = "Clear"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSubSearch() As Button
            Dim ctrl As Button = New Button()
            Me.btnSubSearch = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSubSearch"
            ctrl.CssClass = "NewButton"
            ctrl.Text = "Search [Alt+R]"
            ctrl.UseSubmitBehavior = False
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "float: right; margin-right: 4px;")
            ctrl.AccessKey = "R"
            ctrl.TabIndex = 6
            ctrl.ToolTip = "Search"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFileName() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.txtFileName = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFileName"
            ctrl.Width = New Unit(1.0R, UnitType.Pixel)
            ctrl.Visible = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSenderid() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.txtSenderid = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSenderid"
            ctrl.Width = New Unit(1.0R, UnitType.Pixel)
            ctrl.Visible = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivView() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divView = ctrl
            ctrl.ID = "divView"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <table>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td align=""right"" style=""width: 4.5%"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControlLabel1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""left"" style=""width: 5%"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControltxtSubFrom())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"" style=""width: 6%"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControlLabel2())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""left"" style=""width: 13%"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControltxtSubTo())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"" style=""width: 10%"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControlLabel3())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""left"" style=""width: 20%"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControltxtremid())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"" style=""width: 7%"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControlLabel4())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""left"" style=""width: 40%"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControltxtFile())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(52906, 460, True))
            parser.AddParsedSubObject(Me.__BuildControlrdolInclude())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & vbCrLf & "                                    <td align=""right"" style=""width: 8%;"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControllblIncludeCaption())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 20%;"">" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControltxtTpa())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControlhidTPACode())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControltxtInsurance())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControlHidInsCode())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControlbtnSubClose())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControlbtnSubSearch())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(53366, 277, True))
            parser.AddParsedSubObject(Me.__BuildControltxtFileName())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControltxtSenderid())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAppSearch() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.AppSearch = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "AppSearch"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "SearchDiv LGBorder")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <table style=""width: 100%; min-height: 44px;"">" & vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControldirect())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </table>" & vbCrLf & vbCrLf & "                        "))
            parser.AddParsedSubObject(Me.__BuildControldivView())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(26.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "bold"
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.Width = New Unit(3.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control27(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control28(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control29(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Bold = True
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.Width = New Unit(3.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "Slno"
            column.HeaderText = "Sl#"
            Me.__BuildControl__control26(column.HeaderStyle)
            Me.__BuildControl__control27(column.HeaderStyle)
            Me.__BuildControl__control28(column.HeaderStyle)
            Me.__BuildControl__control29(column.HeaderStyle)
            Me.__BuildControl__control30(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control32(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            Rem.No" & vbCrLf & "                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As Button
            Dim ctrl As Button = New Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBillno"
            ctrl.CssClass = "NewButton btnstyle"
            ctrl.CommandName = "Edit"
            ctrl.UseSubmitBehavior = False
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control34
            Return ctrl
        End Function

        Public Sub __DataBinding__control34(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As Button = CType(sender, Button)
            Dim container As DataGridItem = CType(ctrl.BindingContainer, DataGridItem)
            ctrl.Text = Convert.ToString(DataBinder.Eval(container, "DataItem.REM_NO"), CultureInfo.CurrentCulture)
            CType(ctrl, IAttributeAccessor).SetAttribute("data-RemNo", Convert.ToString(Me.Eval("REM_NO"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control33(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            parser.AddParsedSubObject(Me.__BuildControl__control34())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            " & vbCrLf & "                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control35(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(7.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control36(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control37(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control38(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(7.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As TemplateColumn
            Dim column As TemplateColumn = New TemplateColumn()
            column.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control32))
            column.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control33))
            Me.__BuildControl__control35(column.HeaderStyle)
            Me.__BuildControl__control36(column.HeaderStyle)
            Me.__BuildControl__control37(column.HeaderStyle)
            Me.__BuildControl__control38(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control40(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control41(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control42(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(7.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "REM_NO"
            column.HeaderText = "rmno"
            column.Visible = False
            Me.__BuildControl__control40(column.HeaderStyle)
            Me.__BuildControl__control41(column.HeaderStyle)
            Me.__BuildControl__control42(column.HeaderStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control44(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
            __ctrl.Width = New Unit(7.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control45(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control46(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(7.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "SENDERID"
            column.HeaderText = "Sender ID"
            column.Visible = True
            Me.__BuildControl__control44(column.HeaderStyle)
            Me.__BuildControl__control45(column.HeaderStyle)
            Me.__BuildControl__control46(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control48(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            File Name" & vbCrLf & "                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                            <span title=""")
            ctrl.SetStaticString(1, """ class=""spnPatientName"">")
            ctrl.SetStaticString(2, "</span>" & vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control50
            Return ctrl
        End Function

        Public Sub __DataBind__control50(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As DataGridItem = CType(ctrl.BindingContainer, DataGridItem)
            ctrl.SetDataBoundString(0, Global.System.Web.HttpUtility.HtmlEncode(Convert.ToString(Me.Eval("FILENAME"), CultureInfo.CurrentCulture)))
            ctrl.SetDataBoundString(1, Global.System.Web.HttpUtility.HtmlEncode(Convert.ToString(Me.Eval("FILENAME"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control49(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control50()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control51(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
            __ctrl.Width = New Unit(13.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control52(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(13.0R, UnitType.Percentage)
            __ctrl.CssClass = "Redirect"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As TemplateColumn
            Dim column As TemplateColumn = New TemplateColumn()
            column.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control48))
            column.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control49))
            Me.__BuildControl__control51(column.HeaderStyle)
            Me.__BuildControl__control52(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control54(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control55(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control56(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.CssClass = "Redirect AmtField"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "NETAMT"
            column.HeaderText = "Claim Amount"
            column.Visible = True
            Me.__BuildControl__control54(column.HeaderStyle)
            Me.__BuildControl__control55(column.HeaderStyle)
            Me.__BuildControl__control56(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control58(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control59(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control60(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.CssClass = "Redirect AmtField"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "PAIDAMT"
            column.HeaderText = "Paid Amount"
            column.Visible = True
            Me.__BuildControl__control58(column.HeaderStyle)
            Me.__BuildControl__control59(column.HeaderStyle)
            Me.__BuildControl__control60(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control62(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control63(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control64(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.CssClass = "Redirect AmtField"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "REJ"
            column.HeaderText = "Rejected Amount"
            column.Visible = True
            Me.__BuildControl__control62(column.HeaderStyle)
            Me.__BuildControl__control63(column.HeaderStyle)
            Me.__BuildControl__control64(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control66(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control67(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
            __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control68(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "REC_COUNT"
            column.HeaderText = "No of Claims"
            column.Visible = True
            column.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
            column.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            Me.__BuildControl__control66(column.HeaderStyle)
            Me.__BuildControl__control67(column.HeaderStyle)
            Me.__BuildControl__control68(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control70(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control71(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
            __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control72(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control69() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "TRANS_DATE"
            column.HeaderText = "Transaction Date"
            column.Visible = True
            Me.__BuildControl__control70(column.HeaderStyle)
            Me.__BuildControl__control71(column.HeaderStyle)
            Me.__BuildControl__control72(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control74(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control75(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
            __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control76(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control73() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "Subdte"
            column.HeaderText = "File UpLoad Date"
            column.Visible = True
            Me.__BuildControl__control74(column.HeaderStyle)
            Me.__BuildControl__control75(column.HeaderStyle)
            Me.__BuildControl__control76(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As DataGridColumnCollection)
            __ctrl.Add(Me.__BuildControl__control25())
            __ctrl.Add(Me.__BuildControl__control31())
            __ctrl.Add(Me.__BuildControl__control39())
            __ctrl.Add(Me.__BuildControl__control43())
            __ctrl.Add(Me.__BuildControl__control47())
            __ctrl.Add(Me.__BuildControl__control53())
            __ctrl.Add(Me.__BuildControl__control57())
            __ctrl.Add(Me.__BuildControl__control61())
            __ctrl.Add(Me.__BuildControl__control65())
            __ctrl.Add(Me.__BuildControl__control69())
            __ctrl.Add(Me.__BuildControl__control73())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldgremi() As DataGrid
            Dim ctrl As DataGrid = New DataGrid()
            Me.dgremi = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dgremi"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "border-collapse: inherit; margin-top: auto;")
            ctrl.AutoGenerateColumns = False
            ctrl.BorderStyle = BorderStyle.None
            ctrl.CellPadding = 10
            ctrl.GridLines = GridLines.None
            ctrl.CssClass = " CommonTable"
            Me.__BuildControl__control23(ctrl.ItemStyle)
            Me.__BuildControl__control24(ctrl.Columns)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivdgRemi() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivdgRemi = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivdgRemi"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "min-height: 380px; max-height: 400px;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            " & vbCrLf & vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControldgremi())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblRemittanceDet() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            Me.lblRemittanceDet = ctrl
            ctrl.ID = "lblRemittanceDet"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            Remittance Details"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblRemittanceNo() As Label
            Dim ctrl As Label = New Label()
            Me.lblRemittanceNo = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRemittanceNo"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblFileName() As Label
            Dim ctrl As Label = New Label()
            Me.lblFileName = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblFileName"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblTransDate() As Label
            Dim ctrl As Label = New Label()
            Me.lblTransDate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblTransDate"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblClaimCount() As Label
            Dim ctrl As Label = New Label()
            Me.lblClaimCount = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblClaimCount"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control77(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "grdAltItemStyle1"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control78(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control79(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "grdItemStyle1"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control80(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control81(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control82(ByVal __ctrl As DataGridPagerStyle)
            __ctrl.CssClass = "pgr"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control85(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control86(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control87(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control88(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.Width = New Unit(2.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control84() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "Slno"
            column.HeaderText = "Sl#"
            Me.__BuildControl__control85(column.HeaderStyle)
            Me.__BuildControl__control86(column.HeaderStyle)
            Me.__BuildControl__control87(column.HeaderStyle)
            Me.__BuildControl__control88(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control90(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control91(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control89() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "Module"
            column.HeaderText = "Module"
            Me.__BuildControl__control90(column.HeaderStyle)
            Me.__BuildControl__control91(column.HeaderStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control93(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control94(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control92() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "BillNo"
            column.HeaderText = "Bill#"
            Me.__BuildControl__control93(column.HeaderStyle)
            Me.__BuildControl__control94(column.HeaderStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control96(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control97(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control95() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "Billdate"
            column.HeaderText = "Bill Date"
            Me.__BuildControl__control96(column.HeaderStyle)
            Me.__BuildControl__control97(column.HeaderStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control99(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control100(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control98() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "ReferenceNo"
            column.HeaderText = "Reference No."
            Me.__BuildControl__control99(column.HeaderStyle)
            Me.__BuildControl__control100(column.HeaderStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control102(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control103(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control101() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "Cpt_Code"
            column.HeaderText = "CPT Code"
            Me.__BuildControl__control102(column.HeaderStyle)
            Me.__BuildControl__control103(column.HeaderStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control105(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control106(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control104() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "DenialCode"
            column.HeaderText = "DenialCode"
            Me.__BuildControl__control105(column.HeaderStyle)
            Me.__BuildControl__control106(column.HeaderStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control108(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            Denial Description" & vbCrLf & "                                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control110() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, "                                                            " & vbCrLf & "                                                            <span title=""")
            ctrl.SetStaticString(1, """ class=""spnPatientName"">")
            ctrl.SetStaticString(2, "</span>                                                            " & vbCrLf & "                                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control110
            Return ctrl
        End Function

        Public Sub __DataBind__control110(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As DataGridItem = CType(ctrl.BindingContainer, DataGridItem)
            ctrl.SetDataBoundString(0, Global.System.Web.HttpUtility.HtmlEncode(Convert.ToString(Me.Eval("Denialdesc"), CultureInfo.CurrentCulture)))
            ctrl.SetDataBoundString(1, Global.System.Web.HttpUtility.HtmlEncode(Convert.ToString(Me.Eval("Denialdesc"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control109(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control110()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control111(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control112(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control113(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control114(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control107() As TemplateColumn
            Dim column As TemplateColumn = New TemplateColumn()
            column.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control108))
            column.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control109))
            Me.__BuildControl__control111(column.HeaderStyle)
            Me.__BuildControl__control112(column.HeaderStyle)
            Me.__BuildControl__control113(column.HeaderStyle)
            Me.__BuildControl__control114(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control116(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control117(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control118(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "AmtField"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control115() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "Netamount"
            column.HeaderText = "Claim Amount"
            column.HeaderStyle.HorizontalAlign = HorizontalAlign.Right
            column.ItemStyle.HorizontalAlign = HorizontalAlign.Right
            column.DataFormatString = "{0:n}"
            Me.__BuildControl__control116(column.HeaderStyle)
            Me.__BuildControl__control117(column.HeaderStyle)
            Me.__BuildControl__control118(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control120(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control121(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control122(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "AmtField"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control119() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "Copay"
            column.HeaderText = "Paid Amount"
            column.HeaderStyle.HorizontalAlign = HorizontalAlign.Right
            column.ItemStyle.HorizontalAlign = HorizontalAlign.Right
            column.DataFormatString = "{0:n}"
            Me.__BuildControl__control120(column.HeaderStyle)
            Me.__BuildControl__control121(column.HeaderStyle)
            Me.__BuildControl__control122(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control124(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control125(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control126(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "AmtField"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control123() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "Rej"
            column.HeaderText = "Rejected Amount"
            column.HeaderStyle.HorizontalAlign = HorizontalAlign.Right
            column.ItemStyle.HorizontalAlign = HorizontalAlign.Right
            column.DataFormatString = "{0:n}"
            Me.__BuildControl__control124(column.HeaderStyle)
            Me.__BuildControl__control125(column.HeaderStyle)
            Me.__BuildControl__control126(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control83(ByVal __ctrl As DataGridColumnCollection)
            __ctrl.Add(Me.__BuildControl__control84())
            __ctrl.Add(Me.__BuildControl__control89())
            __ctrl.Add(Me.__BuildControl__control92())
            __ctrl.Add(Me.__BuildControl__control95())
            __ctrl.Add(Me.__BuildControl__control98())
            __ctrl.Add(Me.__BuildControl__control101())
            __ctrl.Add(Me.__BuildControl__control104())
            __ctrl.Add(Me.__BuildControl__control107())
            __ctrl.Add(Me.__BuildControl__control115())
            __ctrl.Add(Me.__BuildControl__control119())
            __ctrl.Add(Me.__BuildControl__control123())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlDgDetail() As DataGrid
            Dim ctrl As DataGrid = New DataGrid()
            Me.DgDetail = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DgDetail"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "border-collapse: inherit")
            ctrl.AutoGenerateColumns = False
            ctrl.BorderStyle = BorderStyle.None
            ctrl.CellPadding = 10
            ctrl.GridLines = GridLines.None
            ctrl.CssClass = "CommonTable"
            ctrl.Width = New Unit(100.0R, UnitType.Percentage)
            Me.__BuildControl__control77(ctrl.AlternatingItemStyle)
            Me.__BuildControl__control80(ctrl.AlternatingItemStyle)
            Me.__BuildControl__control78(ctrl.ItemStyle)
            Me.__BuildControl__control79(ctrl.ItemStyle)
            Me.__BuildControl__control81(ctrl.HeaderStyle)
            Me.__BuildControl__control82(ctrl.PagerStyle)
            Me.__BuildControl__control83(ctrl.Columns)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnExcel() As Button
            Dim ctrl As Button = New Button()
            Me.btnExcel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnExcel"
            ctrl.Text = "Export To Excel[Alt+E]"
            ctrl.CssClass = "NewButton"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 150px;")
            ctrl.UseSubmitBehavior = False
            ctrl.AccessKey = "E"
            ctrl.ToolTip = "Export to excel"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnClose() As Button
            Dim ctrl As Button = New Button()
            Me.btnClose = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnClose"
            ctrl.ToolTip = "Click to close"
            ctrl.Text = "Close"
            ctrl.CssClass = "NewButton"
            ctrl.UseSubmitBehavior = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDgRemitaDetail() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DgRemitaDetail = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DgRemitaDetail"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "DgRemitDetlDiv")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(53643, 285, True))
            parser.AddParsedSubObject(Me.__BuildControllblRemittanceDet())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(53928, 542, True))
            parser.AddParsedSubObject(Me.__BuildControllblRemittanceNo())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(54470, 441, True))
            parser.AddParsedSubObject(Me.__BuildControllblFileName())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(54911, 491, True))
            parser.AddParsedSubObject(Me.__BuildControllblTransDate())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(55402, 410, True))
            parser.AddParsedSubObject(Me.__BuildControllblClaimCount())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(55812, 364, True))
            parser.AddParsedSubObject(Me.__BuildControlDgDetail())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(56176, 407, True))
            parser.AddParsedSubObject(Me.__BuildControlbtnExcel())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            parser.AddParsedSubObject(Me.__BuildControlbtnClose())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control127(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control128(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control129(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control130(ByVal __ctrl As DataGridPagerStyle)
            __ctrl.CssClass = "pgr"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control133(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control134(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control135(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control136(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(5.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control137(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.Width = New Unit(5.0R, UnitType.Pixel)
            __ctrl.Wrap = True
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control132() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "SINo"
            column.HeaderText = "Sl#"
            Me.__BuildControl__control133(column.HeaderStyle)
            Me.__BuildControl__control134(column.HeaderStyle)
            Me.__BuildControl__control135(column.HeaderStyle)
            Me.__BuildControl__control136(column.HeaderStyle)
            Me.__BuildControl__control137(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control139(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control140(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control141(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(20.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control142(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(20.0R, UnitType.Pixel)
            __ctrl.Wrap = True
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control138() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "FileID"
            column.HeaderText = "FileID"
            Me.__BuildControl__control139(column.HeaderStyle)
            Me.__BuildControl__control140(column.HeaderStyle)
            Me.__BuildControl__control141(column.HeaderStyle)
            Me.__BuildControl__control142(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control144(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            File Name" & vbCrLf & "                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control147() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(1, 1)
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control147
            Return ctrl
        End Function

        Public Sub __DataBind__control147(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As DataGridItem = CType(ctrl.BindingContainer, DataGridItem)
            ctrl.SetDataBoundString(0, Global.System.Web.HttpUtility.HtmlEncode(Convert.ToString(Me.Eval("FileName"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control146() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            ctrl.TemplateControl = Me
            ctrl.ID = "txtfilename"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtrem")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 250px")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control147()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control148() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidfilename"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "hidfile")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control148
            Return ctrl
        End Function

        Public Sub __DataBinding__control148(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As DataGridItem = CType(ctrl.BindingContainer, DataGridItem)
            Dim dataItem As Object = container.DataItem
            ctrl.Value = Convert.ToString(dataItem("FileName"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control145(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            " & vbCrLf & "                                            "))
            parser.AddParsedSubObject(Me.__BuildControl__control146())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            parser.AddParsedSubObject(Me.__BuildControl__control148())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            " & vbCrLf & "                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control149(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control150(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control151(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control152(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(250.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control153(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control143() As TemplateColumn
            Dim column As TemplateColumn = New TemplateColumn()
            column.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control144))
            column.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control145))
            Me.__BuildControl__control149(column.HeaderStyle)
            Me.__BuildControl__control150(column.HeaderStyle)
            Me.__BuildControl__control151(column.HeaderStyle)
            Me.__BuildControl__control152(column.HeaderStyle)
            Me.__BuildControl__control153(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control155(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control156(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control157(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(15.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control158(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(15.0R, UnitType.Pixel)
            __ctrl.Wrap = True
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control154() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "SenderID"
            column.HeaderText = "SenderID"
            Me.__BuildControl__control155(column.HeaderStyle)
            Me.__BuildControl__control156(column.HeaderStyle)
            Me.__BuildControl__control157(column.HeaderStyle)
            Me.__BuildControl__control158(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control160(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control161(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control162(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(15.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control163(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(15.0R, UnitType.Pixel)
            __ctrl.Wrap = True
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control159() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "ReceiverID"
            column.HeaderText = "ReceiverID"
            Me.__BuildControl__control160(column.HeaderStyle)
            Me.__BuildControl__control161(column.HeaderStyle)
            Me.__BuildControl__control162(column.HeaderStyle)
            Me.__BuildControl__control163(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control165(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control166(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control167(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(15.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control168(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(15.0R, UnitType.Pixel)
            __ctrl.Wrap = True
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control164() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "TransactionDate"
            column.HeaderText = "TransactionDate"
            Me.__BuildControl__control165(column.HeaderStyle)
            Me.__BuildControl__control166(column.HeaderStyle)
            Me.__BuildControl__control167(column.HeaderStyle)
            Me.__BuildControl__control168(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control170(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control171(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control172(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(10.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control173(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.Width = New Unit(10.0R, UnitType.Pixel)
            __ctrl.Wrap = True
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control169() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "RecordCount"
            column.HeaderText = "RecordCount"
            Me.__BuildControl__control170(column.HeaderStyle)
            Me.__BuildControl__control171(column.HeaderStyle)
            Me.__BuildControl__control172(column.HeaderStyle)
            Me.__BuildControl__control173(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control175(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control176(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control177(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(15.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control178(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(15.0R, UnitType.Pixel)
            __ctrl.Wrap = True
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control174() As BoundColumn
            Dim column As BoundColumn = New BoundColumn()
            column.DataField = "IsDownloaded"
            column.HeaderText = "IsDownloaded"
            Me.__BuildControl__control175(column.HeaderStyle)
            Me.__BuildControl__control176(column.HeaderStyle)
            Me.__BuildControl__control177(column.HeaderStyle)
            Me.__BuildControl__control178(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control181() As Button
            Dim ctrl As Button = New Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btndown"
            ctrl.CssClass = "btnNormal"
            ctrl.Text = "Download"
            ctrl.UseSubmitBehavior = False
            ctrl.Width = New Unit(85.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control182() As Button
            Dim ctrl As Button = New Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "BtnDownload"
            ctrl.CssClass = "f"
            ctrl.Text = "Download"
            ctrl.CommandName = "Download"
            ctrl.UseSubmitBehavior = False
            ctrl.Width = New Unit(85.0R, UnitType.Pixel)
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control180(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            parser.AddParsedSubObject(Me.__BuildControl__control181())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            parser.AddParsedSubObject(Me.__BuildControl__control182())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            " & vbCrLf & "                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control183(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control184(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control185(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(30.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control186(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(30.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control179() As TemplateColumn
            Dim column As TemplateColumn = New TemplateColumn()
            column.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control180))
            column.HeaderText = "Download"
            column.Visible = False
            Me.__BuildControl__control183(column.HeaderStyle)
            Me.__BuildControl__control184(column.HeaderStyle)
            Me.__BuildControl__control185(column.HeaderStyle)
            Me.__BuildControl__control186(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control188(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <input type=""checkbox"" id=""chkAllgrid"" class=""chkAllgrid"" title=""Select"" />Select" & vbCrLf & "                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control190() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkSelect"
            ctrl.CssClass = "ChkSub"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control189(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            parser.AddParsedSubObject(Me.__BuildControl__control190())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control191(ByVal __ctrl As TableItemStyle)
            __ctrl.BackColor = Color.Gainsboro
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control192(ByVal __ctrl As TableItemStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(12.0R, UnitType.Pixel))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control193(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(3.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control194(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(3.0R, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control195(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control196(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control187() As TemplateColumn
            Dim column As TemplateColumn = New TemplateColumn()
            column.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control188))
            column.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control189))
            Me.__BuildControl__control191(column.HeaderStyle)
            Me.__BuildControl__control192(column.HeaderStyle)
            Me.__BuildControl__control193(column.HeaderStyle)
            Me.__BuildControl__control195(column.HeaderStyle)
            Me.__BuildControl__control194(column.ItemStyle)
            Me.__BuildControl__control196(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control131(ByVal __ctrl As DataGridColumnCollection)
            __ctrl.Add(Me.__BuildControl__control132())
            __ctrl.Add(Me.__BuildControl__control138())
            __ctrl.Add(Me.__BuildControl__control143())
            __ctrl.Add(Me.__BuildControl__control154())
            __ctrl.Add(Me.__BuildControl__control159())
            __ctrl.Add(Me.__BuildControl__control164())
            __ctrl.Add(Me.__BuildControl__control169())
            __ctrl.Add(Me.__BuildControl__control174())
            __ctrl.Add(Me.__BuildControl__control179())
            __ctrl.Add(Me.__BuildControl__control187())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrdList() As DataGrid
            Dim ctrl As DataGrid = New DataGrid()
            Me.grdList = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdList"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "border-collapse: inherit")
            ctrl.AutoGenerateColumns = False
            ctrl.BorderStyle = BorderStyle.None
            ctrl.CellPadding = 10
            ctrl.GridLines = GridLines.None
            ctrl.CssClass = "CommonTable dataTable"
            ctrl.Width = New Unit(100.0R, UnitType.Percentage)
            Me.__BuildControl__control127(ctrl.ItemStyle)
            Me.__BuildControl__control128(ctrl.AlternatingItemStyle)
            Me.__BuildControl__control129(ctrl.HeaderStyle)
            Me.__BuildControl__control130(ctrl.PagerStyle)
            Me.__BuildControl__control131(ctrl.Columns)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltrgrids() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.trgrids = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "trgrids"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControlgrdList())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtSave() As Button
            Dim ctrl As Button = New Button()
            Me.btSave = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btSave"
            ctrl.CssClass = "NewButton"
            ctrl.Text = "Download"
            ctrl.UseSubmitBehavior = False
            ctrl.TabIndex = 10
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 5px; height: 37px; width: 100px; top: 0px; left: 1px; display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnclear() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnclear = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnclear"
            ctrl.Value = "Clear"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "padding: 5px; height: 37px; width: 100px; display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCmdView() As Button
            Dim ctrl As Button = New Button()
            Me.CmdView = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CmdView"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", " height:30px; margin-right: 10px; width: 86px;")
            ctrl.Text = "View [Alt+V]"
            ctrl.CssClass = "NewButton"
            ctrl.UseSubmitBehavior = False
            ctrl.AccessKey = "V"
            ctrl.TabIndex = 5
            ctrl.ToolTip = "View"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivdl() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divdl = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divdl"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "FooterToolsDiv LGBorder")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""float: right"">" & vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlbtSave())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlbtnclear())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                "))
            parser.AddParsedSubObject(Me.__BuildControlCmdView())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(56583, 269, True))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnHocDecimal() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnHocDecimal = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnHocDecimal"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            parser.AddParsedSubObject(Me.__BuildControldivpleasewait())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                    " & vbCrLf & "                    "))
            parser.AddParsedSubObject(Me.__BuildControlAppSearch())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & vbCrLf & "                    <div id=""divContent"" class=""ContentDiv LGBorder"">" & vbCrLf & "                        "))
            parser.AddParsedSubObject(Me.__BuildControlDivdgRemi())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        "))
            parser.AddParsedSubObject(Me.__BuildControlDgRemitaDetail())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        "))
            parser.AddParsedSubObject(Me.__BuildControltrgrids())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        "))
            parser.AddParsedSubObject(Me.__BuildControldivdl())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(56852, 282, True))
            parser.AddParsedSubObject(Me.__BuildControlhdnHocDecimal())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control198() As PostBackTrigger
            Dim trigger As PostBackTrigger = New PostBackTrigger()
            trigger.ControlID = "cmdProcess"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control199() As PostBackTrigger
            Dim trigger As PostBackTrigger = New PostBackTrigger()
            trigger.ControlID = "btnExcel"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control197(ByVal __ctrl As UpdatePanelTriggerCollection)
            __ctrl.Add(Me.__BuildControl__control198())
            __ctrl.Add(Me.__BuildControl__control199())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            Me.UpdatePanel1 = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
            ctrl.ID = "UpdatePanel1"
            Me.__BuildControl__control197(ctrl.Triggers)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim ctrl As HtmlForm = New HtmlForm()
            Me.form1 = ctrl
            ctrl.ID = "form1"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            parser.AddParsedSubObject(Me.__BuildControlCallingPageDiv())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            parser.AddParsedSubObject(Me.__BuildControlhdnType())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            parser.AddParsedSubObject(Me.__BuildControlhdnMode())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            parser.AddParsedSubObject(Me.__BuildControlhdnfileid())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            parser.AddParsedSubObject(Me.__BuildControlhdnfilename())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            parser.AddParsedSubObject(Me.__BuildControlbtndwnldxml())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        " & vbCrLf & "        <div id=""div_userMsg"" style=""display: none"">" & vbCrLf & "            <div class=""Clear"">" & vbCrLf & "            </div>" & vbCrLf & "            <div id=""MsgToUserText"">" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        "))
            parser.AddParsedSubObject(Me.__BuildControlScriptManager1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        " & vbCrLf & "        <div id=""SummaryDiv"" class=""SummaryInfo LGBorder"">" & vbCrLf & "            "))
            parser.AddParsedSubObject(Me.__BuildControldivLoadMessage())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(57134, 653, True))
            parser.AddParsedSubObject(Me.__BuildControlUpdatePanel1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        " & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As insurance_eclaimremittance_aspx)
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html >" & vbCrLf & "<!DOCTYPE HTML>" & vbCrLf & "<html>" & vbCrLf))
            parser.AddParsedSubObject(Me.__BuildControlHead1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<body>" & vbCrLf & "    "))
            parser.AddParsedSubObject(Me.__BuildControlform1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(insurance_eclaimremittance_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(insurance_eclaimremittance_aspx.__fileDependencies)
        End Sub

        ' Mono's CssStyleCollection keeps the inline style parsed from the markup after the view state has loaded
        ' another one into the attribute, so Style("display") = ... is lost: parse each control's style again.
        Protected Overrides Sub OnPreLoad(ByVal e As EventArgs)
            MyBase.OnPreLoad(e)
            Dim controls As New Stack(Of Control)({Me})
            While controls.Count > 0
                Dim ctrl As Control = controls.Pop()
                Dim attributes As AttributeCollection = If(TryCast(ctrl, HtmlControl)?.Attributes, TryCast(ctrl, WebControl)?.Attributes)
                If attributes IsNot Nothing AndAlso attributes("style") IsNot Nothing Then attributes.CssStyle.Value = attributes("style")
                For Each child As Control In ctrl.Controls
                    controls.Push(child)
                Next
            End While
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1524414757
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
