' Holds the server-side fields for the controls on a nurse-notes entry page, and marks the page as
' needing read and write access to session state. ASP.NET assigns each Protected WithEvents field
' to the markup control whose ID matches its name, so page code can read and set those controls
' across postbacks. The controls sit in tabbed sections wrapped in UpdatePanels. Hidden fields
' carry keys and mode flags between requests. Option Strict makes implicit narrowing conversions
' and late binding compile errors, so text read from these controls must be converted explicitly,
' for example with Integer.TryParse.
Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web
Imports System.Web.Services
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core

Partial Public Class CareDesk_NurseNotesGeneral
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' A field is only assigned when its name matches a control ID in the markup exactly. If either
    ''' side is renamed alone, the field stays Nothing and the first use throws
    ''' NullReferenceException.
    ''' </summary>
    Protected WithEvents EntryDate As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents IPAdmissionDateSelDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' These generic elements expose InnerText, InnerHtml, Attributes and Style on the server. Code
    ''' can fill or hide them, but they post no value back.
    ''' </summary>
    Protected WithEvents NUN As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents PSL As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents PAT As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents NNL As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents PET As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents MEP As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents EMY As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents TGE As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' A page can hold only one ScriptManager, and it must come before the UpdatePanels in the
    ''' markup. Without it, updatepanel1, 2, 3 and 8 throw when the page renders.
    ''' </summary>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    ''' <summary>
    ''' HtmlInputText keeps its contents in Value rather than Text. An empty box gives back an empty
    ''' string, not Nothing.
    ''' </summary>
    Protected WithEvents txt_nextof_kin As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents div_nextof_kin As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txt_KinMobile As Global.System.Web.UI.HtmlControls.HtmlInputText
    ''' <summary>
    ''' HtmlTextArea also uses Value. Multi-line input comes back with its line breaks kept, so code
    ''' that writes it into HTML must handle them.
    ''' </summary>
    Protected WithEvents txtComplEntry As Global.System.Web.UI.HtmlControls.HtmlTextArea
    Protected WithEvents Div1 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtNurseNote As Global.System.Web.UI.HtmlControls.HtmlTextArea
    Protected WithEvents Div2 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtPastHistory As Global.System.Web.UI.HtmlControls.HtmlTextArea
    Protected WithEvents Div4 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtfamilyHistory As Global.System.Web.UI.HtmlControls.HtmlTextArea
    Protected WithEvents Div5 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' With no choice made, SelectedIndex is -1. Code must test for this before converting the
    ''' selected value.
    ''' </summary>
    Protected WithEvents btnlArrivalMode As Global.System.Web.UI.WebControls.RadioButtonList
    ''' <summary>
    ''' Although its name begins with div, this is a TextBox, so its contents are read and written
    ''' through Text.
    ''' </summary>
    Protected WithEvents div_otherMode As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents btnlAccommBy As Global.System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents divotheraccom As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents rdoWaitInform As Global.System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents txtWaitingTime As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' In an asynchronous postback, only the contents of the triggering UpdatePanel are
    ''' re-rendered. Server changes to controls outside that panel do not reach the browser until a
    ''' full postback.
    ''' </summary>
    Protected WithEvents updatepanel2 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents tab_1_contents As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' A checkbox that is not ticked posts nothing, so Checked is False after postback. Checked
    ''' alone cannot tell an unticked box from one that was never shown.
    ''' </summary>
    Protected WithEvents chkNoProblem As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkChangBehav As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkWithdwn As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkSchoolanx As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkAnxty As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkCommwell As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkIrritable As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkAngry As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkCombative As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkHyperactive As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkDepression As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkAggressive As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkCrying2 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkUnCoop As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkAgitated As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkNervousness As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkother As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    ''' <summary>
    ''' WebControls TextBox values are read through Text. Under Option Strict, numeric input needs
    ''' explicit parsing, and a blank box must be handled before conversion.
    ''' </summary>
    Protected WithEvents txtPhsycologyOther As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents txtLivingWith As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents txtRelationship As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents txtNoPLW As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents txtFathersJob As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' Like the other RadioButtonList fields, this list keeps its items in view state. Items added
    ''' in code survive postbacks only while view state is enabled.
    ''' </summary>
    Protected WithEvents btnlJob As Global.System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents ChkEducation As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkInsurance As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkSmoking As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkQuit As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents txtNoCigarette As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents txtQWhen As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents chkAlcoholic As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkStopped As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents txtAlcoholperday As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents txtAlcoholStop As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents updatepanel3 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents tab_2_contents As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' HtmlInputHidden stores state in Value, which client script can rewrite before submit. The
    ''' server sees whatever the browser last held, not what it rendered.
    ''' </summary>
    Protected WithEvents AccordionState As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidTabMenuID As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' Only one item in a RadioButtonList can be selected at a time. SelectedValue gives that
    ''' item's Value string.
    ''' </summary>
    Protected WithEvents rbtnlPresenceofPain As Global.System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents hidPainType As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' HtmlImage exposes Src, Alt and Attributes on the server, so its picture can be changed in
    ''' code.
    ''' </summary>
    Protected WithEvents imgpainlevels As Global.System.Web.UI.HtmlControls.HtmlImage
    ''' <summary>
    ''' chkpain0 through chkpain10 are eleven separate HtmlInputCheckBox controls. Nothing here
    ''' makes them mutually exclusive, so any number can come back Checked.
    ''' </summary>
    Protected WithEvents chkpain0 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkpain1 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkpain2 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkpain3 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkpain4 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkpain5 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkpain6 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkpain7 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkpain8 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkpain9 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkpain10 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents rbtnlRespirationTypes As Global.System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents txtRespirationOther As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents txtPEFR As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents chkAlert As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkResponseVoice As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkResponcePain As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkUnresponsive As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    ''' <summary>
    ''' With no items, SelectedIndex is -1 and SelectedValue is an empty string. Items added in code
    ''' must exist again before postback data is loaded, or view state must keep them.
    ''' </summary>
    Protected WithEvents ddlEyeopening As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlMotorResponse As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlVerbalResponse As Global.System.Web.UI.WebControls.DropDownList
    ''' <summary>
    ''' This is an ordinary TextBox, so any value it holds arrives as Text and must be parsed before
    ''' use.
    ''' </summary>
    Protected WithEvents txtGCS As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents chkVision As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkHearing As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkSpeaking As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkChangesAmbulation As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents chkEROther As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents txtOtherChanges As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents ddlBGMeter As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlInjDevice As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlNeedle As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlInfilterate As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents chkNormalBrSound As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents txtRight As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents txtLeft As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' The date in txtLMPDate arrives as raw text from an HtmlInputText. Code must parse it
    ''' explicitly, and the result depends on the format the user typed.
    ''' </summary>
    Protected WithEvents chkLMPDate As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents txtLMPDate As Global.System.Web.UI.HtmlControls.HtmlInputText
    ''' <summary>
    ''' Days come back as Text, so they must be parsed before any arithmetic under Option Strict.
    ''' </summary>
    Protected WithEvents txtPregDays As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents chkLMPOther As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents txtLMPOther As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents chkvisit As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents lblvisit As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents chkfile As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    ''' <summary>
    ''' Being an HtmlInputText, txtLocation posts its Value on every submit whether or not it
    ''' changed.
    ''' </summary>
    Protected WithEvents txtLocation As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents updatepanel1 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents tab_7_contents As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents ChkCATriage As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents txtCATriage As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents updatepanel8 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents tab_8_contents As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' A WebControls HiddenField works like HtmlInputHidden through Value, and it also raises
    ''' ValueChanged when the posted value differs from the saved one.
    ''' </summary>
    Protected WithEvents hdnSelectedTab As Global.System.Web.UI.WebControls.HiddenField
    ''' <summary>
    ''' HtmlButton renders a button element. It raises ServerClick only when a handler is wired;
    ''' otherwise it acts purely in the browser.
    ''' </summary>
    Protected WithEvents btnPrev As Global.System.Web.UI.HtmlControls.HtmlButton
    Protected WithEvents btnSkip As Global.System.Web.UI.HtmlControls.HtmlButton
    Protected WithEvents btnNew As Global.System.Web.UI.HtmlControls.HtmlButton
    ''' <summary>
    ''' A WebControls Button submits the form and raises Click on the server. When CausesValidation
    ''' is True, any page validators run first.
    ''' </summary>
    Protected WithEvents btnSave As Global.System.Web.UI.WebControls.Button
    ''' <summary>
    ''' hdnVsSlno through hdnBlockEdit render their Value into the page and return it on each
    ''' postback. This keeps identifiers and mode flags between requests without session storage,
    ''' but the server receives whatever the browser sends.
    ''' </summary>
    Protected WithEvents hdnVsSlno As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents hdnNaCode As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents hdnNaSlno As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents hdnPageMode As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents hdnDeptCode As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents hdnNewMode As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents hdnBlockEdit As Global.System.Web.UI.WebControls.HiddenField
    ''' <summary>
    ''' A page may contain only one server-side HtmlForm. Controls that post back must sit inside
    ''' it, or ASP.NET throws at render time.
    ''' </summary>
    Protected WithEvents GenNurseNotes As Global.System.Web.UI.HtmlControls.HtmlForm

End Class
