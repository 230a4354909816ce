' Sets up the general nurse notes page on each request from the EntryFrom, Type and VisitNo
' request values, queuing client script calls along the way. First-load setup runs only outside
' postbacks, while the triage, date picker and enable/disable scripts are queued on every request.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web
Imports System.Web.Services
Imports System.Web.Script.Serialization
Imports System.Web.UI.HtmlControls

Partial Public Class CareDesk_NurseNotesGeneral
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        PageParameterSettings()

        RunScript("CheckPainType();", True)

        If Request("EntryFrom") = "CA" Then
            btnSave.Text = "Save[Alt+S]"
        End If
        ' An EntryFrom of CA shows the visit checkbox, its label and the attended section; any
        ' other value, including none, hides them.
        If Request("EntryFrom") <> "CA" Then
            _genFun.RunScript(Me, "$('#tab8').hide();", True)
            chkvisit.Visible = False
            lblvisit.Visible = False
            divAttended.Visible = False
        Else
            _genFun.RunScript(Me, "$('#TGE').show();", True)
            chkvisit.Visible = True
            lblvisit.Visible = True
            divAttended.Visible = True
        End If
        If Request("Type") = "New" Then
            RunScript("HideControls();", True)
        End If

        ' Pain inputs start disabled only on first load.
        If Not IsPostBack Then
            _genFun.RunScript(Me, "$('#div_PainAssess :input').prop('disabled', true);$('#div_painscore :input').prop('disabled', true);", True)
            clearControls()
            SetMode()
            LoadTriage()
            LoadPainDiv()
            If Request("EntryFrom") = "CA" Then
                LoadSpecificMenu()
            End If
            ' VisitNo is copied only on first load, so postbacks use whatever the hidden field
            ' holds.
            hdnVsSlno.Value = Request("VisitNo")
        End If
        _genFun.RunScript(Me, "SetTriage();", False)
        _genFun.RunScript(Me, "DrawDatePicker();", False)
        RunScript("TriageMast();", True)
        _genFun.RunScript(Me, "CheckPageControlEnableDisable();", True)
    End Sub
End Class
