<%@ Page Language="VB" AutoEventWireup="False" CodeFile="EClaimRemittance.aspx.vb" Inherits="EClaimRemittance" EnableEventValidation="false" %>

<!DOCTYPE html >
<!DOCTYPE HTML>
<html>
<head id="Head1" runat="server">
    <title>E Claim Remitance</title>
    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <link href="../css/NSStyle.css" rel="stylesheet" type="text/css" />
    <link href="css/StyleForms.css" rel="stylesheet" type="text/css" />
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet" />
    <link rel="stylesheet" href="" type="text/css" />
</head>

<body>
    <form id="form1" runat="server">
        <iframe id="CallingPageDiv" runat="server" clientidmode="Static" style="display: none; width: 700px; height: 700px;"></iframe>
        <input type="hidden" id="hdnType" runat="server" />
        <input type="hidden" id="hdnMode" runat="server" />
        <input type="hidden" id="hdnfileid" runat="server" />
        <input type="hidden" id="hdnfilename" runat="server" />
        <input type="button" id="btndwnldxml" runat="server" style="display: none" />

        
        <div id="div_userMsg" style="display: none">
            <div class="Clear">
            </div>
            <div id="MsgToUserText">
            </div>
        </div>

        <asp:ScriptManager ID="ScriptManager1" runat="server">
        </asp:ScriptManager>

        
        <div id="SummaryDiv" class="SummaryInfo LGBorder">
            <asp:UpdateProgress ID="divLoadMessage" runat="server">
                <ProgressTemplate>
                    <div class="divLoadStatus">
                        Processing... Please wait...
                    </div>
                </ProgressTemplate>
            </asp:UpdateProgress>
            <asp:UpdatePanel ID="UpdatePanel1" runat="server">
                <ContentTemplate>
                    <div id="divpleasewait" runat="server">
                        <caption>
                            <img src="../img/PageLoader.gif" alt="" style="display: none" class="loader" />
                        </caption>
                    </div>

                    
                    <div id="AppSearch" runat="server" class="SearchDiv LGBorder">
                        <table style="width: 100%; min-height: 44px;">
                            <tr id="direct" runat="server" style="display: normal">
                                <td align="left" style="height: 25px; width: 35%">
                                    
                                    
                                    <asp:RadioButton ID="rdbmanageprocess" Style="border-radius: 10px 10px 10px 10px !important; padding-right: 10px !important; padding: 7px 10px 5px 21px !important; margin-left: 5px !important"
                                        runat="server" TabIndex="5" GroupName="remit" Text="Process Remittance" AutoPostBack="True" />

                                    <asp:RadioButton ID="rdbdirect" Style="border-radius: 10px 10px 10px 10px !important; padding-right: 10px !important; padding: 7px 10px 5px 21px !important; margin-left: 5px !important"
                                        Checked="true" GroupName="remit" runat="server" TabIndex="5" Text="Direct Download" AutoPostBack="True" />
                                    
                                </td>
                                <td id="tdchk" runat="server" style="width: 11%;">
                                    <input type="checkbox" id="Chkpharmacy" runat="server" tabindex="5" />
                                    Pharmacy RA
                                </td>
                                <td id="tdDirect" runat="server" align="center" style="height: 25px; width: 9%;">
                                    <div id="divtbledirect" runat="server">
                                        <asp:Button ID="Searchbtn" runat="server" Text="Search [Alt+R]" CssClass="NewButton" UseSubmitBehavior="False"
                                            autofocus ToolTip="Search" />
                                        <asp:Button ID="imageclosebtn" runat="server" Text="Close [Alt+O]" CssClass="NewButton" UseSubmitBehavior="False"
                                            Style="display: none;" />
                                    </div>
                                </td>
                                <td>
                                    
                                    <div id="divUpload" runat="server">
                                        <table id="tbleprocess" runat="server" width="100%" height="" cellspacing="0" cellpadding="0"
                                            class="tblFormInner">
                                            <tr>
                                                <td style="width: 5%;" align="right">
                                                    <asp:Label ID="Lblxmlfile" runat="server" Text="Xml File" Style="background-color: inherit" CssClass="UserName"></asp:Label>
                                                </td>
                                                <td style="width: 20%;" align="left">
                                                    <asp:FileUpload ID="FileUpload" runat="server" Style="margin-left: 5px" CssClass="MandatoryNew" TabIndex="5" />
                                                    
                                                </td>
                                                <td style="text-align: center; width: 50%">
                                                    <input type="hidden" id="Hidden1" runat="server" value="" />
                                                    <asp:Button ID="CmdProcess" runat="server" CssClass="NewButton" Text="Process [Alt+S]" AccessKey="S"
                                                        UseSubmitBehavior="False" TabIndex="5" ToolTip="Process" />

                                                  

                                                    <asp:Button ID="CmdClose" runat="server" CssClass="NewButton" Text="Close [Alt+O]" UseSubmitBehavior="False"
                                                        Style="display: none;" />
                                                </td>
                                            </tr>
                                        </table>
                                    </div>
                                </td>
                            </tr>
                        </table>

                        <div id="divView" runat="server" style="display: none;">
                            <table>
                                <tr>
                                    <td align="right" style="width: 4.5%">
                                        <asp:Label ID="Label1" runat="server" Text="From"></asp:Label>
                                    </td>
                                    <td align="left" style="width: 5%">
                                        <input id="txtSubFrom" runat="server" maxlength="10" class="TXTFROM Mandatory" required size="13" tabindex="6" type="text" value="" />
                                    </td>
                                    <td align="right" style="width: 6%">
                                        <asp:Label ID="Label2" runat="server" Text="To"></asp:Label>
                                    </td>
                                    <td align="left" style="width: 13%">
                                        <input id="txtSubTo" runat="server" maxlength="10" class="TXTTO Mandatory" required size="13" tabindex="6" type="text" value="" />
                                    </td>
                                    <td align="right" style="width: 10%">
                                        <asp:Label ID="Label3" runat="server" Text="Remittance ID"></asp:Label>
                                    </td>
                                    <td align="left" style="width: 20%">
                                        <input type="text" id="txtremid" runat="server" tabindex="6" pasteable />
                                    </td>
                                    <td align="right" style="width: 7%">
                                        <asp:Label ID="Label4" runat="server" Text="File Name"></asp:Label>
                                    </td>
                                    <td align="left" style="width: 40%">
                                        <input type="text" id="txtFile" runat="server" tabindex="6" style="width: 60%" pasteable />
                                    </td>
                                    <td>
                                        <asp:RadioButtonList ID="rdolInclude" runat="server" AutoPostBack="True"
                                            Style="margin-left: 15px;" RepeatDirection="Horizontal" TabIndex="6">
                                            <asp:ListItem Value="TPA" Selected="True">Based On TPA</asp:ListItem>
                                            <asp:ListItem Value="INSURANCE">Based On Insurance Company</asp:ListItem>
                                        </asp:RadioButtonList>
                                    </td>

                                    <td align="right" style="width: 8%;">
                                        <asp:Label ID="lblIncludeCaption" runat="server" Text="TPA"></asp:Label>
                                    </td>
                                    <td style="width: 20%;">
                                        <input id="txtTpa" runat="server" class="TPANAME" type="text" autocomplete="off" tabindex="6" style="width: 90%;" pasteable />
                                        <input id="hidTPACode" runat="server" class="TPACODE" type="hidden" />

                                        <input id="txtInsurance" runat="server" autocomplete="off" class="TXTINSURANCE" style="width: 98%" tabindex="5"
                                            type="text" visible="false" pasteable />
                                        <input id="HidInsCode" runat="server" class="INSCODE" type="hidden" />
                                    </td>

                                    <td>
                                        <asp:Button ID="btnSubClose" runat="server" CssClass="NewButton" Text="Clear [Alt+C]" AccessKey="C"
                                            UseSubmitBehavior="false" Style="float: right;" TabIndex="7" ToolTip="Clear" />

                                        <asp:Button ID="btnSubSearch" runat="server" CssClass="NewButton" Text="Search [Alt+R]" UseSubmitBehavior="false" Style="float: right; margin-right: 4px;" AccessKey="R" TabIndex="6" ToolTip="Search" />
                                        <asp:TextBox ID="txtFileName" runat="server" Width="1px" Visible="false"></asp:TextBox>
                                        <asp:TextBox ID="txtSenderid" runat="server" Width="1px" Visible="false"></asp:TextBox>
                                    </td>
                                </tr>
                            </table>
                        </div>
                    </div>
                    

                    <div id="divContent" class="ContentDiv LGBorder">
                        <div id="DivdgRemi" runat="server" style="min-height: 380px; max-height: 400px;">
                            

                            <asp:DataGrid ID="dgremi" runat="server" AutoGenerateColumns="False" BorderStyle="None"
                                CellPadding="10" GridLines="None" Style="border-collapse: inherit; margin-top: auto;" CssClass=" CommonTable">
                                <ItemStyle Height="26px" />
                                <Columns>
                                    <asp:BoundColumn DataField="Slno" HeaderText="Sl#">
                                        <HeaderStyle CssClass="bold" HorizontalAlign="Center" Width="3%" BackColor="Gainsboro" Font-Size="12px"
                                            Font-Bold="true" />
                                        <ItemStyle HorizontalAlign="Center" Width="3%" />
                                    </asp:BoundColumn>
                                    <asp:TemplateColumn>
                                        <HeaderTemplate>
                                            Rem.No
                                        </HeaderTemplate>
                                        <ItemTemplate>
                                            <asp:Button ID="lbBillno" runat="server" CssClass="NewButton btnstyle"
                                                CommandName="Edit"
                                                UseSubmitBehavior="False" Text='<%# Convert.ToString(DataBinder.Eval(Container, "DataItem.REM_NO"),System.Globalization.CultureInfo.CurrentCulture) %>'
                                                data-RemNo='<%#Convert.ToString(Eval("REM_NO"),System.Globalization.CultureInfo.CurrentCulture) %>' />
                                            
                                        </ItemTemplate>
                                        <HeaderStyle Width="7%" BackColor="Gainsboro" Font-Size="12px" />
                                        <ItemStyle HorizontalAlign="Left" Width="7%" />
                                    </asp:TemplateColumn>
                                    <asp:BoundColumn DataField="REM_NO" HeaderText="rmno" Visible="False">
                                        <HeaderStyle Width="7%" BackColor="Gainsboro" Font-Size="12px" />
                                    </asp:BoundColumn>
                                    <asp:BoundColumn DataField="SENDERID" HeaderText="Sender ID" Visible="True">
                                        <HeaderStyle Width="7%" BackColor="Gainsboro" Font-Size="12px" />
                                        <ItemStyle Width="7%" />
                                    </asp:BoundColumn>
                                    <asp:TemplateColumn>
                                        <HeaderTemplate>
                                            File Name
                                        </HeaderTemplate>
                                        <ItemTemplate>
                                            <span title='<%# HttpUtility.HtmlEncode(Convert.ToString(Eval("FILENAME"),System.Globalization.CultureInfo.CurrentCulture))%>' class="spnPatientName"><%# HttpUtility.HtmlEncode(Convert.ToString(Eval("FILENAME"),System.Globalization.CultureInfo.CurrentCulture))%></span>
                                        </ItemTemplate>
                                        <HeaderStyle Width="13%" BackColor="Gainsboro" Font-Size="12px" />
                                        <ItemStyle CssClass="Redirect" Width="13%" />
                                    </asp:TemplateColumn>
                                    <asp:BoundColumn DataField="NETAMT" HeaderText="Claim Amount" Visible="True">
                                        <HeaderStyle HorizontalAlign="Right" Width="10%" BackColor="Gainsboro" Font-Size="12px" />
                                        <ItemStyle HorizontalAlign="Right" CssClass="Redirect AmtField" Width="10%" />
                                    </asp:BoundColumn>
                                    <asp:BoundColumn DataField="PAIDAMT" HeaderText="Paid Amount" Visible="True">
                                        <HeaderStyle HorizontalAlign="Right" Width="10%" BackColor="Gainsboro" Font-Size="12px" />
                                        <ItemStyle HorizontalAlign="Right" CssClass="Redirect AmtField" Width="10%" />
                                    </asp:BoundColumn>
                                    <asp:BoundColumn DataField="REJ" HeaderText="Rejected Amount" Visible="True">
                                        <HeaderStyle HorizontalAlign="Right" Width="10%" BackColor="Gainsboro" Font-Size="12px" />
                                        <ItemStyle HorizontalAlign="Right" CssClass="Redirect AmtField" Width="10%" />
                                    </asp:BoundColumn>
                                    <asp:BoundColumn DataField="REC_COUNT" HeaderText="No of Claims" Visible="True" HeaderStyle-HorizontalAlign="Center" ItemStyle-HorizontalAlign="Center">
                                        <HeaderStyle BackColor="Gainsboro" Font-Size="12px" Width="10%" />
                                        <ItemStyle Width="10%" />
                                    </asp:BoundColumn>
                                    <asp:BoundColumn DataField="TRANS_DATE" HeaderText="Transaction Date" Visible="True">
                                        <HeaderStyle BackColor="Gainsboro" Font-Size="12px" Width="10%" />
                                        <ItemStyle Width="10%" />
                                    </asp:BoundColumn>
                                    <asp:BoundColumn DataField="Subdte" HeaderText="File UpLoad Date" Visible="True">
                                        <HeaderStyle BackColor="Gainsboro" Font-Size="12px" Width="10%" />
                                        <ItemStyle Width="10%" />
                                    </asp:BoundColumn>
                                </Columns>
                            </asp:DataGrid>
                        </div>

                        <div id="DgRemitaDetail" runat="server" class="DgRemitDetlDiv">
                            <div style="width: 100%;">
                                <div class="SummaryInfo LGBorder">
                                    <table style="width: 100%; min-height: 44px">
                                        <tr>
                                            <td style="height: 25px; padding-left: 5px;">
                                                <label id="lblRemittanceDet" runat="server">
                                            Remittance Details</label>
                                                <asp:Label ID="lblRemittanceNo" runat="server"></asp:Label>
                                                <asp:Label ID="lblFileName" runat="server"></asp:Label>
                                                <asp:Label ID="lblTransDate" runat="server"></asp:Label>
                                                <asp:Label ID="lblClaimCount" runat="server"></asp:Label>
                                            </td>
                                        </tr>
                                    </table>
                                </div>

                                <asp:DataGrid ID="DgDetail" runat="server" Style="border-collapse: inherit"
                                    AutoGenerateColumns="False" BorderStyle="None"
                                    CellPadding="10" GridLines="None" CssClass="CommonTable" Width="100%">
                                    <AlternatingItemStyle CssClass="grdAltItemStyle1" Height="30px" />
                                    <ItemStyle Height="30px" CssClass="grdItemStyle1" />
                                    <HeaderStyle Height="30px" />
                                    <PagerStyle CssClass="pgr" />
                                    <Columns>
                                        <asp:BoundColumn DataField="Slno" HeaderText="Sl#">
                                            <HeaderStyle HorizontalAlign="Right" BackColor="Gainsboro" Font-Size="12px" />
                                            <ItemStyle HorizontalAlign="Right" Width="2px" />
                                        </asp:BoundColumn>
                                        <asp:BoundColumn DataField="Module" HeaderText="Module">
                                            <HeaderStyle BackColor="Gainsboro" Font-Size="12px" />
                                        </asp:BoundColumn>
                                        <asp:BoundColumn DataField="BillNo" HeaderText="Bill#">
                                            <HeaderStyle BackColor="Gainsboro" Font-Size="12px" />
                                        </asp:BoundColumn>
                                        <asp:BoundColumn DataField="Billdate" HeaderText="Bill Date">
                                            <HeaderStyle BackColor="Gainsboro" Font-Size="12px" />
                                        </asp:BoundColumn>
                                        <asp:BoundColumn DataField="ReferenceNo" HeaderText="Reference No.">
                                            <HeaderStyle BackColor="Gainsboro" Font-Size="12px" />
                                        </asp:BoundColumn>
                                        <asp:BoundColumn DataField="Cpt_Code" HeaderText="CPT Code">
                                            <HeaderStyle BackColor="Gainsboro" Font-Size="12px" />
                                        </asp:BoundColumn>
                                        <asp:BoundColumn DataField="DenialCode" HeaderText="DenialCode">
                                            <HeaderStyle BackColor="Gainsboro" Font-Size="12px" />
                                        </asp:BoundColumn>
                                        <asp:TemplateColumn>
                                            <HeaderTemplate>
                                                            Denial Description
                                                        </HeaderTemplate>
                                            <ItemTemplate>                                                            
                                                            <span title='<%# HttpUtility.HtmlEncode(Convert.ToString(Eval("Denialdesc"),System.Globalization.CultureInfo.CurrentCulture))%>' class="spnPatientName"><%# HttpUtility.HtmlEncode(Convert.ToString(Eval("Denialdesc"),System.Globalization.CultureInfo.CurrentCulture))%></span>                                                            
                                                        </ItemTemplate>
                                            <HeaderStyle HorizontalAlign="Left" BackColor="Gainsboro" Font-Size="12px" />
                                            <ItemStyle HorizontalAlign="Left" />
                                        </asp:TemplateColumn>
                                        <asp:BoundColumn DataField="Netamount" HeaderText="Claim Amount" HeaderStyle-HorizontalAlign="Right" ItemStyle-HorizontalAlign="Right" DataFormatString="{0:n}">
                                            <HeaderStyle BackColor="Gainsboro" Font-Size="12px" />
                                            <ItemStyle CssClass="AmtField" />
                                        </asp:BoundColumn>
                                        <asp:BoundColumn DataField="Copay" HeaderText="Paid Amount" HeaderStyle-HorizontalAlign="Right" ItemStyle-HorizontalAlign="Right" DataFormatString="{0:n}">
                                            <HeaderStyle BackColor="Gainsboro" Font-Size="12px" />
                                            <ItemStyle CssClass="AmtField" />
                                        </asp:BoundColumn>
                                        <asp:BoundColumn DataField="Rej" HeaderText="Rejected Amount" HeaderStyle-HorizontalAlign="Right" ItemStyle-HorizontalAlign="Right" DataFormatString="{0:n}">
                                            <HeaderStyle BackColor="Gainsboro" Font-Size="12px" />
                                            <ItemStyle CssClass="AmtField" />
                                        </asp:BoundColumn>
                                    </Columns>
                                </asp:DataGrid>
                            </div>
                            <table>
                                <tr>
                                    <td>
                                        <asp:Button ID="btnExcel" runat="server" Text="Export To Excel[Alt+E]" CssClass="NewButton" Style="width: 150px;"
                                            UseSubmitBehavior="False" AccessKey="E" ToolTip="Export to excel" />
                                        <asp:Button ID="btnClose" runat="server" ToolTip="Click to close" Text="Close" CssClass="NewButton" UseSubmitBehavior="False" />
                                    </td>
                                </tr>
                            </table>
                        </div>

                        <div id="trgrids" runat="server">
                            <asp:DataGrid ID="grdList" runat="server" Style="border-collapse: inherit"
                                AutoGenerateColumns="False" BorderStyle="None"
                                CellPadding="10" GridLines="None" CssClass="CommonTable dataTable" Width="100%">
                                <ItemStyle Height="30px" />
                                <AlternatingItemStyle Height="30px"></AlternatingItemStyle>
                                <HeaderStyle Height="30px" />
                                <PagerStyle CssClass="pgr" />
                                <Columns>
                                    <asp:BoundColumn DataField="SINo" HeaderText="Sl#">
                                        <HeaderStyle HorizontalAlign="Right" BackColor="Gainsboro" Font-Size="12px" Width="5px" />
                                        <ItemStyle HorizontalAlign="Center" Width="5px" Wrap="true"></ItemStyle>
                                    </asp:BoundColumn>
                                    <asp:BoundColumn DataField="FileID" HeaderText="FileID">
                                        <HeaderStyle Width="20px" BackColor="Gainsboro" Font-Size="12px" />
                                        <ItemStyle Width="20px" HorizontalAlign="Left" Wrap="true" />
                                    </asp:BoundColumn>
                                    <asp:TemplateColumn>
                                        <HeaderTemplate>
                                            File Name
                                        </HeaderTemplate>
                                        <ItemTemplate>
                                            
                                            <textarea runat="server" id="txtfilename" class="txtrem" style="width: 250px"><%# HttpUtility.HtmlEncode(Convert.ToString(Eval("FileName"),System.Globalization.CultureInfo.CurrentCulture)) %></textarea>
                                            <input type="hidden" id="hidfilename" runat="server" class="hidfile" style="display: none"
                                                value='<%#Convert.ToString(DirectCast(Container,DataGridItem).DataItem("FileName"),System.Globalization.CultureInfo.CurrentCulture)%>' />
                                            
                                        </ItemTemplate>
                                        <HeaderStyle HorizontalAlign="Left" Width="250px" BackColor="Gainsboro"
                                            Font-Size="12px" />
                                        <ItemStyle HorizontalAlign="Left" />
                                    </asp:TemplateColumn>
                                    <asp:BoundColumn DataField="SenderID" HeaderText="SenderID">
                                        <HeaderStyle Width="15px" BackColor="Gainsboro" Font-Size="12px" />
                                        <ItemStyle Width="15px" HorizontalAlign="Left" Wrap="true" />
                                    </asp:BoundColumn>
                                    <asp:BoundColumn DataField="ReceiverID" HeaderText="ReceiverID">
                                        <HeaderStyle Width="15px" BackColor="Gainsboro" Font-Size="12px" />
                                        <ItemStyle Width="15px" HorizontalAlign="Left" Wrap="true" />
                                    </asp:BoundColumn>
                                    <asp:BoundColumn DataField="TransactionDate" HeaderText="TransactionDate">
                                        <HeaderStyle Width="15px" BackColor="Gainsboro" Font-Size="12px" />
                                        <ItemStyle Width="15px" HorizontalAlign="Left" Wrap="true" />
                                    </asp:BoundColumn>
                                    <asp:BoundColumn DataField="RecordCount" HeaderText="RecordCount">
                                        <HeaderStyle Width="10px" BackColor="Gainsboro" Font-Size="12px" />
                                        <ItemStyle Width="10px" HorizontalAlign="Center" Wrap="true" />
                                    </asp:BoundColumn>
                                    <asp:BoundColumn DataField="IsDownloaded" HeaderText="IsDownloaded">
                                        <HeaderStyle Width="15px" BackColor="Gainsboro" Font-Size="12px" />
                                        <ItemStyle Width="15px" HorizontalAlign="Left" Wrap="true" />
                                    </asp:BoundColumn>
                                    <asp:TemplateColumn HeaderText="Download" Visible="false">
                                        <ItemTemplate>
                                            <asp:Button ID="btndown" runat="server" CssClass="btnNormal"
                                                Text="Download" UseSubmitBehavior="False" Width="85px" />
                                            <asp:Button ID="BtnDownload" runat="server" CssClass="f" Text="Download" CommandName="Download"
                                                Width="85px" UseSubmitBehavior="False" Style="display: none" />
                                            
                                        </ItemTemplate>
                                        <HeaderStyle Width="30px" BackColor="Gainsboro" Font-Size="12px" />
                                        <ItemStyle Width="30px" />
                                    </asp:TemplateColumn>
                                    <asp:TemplateColumn>
                                        <HeaderTemplate>
                                            <input type="checkbox" id="chkAllgrid" class="chkAllgrid" title="Select" />Select
                                        </HeaderTemplate>
                                        <ItemStyle HorizontalAlign="center" Width="3px" />
                                        <ItemTemplate>
                                            <asp:CheckBox ID="chkSelect" runat="server" CssClass="ChkSub" />
                                        </ItemTemplate>
                                        <HeaderStyle HorizontalAlign="center" Width="3px" BackColor="Gainsboro" Font-Size="12px" />
                                    </asp:TemplateColumn>
                                </Columns>
                            </asp:DataGrid>



                        </div>

                        <div id="divdl" runat="server" class="FooterToolsDiv LGBorder">
                            <div style="float: right">
                                <asp:Button ID="btSave" runat="server" CssClass="NewButton" Style="padding: 5px; height: 37px; width: 100px; top: 0px; left: 1px; display: none;"
                                    Text="Download" UseSubmitBehavior="False" TabIndex="10" />

                                <input type="button" runat="server" id="btnclear" value="Clear" class="NewButton"
                                    style="padding: 5px; height: 37px; width: 100px; display: none;" />

                                <asp:Button ID="CmdView" runat="server" Style=" height:30px; margin-right: 10px; width: 86px;" CssClass="NewButton"
                                    Text="View [Alt+V]" UseSubmitBehavior="False" AccessKey="V" TabIndex="5" ToolTip="View" />
                            </div>
                        </div>
                    </div>
                    <input type="hidden" id="hdnHocDecimal" runat="server" />
                </ContentTemplate>
                <Triggers>
                    <asp:PostBackTrigger ControlID="cmdProcess" />
                    <asp:PostBackTrigger ControlID="btnExcel" />
                </Triggers>
            </asp:UpdatePanel>
        </div>
        
    </form>
</body>
</html>
