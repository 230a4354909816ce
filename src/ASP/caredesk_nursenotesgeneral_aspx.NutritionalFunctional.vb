Option Strict On
Option Explicit On

Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl


Namespace ASP
Partial Public Class caredesk_nursenotesgeneral_aspx
    Inherits Global.CareDesk_NurseNotesGeneral


    ''' <summary>
    ''' Builds the nutritional and functional-status section of the nurse-notes page as a tree of
    ''' server controls. Each small builder creates one checkbox or text box, stores it in the
    ''' page's field of the same name, sets its ID and attributes, and returns it.
    ''' __BuildControl__control73 calls these builders in markup order and slots each control
    ''' between chunks of static markup, so the order of its AddParsedSubObject calls is the render
    ''' order. __BuildControlupdatepanel5 installs that method as the UpdatePanel's content
    ''' template, and __BuildControltab_4_contents wraps the panel in a tab div. Because of this,
    ''' the page fields assigned by the builders are set only once the panel instantiates its
    ''' template.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchktubefeed() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        ' The page field is assigned before any property is set, so the field refers to this exact
        ' instance even while it is still being configured.
        chktubefeed = ctrl
        ' Setting TemplateControl ties the control to this page, so relative paths and resources
        ' resolve against the page.
        ctrl.TemplateControl = Me
        ctrl.ID = "chktubefeed"
        ' The type attribute goes straight into the attribute collection, mirroring the markup.
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ' Value is what the browser posts when the box is ticked. Checked is worked out from
        ' whether the box's name appears in the post, not from this value, so every box posting
        ' "0" still leaves ticked and unticked distinguishable.
        ctrl.Value = "0"
        Return ctrl
    End Function

    ''' <summary>
    ''' Same text-box pattern as the other builders: skin first, then explicit settings, disabled by
    ''' default, capped at 10 characters.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfrequency() As TextBox
        Dim ctrl As New TextBox()
        txtfrequency = ctrl
        ctrl.TemplateControl = Me
        ' The skin is applied before ID, Enabled, Width and MaxLength are set, so any of those the
        ' skin also sets are overwritten by the explicit values below.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtfrequency"
        ' The box renders disabled. Browsers leave disabled fields out of the form post, so a
        ' value typed here reaches the server only if the field is enabled before submission.
        ctrl.Enabled = False
        ' The width is 90% of the containing element, not a fixed pixel size.
        ctrl.Width = New Unit(90.0R, UnitType.Percentage)
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "textdiv")
        ' MaxLength is rendered as the maxlength attribute, which only the browser enforces. A
        ' posted value can still be longer than 10 characters.
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    ''' <summary>
    ''' Identical in setup to the frequency box: disabled, 90% wide, class textdiv, at most 10
    ''' characters.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtformula() As TextBox
        Dim ctrl As New TextBox()
        txtformula = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtformula"
        ctrl.Enabled = False
        ctrl.Width = New Unit(90.0R, UnitType.Percentage)
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "textdiv")
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtformulatype() As TextBox
        Dim ctrl As New TextBox()
        txtformulatype = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtformulatype"
        ' MaxLength is set earlier here than in the sibling builders; the order of these
        ' assignments has no effect on the result.
        ctrl.MaxLength = 10
        ctrl.Enabled = False
        ctrl.Width = New Unit(90.0R, UnitType.Percentage)
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "textdiv")
        Return ctrl
    End Function

    ''' <summary>
    ''' Unlike the three boxes above, this one is 80% wide and gets no class attribute, so it relies
    ''' on the skin alone for styling.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDuration() As TextBox
        Dim ctrl As New TextBox()
        txtDuration = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtDuration"
        ctrl.Width = New Unit(80.0R, UnitType.Percentage)
        ctrl.Enabled = False
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    ''' <summary>
    ''' Same shape as the duration box: disabled, 80% wide, 10-character limit, no class attribute.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAmount() As TextBox
        Dim ctrl As New TextBox()
        txtAmount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAmount"
        ctrl.Width = New Unit(80.0R, UnitType.Percentage)
        ctrl.Enabled = False
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    ''' <summary>
    ''' A second amount box with the same settings; it gets its own ID so it posts and is read
    ''' separately from txtAmount.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAmount1() As TextBox
        Dim ctrl As New TextBox()
        txtAmount1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAmount1"
        ctrl.Width = New Unit(80.0R, UnitType.Percentage)
        ctrl.Enabled = False
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    ''' <summary>
    ''' This checkbox starts disabled, unlike the tube-feed box, so it is rendered greyed out and is
    ''' left out of the post until it is enabled.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkSolids() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkSolids = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkSolids"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        ' Disabled renders the disabled attribute, so ticking is impossible until it is cleared.
        ctrl.Disabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Bottle and tube frequency boxes are narrower, at 60%, than the other text boxes in this
    ''' section.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtBottleFrequency() As TextBox
        Dim ctrl As New TextBox()
        txtBottleFrequency = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtBottleFrequency"
        ctrl.Width = New Unit(60.0R, UnitType.Percentage)
        ctrl.Enabled = False
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTubeFrequency() As TextBox
        Dim ctrl As New TextBox()
        txtTubeFrequency = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTubeFrequency"
        ctrl.Width = New Unit(60.0R, UnitType.Percentage)
        ctrl.Enabled = False
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    ''' <summary>
    ''' The self-caring box starts enabled. The supervision box built next starts disabled.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkSelfCaring() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkSelfCaring = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkSelfCaring"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkSupervision() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkSupervision = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkSupervision"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        ' Starts disabled, like the solids box, so it is inert until enabled.
        ctrl.Disabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' The first of four self-care boxes that share the class chkSelfcareGroup; the others are
    ''' toileting, hygiene and ambulation.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkfeeding() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkfeeding = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkfeeding"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        ' The shared class gives these four boxes one common selector for styles or script,
        ' separate from their unique IDs.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkSelfcareGroup")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkToiletering() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkToiletering = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkToiletering"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkSelfcareGroup")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkHygiene() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkHygiene = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkHygiene"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkSelfcareGroup")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkAmbulation() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkAmbulation = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkAmbulation"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkSelfcareGroup")
        Return ctrl
    End Function

    ''' <summary>
    ''' The musculoskeletal box is enabled and has no group class. The four boxes after it are
    ''' disabled and share the class groupMusculo.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkMusculo() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkMusculo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkMusculo"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkDeformities() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkDeformities = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkDeformities"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        ' Each groupMusculo box is built disabled, so none of them post a value until something
        ' enables it.
        ctrl.Disabled = True
        ' All four dependent boxes (deformities, amputee, contractures, bedridden) carry this
        ' class, which lets them be selected as one group.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "groupMusculo")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkAmputee() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkAmputee = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkAmputee"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "groupMusculo")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkContractures() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkContractures = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkContractures"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "groupMusculo")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkBedridden() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkBedridden = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkBedridden"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "groupMusculo")
        Return ctrl
    End Function

    ''' <summary>
    ''' The "none" and assistive-device boxes are plain enabled checkboxes with no group class.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkNone() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkNone = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkNone"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkassiDevice() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkassiDevice = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkassiDevice"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        Return ctrl
    End Function

    ''' <summary>
    ''' Paired with txtNutritinalfeed below: the checkbox is enabled and the text box for the
    ''' details starts disabled.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkNutrifeeding() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkNutrifeeding = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkNutrifeeding"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNutritinalfeed() As TextBox
        Dim ctrl As New TextBox()
        txtNutritinalfeed = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtNutritinalfeed"
        ctrl.Enabled = False
        ctrl.MaxLength = 60
        Return ctrl
    End Function

    ''' <summary>
    ''' Paired with txtfuncStatus, following the same checkbox-plus-disabled-text-box pattern as the
    ''' nutritional-feed pair.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkfunctionalstat() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkfunctionalstat = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkfunctionalstat"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.Value = "0"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfuncStatus() As TextBox
        Dim ctrl As New TextBox()
        txtfuncStatus = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtfuncStatus"
        ctrl.Enabled = False
        ctrl.MaxLength = 60
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the UpdatePanel's template container in document order. It alternates static markup
    ''' with controls returned by the builders, and each builder call also sets the matching page
    ''' field.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control73(ByVal __ctrl As Control)
        ' The container is used through IParserAccessor, so each AddParsedSubObject call appends
        ' one child to its Controls collection in sequence.
        Dim parser As IParserAccessor = __ctrl
        ' CreateResourceBasedLiteralControl takes a slice of the page's embedded static markup,
        ' given by offset and length, as a literal control.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(73683, 653, True))
        Dim ctlNormalDiet As HtmlInputCheckBox = __BuildControlchkNormaldiet()
        parser.AddParsedSubObject(ctlNormalDiet)
        ' The label's for attribute holds the raw ID "chkNormaldiet". It targets the box only
        ' while the rendered client id matches that ID, so renaming a control means editing this
        ' literal too.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <label for=""chkNormaldiet"" style=""width: 25px; margin-left: 4px; margin-right: 10px;"">" & vbCrLf & "                                        Normal Diet</label>" & vbCrLf & "                                    "))
        Dim ctlSpecDiet As HtmlInputCheckBox = __BuildControlchkSpecDiet()
        parser.AddParsedSubObject(ctlSpecDiet)
        parser.AddParsedSubObject(New LiteralControl("<label for=""chkSpecDiet""" & vbCrLf & "                                        class=""BShade"" style=""white-space: pre-wrap;display: inline-block;width: 14%;"">Special Diet/tube feeding, specify</label>" & vbCrLf & "                                    "))
        Dim ctlSpecDietText As TextBox = __BuildControltxtspecdiet()
        parser.AddParsedSubObject(ctlSpecDietText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim ctlBMI As HtmlInputCheckBox = __BuildControlchkBMI()
        parser.AddParsedSubObject(ctlBMI)
        ' The resource slices are back to back: 73683 + 653 = 74336, this call's offset, and 74336
        ' + 738 = 75074, the next one. Slices and controls must stay in this order, or markup
        ' lands between the wrong controls.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(74336, 738, True))
        Dim ctlFoodType As RadioButtonList = __BuildControlrbtnlFoodType()
        parser.AddParsedSubObject(ctlFoodType)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(75074, 807, True))
        Dim ctlBrFeeding As HtmlInputCheckBox = __BuildControlchkBrFeeding()
        parser.AddParsedSubObject(ctlBrFeeding)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(75881, 411, True))
        Dim ctlBottleFeed As HtmlInputCheckBox = __BuildControlchkBottlefeed()
        parser.AddParsedSubObject(ctlBottleFeed)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(76292, 412, True))
        ' Calling the builder here is also what assigns the page's chktubefeed field.
        Dim ctlTubeFeed As HtmlInputCheckBox = __BuildControlchktubefeed()
        parser.AddParsedSubObject(ctlTubeFeed)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(76704, 851, True))
        Dim ctlFrequency As TextBox = __BuildControltxtfrequency()
        parser.AddParsedSubObject(ctlFrequency)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(77555, 408, True))
        Dim ctlFormula As TextBox = __BuildControltxtformula()
        parser.AddParsedSubObject(ctlFormula)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(77963, 449, True))
        Dim ctlFormulaType As TextBox = __BuildControltxtformulatype()
        parser.AddParsedSubObject(ctlFormulaType)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(78412, 714, True))
        Dim ctlDuration As TextBox = __BuildControltxtDuration()
        parser.AddParsedSubObject(ctlDuration)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(79126, 407, True))
        Dim ctlAmount As TextBox = __BuildControltxtAmount()
        parser.AddParsedSubObject(ctlAmount)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(79533, 443, True))
        Dim ctlAmount1 As TextBox = __BuildControltxtAmount1()
        parser.AddParsedSubObject(ctlAmount1)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(79976, 659, True))
        Dim ctlSolids As HtmlInputCheckBox = __BuildControlchkSolids()
        parser.AddParsedSubObject(ctlSolids)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(80635, 508, True))
        Dim ctlBottleFrequency As TextBox = __BuildControltxtBottleFrequency()
        parser.AddParsedSubObject(ctlBottleFrequency)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(81143, 446, True))
        Dim ctlTubeFrequency As TextBox = __BuildControltxtTubeFrequency()
        parser.AddParsedSubObject(ctlTubeFrequency)
        ' This slice is read from 81589 for 1269 characters, ending at 82858 where the next call
        ' begins.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(81589, 1269, True))
        Dim ctlSelfCaring As HtmlInputCheckBox = __BuildControlchkSelfCaring()
        parser.AddParsedSubObject(ctlSelfCaring)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(82858, 305, True))
        Dim ctlSupervision As HtmlInputCheckBox = __BuildControlchkSupervision()
        parser.AddParsedSubObject(ctlSupervision)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(83163, 493, True))
        Dim ctlFeeding As HtmlInputCheckBox = __BuildControlchkfeeding()
        parser.AddParsedSubObject(ctlFeeding)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(83656, 291, True))
        Dim ctlToiletering As HtmlInputCheckBox = __BuildControlchkToiletering()
        parser.AddParsedSubObject(ctlToiletering)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(83947, 414, True))
        Dim ctlHygiene As HtmlInputCheckBox = __BuildControlchkHygiene()
        parser.AddParsedSubObject(ctlHygiene)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(84361, 291, True))
        Dim ctlAmbulation As HtmlInputCheckBox = __BuildControlchkAmbulation()
        parser.AddParsedSubObject(ctlAmbulation)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(84652, 577, True))
        Dim ctlMusculo As HtmlInputCheckBox = __BuildControlchkMusculo()
        parser.AddParsedSubObject(ctlMusculo)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(85229, 551, True))
        Dim ctlDeformities As HtmlInputCheckBox = __BuildControlchkDeformities()
        parser.AddParsedSubObject(ctlDeformities)
        ' This inline literal closes one table cell and opens the next. Cells opened in the
        ' surrounding resource slices depend on it, so it must keep the tags balanced.
        parser.AddParsedSubObject(New LiteralControl("<label for=""chkDeformities"">Deformities</label>" & vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td>" & vbCrLf & "                                                            "))
        Dim ctlAmputee As HtmlInputCheckBox = __BuildControlchkAmputee()
        parser.AddParsedSubObject(ctlAmputee)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(85780, 431, True))
        Dim ctlContractures As HtmlInputCheckBox = __BuildControlchkContractures()
        parser.AddParsedSubObject(ctlContractures)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(86211, 323, True))
        Dim ctlBedridden As HtmlInputCheckBox = __BuildControlchkBedridden()
        parser.AddParsedSubObject(ctlBedridden)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(86534, 1029, True))
        Dim ctlNone As HtmlInputCheckBox = __BuildControlchkNone()
        parser.AddParsedSubObject(ctlNone)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(87563, 317, True))
        Dim ctlAssiDevice As HtmlInputCheckBox = __BuildControlchkassiDevice()
        parser.AddParsedSubObject(ctlAssiDevice)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(87880, 1344, True))
        Dim ctlNutriFeeding As HtmlInputCheckBox = __BuildControlchkNutrifeeding()
        parser.AddParsedSubObject(ctlNutriFeeding)
        ' The "Yes,Specify" label targets chkNutrifeeding and sits between that box and its
        ' details text box.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <label for=""chkNutrifeeding"" style=""margin-left: 5px;"">" & vbCrLf & "                                            Yes,Specify</label>" & vbCrLf & "                                        "))
        Dim ctlNutritionalFeed As TextBox = __BuildControltxtNutritinalfeed()
        parser.AddParsedSubObject(ctlNutritionalFeed)
        ' The label placed before the functional-status box and the label after it both point at
        ' chkfunctionalstat.
        parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                                        <label for=""chkfunctionalstat"">" & vbCrLf & "                                            Changes in Functional Status</label>" & vbCrLf & "                                        "))
        Dim ctlFunctionalStat As HtmlInputCheckBox = __BuildControlchkfunctionalstat()
        parser.AddParsedSubObject(ctlFunctionalStat)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <label for=""chkfunctionalstat"" style=""margin-left: 5px;"">" & vbCrLf & "                                            Yes,Specify</label>" & vbCrLf & "                                        "))
        Dim ctlFuncStatus As TextBox = __BuildControltxtfuncStatus()
        parser.AddParsedSubObject(ctlFuncStatus)
        ' Closes two div elements that were opened in earlier markup in this method, so this must
        ' remain the last child added.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </div>" & vbCrLf & "                                </div>" & vbCrLf & "                            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlupdatepanel5() As UpdatePanel
        Dim ctrl As New UpdatePanel()
        updatepanel5 = ctrl
        ' The panel gets a template rather than built children. CompiledTemplateBuilder runs
        ' __BuildControl__control73 when the panel instantiates its content, which is when the
        ' section's fields get set.
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control73))
        ctrl.ID = "updatepanel5"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the outer tab container, a plain div with inline sizing, the tab_contents class and a
    ''' data-menuid attribute, around the update panel.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltab_4_contents() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        tab_4_contents = ctrl
        ctrl.ID = "tab_4_contents"
        ' The style string fills the full width and height, and border-box sizing keeps padding
        ' inside that width.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100%;box-sizing:border-box;height:100%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "tab_contents")
        ' Any attribute name passed to SetAttribute is rendered verbatim on the div, so this data-
        ' attribute reaches the browser unchanged.
        CType(ctrl, IAttributeAccessor).SetAttribute("data-menuid", "CANUL")
        Dim panel As UpdatePanel
        Dim parser As IParserAccessor = ctrl
        ' The panel sits inside a div with class TabPage, opened here and closed by the literal
        ' after the panel.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""TabPage"">" & vbCrLf & "                        "))
        ' The panel builder also assigns the page's updatepanel5 field; its content is filled only
        ' later, when the template is instantiated.
        panel = __BuildControlupdatepanel5()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds a label with ID lblCategory. Unlike the other builders it is not stored in a page
    ''' field, so code reaches it through its container or through the sender passed to its
    ''' DataBinding handler.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control82() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblCategory"
        ' The handler is hooked up before the label is returned, so it runs whenever DataBind
        ' reaches this label; without a DataBind call it never runs.
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control82
        Return ctrl
    End Function


End Class
End Namespace
