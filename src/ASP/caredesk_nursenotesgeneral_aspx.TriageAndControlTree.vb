' Builds the server control tree for the nurse-notes assessment page, producing both its markup
' and the controls behind it. __BuildControlTree writes the document shell, the head and the title
' area, then adds the form from __BuildControlGenNurseNotes, which calls per-control builders for
' the tab strip, eight tab content containers, a ScriptManager, the footer buttons and a set of
' hidden fields. Each builder creates one control, stores it in the page field of the same name so
' page code can reach it, sets its ID and attributes, and returns it to its parent. The parent
' appends it with AddParsedSubObject between literal markup chunks, so call order fixes render
' order. FrameworkInitialize runs the whole build on each page instance, after pointing the page
' at its string resource.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class caredesk_nursenotesgeneral_aspx
    Inherits Global.CareDesk_NurseNotesGeneral

    ''' <summary>
    ''' Creates the UpdatePanel for the triage tab. The content template is wrapped in a
    ''' CompiledTemplateBuilder, so __BuildControl__control161 runs when the panel instantiates its
    ''' template rather than here. The panel's Triggers collection is filled by passing it to
    ''' __BuildControl__control162 before the panel is returned to __BuildControltab_8_contents.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlupdatepanel8() As UpdatePanel
        Dim result As UpdatePanel
        Dim panel As UpdatePanel = New UpdatePanel()
        ' The control is stored in the page field before any property is set, so the field and the
        ' control tree refer to the same instance.
        updatepanel8 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control161))
        panel.ID = "updatepanel8"
        __BuildControl__control162(panel.Triggers)
        result = panel
        Return result
    End Function

    ''' <summary>
    ''' Builds the div that holds the eighth tab's content. Its class and data-menuid values are
    ''' written into the rendered tag as raw attributes through IAttributeAccessor, while ID is a
    ''' server property.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltab_8_contents() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim container As HtmlGenericControl = New HtmlGenericControl("div")
        tab_8_contents = container
        container.ID = "tab_8_contents"
        CType(container, IAttributeAccessor).SetAttribute("class", "tab_contents")
        CType(container, IAttributeAccessor).SetAttribute("data-menuid", "CATGE")
        ' With Visible set to False, neither this div nor the UpdatePanel inside it renders until
        ' server code sets Visible to True.
        container.Visible = False
        Dim panel As UpdatePanel
        Dim parser As IParserAccessor = container
        ' The literal opening and closing divCaTriage tags bracket the panel. These three
        ' AddParsedSubObject calls must stay in this order, or the panel would render outside its
        ' wrapper div.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div id=""divCaTriage"">" & vbCrLf & "                        "))
        panel = __BuildControlupdatepanel8()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                "))
        result = container
        Return result
    End Function

    ''' <summary>
    ''' This hidden field starts as the string "0" on every build. Because HiddenField takes part in
    ''' postback data loading, a posted value replaces this default later in the lifecycle, so the
    ''' default is seen only when nothing is posted.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnSelectedTab() As HiddenField
        Dim result As HiddenField
        Dim field As HiddenField = New HiddenField()
        hdnSelectedTab = field
        field.ID = "hdnSelectedTab"
        field.Value = "0"
        result = field
        Return result
    End Function

    ''' <summary>
    ''' Builds the Previous button as an HtmlButton whose caption, including the Alt+Z hint, is a
    ''' child literal. No server click handler is attached here.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPrev() As HtmlButton
        Dim result As HtmlButton
        Dim button As HtmlButton = New HtmlButton()
        btnPrev = button
        button.ID = "btnPrev"
        CType(button, IAttributeAccessor).SetAttribute("class", "NewButton eventPrevious")
        CType(button, IAttributeAccessor).SetAttribute("style", "font-weight: normal;height:30px;min-width:100px;")
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        Go to Previous [Alt+Z]"))
        result = button
        Return result
    End Function

    ''' <summary>
    ''' Built the same way as btnPrev, differing only in ID, class list and caption. No server click
    ''' handler is attached here either.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSkip() As HtmlButton
        Dim result As HtmlButton
        Dim button As HtmlButton = New HtmlButton()
        btnSkip = button
        button.ID = "btnSkip"
        CType(button, IAttributeAccessor).SetAttribute("class", "NewButton eventNext ")
        CType(button, IAttributeAccessor).SetAttribute("style", "font-weight: normal;height:30px;min-width:100px;")
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        Skip to Next [Alt+X]"))
        result = button
        Return result
    End Function

    ''' <summary>
    ''' Unlike the Prev and Skip buttons, this button wires ServerClick to btnNewClick, so a click
    ''' posts the form and runs that handler during postback event handling.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnNew() As HtmlButton
        Dim result As HtmlButton
        Dim button As HtmlButton = New HtmlButton()
        btnNew = button
        button.ID = "btnNew"
        CType(button, IAttributeAccessor).SetAttribute("class", "NewButton AddRights")
        CType(button, IAttributeAccessor).SetAttribute("style", "font-weight: normal;height:30px;min-width:100px;")
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("New [Alt+N]"))
        AddHandler button.ServerClick, AddressOf btnNewClick
        result = button
        Return result
    End Function

    ''' <summary>
    ''' Builds a WebControls Button rather than an HtmlButton. ApplyStyleSheetSkin is called first
    ''' so that any stylesheet-theme skin is applied before the explicit settings below, which then
    ''' override the skin values.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Button
        Dim result As Button
        Dim button As Button = New Button()
        btnSave = button
        button.ApplyStyleSheetSkin(Me)
        CType(button, IAttributeAccessor).SetAttribute("class", "NewButton eventSave SaveRights")
        button.Text = "Save[Alt+S]"
        CType(button, IAttributeAccessor).SetAttribute("value", "Save & Continue [Alt+S]")
        CType(button, IAttributeAccessor).SetAttribute("Style", "margin-right: 25px; margin-left: 3px;height:30px;min-width:100px;")
        button.ID = "btnSave"
        ' With UseSubmitBehavior set to False, the button renders as type button and posts back
        ' through the client postback script instead of acting as the form's native submit button.
        button.UseSubmitBehavior = False
        result = button
        Return result
    End Function

    ''' <summary>
    ''' Follows the same pattern as hdnSelectedTab. hdnVsSlno, hdnNaCode, hdnNaSlno, hdnPageMode,
    ''' hdnDeptCode and hdnNewMode each start at the string "0", so any reader that needs a number
    ''' must parse the text.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnVsSlno() As HiddenField
        Dim result As HiddenField
        Dim field As HiddenField = New HiddenField()
        hdnVsSlno = field
        field.ID = "hdnVsSlno"
        field.Value = "0"
        result = field
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnNaCode() As HiddenField
        Dim result As HiddenField
        Dim field As HiddenField = New HiddenField()
        hdnNaCode = field
        field.ID = "hdnNaCode"
        field.Value = "0"
        result = field
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnNaSlno() As HiddenField
        Dim result As HiddenField
        Dim field As HiddenField = New HiddenField()
        hdnNaSlno = field
        field.ID = "hdnNaSlno"
        field.Value = "0"
        result = field
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnPageMode() As HiddenField
        Dim result As HiddenField
        Dim field As HiddenField = New HiddenField()
        hdnPageMode = field
        field.ID = "hdnPageMode"
        field.Value = "0"
        result = field
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnDeptCode() As HiddenField
        Dim result As HiddenField
        Dim field As HiddenField = New HiddenField()
        hdnDeptCode = field
        field.ID = "hdnDeptCode"
        field.Value = "0"
        result = field
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnNewMode() As HiddenField
        Dim result As HiddenField
        Dim field As HiddenField = New HiddenField()
        hdnNewMode = field
        field.ID = "hdnNewMode"
        field.Value = "0"
        result = field
        Return result
    End Function

    ''' <summary>
    ''' This is the only footer hidden field that starts at "False" rather than "0". It is still a
    ''' string, so any check on it compares or parses text.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnBlockEdit() As HiddenField
        Dim result As HiddenField
        Dim field As HiddenField = New HiddenField()
        hdnBlockEdit = field
        field.ID = "hdnBlockEdit"
        field.Value = "False"
        result = field
        Return result
    End Function

    ''' <summary>
    ''' Assembles the single server form in this order: the admission-date selector, the tab strip
    ''' of eight items, the ScriptManager, eight tab content containers with two hidden state fields
    ''' among them, and a fixed footer bar with navigation and save buttons plus hidden fields.
    ''' Literal chunks carry the static HTML between server controls, including opening tags whose
    ''' closing tags arrive in later literals.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlGenNurseNotes() As HtmlForm
        Dim result As HtmlForm
        Dim form As HtmlForm = New HtmlForm()
        GenNurseNotes = form
        form.ID = "GenNurseNotes"
        Dim admissionDateSelDiv, tab1Contents, tab2Contents As HtmlGenericControl
        Dim accordionState, hidTabMenu As HtmlInputHidden
        Dim tab3Contents, tab4Contents, tab5Contents, tab6Contents, tab7Contents, tab8Contents, nunTab As HtmlGenericControl
        Dim selectedTab As HiddenField
        Dim prevButton, skipButton, newButton As HtmlButton
        Dim saveButton As Button
        Dim vsSlno, naCode, naSlno, pageMode, deptCode As HiddenField
        Dim pslTab As HtmlGenericControl
        Dim newMode, blockEdit As HiddenField
        Dim patTab, nnlTab, petTab, mepTab, emyTab, tgeTab As HtmlGenericControl
        Dim parser As IParserAccessor = form
        ' A resource-based literal copies a span of static markup from the page's string resource,
        ' given as a start offset and a length. It depends on SetStringResourcePointer having
        ' already run in FrameworkInitialize.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(102834, 452, True))
        admissionDateSelDiv = __BuildControlIPAdmissionDateSelDiv()
        parser.AddParsedSubObject(admissionDateSelDiv)
        ' Opens tabs_container and its tabs list. The eight tab items appended next are separated
        ' only by whitespace literals.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <div id=""PGBorder"" style=""margin-top: 35px;"">" & vbCrLf & "        </div>" & vbCrLf & "     " & vbCrLf & "        <div id=""tabs_container"">" & vbCrLf & "            <ul class=""tabs"" id=""tbs"">" & vbCrLf & "                "))
        nunTab = __BuildControlNUN()
        parser.AddParsedSubObject(nunTab)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        pslTab = __BuildControlPSL()
        parser.AddParsedSubObject(pslTab)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        patTab = __BuildControlPAT()
        parser.AddParsedSubObject(patTab)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        nnlTab = __BuildControlNNL()
        parser.AddParsedSubObject(nnlTab)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        petTab = __BuildControlPET()
        parser.AddParsedSubObject(petTab)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        mepTab = __BuildControlMEP()
        parser.AddParsedSubObject(mepTab)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        emyTab = __BuildControlEMY()
        parser.AddParsedSubObject(emyTab)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        tgeTab = __BuildControlTGE()
        parser.AddParsedSubObject(tgeTab)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(103286, 361, True))
        ' The ScriptManager is appended before every tab content container, so it comes ahead of
        ' the UpdatePanel inside tab 8 in tree order, which UpdatePanel requires.
        parser.AddParsedSubObject(__BuildControlScriptManager1())
        tab1Contents = __BuildControltab_1_contents()
        parser.AddParsedSubObject(tab1Contents)
        ' divShowMessage is plain markup hidden with display none, not a server control, so server
        ' code has no field for it.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <!-- Tab 2 Contents :: Psychosocial -->" & vbCrLf & "                <div id=""divShowMessage"" class=""divNormalMessage"" style=""display: none"">" & vbCrLf & "                </div>" & vbCrLf & "                "))
        tab2Contents = __BuildControltab_2_contents()
        parser.AddParsedSubObject(tab2Contents)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ' AccordionState and hidTabMenuID are HtmlInputHidden controls, unlike the HiddenField
        ' controls in the footer.
        accordionState = __BuildControlAccordionState()
        parser.AddParsedSubObject(accordionState)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        hidTabMenu = __BuildControlhidTabMenuID()
        parser.AddParsedSubObject(hidTabMenu)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <!-- Tab 3 Contents :: Pain Assessment -->" & vbCrLf & "                "))
        tab3Contents = __BuildControltab_3_contents()
        parser.AddParsedSubObject(tab3Contents)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <!-- Tab 4 Contents  :: Nutritional/ Functional -->" & vbCrLf & "                "))
        tab4Contents = __BuildControltab_4_contents()
        parser.AddParsedSubObject(tab4Contents)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <!-- Tab 5 Contents  :: Pediatric Assessment -->" & vbCrLf & "                "))
        tab5Contents = __BuildControltab_5_contents()
        parser.AddParsedSubObject(tab5Contents)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <!-- Tab 6 Contents :: Medication/ Procures-->" & vbCrLf & "                "))
        tab6Contents = __BuildControltab_6_contents()
        parser.AddParsedSubObject(tab6Contents)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <!-- Tab 7 Contents :: Emergency -->" & vbCrLf & "                "))
        tab7Contents = __BuildControltab_7_contents()
        parser.AddParsedSubObject(tab7Contents)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <!--Tab 8 Contents :: Triag -->" & vbCrLf & "                "))
        tab8Contents = __BuildControltab_8_contents()
        parser.AddParsedSubObject(tab8Contents)
        ' Closes the tab content area and opens div3, a bar fixed to the bottom of the viewport
        ' that holds the hidden fields and buttons appended next.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                " & vbCrLf & "            </div>" & vbCrLf & "            <div id=""div3"" class=""LGBorder LGShadow"" style=""position: fixed; bottom: -4px; left: 0px; background-color: #f1f1f1; width: 100%; padding: 10px; text-align: right;"">" & vbCrLf & vbCrLf & "                    "))
        ' Every hidden field from here on is a child of this HtmlForm, so its value travels with
        ' each postback of the form.
        selectedTab = __BuildControlhdnSelectedTab()
        parser.AddParsedSubObject(selectedTab)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        prevButton = __BuildControlbtnPrev()
        parser.AddParsedSubObject(prevButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        skipButton = __BuildControlbtnSkip()
        parser.AddParsedSubObject(skipButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        newButton = __BuildControlbtnNew()
        parser.AddParsedSubObject(newButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        saveButton = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        vsSlno = __BuildControlhdnVsSlno()
        parser.AddParsedSubObject(vsSlno)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        naCode = __BuildControlhdnNaCode()
        parser.AddParsedSubObject(naCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        naSlno = __BuildControlhdnNaSlno()
        parser.AddParsedSubObject(naSlno)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        pageMode = __BuildControlhdnPageMode()
        parser.AddParsedSubObject(pageMode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        deptCode = __BuildControlhdnDeptCode()
        parser.AddParsedSubObject(deptCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        newMode = __BuildControlhdnNewMode()
        parser.AddParsedSubObject(newMode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        blockEdit = __BuildControlhdnBlockEdit()
        parser.AddParsedSubObject(blockEdit)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(103647, 388, True))
        result = form
        Return result
    End Function

    ''' <summary>
    ''' Builds the page-level tree: the doctype and html opening literal, the head control, a title
    ''' div containing the EntryDate element, the form, and the closing tags. InitializeCulture runs
    ''' first so culture settings are in place before any control is created.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As caredesk_nursenotesgeneral_aspx)
        InitializeCulture()
        Dim head As HtmlHead
        Dim entryDate As HtmlGenericControl
        Dim form As HtmlForm
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        head = __BuildControl__control2()
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    <div class=""TitleDisplay"">" & vbCrLf & "        Assessments Entry "))
        entryDate = __BuildControlEntryDate()
        parser.AddParsedSubObject(entryDate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
        form = __BuildControlGenNurseNotes()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Order matters here. Base initialization runs first, then the string-resource pointer is set,
    ''' because the tree build reads literal markup from it; then the build itself runs, then file
    ''' dependencies are registered. Request.ValidateInput turns on request validation, so later
    ''' reads of form, query string and cookie values are checked for markup-like input.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Returns a fixed value for this page type; it does not vary per instance or per request.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Dim hashCode As Integer = 894751973
        Return hashCode
    End Function

    ''' <summary>
    ''' Only forwards to the base page's request processing, which runs the full page lifecycle,
    ''' including FrameworkInitialize.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

''' <summary>
''' Declared with Dim inside a Module, dtPainAssess is private to the module. As a module member it
''' is a single shared instance for the application domain, created when the module is first used.
''' </summary>
Friend Module NurseNotes
    Dim dtPainAssess As New DataTable
End Module

''' <summary>
''' Intensitylist is a value type, so assigning or passing one copies both fields. Dim fields in a
''' Structure are public, and a new instance holds 0 and Nothing until they are set.
''' </summary>
Public Structure Intensitylist
    Dim _intensityvalue As Integer
    Dim _intensityDesc As String
End Structure
