' Builds the server controls for one tab of the nurse notes page: a psychosocial checklist,
' household and job fields, smoking and alcohol history, a pain-presence radio list, hidden
' fields, a pain scale image and pain score checkboxes. Each builder function creates one control,
' stores it in the page field of the same name so page code can reach it after postback, sets its
' ID and attributes, and returns it. The content builder for updatepanel3 adds its controls one
' after another through IParserAccessor, with literal markup between them, so call order is render
' order. That content is not built when the panel is created. The panel receives the content
' builder as its ContentTemplate and runs it when the template is instantiated.
Namespace ASP
Partial Public Class caredesk_nursenotesgeneral_aspx
    Inherits Global.CareDesk_NurseNotesGeneral

    ''' <summary>
    ''' Builds the insurance checkbox, which the section content builder adds after the education
    ''' checkbox. Its tab index of 24 is the lowest set in this file, so keyboard focus enters the
    ''' insurance, smoking and alcohol run (24 to 32) here.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlchkInsurance() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        ' The page field is assigned before anything else, so the field and the returned object
        ' are one instance. Page code reading chkInsurance on postback sees the control that was
        ' actually added to the tree.
        chkInsurance = __ctrl
        ' TemplateControl points the control at this page, the object it resolves relative paths
        ' and resources against.
        __ctrl.TemplateControl = Me
        __ctrl.ID = "chkInsurance"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        ' Value is the string the browser posts when the box is ticked. Every history checkbox in
        ' this file uses the same "0", so on postback the boxes are told apart by their checked
        ' state, not by their value.
        __ctrl.Value = "0"
        ' Checkboxes get their tab order as a raw tabindex attribute string, while the TextBox
        ' builders set the TabIndex property as a Short. Both render as the same HTML attribute.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "24")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Smoking checkbox, tab index 25. In the markup it is followed by a label and then the quit
    ''' checkbox. The cigarette-count box carries index 26, so focus moves Smoking (25), count (26),
    ''' Quit (27), quit-when (28) rather than in markup order.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlchkSmoking() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkSmoking = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "chkSmoking"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        ' Uses the bedshift_popup_txt1 class like the quit, alcoholic and stopped boxes, while the
        ' insurance box uses bedshift_popup_txt2.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt1")
        __ctrl.Value = "0"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "25")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Quit checkbox, tab index 27. It renders before txtNoCigarette but is reached by the keyboard
    ''' after it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlchkQuit() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkQuit = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "chkQuit"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt1")
        __ctrl.Value = "0"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "27")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Cigarette-count text box. It starts disabled, takes at most five characters and runs a
    ''' keypress filter, so it accepts typing only after something enables it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltxtNoCigarette() As Global.System.Web.UI.WebControls.TextBox
        Dim __ctrl As New Global.System.Web.UI.WebControls.TextBox()
        txtNoCigarette = __ctrl
        __ctrl.TemplateControl = Me
        ' ApplyStyleSheetSkin runs before the ID, class and style are set. Any stylesheet-theme
        ' skin therefore supplies defaults that the explicit settings below override; calling it
        ' after them would let the skin values win.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "txtNoCigarette"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 50px; float: right;")
        ' A disabled text box renders with the disabled attribute, and browsers leave disabled
        ' fields out of a form post. While it stays disabled, no typed text for it reaches the
        ' server.
        __ctrl.Enabled = False
        ' MaxLength 5 limits typed input to five characters, so 12.5 fits and 120.75 does not. The
        ' browser enforces this limit, not the server.
        __ctrl.MaxLength = 5
        ' The handler returns the result of numDotOnly, and a false return cancels the key. Which
        ' characters are allowed therefore depends entirely on that script function.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        ' Tab index 26 places this box between the smoking (25) and quit (27) checkboxes in
        ' keyboard order.
        __ctrl.TabIndex = CShort(26)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Quit-when text box: free text up to 30 characters, disabled at start like the count box,
    ''' with no keypress filter and tab index 28.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltxtQWhen() As Global.System.Web.UI.WebControls.TextBox
        Dim __ctrl As New Global.System.Web.UI.WebControls.TextBox()
        txtQWhen = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "txtQWhen"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        ' The negative top margin shifts the box up 3 pixels. txtAlcoholStop uses the identical
        ' width, float and margin.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 46%; float: right; margin-top: -3px;")
        __ctrl.Enabled = False
        __ctrl.MaxLength = 30
        __ctrl.TabIndex = CShort(28)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Alcoholic checkbox, tab index 29. As with smoking, the text box after the next checkbox has
    ''' the lower index, so focus moves Alcoholic 29, per-day 30, Stopped 31, stop-when 32.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlchkAlcoholic() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkAlcoholic = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "chkAlcoholic"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt1")
        __ctrl.Value = "0"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "29")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Stopped checkbox, tab index 31. It renders before txtAlcoholperday but is reached after it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlchkStopped() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkStopped = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "chkStopped"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt1")
        __ctrl.Value = "0"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "31")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Per-day alcohol amount. It mirrors txtNoCigarette: disabled at start, a 5-character limit
    ''' and the numDotOnly keypress filter, with only a zero top margin added to its style.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltxtAlcoholperday() As Global.System.Web.UI.WebControls.TextBox
        Dim __ctrl As New Global.System.Web.UI.WebControls.TextBox()
        txtAlcoholperday = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "txtAlcoholperday"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 50px; float: right; margin-top: 0px;")
        __ctrl.Enabled = False
        __ctrl.MaxLength = 5
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        __ctrl.TabIndex = CShort(30)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Alcohol stop-when text. It mirrors txtQWhen: 30 characters, disabled at start, no filter,
    ''' and tab index 32, the highest in this file.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltxtAlcoholStop() As Global.System.Web.UI.WebControls.TextBox
        Dim __ctrl As New Global.System.Web.UI.WebControls.TextBox()
        txtAlcoholStop = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "txtAlcoholStop"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 46%; float: right; margin-top: -3px;")
        __ctrl.Enabled = False
        __ctrl.MaxLength = 30
        __ctrl.TabIndex = CShort(32)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the container that updatepanel3 passes in when its content template is instantiated.
    ''' Every child goes through AddParsedSubObject in sequence, so the page renders them exactly in
    ''' call order, and moving a builder call moves that input on screen. The literals between
    ''' inputs are either inline label markup or blocks of the page resource read by offset and
    ''' length.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control27(ByVal __ctrl As Global.System.Web.UI.Control)
        ' These locals only carry each built control to the next AddParsedSubObject call. The page
        ' fields set inside the builders are what outlives this method.
        Dim ctrlNoProblem, ctrlHyperactive, ctrlDepression, ctrlAggressive, ctrlCrying2, ctrlUnCoop, ctrlAgitated, ctrlNervousness, ctrlOther As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim ctrlPhsycologyOther, ctrlLivingWith As Global.System.Web.UI.WebControls.TextBox
        Dim ctrlChangBehav As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim ctrlRelationship, ctrlNoPLW, ctrlFathersJob As Global.System.Web.UI.WebControls.TextBox
        Dim ctrlJob As Global.System.Web.UI.WebControls.RadioButtonList
        Dim ctrlEducation, ctrlInsurance, ctrlSmoking, ctrlQuit As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim ctrlNoCigarette, ctrlQWhen As Global.System.Web.UI.WebControls.TextBox
        Dim ctrlWithdwn, ctrlAlcoholic, ctrlStopped As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim ctrlAlcoholperday, ctrlAlcoholStop As Global.System.Web.UI.WebControls.TextBox
        Dim ctrlSchoolanx, ctrlAnxty, ctrlCommwell, ctrlIrritable, ctrlAngry, ctrlCombative As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        ' Casting to IParserAccessor exposes AddParsedSubObject, which adds each child to the
        ' container as though it had been parsed from markup.
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        ' Each CreateResourceBasedLiteralControl call reads a block of the page's resource text.
        ' The blocks are contiguous, because each offset is the previous offset plus its length:
        ' 63228 + 316 = 63544, and 63544 + 273 = 63817.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(63228, 316, True))
        ctrlNoProblem = Me.__BuildControlchkNoProblem()
        parser.AddParsedSubObject(ctrlNoProblem)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(63544, 273, True))
        ctrlChangBehav = Me.__BuildControlchkChangBehav()
        parser.AddParsedSubObject(ctrlChangBehav)
        ' Each inline label's for attribute repeats the ID that the matching builder assigns.
        ' Renaming a checkbox ID means editing the label text here as well.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label" & vbCrLf & "                                                for=""chkChangBehav"">Change in behaviour</label><br />" & vbCrLf & "                                            "))
        ctrlWithdwn = Me.__BuildControlchkWithdwn()
        parser.AddParsedSubObject(ctrlWithdwn)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label" & vbCrLf & "                                                for=""chkWithdwn"">Withdrawn</label><br />" & vbCrLf & "                                            "))
        ctrlSchoolanx = Me.__BuildControlchkSchoolanx()
        parser.AddParsedSubObject(ctrlSchoolanx)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label" & vbCrLf & "                                                for=""chkSchoolanx"">School Anxiety</label><br />" & vbCrLf & "                                            "))
        ctrlAnxty = Me.__BuildControlchkAnxty()
        parser.AddParsedSubObject(ctrlAnxty)
        ' This literal closes one W20 div and opens the next. The same break follows Combative and
        ' Crying, so Commwell to Combative, Hyperactive to Crying, and Uncooperative to Other each
        ' sit in their own column.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label" & vbCrLf & "                                                for=""chkAnxty"">Anxiety</label><br />" & vbCrLf & "                                        </div>" & vbCrLf & "                                        <div class=""W20"">" & vbCrLf & "                                            "))
        ctrlCommwell = Me.__BuildControlchkCommwell()
        parser.AddParsedSubObject(ctrlCommwell)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label" & vbCrLf & "                                                for=""chkCommwell"">Communicating Well</label><br />" & vbCrLf & "                                            "))
        ctrlIrritable = Me.__BuildControlchkIrritable()
        parser.AddParsedSubObject(ctrlIrritable)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label" & vbCrLf & "                                                for=""chkIrritable"">Irritable</label><br />" & vbCrLf & "                                            "))
        ctrlAngry = Me.__BuildControlchkAngry()
        parser.AddParsedSubObject(ctrlAngry)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label" & vbCrLf & "                                                for=""chkAngry"">Angry</label><br />" & vbCrLf & "                                            "))
        ctrlCombative = Me.__BuildControlchkCombative()
        parser.AddParsedSubObject(ctrlCombative)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label" & vbCrLf & "                                                for=""chkCombative"">Combative</label><br />" & vbCrLf & "                                        </div>" & vbCrLf & "                                        <div class=""W20"">" & vbCrLf & "                                            "))
        ctrlHyperactive = Me.__BuildControlchkHyperactive()
        parser.AddParsedSubObject(ctrlHyperactive)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label" & vbCrLf & "                                                for=""chkHyperactive"">Hyperactive</label><br />" & vbCrLf & "                                            "))
        ctrlDepression = Me.__BuildControlchkDepression()
        parser.AddParsedSubObject(ctrlDepression)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label" & vbCrLf & "                                                for=""chkDepression"">Depression</label><br />" & vbCrLf & "                                            "))
        ctrlAggressive = Me.__BuildControlchkAggressive()
        parser.AddParsedSubObject(ctrlAggressive)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label" & vbCrLf & "                                                for=""chkAggressive"">Aggressive</label><br />" & vbCrLf & "                                            "))
        ctrlCrying2 = Me.__BuildControlchkCrying2()
        parser.AddParsedSubObject(ctrlCrying2)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label" & vbCrLf & "                                                for=""chkCrying2"">Crying</label><br />" & vbCrLf & "                                        </div>" & vbCrLf & "                                        <div class=""W20"">" & vbCrLf & "                                            "))
        ctrlUnCoop = Me.__BuildControlchkUnCoop()
        parser.AddParsedSubObject(ctrlUnCoop)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label" & vbCrLf & "                                                for=""chkUnCoop"">Uncooperative</label><br />" & vbCrLf & "                                            "))
        ctrlAgitated = Me.__BuildControlchkAgitated()
        parser.AddParsedSubObject(ctrlAgitated)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label" & vbCrLf & "                                                for=""chkAgitated"">Agitated</label><br />" & vbCrLf & "                                            "))
        ctrlNervousness = Me.__BuildControlchkNervousness()
        parser.AddParsedSubObject(ctrlNervousness)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label" & vbCrLf & "                                                for=""chkNervousness"">Nervousness</label><br />" & vbCrLf & "                                            "))
        ctrlOther = Me.__BuildControlchkother()
        parser.AddParsedSubObject(ctrlOther)
        ' The Other label has no line break after it, which keeps the free-text box for other
        ' findings on the same line.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label" & vbCrLf & "                                                for=""chkother"">Other</label>" & vbCrLf & "                                            "))
        ctrlPhsycologyOther = Me.__BuildControltxtPhsycologyOther()
        parser.AddParsedSubObject(ctrlPhsycologyOther)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(63817, 731, True))
        ctrlLivingWith = Me.__BuildControltxtLivingWith()
        parser.AddParsedSubObject(ctrlLivingWith)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(64548, 332, True))
        ctrlRelationship = Me.__BuildControltxtRelationship()
        parser.AddParsedSubObject(ctrlRelationship)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(64880, 394, True))
        ctrlNoPLW = Me.__BuildControltxtNoPLW()
        parser.AddParsedSubObject(ctrlNoPLW)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(65274, 354, True))
        ctrlFathersJob = Me.__BuildControltxtFathersJob()
        parser.AddParsedSubObject(ctrlFathersJob)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(65628, 501, True))
        ' The job radio list sits between the father's-job text and the education checkbox. Its
        ' items come from its own builder.
        ctrlJob = Me.__BuildControlbtnlJob()
        parser.AddParsedSubObject(ctrlJob)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(66129, 357, True))
        ctrlEducation = Me.__BuildControlChkEducation()
        parser.AddParsedSubObject(ctrlEducation)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(66486, 308, True))
        ctrlInsurance = Me.__BuildControlchkInsurance()
        parser.AddParsedSubObject(ctrlInsurance)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(66794, 556, True))
        ' From here the section runs checkbox, label, checkbox, text boxes, first for smoking and
        ' then for alcohol. This is where render order and tab order diverge.
        ctrlSmoking = Me.__BuildControlchkSmoking()
        parser.AddParsedSubObject(ctrlSmoking)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label for=""chkSmoking"" style=""margin-left: 5px;"">Smoking</label><br />" & vbCrLf & "                                            <br />" & vbCrLf & "                                            "))
        ctrlQuit = Me.__BuildControlchkQuit()
        parser.AddParsedSubObject(ctrlQuit)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(67350, 471, True))
        ctrlNoCigarette = Me.__BuildControltxtNoCigarette()
        parser.AddParsedSubObject(ctrlNoCigarette)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(67821, 289, True))
        ctrlQWhen = Me.__BuildControltxtQWhen()
        parser.AddParsedSubObject(ctrlQWhen)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(68110, 338, True))
        ctrlAlcoholic = Me.__BuildControlchkAlcoholic()
        parser.AddParsedSubObject(ctrlAlcoholic)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<label for=""chkAlcoholic"" style=""margin-left: 5px;"">Alcoholic</label><br />" & vbCrLf & "                                            <br />" & vbCrLf & "                                            "))
        ctrlStopped = Me.__BuildControlchkStopped()
        parser.AddParsedSubObject(ctrlStopped)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(68448, 421, True))
        ctrlAlcoholperday = Me.__BuildControltxtAlcoholperday()
        parser.AddParsedSubObject(ctrlAlcoholperday)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(68869, 289, True))
        ctrlAlcoholStop = Me.__BuildControltxtAlcoholStop()
        parser.AddParsedSubObject(ctrlAlcoholStop)
        ' The last resource block ends at offset 69429 (69158 + 271). It closes the section's
        ' markup after the alcohol stop-when box.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(69158, 271, True))
    End Sub

    ''' <summary>
    ''' Creates updatepanel3 and stores it in the page field. None of its content controls are built
    ''' at this point.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlupdatepanel3() As Global.System.Web.UI.UpdatePanel
        Dim __ctrl As New Global.System.Web.UI.UpdatePanel()
        updatepanel3 = __ctrl
        ' The CompiledTemplateBuilder wraps __BuildControl__control27, which the panel calls with
        ' its template container when the template is instantiated. Only then do the checklist and
        ' history controls exist and their page fields get set.
        __ctrl.ContentTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control27))
        __ctrl.ID = "updatepanel3"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the outer div for the second tab: a full-size box with the tab_contents class, a
    ''' TabPage div inside it, and updatepanel3 inside that.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltab_2_contents() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        tab_2_contents = __ctrl
        __ctrl.ID = "tab_2_contents"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "height: 100%;box-sizing: border-box;width: 100%;")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "tab_contents")
        ' data-menuid is a custom attribute rendered unchanged for client script to read. Nothing
        ' in this file reads it.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("data-menuid", "CAPSL")
        Dim panel As Global.System.Web.UI.UpdatePanel
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        ' The literals around the panel must stay balanced. This one opens the TabPage div, and
        ' the literal after the panel closes it.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <div class=""TabPage"" style=""height: 100%;box-sizing: border-box;width: 100%;"">" & vbCrLf & "                        "))
        panel = Me.__BuildControlupdatepanel3()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                "))
        Return __ctrl
    End Function

    ''' <summary>
    ''' Hidden input that holds "0" on the first request. On postback it takes whatever value the
    ''' browser posted, so client script can use it to carry state between requests.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlAccordionState() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        AccordionState = __ctrl
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "AccordionState"
        __ctrl.Value = "0"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Follows the same pattern as AccordionState: hidden, initial value "0", replaced by the
    ''' posted value on postback. Neither of these two hidden builders sets TemplateControl, unlike
    ''' the visible inputs.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlhidTabMenuID() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        hidTabMenuID = __ctrl
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidTabMenuID"
        __ctrl.Value = "0"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Yes item, with value "0", not "1". Code reading the pain-presence list has to treat "0" as
    ''' Yes.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control34() As Global.System.Web.UI.WebControls.ListItem
        Dim __ctrl As New Global.System.Web.UI.WebControls.ListItem()
        __ctrl.Value = "0"
        __ctrl.Text = "Yes"
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control35() As Global.System.Web.UI.WebControls.ListItem
        Dim __ctrl As New Global.System.Web.UI.WebControls.ListItem()
        __ctrl.Value = "1"
        __ctrl.Text = "No"
        Return __ctrl
    End Function

    ''' <summary>
    ''' None item, value "2", preselected. A fresh form therefore shows None, and SelectedValue is
    ''' "2" until the user picks another option.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control36() As Global.System.Web.UI.WebControls.ListItem
        Dim __ctrl As New Global.System.Web.UI.WebControls.ListItem()
        __ctrl.Value = "2"
        __ctrl.Selected = True
        __ctrl.Text = "None"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds Yes, No and None in that order, so each item's index equals its value: index 0 is
    ''' "0"/Yes, 1 is "1"/No, 2 is "2"/None. Reordering these Add calls would break that match for
    ''' any code that uses SelectedIndex in place of SelectedValue.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control33(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim itemYes As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control34()
        __ctrl.Add(itemYes)
        Dim itemNo As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control35()
        __ctrl.Add(itemNo)
        Dim itemNone As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control36()
        __ctrl.Add(itemNone)
    End Sub

    ''' <summary>
    ''' Pain-presence radio list laid out horizontally. One option is selected from the start, and a
    ''' user cannot clear a radio group, so a selection is present on every postback.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlrbtnlPresenceofPain() As Global.System.Web.UI.WebControls.RadioButtonList
        Dim __ctrl As New Global.System.Web.UI.WebControls.RadioButtonList()
        rbtnlPresenceofPain = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "rbtnlPresenceofPain"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "")
        __ctrl.RepeatDirection = Global.System.Web.UI.WebControls.RepeatDirection.Horizontal
        ' The items are added straight into the list's Items collection after the skin has been
        ' applied.
        Me.__BuildControl__control33(__ctrl.Items)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Hidden input for the pain type. Unlike the other two hidden fields, it is given no initial
    ''' Value here.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlhidPainType() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        hidPainType = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidPainType"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Pain scale image with a relative ../img path, which the browser resolves against the page's
    ''' URL. The max-width of 98% keeps the image inside its container.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlimgpainlevels() As Global.System.Web.UI.HtmlControls.HtmlImage
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlImage()
        imgpainlevels = __ctrl
        __ctrl.ID = "imgpainlevels"
        __ctrl.Src = "../img/PainScore.jpg"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "max-width:98%;")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Score-0 checkbox. The eleven boxes chkpain0 to chkpain10 are built the same way and differ
    ''' only in their page field and ID.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlchkpain0() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkpain0 = __ctrl
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkpain0"
        ' The painscore class is the only attribute the score boxes share, and it is what styling
        ' or script can use to treat them as one set.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "painscore")
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlchkpain1() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkpain1 = __ctrl
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkpain1"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "painscore")
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlchkpain2() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkpain2 = __ctrl
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkpain2"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "painscore")
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlchkpain3() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkpain3 = __ctrl
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkpain3"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "painscore")
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlchkpain4() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkpain4 = __ctrl
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkpain4"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "painscore")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Score-5 box, the middle of the 0 to 10 range, built the same way as the others.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlchkpain5() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkpain5 = __ctrl
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkpain5"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "painscore")
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlchkpain6() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkpain6 = __ctrl
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkpain6"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "painscore")
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlchkpain7() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkpain7 = __ctrl
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkpain7"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "painscore")
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlchkpain8() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkpain8 = __ctrl
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkpain8"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "painscore")
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlchkpain9() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkpain9 = __ctrl
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkpain9"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "painscore")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Score-10 box, the last of the set. None of the score boxes sets Value, tabindex or
    ''' TemplateControl. Because elements with a positive tabindex take focus first, the keyboard
    ''' visits the history fields (24 to 32) before any score box, and the score boxes follow in
    ''' document order.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlchkpain10() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkpain10 = __ctrl
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkpain10"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "painscore")
        Return __ctrl
    End Function
End Class

End Namespace
