Option Explicit On

Imports System.Web
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Collections.Specialized
Imports System.Globalization

Namespace ASP
Partial Public Class caredesk_nursenotesgeneral_aspx
    Inherits Global.CareDesk_NurseNotesGeneral

    ''' <summary>
    ''' Fills the Category label of each assessment grid row while that row data-binds.
    ''' Page.GetDataItem reads the item on top of the page's data-binding stack, and Eval reads the
    ''' NC_DESC column from it. When binding runs with no current item, the null check leaves the
    ''' label text unchanged. Convert.ToString turns a null or DBNull column into an empty string,
    ''' so a row with no description shows a blank label instead of failing.
    ''' </summary>
    Public Sub __DataBinding__control82(ByVal sender As Object, ByVal e As EventArgs)
        Dim label As Label = CType(sender, Label)
        Dim container As IDataItemContainer = CType(label.BindingContainer, IDataItemContainer)
        If Me.Page.GetDataItem() IsNot Nothing Then
            label.Text = Convert.ToString(Me.Eval("NC_DESC"), CultureInfo.CurrentCulture)
        End If
    End Sub

    ''' <summary>
    ''' Builds the hidden field that goes with each Category row, so the category code reaches the
    ''' server on postback without being shown to the user.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control83() As HiddenField
        Dim hidden As New HiddenField()
        hidden.TemplateControl = Me
        hidden.ID = "hdnCatCode"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control83
        Return hidden
    End Function

    ''' <summary>
    ''' Works like the label handler but reads NC_CODE into the hidden field's Value. For example, a
    ''' row with NC_CODE 12 renders a hidden input whose value is "12". With no current data item
    ''' the value is left as it was.
    ''' </summary>
    Public Sub __DataBinding__control83(ByVal sender As Object, ByVal e As EventArgs)
        Dim hidden As HiddenField = CType(sender, HiddenField)
        Dim container As IDataItemContainer = CType(hidden.BindingContainer, IDataItemContainer)
        If Me.Page.GetDataItem() IsNot Nothing Then
            hidden.Value = Convert.ToString(Me.Eval("NC_CODE"), CultureInfo.CurrentCulture)
        End If
    End Sub

    ''' <summary>
    ''' Builds one Category cell in this order: whitespace, the lblCategory label, whitespace, then
    ''' hdnCatCode. Both controls get fixed IDs, which lets __ExtractValues__control81 and any
    ''' FindControl call locate them inside the row's naming container.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control81(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim lblCategory As Label = __BuildControl__control82()
        parser.AddParsedSubObject(lblCategory)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim hdnCatCode As HiddenField = __BuildControl__control83()
        parser.AddParsedSubObject(hdnCatCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
    End Sub

    ''' <summary>
    ''' Reads the current values back out of a Category cell for two-way binding. A key is added
    ''' only when its control is found. So a container missing one of the two controls yields a
    ''' dictionary with one key, and an unrelated container yields an empty one. For example, a row
    ''' showing "Pain" with hidden code "12" gives NC_DESC = "Pain" then NC_CODE = "12", in that
    ''' order.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Function __ExtractValues__control81(ByVal __container As Control) As IOrderedDictionary
        Dim lblCategory As Label = CType(__container.FindControl("lblCategory"), Label)
        Dim hdnCatCode As HiddenField = CType(__container.FindControl("hdnCatCode"), HiddenField)
        Dim values As New OrderedDictionary()
        If lblCategory IsNot Nothing Then
            values("NC_DESC") = lblCategory.Text
        End If
        If hdnCatCode IsNot Nothing Then
            values("NC_CODE") = hdnCatCode.Value
        End If
        Return values
    End Function

    ''' <summary>
    ''' Category column. The bindable builder pairs the build method with the extract method, so the
    ''' grid can create the cell and also collect its values back.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control80() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control81), New ExtractTemplateValuesMethod(AddressOf __ExtractValues__control81))
        field.HeaderText = "Category"
        Return field
    End Function

    ''' <summary>
    ''' The score list is created with no items and no binding handler, so any options it shows in a
    ''' row must be added after the row is built.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control86() As DropDownList
        Dim list As New DropDownList()
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "ddlScore"
        CType(list, IAttributeAccessor).SetAttribute("style", "width:90%;")
        Return list
    End Function

    ''' <summary>
    ''' Builds the Score cell around ddlScore. The cell adds no extracted values, so its selection
    ''' is read by locating ddlScore inside the row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control85(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        " & vbCrLf & "                                                        "))
        Dim ddlScore As DropDownList = __BuildControl__control86()
        parser.AddParsedSubObject(ddlScore)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
    End Sub

    ''' <summary>
    ''' Score column. Passing Nothing as the extract method means this column adds nothing to the
    ''' grid's extracted row values.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control84() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control85), Nothing)
        field.HeaderText = "Score"
        Return field
    End Function

    ''' <summary>
    ''' MaxLength 50 renders as the input's maxlength attribute, which limits what the browser
    ''' accepts. Nothing here shortens longer text that arrives by other means.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control89() As TextBox
        Dim box As New TextBox()
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtDescription"
        box.MaxLength = 50
        CType(box, IAttributeAccessor).SetAttribute("style", "width:90%;")
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control88(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim txtDescription As TextBox = __BuildControl__control89()
        parser.AddParsedSubObject(txtDescription)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
    End Sub

    ''' <summary>
    ''' Description column. Like Score it has no extract method, so txtDescription is read directly
    ''' from each row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control87() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control88), Nothing)
        field.HeaderText = "Description if any"
        Return field
    End Function

    ''' <summary>
    ''' Adds the assessment columns in display order: Category, Score, Description. Changing the
    ''' order here changes the on-page column order and the cell index of each field.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control79(ByVal __ctrl As DataControlFieldCollection)
        Dim categoryField As TemplateField = __BuildControl__control80()
        __ctrl.Add(categoryField)
        Dim scoreField As TemplateField = __BuildControl__control84()
        __ctrl.Add(scoreField)
        Dim descriptionField As TemplateField = __BuildControl__control87()
        __ctrl.Add(descriptionField)
    End Sub

    ''' <summary>
    ''' Builds the assessment grid and stores it in gvPeadiacAssess before configuring it, so the
    ''' page member refers to this same instance. AutoGenerateColumns is off, so only the three
    ''' template columns from __BuildControl__control79 appear, whatever columns the bound data has.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlgvPeadiacAssess() As GridView
        Dim grid As New GridView()
        gvPeadiacAssess = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "gvPeadiacAssess"
        grid.BorderStyle = BorderStyle.None
        grid.GridLines = GridLines.None
        grid.CssClass = "CommonTable"
        CType(grid, IAttributeAccessor).SetAttribute("Style", "margin-top: 7px; margin-bottom: 10px;")
        grid.AutoGenerateColumns = False
        grid.Width = New Unit(80.0R, UnitType.Percentage)
        __BuildControl__control79(grid.Columns)
        Return grid
    End Function

    ''' <summary>
    ''' Milestone label for each growth and development row. The inline left padding indents the
    ''' text inside its cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control93() As Label
        Dim label As New Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        CType(label, IAttributeAccessor).SetAttribute("Style", "padding-left: 5px;")
        label.ID = "lblMilestone"
        AddHandler label.DataBinding, AddressOf __DataBinding__control93
        Return label
    End Function

    ''' <summary>
    ''' Writes the Milestone column of the current data item into the label. With no current item
    ''' the text is left as is, and a null or DBNull value shows as an empty string.
    ''' </summary>
    Public Sub __DataBinding__control93(ByVal sender As Object, ByVal e As EventArgs)
        Dim label As Label = CType(sender, Label)
        Dim container As IDataItemContainer = CType(label.BindingContainer, IDataItemContainer)
        If Me.Page.GetDataItem() IsNot Nothing Then
            label.Text = Convert.ToString(Me.Eval("Milestone"), CultureInfo.CurrentCulture)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control92(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim lblMilestone As Label = __BuildControl__control93()
        parser.AddParsedSubObject(lblMilestone)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
    End Sub

    ''' <summary>
    ''' Returns the Milestone text under the key "Milestone", or an empty dictionary when
    ''' lblMilestone is not in the container.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Function __ExtractValues__control92(ByVal __container As Control) As IOrderedDictionary
        Dim lblMilestone As Label = CType(__container.FindControl("lblMilestone"), Label)
        Dim values As New OrderedDictionary()
        If lblMilestone IsNot Nothing Then
            values("Milestone") = lblMilestone.Text
        End If
        Return values
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control91() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control92), New ExtractTemplateValuesMethod(AddressOf __ExtractValues__control92))
        field.HeaderText = "MileStone"
        Return field
    End Function

    ''' <summary>
    ''' Status list that fills its whole cell. It is built with no items and no binding, so its
    ''' options come from whatever fills it after the row exists.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control96() As DropDownList
        Dim list As New DropDownList()
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "ddlStatus"
        list.Width = New Unit(100.0R, UnitType.Percentage)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control95(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim ddlStatus As DropDownList = __BuildControl__control96()
        parser.AddParsedSubObject(ddlStatus)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
    End Sub

    ''' <summary>
    ''' Status column with no extract method, so ddlStatus is read from the row itself.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control94() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control95), Nothing)
        field.HeaderText = "Status"
        Return field
    End Function

    ''' <summary>
    ''' Milestone comes before Status, and this order fixes their cell positions in each row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control90(ByVal __ctrl As DataControlFieldCollection)
        Dim milestoneField As TemplateField = __BuildControl__control91()
        __ctrl.Add(milestoneField)
        Dim statusField As TemplateField = __BuildControl__control94()
        __ctrl.Add(statusField)
    End Sub

    ''' <summary>
    ''' Same setup as the assessment grid, except that the 80% width and the margins are set through
    ''' the inline style attribute instead of the Width property.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlgvGrwthAndDev() As GridView
        Dim grid As New GridView()
        gvGrwthAndDev = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "gvGrwthAndDev"
        grid.BorderStyle = BorderStyle.None
        grid.GridLines = GridLines.None
        grid.CssClass = "CommonTable"
        grid.AutoGenerateColumns = False
        CType(grid, IAttributeAccessor).SetAttribute("Style", "margin-top: 7px; width: 80%; margin-bottom: 10px")
        __BuildControl__control90(grid.Columns)
        Return grid
    End Function

    ''' <summary>
    ''' Content of updatepanel6, in order: static markup from the page resource, the assessment
    ''' grid, markup that closes a div opened earlier and starts the Growth and Development section,
    ''' the growth grid, then closing markup. The two grids sit inside raw HTML split across these
    ''' literals, so moving a control changes which div it ends up in.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control78(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(89224, 445, True))
        Dim assessGrid As GridView = __BuildControlgvPeadiacAssess()
        parser.AddParsedSubObject(assessGrid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </div>" & vbCrLf & "                                    <h1 class=""SubText"">Growth and Development</h1>" & vbCrLf & "                                    <div style=""height: 40px; width: 100%"">" & vbCrLf & "                                        "))
        Dim growthGrid As GridView = __BuildControlgvGrwthAndDev()
        parser.AddParsedSubObject(growthGrid)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(89669, 380, True))
    End Sub

    ''' <summary>
    ''' Wraps both grids in one UpdatePanel so a partial postback can re-render them together. The
    ''' content template is not bindable, so values are read from the grids directly.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlupdatepanel6() As UpdatePanel
        Dim panel As New UpdatePanel()
        updatepanel6 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control78))
        panel.ID = "updatepanel6"
        Return panel
    End Function

    ''' <summary>
    ''' Tab container for the two grids. The inner TabPage div is fixed at 450px high with vertical
    ''' scrolling, so long grids scroll inside the tab instead of stretching the page.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltab_5_contents() As HtmlGenericControl
        Dim tab As New HtmlGenericControl("div")
        tab_5_contents = tab
        tab.ID = "tab_5_contents"
        CType(tab, IAttributeAccessor).SetAttribute("class", "tab_contents")
        CType(tab, IAttributeAccessor).SetAttribute("data-menuid", "CAPEA")
        Dim parser As IParserAccessor = tab
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""TabPage"" style=""height: 450px; overflow-y: auto;"">" & vbCrLf & "                        "))
        Dim panel As UpdatePanel = __BuildControlupdatepanel6()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                "))
        Return tab
    End Function

    ''' <summary>
    ''' Empty h1 with an ID. It has no child controls, so its text comes only from server code that
    ''' sets it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhTypeMedDetlLbl() As HtmlGenericControl
        Dim header As New HtmlGenericControl("h1")
        hTypeMedDetlLbl = header
        header.TemplateControl = Me
        CType(header, IAttributeAccessor).SetAttribute("class", "SubText")
        header.ID = "hTypeMedDetlLbl"
        Return header
    End Function

    ''' <summary>
    ''' Free-text area for medication details. The 2000-character maxlength is only an HTML
    ''' attribute, so the browser enforces it and nothing here checks it on the server.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMedDetails() As HtmlTextArea
        Dim area As New HtmlTextArea()
        txtMedDetails = area
        area.TemplateControl = Me
        CType(area, IAttributeAccessor).SetAttribute("class", "multy")
        area.Name = "txtMedDetails"
        CType(area, IAttributeAccessor).SetAttribute("style", "width: 100%; resize: none; font-size: 14px; padding: 4px; height: 50px;box-sizing:border-box")
        area.ID = "txtMedDetails"
        CType(area, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return area
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhPastMedDetLbl() As HtmlGenericControl
        Dim header As New HtmlGenericControl("h1")
        hPastMedDetLbl = header
        header.TemplateControl = Me
        CType(header, IAttributeAccessor).SetAttribute("class", "SubText")
        header.ID = "hPastMedDetLbl"
        CType(header, IAttributeAccessor).SetAttribute("style", "/*margin-left: 10px;*/")
        Dim parser As IParserAccessor = header
        parser.AddParsedSubObject(New LiteralControl("xxxxx"))
        Return header
    End Function

    ''' <summary>
    ''' Same setup as txtMedDetails, including the browser-side 2000-character limit, but for past
    ''' details.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPastMedDetails() As HtmlTextArea
        Dim area As New HtmlTextArea()
        txtPastMedDetails = area
        area.TemplateControl = Me
        CType(area, IAttributeAccessor).SetAttribute("class", "multy")
        area.Name = "txtPastMedDetails"
        CType(area, IAttributeAccessor).SetAttribute("style", "width: 100%; resize: none; /*margin-left: 10px;*/ font-size: 14px; padding: 4px; height: 50px;box-sizing:border-box")
        area.ID = "txtPastMedDetails"
        CType(area, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return area
    End Function

    ''' <summary>
    ''' The immunisation list items carry numeric string values rather than their text: "0" Yes, "1"
    ''' No, "2" Unknown, "3" None. Any stored or compared value is the number, not the word.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control99() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "Yes"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control100() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "No"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control101() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Text = "Unknown"
        Return item
    End Function

    ''' <summary>
    ''' None is preselected, so a fresh form posts "3" when the user picks nothing.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control102() As ListItem
        Dim item As New ListItem()
        item.Value = "3"
        item.Selected = True
        item.Text = "None"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control98(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control99()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control100()
        __ctrl.Add(noItem)
        Dim unknownItem As ListItem = __BuildControl__control101()
        __ctrl.Add(unknownItem)
        Dim noneItem As ListItem = __BuildControl__control102()
        __ctrl.Add(noneItem)
    End Sub

    ''' <summary>
    ''' Horizontal radio list holding the four items above. CellPadding 10 spaces the choices apart
    ''' in the rendered table.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlisImmunistionUptoDate() As RadioButtonList
        Dim list As New RadioButtonList()
        isImmunistionUptoDate = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "isImmunistionUptoDate"
        list.CellPadding = 10
        list.RepeatDirection = RepeatDirection.Horizontal
        __BuildControl__control98(list.Items)
        Return list
    End Function

    ''' <summary>
    ''' The tetanus list uses its own numbering: "0" Yes, "1" Unknown, "2" None. Value "2" means
    ''' Unknown in the immunisation list but None here, so values from the two lists cannot be
    ''' compared directly.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control104() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "Yes"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control105() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "Unknown"
        Return item
    End Function

    ''' <summary>
    ''' None is preselected, so an untouched tetanus choice posts "2".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control106() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Selected = True
        item.Text = "None"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control103(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control104()
        __ctrl.Add(yesItem)
        Dim unknownItem As ListItem = __BuildControl__control105()
        __ctrl.Add(unknownItem)
        Dim noneItem As ListItem = __BuildControl__control106()
        __ctrl.Add(noneItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrbtnltetanusdate() As RadioButtonList
        Dim list As New RadioButtonList()
        rbtnltetanusdate = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "rbtnltetanusdate"
        list.RepeatDirection = RepeatDirection.Horizontal
        __BuildControl__control103(list.Items)
        Return list
    End Function

    ''' <summary>
    ''' Date input that starts both disabled and readonly. Browsers do not post disabled fields, so
    ''' the server receives no date from it unless client script enables it first.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldpTetDate() As HtmlInputText
        Dim input As New HtmlInputText()
        dpTetDate = input
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "dpTetDate"
        CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        input.Disabled = True
        CType(input, IAttributeAccessor).SetAttribute("style", "width:90%;")
        Return input
    End Function

    ''' <summary>
    ''' Checkbox that posts "0" when checked. On the server the checked state is tracked separately
    ''' from this value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkViagraUse() As HtmlInputCheckBox
        Dim check As New HtmlInputCheckBox()
        chkViagraUse = check
        check.TemplateControl = Me
        check.ID = "chkViagraUse"
        CType(check, IAttributeAccessor).SetAttribute("type", "checkbox")
        check.Value = "0"
        CType(check, IAttributeAccessor).SetAttribute("style", "")
        Return check
    End Function

    ''' <summary>
    ''' Header of the procedures repeater: one block of static markup from the page resource, with
    ''' no controls or binding.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control108(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(90049, 965, True))
    End Sub

    ''' <summary>
    ''' Hidden slno field carried on each row of the procedures repeater.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control110() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnPainSlno"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control110
        Return hidden
    End Function

    ''' <summary>
    ''' Unlike the grid handlers, this one casts BindingContainer straight to RepeaterItem and
    ''' indexes its DataItem by name with no null check. It therefore has to run inside a repeater
    ''' item whose data item accepts a string index. DataItem("slno") is resolved at run time.
    ''' </summary>
    Public Sub __DataBinding__control110(ByVal sender As Object, ByVal e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        hidden.Value = Convert.ToString(container.DataItem("slno"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control111() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnProccode"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control111
        Return hidden
    End Function

    ''' <summary>
    ''' Puts the row's PD_CODE into hdnProccode and follows the same RepeaterItem precondition as
    ''' the slno handler.
    ''' </summary>
    Public Sub __DataBinding__control111(ByVal sender As Object, ByVal e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        hidden.Value = Convert.ToString(container.DataItem("PD_CODE"), CultureInfo.CurrentCulture)
    End Sub
End Class
End Namespace
