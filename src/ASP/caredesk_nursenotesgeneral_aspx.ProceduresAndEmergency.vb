Option Strict Off
Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class caredesk_nursenotesgeneral_aspx
    Inherits Global.CareDesk_NurseNotesGeneral

    ''' <summary>
    ''' Hidden field carrying the procedure description on each repeater row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control112() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnProcDesc"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control112
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies PDC_DESC into hdnProcDesc. Like the other row handlers, it needs a RepeaterItem
    ''' binding container with a non-null data item.
    ''' </summary>
    Public Sub __DataBinding__control112(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("PDC_DESC"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control113() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnItemCancel"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control113
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies ItemCancel into hdnItemCancel so the row's cancel value is posted back with the form.
    ''' </summary>
    Public Sub __DataBinding__control113(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ItemCancel"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Literal for the visible row text, built with 3 static strings and 2 data-bound slots. When
    ''' rendered they interleave as static 0, bound 0, static 1, bound 1, static 2. The output is
    ''' therefore: indent, slno, end of the first cell and start of the second, PDC_DESC, then end
    ''' of the second cell and start of the narrow third cell where the delete button follows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control114() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(3, 2)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                            ")
        ctrl.SetStaticString(1, vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td class=''>" & vbCrLf & "                                                            ")
        ctrl.SetStaticString(2, vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td class='' style=""width: 10px"">" & vbCrLf & "                                                            ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control114
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the two slots. IIf evaluates both branches before choosing, so DataItem("slno") is
    ''' read even when it is DBNull, and a DBNull slno yields "". For example, slno 4 with PDC_DESC
    ''' "Dressing" renders "4" and "Dressing" in adjacent cells.
    ''' </summary>
    Public Sub __DataBind__control114(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(IIf(IsDBNull(container.DataItem("slno")), "", container.DataItem("slno")), CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, Convert.ToString(container.DataItem("PDC_DESC"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Delete button on each row. Its CommandName "DeleteRow" makes a click bubble up to the
    ''' repeater's ItemCommand as a command event instead of staying a plain click.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control115() As ImageButton
        Dim ctrl As New ImageButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "DietListingimgDelete"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Clear")
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 0px; cursor: pointer;")
        ctrl.CssClass = "NewButton"
        ctrl.ImageUrl = "../Img/Clear.png"
        ctrl.ToolTip = "Delete Row"
        ctrl.CommandName = "DeleteRow"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control115
        Return ctrl
    End Function

    ''' <summary>
    ''' Sets CommandArgument to the row's slno so the ItemCommand handler can tell which row was
    ''' clicked. For example, the row with slno 4 posts back "DeleteRow" with argument "4".
    ''' </summary>
    Public Sub __DataBinding__control115(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As ImageButton = CType(sender, ImageButton)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.CommandArgument = Convert.ToString(container.DataItem("slno"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds one procedure row. The first cell holds four hidden inputs: slno, PD_CODE (in the one
    ''' named serialHidden), PDC_DESC and ItemCancel. The data-bound literal then supplies the
    ''' visible slno, the cell boundaries and the description, and the delete button lands in the
    ''' last cell. Because the cell tags live inside the literal's static strings, placing controls
    ''' between the literal and the button moves them into a different cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control109(ByVal __ctrl As Control)
        Dim slnoHidden, serialHidden, procDescHidden, itemCancelHidden As HtmlInputHidden
        Dim rowLiteral As DataBoundLiteralControl
        Dim deleteButton As ImageButton
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    <tr>" & vbCrLf & "                                                        <td class=''>" & vbCrLf & "                                                            "))
        slnoHidden = __BuildControl__control110()
        parser.AddParsedSubObject(slnoHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        serialHidden = __BuildControl__control111()
        parser.AddParsedSubObject(serialHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        procDescHidden = __BuildControl__control112()
        parser.AddParsedSubObject(procDescHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        itemCancelHidden = __BuildControl__control113()
        parser.AddParsedSubObject(itemCancelHidden)
        rowLiteral = __BuildControl__control114()
        parser.AddParsedSubObject(rowLiteral)
        deleteButton = __BuildControl__control115()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                    </tr>" & vbCrLf & "                                                "))
    End Sub

    ''' <summary>
    ''' The footer row holds the entry fields for a new procedure. A footer has no data item to
    ''' bind, so its hidden inputs start from fixed values; this slno starts empty.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control117() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFootItemSlno"
        ctrl.Value = ""
        Return ctrl
    End Function

    ''' <summary>
    ''' Starts as the literal "NIL".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control118() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFooterSerialNo"
        ctrl.Value = "NIL"
        Return ctrl
    End Function

    ''' <summary>
    ''' Starts as "I".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control119() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFooterItemCancel"
        ctrl.Value = "I"
        Return ctrl
    End Function

    ''' <summary>
    ''' Starts empty.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control120() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFooterDietOrder"
        ctrl.Value = ""
        Return ctrl
    End Function

    ''' <summary>
    ''' Procedure picker in the footer. SelectedIndexChanged is wired to
    ''' ddlProcedures_OnSelectedIndexChanged, but AutoPostBack is not set here, so the event is
    ''' raised on the next postback rather than as soon as the choice changes. TabIndex 8, followed
    ''' by the add button's 9, puts the two next to each other in keyboard order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control121() As DropDownList
        Dim ctrl As New DropDownList()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ddlProcedures"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width:98%;")
        ctrl.TabIndex = 8S
        AddHandler ctrl.SelectedIndexChanged, AddressOf ddlProcedures_OnSelectedIndexChanged
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden input with no initial value, placed beside the picker to hold the chosen procedure's
    ''' code; hidFooterProcedureDesc below does the same for its description.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control122() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFooterProcedure"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control123() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFooterProcedureDesc"
        Return ctrl
    End Function

    ''' <summary>
    ''' Add button. Its CommandName "AddRow" bubbles to the repeater's ItemCommand from the footer
    ''' item with no CommandArgument, so the handler has to read the footer's inputs to know what to
    ''' add.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control124() As ImageButton
        Dim ctrl As New ImageButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ImageUrl = "../Img/OK.png"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px")
        ctrl.CommandName = "AddRow"
        ctrl.CssClass = "NewButton"
        ctrl.ID = "DietListingImagebtnAdd"
        ctrl.ToolTip = "Add Item"
        ctrl.TabIndex = 9S
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the footer row: the four hidden defaults in the first cell, the picker and its two
    ''' hidden inputs in the second, and the add button in the narrow third. It then closes the row
    ''' and the table. Because the closing table tag is here, the table opened before the item rows
    ''' ends only after the footer renders.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control116(ByVal __ctrl As Control)
        Dim slnoHidden, serialHidden, itemCancelHidden, dietOrderHidden As HtmlInputHidden
        Dim proceduresList As DropDownList
        Dim procedureHidden, procedureDescHidden As HtmlInputHidden
        Dim addButton As ImageButton
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    <tr>" & vbCrLf & "                                                        <td>" & vbCrLf & "                                                            "))
        slnoHidden = __BuildControl__control117()
        parser.AddParsedSubObject(slnoHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        serialHidden = __BuildControl__control118()
        parser.AddParsedSubObject(serialHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        itemCancelHidden = __BuildControl__control119()
        parser.AddParsedSubObject(itemCancelHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        dietOrderHidden = __BuildControl__control120()
        parser.AddParsedSubObject(dietOrderHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td>" & vbCrLf & "                                                            "))
        proceduresList = __BuildControl__control121()
        parser.AddParsedSubObject(proceduresList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        procedureHidden = __BuildControl__control122()
        parser.AddParsedSubObject(procedureHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        procedureDescHidden = __BuildControl__control123()
        parser.AddParsedSubObject(procedureDescHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td class='' style=""width: 10px"">" & vbCrLf & "                                                            "))
        addButton = __BuildControl__control124()
        parser.AddParsedSubObject(addButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                    </tr>" & vbCrLf & "                                                    </table>" & vbCrLf & "                                                "))
    End Sub

    ''' <summary>
    ''' Procedures repeater, rendered as header, then one item per data row, then footer. There is
    ''' no alternating or separator template, so every data row uses the same item template.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrptrProcedures() As Repeater
        Dim ctrl As New Repeater()
        rptrProcedures = ctrl
        ctrl.TemplateControl = Me
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control108))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control109))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control116))
        ctrl.ID = "rptrProcedures"
        Return ctrl
    End Function

    ''' <summary>
    ''' Content of updatepanel7: the repeater alone, between whitespace.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control107(ByVal __ctrl As Control)
        Dim proceduresRepeater As Repeater
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        proceduresRepeater = __BuildControlrptrProcedures()
        parser.AddParsedSubObject(proceduresRepeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
    End Sub

    ''' <summary>
    ''' A separate UpdatePanel around the repeater, so add and delete postbacks can refresh the
    ''' procedure list without re-rendering the rest of the tab.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlupdatepanel7() As UpdatePanel
        Dim ctrl As New UpdatePanel()
        updatepanel7 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control107))
        ctrl.ID = "updatepanel7"
        Return ctrl
    End Function

    ''' <summary>
    ''' Content of updatepanel71, emitted in this order: resource markup, the medication-details
    ''' header and text area, resource markup, the past-details header and text area, the
    ''' immunisation and tetanus lists with the tetanus date, the checkbox, then updatepanel7
    ''' holding the procedures. Resource blocks sit between the controls, so reordering the calls
    ''' changes which surrounding markup each control renders inside.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control97(ByVal __ctrl As Control)
        Dim medDetailsLabel As HtmlGenericControl
        Dim medDetailsText As HtmlTextArea
        Dim pastMedDetailsLabel As HtmlGenericControl
        Dim pastMedDetailsText As HtmlTextArea
        Dim immunisationList, tetanusList As RadioButtonList
        Dim tetanusDate As HtmlInputText
        Dim viagraUseCheck As HtmlInputCheckBox
        Dim proceduresPanel As UpdatePanel
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(91014, 263, True))
        medDetailsLabel = __BuildControlhTypeMedDetlLbl()
        parser.AddParsedSubObject(medDetailsLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        medDetailsText = __BuildControltxtMedDetails()
        parser.AddParsedSubObject(medDetailsText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(91277, 328, True))
        pastMedDetailsLabel = __BuildControlhPastMedDetLbl()
        parser.AddParsedSubObject(pastMedDetailsLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        pastMedDetailsText = __BuildControltxtPastMedDetails()
        parser.AddParsedSubObject(pastMedDetailsText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(91605, 456, True))
        immunisationList = __BuildControlisImmunistionUptoDate()
        parser.AddParsedSubObject(immunisationList)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(92061, 485, True))
        tetanusList = __BuildControlrbtnltetanusdate()
        parser.AddParsedSubObject(tetanusList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        tetanusDate = __BuildControldpTetDate()
        parser.AddParsedSubObject(tetanusDate)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(92546, 482, True))
        viagraUseCheck = __BuildControlchkViagraUse()
        parser.AddParsedSubObject(viagraUseCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(93028, 471, True))
        proceduresPanel = __BuildControlupdatepanel7()
        parser.AddParsedSubObject(proceduresPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </div>" & vbCrLf & "                            "))
    End Sub

    ''' <summary>
    ''' Outer UpdatePanel for the whole tab. updatepanel7 is nested inside it, so refreshing this
    ''' panel also re-renders the procedures repeater.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlupdatepanel71() As UpdatePanel
        Dim ctrl As New UpdatePanel()
        updatepanel71 = ctrl
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control97))
        ctrl.ID = "updatepanel71"
        Return ctrl
    End Function

    ''' <summary>
    ''' Tab container for this section, stretched to the full width and height of its parent with
    ''' border-box sizing. Its data-menuid value differs from the other tab's.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltab_6_contents() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        tab_6_contents = ctrl
        ctrl.ID = "tab_6_contents"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100%;box-sizing:border-box;height:100%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "tab_contents")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-menuid", "CAMEP")
        Dim contentPanel As UpdatePanel
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""TabPage"">" & vbCrLf & "                        "))
        contentPanel = __BuildControlupdatepanel71()
        parser.AddParsedSubObject(contentPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Triage checkbox that posts "0" when checked. The hdnTriage field next to it has no initial
    ''' value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkTriage() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkTriage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkTriage"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnTriage() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnTriage = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnTriage"
        Return ctrl
    End Function

    ''' <summary>
    ''' Triage date input, disabled and readonly like the tetanus date, so the browser posts nothing
    ''' for it while it stays disabled. The placeholder only shows the expected format: day first,
    ''' with a 12-hour time.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTriageDate() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtTriageDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtTriageDate"
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "dd/mm/yyyy hh:mm:ss AM")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 150px")
        Return ctrl
    End Function

    ''' <summary>
    ''' The five triage options share the Name "OPtTriage", so the browser lets only one be checked
    ''' and posts only its one-letter value: I, O, W, D or E. On the server, each button sets
    ''' Checked by comparing the posted group value with its own Value. Two buttons given the same
    ''' Value would therefore both read as checked.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlOPtImedte() As HtmlInputRadioButton
        Dim ctrl As New HtmlInputRadioButton()
        OPtImedte = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
        ctrl.Name = "OPtTriage"
        ctrl.ID = "OPtImedte"
        ctrl.Value = "I"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlOPtObser() As HtmlInputRadioButton
        Dim ctrl As New HtmlInputRadioButton()
        OPtObser = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
        ctrl.Name = "OPtTriage"
        ctrl.ID = "OPtObser"
        ctrl.Value = "O"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlOPtWait() As HtmlInputRadioButton
        Dim ctrl As New HtmlInputRadioButton()
        OPtWait = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
        ctrl.Name = "OPtTriage"
        ctrl.ID = "OPtWait"
        ctrl.Value = "W"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlOPtDismis() As HtmlInputRadioButton
        Dim ctrl As New HtmlInputRadioButton()
        OPtDismis = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
        ctrl.Name = "OPtTriage"
        ctrl.ID = "OPtDismis"
        ctrl.Value = "D"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlOPtExptnt() As HtmlInputRadioButton
        Dim ctrl As New HtmlInputRadioButton()
        OPtExptnt = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
        ctrl.Name = "OPtTriage"
        ctrl.ID = "OPtExptnt"
        ctrl.Value = "E"
        Return ctrl
    End Function

    ''' <summary>
    ''' Triage option group. Each radio button is followed by a fixed block of static markup from
    ''' the page resource, and the buttons themselves carry no text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivtriage() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divtriage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divtriage"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "float: left; margin-top: 2%;width:99%; height: 4%;")
        Dim immediateOption, observeOption, waitOption, dismissOption, expectantOption As HtmlInputRadioButton
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        immediateOption = __BuildControlOPtImedte()
        parser.AddParsedSubObject(immediateOption)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(93499, 567, True))
        observeOption = __BuildControlOPtObser()
        parser.AddParsedSubObject(observeOption)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(94066, 546, True))
        waitOption = __BuildControlOPtWait()
        parser.AddParsedSubObject(waitOption)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(94612, 544, True))
        dismissOption = __BuildControlOPtDismis()
        parser.AddParsedSubObject(dismissOption)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(95156, 549, True))
        expectantOption = __BuildControlOPtExptnt()
        parser.AddParsedSubObject(expectantOption)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(95705, 540, True))
        Return ctrl
    End Function

    ''' <summary>
    ''' Triage master div that holds only whitespace, so any content it shows must be added to its
    ''' controls at run time.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivtriagemaster() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divtriagemaster = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divtriagemaster"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 3px;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Label element whose for attribute names the id "ChkAttendeddate". Clicking it acts on an
    ''' element only if one renders with exactly that id.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblattendeddate() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        lblattendeddate = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("for", "ChkAttendeddate")
        ctrl.ID = "lblattendeddate"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Attended Date &nbsp"))
        Return ctrl
    End Function
End Class
End Namespace
