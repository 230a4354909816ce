Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class caredesk_nursenotesgeneral_aspx
    Inherits Global.CareDesk_NurseNotesGeneral

    ''' <summary>
    ''' Builds part of the ASP.NET control tree for a nursing-notes form: list items, radio button
    ''' lists, text boxes and HTML checkboxes. Each builder creates one control, stores it in the
    ''' matching page field, configures it and returns it, and its caller adds it as a child. The
    ''' tab_1_contents div holds updatepanel2, whose content template runs __BuildControl__control9.
    ''' That method places the arrival, accommodation and waiting controls between blocks of static
    ''' markup, in a fixed order. Order matters throughout: the order of AddParsedSubObject and
    ''' Items.Add calls is the render order, and the checkbox and text box builders number their tab
    ''' stops 1 to 23.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As ListItem
        Dim result As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "3"
        item.Text = "Parent"
        result = item
        Return result
    End Function

    ''' <summary>
    ''' Fifth and last option of btnlAccommBy, value "4"; __BuildControl__control18 adds it after
    ''' the "Parent" item whose value is "3".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As ListItem
        Dim result As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "4"
        item.Text = "Other"
        result = item
        Return result
    End Function

    ''' <summary>
    ''' Fills the accommodation list by calling the five item builders in a fixed sequence, so the
    ''' item index and the on-screen order both follow control19 through control23.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = __BuildControl__control19()
        __ctrl.Add(item1)
        Dim item2 As ListItem = __BuildControl__control20()
        __ctrl.Add(item2)
        Dim item3 As ListItem = __BuildControl__control21()
        __ctrl.Add(item3)
        Dim item4 As ListItem = __BuildControl__control22()
        __ctrl.Add(item4)
        Dim item5 As ListItem = __BuildControl__control23()
        __ctrl.Add(item5)
    End Sub

    ''' <summary>
    ''' Builds btnlAccommBy; the page field is assigned before any property is set, so it refers to
    ''' the same instance that control9 later adds to the tree.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnlAccommBy() As RadioButtonList
        Dim result As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        btnlAccommBy = ctrl
        ctrl.TemplateControl = Me
        ' The theme skin is applied before ID, attributes and items are set, so the explicit
        ' settings below take precedence over skin values.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnlAccommBy"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-left: 30px;")
        ' The items are added after the list is configured and before it is returned, so its
        ' caller receives a list that already holds all five options.
        __BuildControl__control18(ctrl.Items)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds divotheraccom, the free-text box that control9 places right after btnlAccommBy.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivotheraccom() As TextBox
        Dim result As TextBox
        Dim ctrl As TextBox = New TextBox()
        divotheraccom = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "divotheraccom"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "textdiv")
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-left: 30px;")
        ' The box starts disabled. Browsers do not post disabled inputs, so this box sends no
        ' value until something enables it.
        ctrl.Enabled = False
        ' MaxLength only renders a maxlength attribute, which limits typing in the browser; the
        ' server receives whatever is posted.
        ctrl.MaxLength = 30
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' First option of rdoWaitInform, value "0". Its Selected flag makes "No" the default answer
    ''' when the list first renders.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As ListItem
        Dim result As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "No"
        result = item
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As ListItem
        Dim result As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        ' Only the "Yes" item gets this padding. The attribute belongs to the list item itself,
        ' not to the whole list.
        CType(item, IAttributeAccessor).SetAttribute("Style", "padding-left: 4px;")
        item.Text = "Yes"
        result = item
        Return result
    End Function

    ''' <summary>
    ''' Adds "No" (value "0") before "Yes" (value "1"), so index 0 is the default "No".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control24(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = __BuildControl__control25()
        __ctrl.Add(item1)
        Dim item2 As ListItem = __BuildControl__control26()
        __ctrl.Add(item2)
    End Sub

    ''' <summary>
    ''' Builds rdoWaitInform. Control9 places it between two markup blocks and puts txtWaitingTime
    ''' after it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrdoWaitInform() As RadioButtonList
        Dim result As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        rdoWaitInform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rdoWaitInform"
        ' The horizontal layout puts No and Yes side by side. The float style lets the following
        ' markup sit beside the list.
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "float: left; padding-left: 3px;")
        __BuildControl__control24(ctrl.Items)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds txtWaitingTime. Unlike divotheraccom it is not disabled, so it posts its value from
    ''' the first render.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtWaitingTime() As TextBox
        Dim result As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtWaitingTime = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtWaitingTime"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-left: 10px; width: 20%;")
        ctrl.MaxLength = 30
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Body of the updatepanel2 content template. Static markup and child controls are appended
    ''' alternately, so their order here is exactly the render order inside the panel.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        Dim ctrlAccommBy As RadioButtonList
        Dim ctrlOtherAccom As TextBox
        Dim ctrlWaitInform As RadioButtonList
        Dim ctrlWaitingTime As TextBox
        Dim ctrlNextOfKin, ctrl10, ctrlDiv1, ctrlDiv2, ctrlDiv4, ctrlDiv5 As HtmlGenericControl
        Dim ctrlArrivalMode As RadioButtonList
        Dim ctrlOtherMode As TextBox
        ' AddParsedSubObject on the container adds each object as its next child. Moving a call
        ' therefore moves that piece of markup or control in the output.
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        ' Each resource literal is taken from the page's resource by offset and length, and the
        ' spans follow each other: 58336 + 299 = 58635, which is where the next span starts. A
        ' control inserted between two spans keeps that chain intact.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(58336, 299, True))
        ctrlNextOfKin = __BuildControldiv_nextof_kin()
        parser.AddParsedSubObject(ctrlNextOfKin)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(58635, 443, True))
        ctrl10 = __BuildControl__control10()
        parser.AddParsedSubObject(ctrl10)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(59078, 603, True))
        ctrlDiv1 = __BuildControlDiv1()
        parser.AddParsedSubObject(ctrlDiv1)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(59681, 423, True))
        ctrlDiv2 = __BuildControlDiv2()
        parser.AddParsedSubObject(ctrlDiv2)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(60104, 422, True))
        ctrlDiv4 = __BuildControlDiv4()
        parser.AddParsedSubObject(ctrlDiv4)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(60526, 424, True))
        ctrlDiv5 = __BuildControlDiv5()
        parser.AddParsedSubObject(ctrlDiv5)
        ' This span ends at 60950 + 777 = 61727. The plain whitespace literal and div_otherMode
        ' come next, then the chain resumes at 61727 in the line that follows them.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(60950, 777, True))
        ctrlArrivalMode = __BuildControlbtnlArrivalMode()
        parser.AddParsedSubObject(ctrlArrivalMode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        ctrlOtherMode = __BuildControldiv_otherMode()
        parser.AddParsedSubObject(ctrlOtherMode)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(61727, 308, True))
        ' The accommodation list and its text box follow the same pattern as the arrival-mode pair
        ' above: a radio list, a whitespace literal, then the text box.
        ctrlAccommBy = __BuildControlbtnlAccommBy()
        parser.AddParsedSubObject(ctrlAccommBy)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        ctrlOtherAccom = __BuildControldivotheraccom()
        parser.AddParsedSubObject(ctrlOtherAccom)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(62035, 567, True))
        ctrlWaitInform = __BuildControlrdoWaitInform()
        parser.AddParsedSubObject(ctrlWaitInform)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(62602, 299, True))
        ctrlWaitingTime = __BuildControltxtWaitingTime()
        parser.AddParsedSubObject(ctrlWaitingTime)
        ' The final span, 62901 + 327, closes the markup after txtWaitingTime. No control follows
        ' it in this template.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(62901, 327, True))
    End Sub

    ''' <summary>
    ''' Builds updatepanel2. Its children are not built here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlupdatepanel2() As UpdatePanel
        Dim result As UpdatePanel
        Dim ctrl As UpdatePanel = New UpdatePanel()
        updatepanel2 = ctrl
        ' The template wraps __BuildControl__control9 and runs only when the panel instantiates
        ' it. Until then the fields set inside that method, such as btnlAccommBy and
        ' txtWaitingTime, are not assigned by this code.
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9))
        ctrl.ID = "updatepanel2"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the first tab's content div. Its only control child is updatepanel2, wrapped in
    ''' whitespace literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltab_1_contents() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        tab_1_contents = ctrl
        ctrl.ID = "tab_1_contents"
        ' The div carries two CSS classes, plus a data-menuid attribute set to the literal given
        ' in the next line.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "tab_contents tab_contents_active")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-menuid", "CANUN")
        Dim ctrlUpdatePanel As UpdatePanel
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        ctrlUpdatePanel = __BuildControlupdatepanel2()
        parser.AddParsedSubObject(ctrlUpdatePanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds chkNoProblem, the first tab stop (tabindex 1).
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkNoProblem() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        chkNoProblem = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkNoProblem"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ' Every checkbox in this group posts the same value "0", so posted values cannot tell them
        ' apart. The checked state has to be read from each control by its ID.
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "1")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds chkChangBehav, the first of sixteen checkboxes, tabindex 2 through 17, that share the
    ''' chkGroup class.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkChangBehav() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        chkChangBehav = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkChangBehav"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        ' chkNoProblem does not have this class, so any selector on chkGroup covers the sixteen
        ' symptom boxes but not the no-problem box.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkGroup")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "2")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Same pattern as chkChangBehav: value "0", class chkGroup, and the next tab stop, 3.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkWithdwn() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        chkWithdwn = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkWithdwn"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkGroup")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Tab stop 4 in the chkGroup run.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkSchoolanx() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        chkSchoolanx = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkSchoolanx"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkGroup")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "4")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkAnxty() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        chkAnxty = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkAnxty"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkGroup")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "5")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Tab stop 6. Each builder in this run differs only in its field, its ID and a tabindex one
    ''' higher than the previous one.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkCommwell() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        chkCommwell = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkCommwell"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkGroup")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "6")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkIrritable() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        chkIrritable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkIrritable"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkGroup")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "7")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Tab stop 8.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkAngry() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        chkAngry = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkAngry"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkGroup")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "8")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkCombative() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        chkCombative = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkCombative"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkGroup")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "9")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Tab stop 10. The tabindex is set as a raw string attribute because HtmlInputCheckBox has no
    ''' TabIndex property of its own.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkHyperactive() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        chkHyperactive = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkHyperactive"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkGroup")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "10")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkDepression() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        chkDepression = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkDepression"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkGroup")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "11")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Tab stop 12.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkAggressive() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        chkAggressive = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkAggressive"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkGroup")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "12")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkCrying2() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        chkCrying2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkCrying2"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkGroup")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "13")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Tab stop 14.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkUnCoop() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        chkUnCoop = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkUnCoop"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkGroup")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "14")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkAgitated() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        chkAgitated = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkAgitated"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkGroup")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "15")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Tab stop 16.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkNervousness() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        chkNervousness = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkNervousness"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkGroup")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "16")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds chkother, the last chkGroup checkbox (tab stop 17). txtPhsycologyOther follows it at
    ''' 18.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkother() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        chkother = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkother"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkGroup")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "17")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds txtPhsycologyOther. It starts disabled, so it posts nothing until it is enabled.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPhsycologyOther() As TextBox
        Dim result As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtPhsycologyOther = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPhsycologyOther"
        ' The margin-left rule sits inside a CSS comment and is ignored. Only margin-top 5px and
        ' width 70% take effect.
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "/*margin-left: 25px;*/ margin-top: 5px;width:70%;")
        ctrl.Enabled = False
        ctrl.MaxLength = 30
        ' WebControl.TabIndex is a Short, hence the S suffix. It renders as a tabindex attribute
        ' and continues the numbering the checkboxes began with string attributes.
        ctrl.TabIndex = 18S
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds txtLivingWith, tab stop 19. It shares the bedshift_popup_txt2 class with the next
    ''' three text boxes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtLivingWith() As TextBox
        Dim result As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtLivingWith = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtLivingWith"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        ctrl.MaxLength = 30
        ctrl.TabIndex = 19S
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds txtRelationship, tab stop 20.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtRelationship() As TextBox
        Dim result As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtRelationship = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtRelationship"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        ctrl.MaxLength = 30
        ctrl.TabIndex = 20S
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds txtNoPLW, tab stop 21. It is the only text box here that filters keystrokes or has a
    ''' 5-character limit.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNoPLW() As TextBox
        Dim result As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtNoPLW = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtNoPLW"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        ' The handler returns numDotOnly's result, and a false return from a keypress handler
        ' cancels that key. Which keys get through therefore depends on that script function.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        ' The style value is only a CSS comment, so no width is applied and the skin or class
        ' governs the size.
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "/*width: 5%;*/")
        ctrl.MaxLength = 5
        ctrl.TabIndex = 21S
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds txtFathersJob. Unlike its neighbours it sets no TabIndex, so browsers reach it only
    ''' after every element that has a positive tabindex.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFathersJob() As TextBox
        Dim result As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtFathersJob = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtFathersJob"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        ctrl.MaxLength = 30
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' First job option, "Employed", with value "0".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As ListItem
        Dim result As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Text = "Employed"
        result = item
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As ListItem
        Dim result As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Text = "Unemployed"
        result = item
        Return result
    End Function

    ''' <summary>
    ''' Third job option, value "2". Its Selected flag makes "None" the default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As ListItem
        Dim result As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "2"
        item.Selected = True
        item.Text = "None"
        result = item
        Return result
    End Function

    ''' <summary>
    ''' Adds the job options in value order 0, 1, 2, so each item's index equals its value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = __BuildControl__control29()
        __ctrl.Add(item1)
        Dim item2 As ListItem = __BuildControl__control30()
        __ctrl.Add(item2)
        Dim item3 As ListItem = __BuildControl__control31()
        __ctrl.Add(item3)
    End Sub

    ''' <summary>
    ''' Builds btnlJob, tab stop 22, with its three options laid out horizontally.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnlJob() As RadioButtonList
        Dim result As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        btnlJob = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnlJob"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ' One TabIndex is set on the list as a whole. The tab order given here applies to the
        ' list, not to each option.
        ctrl.TabIndex = 22S
        __BuildControl__control28(ctrl.Items)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds ChkEducation, the final tab stop (23).
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlChkEducation() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        ChkEducation = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ChkEducation"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ' This checkbox uses a different class from chkGroup, so selectors on chkGroup do not
        ' include it, even though it also posts the value "0".
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt1")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "23")
        result = ctrl
        Return result
    End Function
End Class
End Namespace
