Namespace ASP
Partial Public Class caredesk_nursenotesgeneral_aspx
    Inherits Global.CareDesk_NurseNotesGeneral

    ''' <summary>
    ''' Builds the checkbox that sits between the attended-date label and the attended-date text box
    ''' inside divAttended. The debugger attribute on this builder, and on every other builder here,
    ''' makes the debugger step over the method instead of stopping in it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlChkAttendeddate() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox()
        ' The page field is pointed at the new instance before any property is set, so code that
        ' reads ChkAttendeddate gets this same object once the tree is built.
        Me.ChkAttendeddate = ctrl
        ctrl.ID = "ChkAttendeddate"
        ctrl.Name = "ChkAttendeddate"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        ' The value attribute is what the browser posts when the box is ticked, and an unticked
        ' box posts nothing. So "0" here does not mean unchecked, and the ticked state has to be
        ' read from Checked rather than from Value.
        ctrl.Value = "0"
        __BuildControlChkAttendeddate = ctrl
    End Function

    ''' <summary>
    ''' Builds the attended-date input, which renders as a text box the user cannot type into.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtAttendeddate() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New System.Web.UI.HtmlControls.HtmlInputText()
        Me.txtAttendeddate = ctrl
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtAttendeddate"
        ' Disabled renders the HTML disabled attribute, and browsers leave disabled fields out of
        ' a form post. Whatever this box shows on the client is therefore not sent back on
        ' postback while it stays disabled.
        ctrl.Disabled = True
        ' The placeholder only shows the expected date layout as hint text; nothing in this method
        ' checks or parses the value against it.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "dd/mm/yyyy hh:mm:ss AM")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 150px")
        ' readonly is set in addition to disabled. If client script ever removes disabled,
        ' readonly still blocks typing while letting the value post back.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __BuildControltxtAttendeddate = ctrl
    End Function

    ''' <summary>
    ''' Builds the caption label shown before the attended-doctor text box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblattendeddoctor() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl

        ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("label")
        Me.lblattendeddoctor = ctrl
        ctrl.ID = "lblattendeddoctor"
        Dim __parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)

        ' The caption is a literal child of the label element, so it renders as text between the
        ' opening and closing label tags, including the leading line break and indentation.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                                Attended Doctor &nbsp"))

        __BuildControllblattendeddoctor = ctrl
    End Function

    ''' <summary>
    ''' Builds the attended-doctor text box that follows the caption label.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtAttendeddoctor() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New System.Web.UI.HtmlControls.HtmlInputText()
        Me.txtAttendeddoctor = ctrl
        ctrl.ID = "txtAttendeddoctor"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ' autocomplete off stops the browser from offering previously typed entries in this box.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:50%;margin-left: 2%;  margin-top: 4px;")
        ' Being disabled, this box is not posted with the form, unlike hidattendeddoctor built
        ' next, which has no disabled flag and so is posted.
        ctrl.Disabled = True
        __BuildControltxtAttendeddoctor = ctrl
    End Function

    ''' <summary>
    ''' Builds a hidden input placed right after the attended-doctor text box. As a hidden field,
    ''' its value travels with each post even though the disabled visible box beside it does not.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidattendeddoctor() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hidattendeddoctor = ctrl
        ctrl.ID = "hidattendeddoctor"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __BuildControlhidattendeddoctor = ctrl
    End Function

    ''' <summary>
    ''' Assembles the attended section. It creates the div, then calls the date-label, checkbox,
    ''' date-box, doctor-label, doctor-box and hidden-field builders in turn, adding each result as
    ''' a child with literal whitespace and line breaks in between. Each builder also sets its page
    ''' field, so after this returns those fields point at children of divAttended.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivAttended() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl

        ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divAttended = ctrl
        ' TemplateControl ties the div to this page as the template that contains it.
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 98%; margin-top: 5px; margin-left: 0%;")
        ctrl.ID = "divAttended"
        Dim __parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)

        ' Literal controls keep the whitespace and markup between the child controls, so the
        ' rendered HTML has the same spacing and line breaks as the page layout.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                            "))

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl

        ' The order of children added here is the render order: date label, checkbox, date box,
        ' break, doctor label, doctor box, hidden field, then two breaks. Reordering these calls
        ' moves the elements on screen.
        __ctrl = Me.__BuildControllblattendeddate()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&nbsp" & ChrW(13) & ChrW(10) & "                                    "))

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl1 = Me.__BuildControlChkAttendeddate()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&nbsp" & ChrW(13) & ChrW(10) & "                                    "))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl2 = Me.__BuildControltxtAttendeddate()
        __parser.AddParsedSubObject(__ctrl2)

        ' This literal carries a br, which puts the doctor label and box on a line below the date
        ' row.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                            <br />" & ChrW(13) & ChrW(10) & "                                            "))

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlGenericControl

        __ctrl3 = Me.__BuildControllblattendeddoctor()
        __parser.AddParsedSubObject(__ctrl3)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                            "))

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl4 = Me.__BuildControltxtAttendeddoctor()
        __parser.AddParsedSubObject(__ctrl4)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                            "))

        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl5 = Me.__BuildControlhidattendeddoctor()
        __parser.AddParsedSubObject(__ctrl5)

        ' Two br tags close the section, leaving an empty line before whatever follows the div.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                            <br />" & ChrW(13) & ChrW(10) & "                                            <br />" & ChrW(13) & ChrW(10) & "                                        "))

        __BuildControldivAttended = ctrl
    End Function

    ''' <summary>
    ''' Each of the next six builders returns one ListItem for the triage list. Value holds a string
    ''' digit and Text the caption shown, and the values run from "0" for Resistant up to "5" for
    ''' None in the order they are added.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control127() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Value = "0"
        ctrl.Text = "Resistant"
        __BuildControl__control127 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control128() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Value = "1"
        ctrl.Text = "Emergent"
        __BuildControl__control128 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control129() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Value = "2"
        ctrl.Text = "Urgent"
        __BuildControl__control129 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control130() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Value = "3"
        ctrl.Text = "Less-Urgent"
        __BuildControl__control130 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control131() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Value = "4"
        ctrl.Text = "Non-Urgent"
        __BuildControl__control131 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control132() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ' None of the six triage items sets Selected, so the list starts with no selection and
        ' SelectedIndex reads -1 until code sets one.
        ctrl.Value = "5"
        ctrl.Text = "None"
        __BuildControl__control132 = ctrl
    End Function

    ''' <summary>
    ''' Fills the triage collection in a fixed order. Items keep the order of Add, so index 0 is
    ''' Resistant and index 5 is None, matching their values one for one.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control126(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)

        Dim listItem As System.Web.UI.WebControls.ListItem

        listItem = Me.__BuildControl__control127()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control128()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control129()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control130()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control131()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control132()
        __ctrl.Add(listItem)

    End Sub

    ''' <summary>
    ''' Builds the triage radio list and fills it with its six items through
    ''' __BuildControl__control126.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrbtnlTriagecatg() As System.Web.UI.WebControls.RadioButtonList
        Dim ctrl As System.Web.UI.WebControls.RadioButtonList

        ctrl = New System.Web.UI.WebControls.RadioButtonList()
        Me.rbtnlTriagecatg = ctrl
        ctrl.TemplateControl = Me
        ' The stylesheet skin is applied before the other properties are set, so any value
        ' assigned below overrides the matching skin value instead of being overwritten by it.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rbtnlTriagecatg"
        ' Horizontal layout renders the six options side by side in one row.
        ctrl.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
        ctrl.CellPadding = 0
        ' The style is added through the attribute accessor, so it is written out as a plain
        ' attribute on the list's outer element.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "border: 1px solid rgb(185, 185, 185); padding: 1px; white-space: nowrap; margin-right: " & _
                "2px; vertical-align: middle;")
        ' With Visible set to False, the list renders no markup at all, so the client can neither
        ' see nor post it. Server code can still read and set its items, and can show it by
        ' setting Visible to True.
        ctrl.Visible = False

        __BuildControl__control126(ctrl.Items)

        __BuildControlrbtnlTriagecatg = ctrl
    End Function

    ''' <summary>
    ''' The next six builders make the respiration options, valued "0" for Normal through "5" for
    ''' None.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control134() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Value = "0"
        ctrl.Text = "Normal"
        __BuildControl__control134 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control135() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Value = "1"
        ctrl.Text = "Laboured"
        __BuildControl__control135 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control136() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Value = "2"
        ctrl.Text = "Other"
        __BuildControl__control136 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control137() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Value = "3"
        ctrl.Text = "Stridor"
        __BuildControl__control137 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control138() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Value = "4"
        ctrl.Text = "Dyspnoea"
        __BuildControl__control138 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control139() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Value = "5"
        ' None is the only respiration item marked Selected, so a fresh list reports "5" as its
        ' selected value until another option is picked.
        ctrl.Selected = True
        ctrl.Text = "None"
        __BuildControl__control139 = ctrl
    End Function

    ''' <summary>
    ''' Adds the six respiration items in value order, so item index and numeric value match, from 0
    ''' for Normal to 5 for None.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control133(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)

        Dim listItem As System.Web.UI.WebControls.ListItem

        listItem = Me.__BuildControl__control134()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control135()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control136()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control137()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control138()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control139()
        __ctrl.Add(listItem)

    End Sub

    ''' <summary>
    ''' Builds the respiration radio list, applying the skin first and then the settings below.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrbtnlRespirationTypes() As System.Web.UI.WebControls.RadioButtonList
        Dim ctrl As System.Web.UI.WebControls.RadioButtonList

        ctrl = New System.Web.UI.WebControls.RadioButtonList()
        Me.rbtnlRespirationTypes = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rbtnlRespirationTypes"
        ' Two repeat columns with the default vertical direction lay the six items out in three
        ' rows, filling down first. The first column holds Normal, Laboured and Other, and the
        ' second holds Stridor, Dyspnoea and None.
        ctrl.RepeatColumns = 2

        __BuildControl__control133(ctrl.Items)

        __BuildControlrbtnlRespirationTypes = ctrl
    End Function

    ''' <summary>
    ''' Builds the free-text box that sits next to the respiration options.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtRespirationOther() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox

        ctrl = New System.Web.UI.WebControls.TextBox()
        Me.txtRespirationOther = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtRespirationOther"
        ' The box starts disabled, and a disabled TextBox renders the disabled attribute, so its
        ' text is not posted until something enables it.
        ctrl.Enabled = False
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "margin-left: 5px;width: 33%;")
        ' MaxLength renders the maxlength attribute, which caps typed input at 30 characters in
        ' the browser; it is not checked on the server.
        ctrl.MaxLength = 30
        __BuildControltxtRespirationOther = ctrl
    End Function

    ''' <summary>
    ''' Builds the PEFR text box, capped at 10 typed characters in the browser through maxlength and
    ''' sized to a quarter of its container's width.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPEFR() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox

        ctrl = New System.Web.UI.WebControls.TextBox()
        Me.txtPEFR = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPEFR"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 25%;")
        ctrl.MaxLength = 10
        __BuildControltxtPEFR = ctrl
    End Function

    ''' <summary>
    ''' Builds the first of four checkboxes (chkAlert, chkResponseVoice, chkResponcePain,
    ''' chkUnresponsive) that share the same style and value. Because they are separate checkboxes,
    ''' the browser lets any number of them be ticked together.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkAlert() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox()
        Me.chkAlert = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkAlert"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        ' As with the other checkboxes, "0" is only the value posted when the box is ticked.
        ctrl.Value = "0"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "vertical-align: text-bottom; margin-top: 3%;")
        __BuildControlchkAlert = ctrl
    End Function

    ''' <summary>
    ''' Same layout and value as chkAlert, for chkResponseVoice.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkResponseVoice() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox()
        Me.chkResponseVoice = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkResponseVoice"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "vertical-align: text-bottom; margin-top: 3%;")
        __BuildControlchkResponseVoice = ctrl
    End Function

    ''' <summary>
    ''' Third of the four checkboxes, configured the same way as chkAlert.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkResponcePain() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox()
        Me.chkResponcePain = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkResponcePain"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "vertical-align: text-bottom; margin-top: 3%;")
        __BuildControlchkResponcePain = ctrl
    End Function

    ''' <summary>
    ''' Last of the four checkboxes, identical to the others apart from its ID.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkUnresponsive() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox()
        Me.chkUnresponsive = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkUnresponsive"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "vertical-align: text-bottom; margin-top: 3%;")
        __BuildControlchkUnresponsive = ctrl
    End Function

    ''' <summary>
    ''' The next five builders make the eye-opening options. The first has a blank caption, is
    ''' valued "0" and is marked Selected, so the drop-down shows empty until a choice is made. The
    ''' rest count down from "4" for Spontaneous to "1" for None.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control141() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = ""
        ctrl.Value = "0"
        ctrl.Selected = True
        __BuildControl__control141 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control142() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = "Spontaneous"
        ctrl.Value = "4"
        __BuildControl__control142 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control143() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = "To Call"
        ctrl.Value = "3"
        __BuildControl__control143 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control144() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = "To Pain"
        ctrl.Value = "2"
        __BuildControl__control144 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control145() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = "None"
        ctrl.Value = "1"
        __BuildControl__control145 = ctrl
    End Function

    ''' <summary>
    ''' Adds the eye-opening items with the blank first, so index 0 is the blank item and indexes 1
    ''' to 4 hold values 4, 3, 2 and 1. Index and value run in opposite directions here, so code
    ''' must read Value rather than SelectedIndex to get the number.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control140(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)

        Dim listItem As System.Web.UI.WebControls.ListItem

        listItem = Me.__BuildControl__control141()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control142()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control143()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control144()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control145()
        __ctrl.Add(listItem)

    End Sub

    ''' <summary>
    ''' Builds the eye-opening drop-down and fills it through __BuildControl__control140.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlddlEyeopening() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As System.Web.UI.WebControls.DropDownList

        ctrl = New System.Web.UI.WebControls.DropDownList()
        Me.ddlEyeopening = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ddlEyeopening"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 60%; margin-top: 1%; margin-left: 24px;")
        ' Each change of selection runs the client function GCSCalc. The same handler is attached
        ' to the motor and verbal drop-downs, so a change in any of the three triggers it.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onchange", "GCSCalc();")

        __BuildControl__control140(ctrl.Items)

        __BuildControlddlEyeopening = ctrl
    End Function

    ''' <summary>
    ''' Motor-response options start here: a blank "0" item selected by default, then values from
    ''' "6" for Obeying down to "1" for None.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control147() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = ""
        ctrl.Value = "0"
        ctrl.Selected = True
        __BuildControl__control147 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control148() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = "Obeying"
        ctrl.Value = "6"
        __BuildControl__control148 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control149() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = "Localising pain"
        ctrl.Value = "5"
        __BuildControl__control149 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control150() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = "WithDrawal To Pain"
        ctrl.Value = "4"
        __BuildControl__control150 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control151() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = "De certicate"
        ctrl.Value = "3"
        __BuildControl__control151 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control152() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = "De ceretrate"
        ctrl.Value = "2"
        __BuildControl__control152 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control153() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = "None"
        ctrl.Value = "1"
        __BuildControl__control153 = ctrl
    End Function

    ''' <summary>
    ''' Seven items are added, blank first. Index 1 holds value 6 and index 6 holds value 1, so for
    ''' this list the value equals 7 minus the index for every item after the blank.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control146(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)

        Dim listItem As System.Web.UI.WebControls.ListItem

        listItem = Me.__BuildControl__control147()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control148()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control149()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control150()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control151()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control152()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control153()
        __ctrl.Add(listItem)

    End Sub

    ''' <summary>
    ''' Builds the motor-response drop-down, with the same onchange hook as the eye-opening list.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlddlMotorResponse() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As System.Web.UI.WebControls.DropDownList

        ctrl = New System.Web.UI.WebControls.DropDownList()
        Me.ddlMotorResponse = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ddlMotorResponse"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 60%; margin-top: 1%; margin-left: 5px;")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onchange", "GCSCalc();")

        __BuildControl__control146(ctrl.Items)

        __BuildControlddlMotorResponse = ctrl
    End Function

    ''' <summary>
    ''' Verbal-response options start here: a blank "0" item selected by default, then values from
    ''' "5" for Oriented down to "1" for None.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control155() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = ""
        ctrl.Value = "0"
        ctrl.Selected = True
        __BuildControl__control155 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control156() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = "Oriented"
        ctrl.Value = "5"
        __BuildControl__control156 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control157() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = "Confused"
        ctrl.Value = "4"
        __BuildControl__control157 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control158() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = "InAppropriate Words"
        ctrl.Value = "3"
        __BuildControl__control158 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control159() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = "Incomprehensible Sounds"
        ctrl.Value = "2"
        __BuildControl__control159 = ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control160() As System.Web.UI.WebControls.ListItem
        Dim ctrl As System.Web.UI.WebControls.ListItem

        ctrl = New System.Web.UI.WebControls.ListItem()
        ctrl.Text = "None"
        ctrl.Value = "1"
        __BuildControl__control160 = ctrl
    End Function

    ''' <summary>
    ''' Adds six verbal items. Index 1 holds 5 and index 5 holds 1, so the value equals 6 minus the
    ''' index after the blank. Across the three drop-downs the highest values are 4, 6 and 5, and a
    ''' blank selection in each gives 0.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control154(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)

        Dim listItem As System.Web.UI.WebControls.ListItem

        listItem = Me.__BuildControl__control155()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control156()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control157()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control158()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control159()
        __ctrl.Add(listItem)

        listItem = Me.__BuildControl__control160()
        __ctrl.Add(listItem)

    End Sub

    ''' <summary>
    ''' Builds the verbal-response drop-down, the third list wired to GCSCalc on change.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlddlVerbalResponse() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As System.Web.UI.WebControls.DropDownList

        ctrl = New System.Web.UI.WebControls.DropDownList()
        Me.ddlVerbalResponse = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ddlVerbalResponse"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 60%; margin-top: 1%;")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onchange", "GCSCalc();")

        __BuildControl__control154(ctrl.Items)

        __BuildControlddlVerbalResponse = ctrl
    End Function

    ''' <summary>
    ''' Builds the GCS text box that accompanies the three drop-downs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtGCS() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox

        ctrl = New System.Web.UI.WebControls.TextBox()
        Me.txtGCS = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtGCS"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 10%; margin-top: 1%;")
        ' MaxLength 10 caps typed length in the browser only.
        ctrl.MaxLength = 10
        ' The keypress handler returns the result of numDotOnly. When an onkeypress handler
        ' returns false, the browser drops that key, so typing is limited to what that function
        ' accepts. Pasted text and values set by script do not pass through keypress.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        __BuildControltxtGCS = ctrl
    End Function

    ''' <summary>
    ''' Builds the vision checkbox. It shares the posted value "0" and the checkbox styling of the
    ''' four checkboxes above, but uses a 5% top margin instead of 3%.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkVision() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox()
        Me.chkVision = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkVision"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "vertical-align: text-bottom; margin-top: 5%;")
        __BuildControlchkVision = ctrl
    End Function
End Class
End Namespace
