Namespace ASP
Partial Public Class caredesk_nursenotesgeneral_aspx
    Inherits Global.CareDesk_NurseNotesGeneral

    ''' <summary>
    ''' Builds the first of four hidden inputs in the first cell of the pain-assessment footer row.
    ''' The DebuggerNonUserCode attribute makes the debugger step over this builder and the others
    ''' unless Just My Code is turned off. The footer builder adds the returned control to the
    ''' footer; it is never stored on a page field.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ' Setting the page as TemplateControl ties the control to this page's template source
        ' directory, which relative URLs and resource lookups resolve against. The builders here
        ' repeat this step for the controls they create.
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        __ctrl.ID = "hidFootItemSlno"

        ' The value starts as an empty string, so a reader of this field gets "" until client
        ' script writes a value before the postback.
        __ctrl.Value = ""

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        __ctrl.ID = "hidFooterSerialNo"

        ' This field starts as the literal "NIL" rather than empty. Code that tests it for
        ' emptiness sees it as filled unless script replaces the value first.
        __ctrl.Value = "NIL"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control56() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        __ctrl.ID = "hidFooterItemCancel"

        ' This field posts back "I" unless script in the browser overwrites it. On a postback, the
        ' posted value replaces this initial one when post data is loaded.
        __ctrl.Value = "I"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        __ctrl.ID = "hidFooterDietOrder"

        __ctrl.Value = ""

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the footer's free-text location input, which shares the second cell with one hidden
    ''' companion field.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "text"

        __ctrl.ID = "txt_Location"

        __ctrl.Attributes("autocomplete") = "off"

        ' The three class tokens are plain CSS class names for stylesheets and client script to
        ' select on. The radiation input later drops "Mandatory", while location, frequency and
        ' duration keep it.
        __ctrl.Attributes("class") = "Mandatory clsDictList jumpFocusToNext"

        __ctrl.Attributes("style") = "width: 90%;"

        ' On an HtmlInputText the tab order is a raw attribute string, while the drop-down lists
        ' use the typed TabIndex property. Both render as the same tabindex attribute.
        __ctrl.Attributes("tabindex") = "7"

        ' MaxLength renders as the maxlength attribute, which the browser enforces while typing.
        ' The server still accepts whatever length is posted, so server code cannot treat 20 as a
        ' guaranteed bound.
        __ctrl.MaxLength = 20

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control59() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        ' This hidden field's ID starts with "hdn" where its neighbours use "hid", so lookups by
        ' ID must use this exact string.
        __ctrl.ID = "hdnFooterLocation"

        __ctrl.Value = ""

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the intensity drop-down for the footer's third cell. It is created with no items, so
    ''' its options come from whatever binds or fills it at runtime.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As System.Web.UI.WebControls.DropDownList
        Dim __ctrl As System.Web.UI.WebControls.DropDownList

        __ctrl = New System.Web.UI.WebControls.DropDownList

        __ctrl.TemplateControl = Me
        ' The page theme's skin is applied first and supplies defaults. The explicit values
        ' assigned afterwards override it.
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ddlIntensity"

        __ctrl.Attributes("Style") = "width: 95%;"

        ' Tab index 8 is shared by this list and the frequency, character, duration and radiation
        ' controls. Browsers order equal tab indexes by document position, so focus runs: location
        ' (7), intensity, frequency, character, duration, radiation, then the add button (9).
        __ctrl.TabIndex = CType(8, Short)

        __ctrl.CssClass = "Mandatory"

        ' AutoPostBack is not set, so a change here does not post the page by itself. The handler
        ' runs during the next postback raised by another control, when the posted selection
        ' differs from the one saved in view state.
        AddHandler __ctrl.SelectedIndexChanged, AddressOf Me.ddlIntensity_OnSelectedIndexChanged

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control61() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        ' No value is assigned, so the server reads an empty string from this field unless the
        ' browser posts one.
        __ctrl.ID = "hidFooterIntensity"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control62() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        ' The ID uses a lower-case "footer", unlike hidFooterIntensity. Code that finds it by ID
        ' must match this spelling exactly.
        __ctrl.ID = "hidfooterIntensitydesc"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control63() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "text"

        __ctrl.ID = "txt_Frequency"

        __ctrl.Attributes("autocomplete") = "off"

        __ctrl.Attributes("class") = "Mandatory clsDictList jumpFocusToNext"

        ' The frequency box is 62% of its cell, narrower than the 90% location box and the 82%
        ' duration and radiation boxes.
        __ctrl.Attributes("style") = "width: 62%;"

        __ctrl.Attributes("tabindex") = "8"

        __ctrl.MaxLength = 20

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control64() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        __ctrl.ID = "hidFooterFrequency"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control65() As System.Web.UI.WebControls.DropDownList
        Dim __ctrl As System.Web.UI.WebControls.DropDownList

        __ctrl = New System.Web.UI.WebControls.DropDownList

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        ' The character list mirrors the intensity list: same skin, width, tab index 8 and
        ' Mandatory class. It has its own change handler, which fires with the same deferred
        ' timing.
        __ctrl.ID = "ddlCharacter"

        __ctrl.Attributes("Style") = "width: 95%;"

        __ctrl.TabIndex = CType(8, Short)

        __ctrl.CssClass = "Mandatory"

        AddHandler __ctrl.SelectedIndexChanged, AddressOf Me.ddlCharacter_OnSelectedIndexChanged

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control66() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        ' The ID keeps the spelling "Charater", so any FindControl call or client selector must
        ' use it exactly as written.
        __ctrl.ID = "hidfooterCharater"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control67() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        __ctrl.ID = "hidfooterCharDesc"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control68() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "text"

        ' Duration input for the sixth cell, with the same class tokens and 20-character limit as
        ' location and frequency.
        __ctrl.ID = "txt_Duration"

        __ctrl.Attributes("autocomplete") = "off"

        __ctrl.Attributes("class") = "Mandatory clsDictList jumpFocusToNext"

        __ctrl.Attributes("style") = "width: 82%;"

        __ctrl.Attributes("tabindex") = "8"

        __ctrl.MaxLength = 20

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        __ctrl.ID = "hidFooterDuration"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control70() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "text"

        __ctrl.ID = "txt_Radiation"

        __ctrl.Attributes("autocomplete") = "off"

        ' This is the only text input in the footer without "Mandatory", so any script or style
        ' keyed on that class skips the radiation value.
        __ctrl.Attributes("class") = "clsDictList jumpFocusToNext"

        __ctrl.Attributes("style") = "width: 82%;"

        __ctrl.Attributes("tabindex") = "8"

        __ctrl.MaxLength = 20

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control71() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"

        __ctrl.ID = "hidFooterRadiation"

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the footer's add button, which renders as an image input that submits the form when
    ''' clicked.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control72() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        __ctrl = New System.Web.UI.WebControls.ImageButton

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        ' The relative image path resolves against the directory of the page the button belongs
        ' to. Moving the page to another folder changes which file it points at.
        __ctrl.ImageUrl = "../Img/OK.png"

        __ctrl.Attributes("Style") = "padding: 2px"

        ' Because the button sits inside a repeater item, its click bubbles up as the repeater's
        ' ItemCommand, carrying this CommandName and the footer item as the event's item. A
        ' handler has to compare against "AddRow" exactly and read the row's inputs from that
        ' item.
        __ctrl.CommandName = "AddRow"

        __ctrl.CssClass = "NewButton"

        __ctrl.ID = "DietListingImagebtnAdd"

        __ctrl.ToolTip = "Add Item"

        ' Tab index 9 places the button after every footer field in keyboard order.
        __ctrl.TabIndex = CType(9, Short)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the repeater's footer with one table row. The first cell holds hidden fields; cells
    ''' for location, intensity, frequency, character, duration and radiation follow, each pairing
    ''' its visible input with hidden companions; a last cell holds the add button. This runs for
    ''' each footer instance the repeater creates, so these controls are rebuilt fresh every time
    ''' the repeater rebuilds its items.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control53(ByVal __ctrl As System.Web.UI.Control)

        ' Adding through IParserAccessor appends each child to the footer item's Controls in call
        ' order. That order fixes both the rendered sequence and each control's position in the
        ' document.
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        ' Opens the row and its first cell; the literal carries the markup and line breaks that
        ' sit between the controls.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            <td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        ' Footer controls are held only in locals, never in page fields. Page code reaches them
        ' through the footer item, for example FindControl("txt_Location") on that item; their IDs
        ' are unique only within the item, which acts as a naming container.
        Dim hidFootItemSlno As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Each builder call returns a new control, so every footer instance gets its own set
        ' rather than sharing one.
        hidFootItemSlno = __BuildControl__control54()
        __parser.AddParsedSubObject(hidFootItemSlno)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim hidFooterSerialNo As System.Web.UI.HtmlControls.HtmlInputHidden
        hidFooterSerialNo = __BuildControl__control55()
        __parser.AddParsedSubObject(hidFooterSerialNo)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim hidFooterItemCancel As System.Web.UI.HtmlControls.HtmlInputHidden
        hidFooterItemCancel = __BuildControl__control56()
        __parser.AddParsedSubObject(hidFooterItemCancel)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim hidFooterDietOrder As System.Web.UI.HtmlControls.HtmlInputHidden
        hidFooterDietOrder = __BuildControl__control57()
        __parser.AddParsedSubObject(hidFooterDietOrder)

        ' Each of these literals closes the previous cell and opens the next. The order of builder
        ' calls between them therefore decides which cell each control lands in.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            <td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim txt_Location As System.Web.UI.HtmlControls.HtmlInputText
        txt_Location = __BuildControl__control58()
        __parser.AddParsedSubObject(txt_Location)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim hdnFooterLocation As System.Web.UI.HtmlControls.HtmlInputHidden
        hdnFooterLocation = __BuildControl__control59()
        __parser.AddParsedSubObject(hdnFooterLocation)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            <td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim ddlIntensity As System.Web.UI.WebControls.DropDownList
        ddlIntensity = __BuildControl__control60()
        __parser.AddParsedSubObject(ddlIntensity)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim hidFooterIntensity As System.Web.UI.HtmlControls.HtmlInputHidden
        hidFooterIntensity = __BuildControl__control61()
        __parser.AddParsedSubObject(hidFooterIntensity)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim hidfooterIntensitydesc As System.Web.UI.HtmlControls.HtmlInputHidden
        hidfooterIntensitydesc = __BuildControl__control62()
        __parser.AddParsedSubObject(hidfooterIntensitydesc)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            <td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim txt_Frequency As System.Web.UI.HtmlControls.HtmlInputText
        txt_Frequency = __BuildControl__control63()
        __parser.AddParsedSubObject(txt_Frequency)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim hidFooterFrequency As System.Web.UI.HtmlControls.HtmlInputHidden
        hidFooterFrequency = __BuildControl__control64()
        __parser.AddParsedSubObject(hidFooterFrequency)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            <td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim ddlCharacter As System.Web.UI.WebControls.DropDownList
        ddlCharacter = __BuildControl__control65()
        __parser.AddParsedSubObject(ddlCharacter)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim hidfooterCharater As System.Web.UI.HtmlControls.HtmlInputHidden
        hidfooterCharater = __BuildControl__control66()
        __parser.AddParsedSubObject(hidfooterCharater)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim hidfooterCharDesc As System.Web.UI.HtmlControls.HtmlInputHidden
        hidfooterCharDesc = __BuildControl__control67()
        __parser.AddParsedSubObject(hidfooterCharDesc)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            <td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim txt_Duration As System.Web.UI.HtmlControls.HtmlInputText
        txt_Duration = __BuildControl__control68()
        __parser.AddParsedSubObject(txt_Duration)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim hidFooterDuration As System.Web.UI.HtmlControls.HtmlInputHidden
        hidFooterDuration = __BuildControl__control69()
        __parser.AddParsedSubObject(hidFooterDuration)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            <td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim txt_Radiation As System.Web.UI.HtmlControls.HtmlInputText
        txt_Radiation = __BuildControl__control70()
        __parser.AddParsedSubObject(txt_Radiation)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim hidFooterRadiation As System.Web.UI.HtmlControls.HtmlInputHidden
        hidFooterRadiation = __BuildControl__control71()
        __parser.AddParsedSubObject(hidFooterRadiation)

        ' Opens the last cell, which holds only the add button.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            <td class=''>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim DietListingImagebtnAdd As System.Web.UI.WebControls.ImageButton
        DietListingImagebtnAdd = __BuildControl__control72()
        __parser.AddParsedSubObject(DietListingImagebtnAdd)

        ' The rest of the footer markup after the button comes from a block in the page's string
        ' resource, not from inline text.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(72327, 321, True))

    End Sub

    ''' <summary>
    ''' Builds the pain-assessment repeater from header, item and footer templates. This step only
    ''' registers builders; their controls are created later, when the repeater creates its items on
    ''' data binding or when it rebuilds them from view state on postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRptrPainAssess() As System.Web.UI.WebControls.Repeater

        Dim __ctrl As System.Web.UI.WebControls.Repeater

        __ctrl = New System.Web.UI.WebControls.Repeater
        ' The page field is set before the templates are attached, so code-behind can reach
        ' RptrPainAssess as soon as this builder returns.
        Me.RptrPainAssess = __ctrl

        __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control38)

        __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control39)

        ' A Repeater creates its header and footer even when the bound data has no rows, so the
        ' add row in this footer also appears on an empty list.
        __ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control53)

        __ctrl.ID = "RptrPainAssess"

        Return __ctrl
    End Function

    ''' <summary>
    ''' Wraps the repeater in a div whose inline style starts it as displayed.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldiv_PainAssess() As System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl

        __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        ' Assigning the field here lets page code use div_PainAssess directly, even though the div
        ' lives inside an update panel's template.
        Me.div_PainAssess = __ctrl
        __ctrl.TemplateControl = Me

        __ctrl.ID = "div_PainAssess"

        __ctrl.Attributes("style") = "display: block;"

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim RptrPainAssess As System.Web.UI.WebControls.Repeater
        ' The repeater is placed between two whitespace literals, so it renders as the div's only
        ' element child.
        RptrPainAssess = __BuildControlRptrPainAssess()
        __parser.AddParsedSubObject(RptrPainAssess)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Return __ctrl

    End Function

    ''' <summary>
    ''' Content of the inner pain update panel, rendered in order: the pain-score div first, then
    ''' the pain-assessment div with its repeater.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control37(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))

        Dim div_painscore As System.Web.UI.HtmlControls.HtmlGenericControl
        div_painscore = __BuildControldiv_painscore()
        __parser.AddParsedSubObject(div_painscore)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim div_PainAssess As System.Web.UI.HtmlControls.HtmlGenericControl
        div_PainAssess = __BuildControldiv_PainAssess()
        __parser.AddParsedSubObject(div_PainAssess)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))

    End Sub

    ''' <summary>
    ''' Builds the inner pain update panel, whose content comes from the template builder above.
    ''' That builder runs when the panel instantiates its ContentTemplate.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlupdatepanelPain() As System.Web.UI.UpdatePanel

        Dim __ctrl As System.Web.UI.UpdatePanel

        __ctrl = New System.Web.UI.UpdatePanel
        Me.updatepanelPain = __ctrl
        __ctrl.TemplateControl = Me

        ' UpdateMode and ChildrenAsTriggers keep their defaults. This panel therefore refreshes on
        ' every asynchronous postback, and controls inside it trigger partial updates.
        __ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control37)

        __ctrl.ID = "updatepanelPain"

        Return __ctrl
    End Function

    ''' <summary>
    ''' Content of the outer panel, in order: a resource block of static markup, the
    ''' presence-of-pain radio list, closing markup, the pain-type hidden field, another resource
    ''' block, then the inner pain update panel.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control32(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(72648, 586, True))

        Dim rbtnlPresenceofPain As System.Web.UI.WebControls.RadioButtonList
        rbtnlPresenceofPain = __BuildControlrbtnlPresenceofPain()
        __parser.AddParsedSubObject(rbtnlPresenceofPain)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <div class=""Clear"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))

        Dim hidPainType As System.Web.UI.HtmlControls.HtmlInputHidden
        hidPainType = __BuildControlhidPainType()
        __parser.AddParsedSubObject(hidPainType)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(73234, 449, True))

        Dim updatepanelPain As System.Web.UI.UpdatePanel
        updatepanelPain = __BuildControlupdatepanelPain()
        __parser.AddParsedSubObject(updatepanelPain)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))

    End Sub

    ''' <summary>
    ''' Outer update panel for the pain tab. The pain panel is nested inside it, so a refresh of
    ''' this outer panel re-renders the inner one as well.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlupdatepanel4() As System.Web.UI.UpdatePanel

        Dim __ctrl As System.Web.UI.UpdatePanel

        __ctrl = New System.Web.UI.UpdatePanel
        Me.updatepanel4 = __ctrl

        __ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control32)

        __ctrl.ID = "updatepanel4"

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the third tab's container div. Its style fills the available width and height, and
    ''' border-box sizing keeps padding from pushing it past 100%.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltab_3_contents() As System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl

        __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        ' Storing the div on its page field lets code-behind reach the tab container after the
        ' tree is built.
        Me.tab_3_contents = __ctrl

        __ctrl.ID = "tab_3_contents"

        __ctrl.Attributes("style") = "width: 100%;box-sizing: border-box;height: 100%;"

        __ctrl.Attributes("class") = "tab_contents"

        ' data-menuid renders as a plain HTML data attribute that client script can read through
        ' the element's dataset. Its value passes through unchanged.
        __ctrl.Attributes("data-menuid") = "CAPAA"

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        ' The TabPage div wraps the outer update panel; the literals on either side open and close
        ' it.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <div class=""TabPage"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        "))

        Dim updatepanel4 As System.Web.UI.UpdatePanel
        updatepanel4 = __BuildControlupdatepanel4()
        __parser.AddParsedSubObject(updatepanel4)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                "))

        Return __ctrl

    End Function

    ''' <summary>
    ''' Checkbox for normal diet, stored on its page field so code-behind can read its Checked state
    ''' directly.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkNormaldiet() As System.Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox
        Me.chkNormaldiet = __ctrl
        __ctrl.TemplateControl = Me

        __ctrl.ID = "chkNormaldiet"

        __ctrl.Attributes("type") = "checkbox"

        ' The value attribute stays "0" whether or not the box is ticked, and a ticked box posts
        ' that "0". Server code must read Checked, not Value, to learn the state.
        __ctrl.Value = "0"

        Return __ctrl
    End Function

    ''' <summary>
    ''' Special-diet checkbox, built the same way and followed by the special-diet text box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkSpecDiet() As System.Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox
        Me.chkSpecDiet = __ctrl
        __ctrl.TemplateControl = Me

        __ctrl.ID = "chkSpecDiet"

        __ctrl.Attributes("type") = "checkbox"

        __ctrl.Value = "0"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtspecdiet() As System.Web.UI.WebControls.TextBox

        Dim __ctrl As System.Web.UI.WebControls.TextBox

        __ctrl = New System.Web.UI.WebControls.TextBox
        Me.txtspecdiet = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "txtspecdiet"

        ' The text box starts disabled, and browsers do not post disabled inputs. Typed text
        ' reaches the server only if the box is enabled before submit, by script or by server code
        ' on an earlier request.
        __ctrl.Enabled = False

        ' MaxLength 30 renders as maxlength on the input, a limit the browser enforces and the
        ' server does not.
        __ctrl.MaxLength = 30

        Return __ctrl
    End Function

    ''' <summary>
    ''' BMI checkbox, with the same fixed "0" value as the diet checkboxes, so its state is read
    ''' from Checked.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkBMI() As System.Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox
        Me.chkBMI = __ctrl
        __ctrl.TemplateControl = Me

        __ctrl.ID = "chkBMI"

        __ctrl.Attributes("type") = "checkbox"

        __ctrl.Value = "0"

        Return __ctrl
    End Function

    ''' <summary>
    ''' Item "Veg" with value "V". The radio list's SelectedValue returns this value, not the
    ''' display text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control75() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem

        __ctrl.Value = "V"

        __ctrl.Text = "Veg"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control76() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem

        __ctrl.Value = "N"

        __ctrl.Text = "Non-Veg"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control77() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem

        __ctrl.Value = "2"

        ' The "None" item, value "2", is preselected. SelectedValue is "2" until the user picks
        ' another option or a postback restores a different selection.
        __ctrl.Selected = True

        __ctrl.Text = "None"

        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the three food-type items to the collection it is given, in the order Veg, Non-Veg,
    ''' None. With the horizontal layout, that insertion order is the left-to-right order of the
    ''' radio buttons.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control74(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)

        Dim vegItem As System.Web.UI.WebControls.ListItem = __BuildControl__control75()
        __ctrl.Add(vegItem)

        Dim nonVegItem As System.Web.UI.WebControls.ListItem = __BuildControl__control76()
        __ctrl.Add(nonVegItem)

        Dim noneItem As System.Web.UI.WebControls.ListItem = __BuildControl__control77()
        __ctrl.Add(noneItem)

    End Sub

    ''' <summary>
    ''' Builds the food-type radio list and stores it on its page field for code-behind.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrbtnlFoodType() As System.Web.UI.WebControls.RadioButtonList

        Dim __ctrl As System.Web.UI.WebControls.RadioButtonList

        __ctrl = New System.Web.UI.WebControls.RadioButtonList
        Me.rbtnlFoodType = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "rbtnlFoodType"

        ' A horizontal repeat direction lays the options out in a single row. With RepeatLayout
        ' left at its default table layout, each option becomes one cell of that row.
        __ctrl.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal

        __ctrl.Attributes("Style") = "vertical-align: middle;cursor:pointer"

        ' Filling Items through the helper leaves "None" selected, because that item is added with
        ' Selected already true.
        __BuildControl__control74(__ctrl.Items)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Breast-feeding checkbox, with the same fixed "0" value; its state is carried by Checked.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkBrFeeding() As System.Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox
        Me.chkBrFeeding = __ctrl
        __ctrl.TemplateControl = Me

        __ctrl.ID = "chkBrFeeding"

        __ctrl.Attributes("type") = "checkbox"

        __ctrl.Value = "0"

        Return __ctrl
    End Function

    ''' <summary>
    ''' Bottle-feed checkbox, built the same way as the breast-feeding one and stored on its page
    ''' field.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkBottlefeed() As System.Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox
        Me.chkBottlefeed = __ctrl
        __ctrl.TemplateControl = Me

        __ctrl.ID = "chkBottlefeed"

        __ctrl.Attributes("type") = "checkbox"

        __ctrl.Value = "0"

        Return __ctrl
    End Function

End Class
End Namespace
