<%@ Page Language="VB" MasterPageFile="~/DefaultMaster.Master" AutoEventWireup="false" Inherits="CareDesk_NurseNotesGeneral" title="Untitled Page" EnableEventValidation="false" Culture="en-GB" UICulture="en-GB" CodeFile="CareDesk_NurseNotesGeneral.aspx.vb" %>

<%@ MasterType VirtualPath="~/DefaultMaster.Master" %>
<%@ Register Src="../UserControls/ErrorMsgControl.ascx" TagName="ErrorMsgControl" TagPrefix="uc1" %>
<asp:Content ID="Content2" ContentPlaceHolderID="DefaultMainContent" runat="server">
    <link href="../css/TreeView.css" rel="stylesheet" />
    <script src="../js/msdropdown/jquery.dd.js" type="text/javascript"></script>
    <link href="../js/msdropdown/dd.css" rel="stylesheet" />
    <link href="../css/NewCareStyle.css" rel="stylesheet" />
    <link href="../css/jquerysctipttop.css" rel="stylesheet" />
    <link rel="stylesheet" type="text/css" href="../Style/notydesign.css" />
    <link href="../css/style.css" rel="stylesheet" type="text/css" />
    <link href="../Style/StyleSheet.css" rel="stylesheet" type="text/css" />
    <link href="../css/TreeView.css" rel="stylesheet" />
    <script src="../js/Treeview/CareDesk_MouseOver.js" type="text/javascript"></script>
    <script src="../js/Jalbevik.js" type="text/javascript"></script>
    <script src="../Jquery/Notiffy/ns-default.css" type="text/javascript"></script>
    <script src="../Script/jquery.js" type="text/javascript"></script>
    <script src="../Scripts/Appscripts/caredesk_nursenotesgeneral.js" type="text/javascript"></script>

    <script src="../Scripts/jquery.blockUI.js" type="text/javascript"></script>

    <!-- General Nursing Note -->
    <div class="TabsWrapper" id="Div15">
        <div class="TabBarWrapper">
            <div class="tab_selected" id="tab_6">
                <asp:Label runat="server" ID="lblNursingNote" Text="General" meta:resourcekey="lblNursingNoteResource1"></asp:Label>
            </div>
        </div>
    </div>


    <div class="tab_contents" style="width: 100%; box-sizing: border-box; height: 100%;" id="Div16"
        data-menuid="CAMEP">
        <div class="TabPage">
            <div id="clearSearch" class="EMR-Search-Result">
                <div class="row no-padding">
                    <div class="text-right">
                        <img alt="Clear All" src="../img/Clear.png" id="img3" style="padding-top: 5px; cursor: pointer; float: right; padding-right: 5px;"
                            title="Clear" onclick="ClearControls()" />
                    </div>
                </div>
            </div>
        </div>
    </div>


    <div class="row no-padding" style="min-height: 400px; width: 100%; background-color:#f9f9f9;">

         <div class="TabsWrapper" id="Div13">
            <div class="TabBarWrapper">
                <div class="tab_selected" id="tab_1" onclick="SelectTab(this);" data-contentid="tab_1_contents">
                    <asp:Label runat="server"  ID="lblCareDeskGenNotesTab1" Text="Medical Treatement Details" meta:resourcekey="lblCareDeskGenNotesTab1Resource1"></asp:Label>
                </div>
            </div>
        </div>

        <div class="tab_contents" id="tab_1_contents"
            style="width: 100%; float: left; min-height: 100px;">
            

            <div class="row no-padding">
                              <div class="col-sm-4 no-padding">
                                            <div id="divtriage">
                                       <span style="float: left; color: blue; width: 100%; height: 0%; margin-left: 1%;"><asp:Label ID="lblMedDetTrg" runat="server" Text="06: Triage" meta:resourcekey="lblMedDetTrgResource1"></asp:Label></span>
                                    </div>
                                 <div id="divtriagemaster" class="col-xs-2">
                                    <table id="tblAttendeddate" class="table table-condensed table-bordered">
                                        <tr>
                                            <td>
                                                <input id="chkTriage" type="checkbox" value="0" runat="server" clientidmode="Static" />
                                                 <asp:Label ID="lblAttDate" runat="server" Text="Attended Date" meta:resourcekey="lblAttDateResource1"></asp:Label>
                                                <asp:HiddenField ID="hdnTriage" runat="server" Value="0" meta:resourcekey="hdnTriageResource1" />
                                                   </td>
                                            <td>
                                                <input id="txtTriageDate" type="text" disabled="disabled" runat="server" clientidmode="Static" readonly="readonly"
                                                    placeholder="dd/mm/yyyy hh:mm:ss AM" style="width: 150px;" />
                                            </td>
                                        </tr>
                                    </table>
                                    <div id="divtriagepriority">
                                        <input type="radio" name="OPtTriage" id="OPtImedte" clientidmode="Static" value="I" runat="server" />
                                        <label for="ImdtAttd" style="color: black;border-width: 0.4px;border-bottom-style: inset; border: 0.4px;">
                                            <asp:Label ID="lblMedDetImmediate" runat="server" Text="Immediate" meta:resourcekey="lblMedDetImmediateResource1"></asp:Label>&nbsp&nbsp</label>
                                        <input type="radio" name="OPtTriage" id="OPtObser" clientidmode="Static" value="O" runat="server" />
                                        <label for="Os">
                                            <asp:Label ID="lblMedDetObserve" runat="server" Text="Observation" meta:resourcekey="lblMedDetObserveResource1"></asp:Label></label>
                                        <input type="radio" name="OPtTriage" id="OPtWait" clientidmode="Static" value="W" runat="server" />
                                        <label for="Wt">
                                            <asp:Label ID="lblMedDetWait" runat="server" Text="Wait" meta:resourcekey="lblMedDetWaitResource1"></asp:Label></label>
                                        <input type="radio" name="OPtTriage" id="OPtDismis" clientidmode="Static" value="D" runat="server" />
                                        <label for="Dismis">
                                            <asp:Label ID="lblMedDetDismiss" runat="server" Text="Dismiss" meta:resourcekey="lblMedDetDismissResource1"></asp:Label></label>
                                        <input type="radio" name="OPtTriage" id="OPtExptnt" clientidmode="Static" value="E" runat="server" />
                                        <label for="Ctnt">
                                            <asp:Label ID="lblMedDetExpectant" runat="server" Text="Expectant" meta:resourcekey="lblMedDetExpectantResource1"></asp:Label></label>
                                    </div>
                                </div>
                            </div>
                            <div class="col-sm-4 no-padding">
                                 <div id="divtriage">
                                        <span style="float: left; color: blue; width: 100%; height: 0%; margin-left: 1%;"><asp:Label ID="lblMedDetTrt" runat="server" Text="07: Treatment" meta:resourcekey="lblMedDetTrtResource1"></asp:Label></span>
                                    </div>
                            </div>
                            <div class="col-sm-4 no-padding">
                                  <div id="divtriage">
                                                       <span style="float: left; color: blue; width: 100%; height: 0%; margin-left: 1%;"><asp:Label ID="lblMedDetDisp" runat="server" Text="07: Disposal" meta:resourcekey="lblMedDetDispResource1"></asp:Label></span>
                                    </div>
                                    <div id="divtriagemaster">
                                        
                                    </div>
                            </div>
                        </div>
        </div>
       
    </div>

    <!-- General Nursing Note -->
</asp:Content>
