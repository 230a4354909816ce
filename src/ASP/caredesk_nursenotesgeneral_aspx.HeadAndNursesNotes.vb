Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Partial Public Class caredesk_nursenotesgeneral_aspx
        Inherits Global.CareDesk_NurseNotesGeneral

        ''' <summary>
        ''' Shared, so it is set by the first page instance in the application domain. The resource
        ''' read and the dependency list are then reused by every later request.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds what ReadStringResource returned. The offset-and-length calls in both parts of
        ''' this class read slices of the page's string resource.
        ''' </summary>
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' AppRelativeVirtualPath is set before anything else so that page-relative paths resolve
        ''' from the ~/CareDesk/ folder. The one-time block runs only while __initialized is False.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/CareDesk/NurseNotesGeneral.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' New String(1) {} creates two slots, 0 and 1, because Visual Basic takes the
                ' upper bound rather than the count. A third dependency needs the bound raised to
                ' 2.
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/CareDesk/NurseNotesGeneral.aspx"
                dependencies(1) = "~/CareDesk/NurseNotesGeneral.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30000000 is about 347 days. It is set on every
            ' construction, not just inside the one-time block. ASP.NET applies ScriptTimeout only
            ' when debug compilation is off.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False means handlers such as Page_Load are not bound by name. The page's
        ''' events reach code only through Handles clauses or AddHandler.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' The title holds one literal child. __Render__control2 renders it as child 0 of the head.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim titleControl As New HtmlTitle()
            Dim parser As IParserAccessor = titleControl
            parser.AddParsedSubObject(New LiteralControl("Nurse Notes"))
            Return titleControl
        End Function

        ''' <summary>
        ''' The relative Href climbs one folder from CareDesk to the site's css folder. This link
        ''' becomes head child 1.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRPatientRecord.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        ''' <summary>
        ''' Becomes head child 2.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/NSStyle.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        ''' <summary>
        ''' Becomes head child 3.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRStyle.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        ''' <summary>
        ''' Becomes head child 4, the last one rendered before the first resource slice.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        ''' <summary>
        ''' Becomes head child 5. __Render__control2 renders it only after the first 546 characters
        ''' of resource text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery.datetimepicker.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        ''' <summary>
        ''' The children are added in a fixed order: the title at index 0, then the stylesheets from
        ''' __BuildControl__control4 through __BuildControl__control8 at indexes 1–5.
        ''' __Render__control2 addresses them by these positions, so inserting a child shifts every
        ''' later index.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim headControl As New HtmlHead("head")
            Dim titleControl As HtmlTitle = Me.__BuildControl__control3()
            Dim link1, link2, link3, link4, link5 As HtmlLink
            Dim parser As IParserAccessor = headControl
            parser.AddParsedSubObject(titleControl)
            link1 = Me.__BuildControl__control4()
            parser.AddParsedSubObject(link1)
            link2 = Me.__BuildControl__control5()
            parser.AddParsedSubObject(link2)
            link3 = Me.__BuildControl__control6()
            parser.AddParsedSubObject(link3)
            link4 = Me.__BuildControl__control7()
            parser.AddParsedSubObject(link4)
            link5 = Me.__BuildControl__control8()
            parser.AddParsedSubObject(link5)
            ' The render delegate replaces normal child rendering. The head outputs only what
            ' __Render__control2 writes, so a child added above but not rendered there never
            ' appears.
            headControl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control2))
            Return headControl
        End Function

        ''' <summary>
        ''' Renders children 0–4, then a resource slice, then child 5, then alternates resource
        ''' slices with values computed at render time. The slices are contiguous: 0 + 546 = 546,
        ''' 546 + 1257 = 1803, and so on to 29071 + 28983 = 58054. That is where the slice in
        ''' __BuildControlIPAdmissionDateSelDiv starts.
        ''' </summary>
        Private Sub __Render__control2(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(writer)
            parameterContainer.Controls(1).RenderControl(writer)
            parameterContainer.Controls(2).RenderControl(writer)
            parameterContainer.Controls(3).RenderControl(writer)
            parameterContainer.Controls(4).RenderControl(writer)
            Me.WriteUTF8ResourceString(writer, 0, 546, True)
            parameterContainer.Controls(5).RenderControl(writer)
            Me.WriteUTF8ResourceString(writer, 546, 1257, True)
            ' Request("EntryFrom") checks the query string, form, cookies and server variables in
            ' that order. JavaScriptStringEncode escapes quotes, backslashes and control
            ' characters for a JavaScript string literal but adds no surrounding quotes. A missing
            ' key yields Nothing, which encodes to an empty string.
            writer.Write(HttpUtility.JavaScriptStringEncode(Me.Request("EntryFrom")))
            Me.WriteUTF8ResourceString(writer, 1803, 1119, True)
            ' The "Type" request value goes through the same lookup and encoding as EntryFrom.
            writer.Write(HttpUtility.JavaScriptStringEncode(Me.Request("Type")))
            Me.WriteUTF8ResourceString(writer, 2922, 935, True)
            writer.Write(HttpUtility.JavaScriptStringEncode(Me.Request("EntryFrom")))
            Me.WriteUTF8ResourceString(writer, 3857, 8617, True)
            ' ClientID is the id the control renders with, including any naming-container prefix,
            ' so client script gets the real element id. The field must already be set when the
            ' head renders.
            writer.Write(Me.rbtnltetanusdate.ClientID)
            Me.WriteUTF8ResourceString(writer, 12474, 3744, True)
            ' InvariantCulture keeps "/" as a literal slash and renders tt as AM or PM. Under
            ' another culture, the date separator and the designators could change. The hh pattern
            ' gives two-digit hours from 01 to 12.
            writer.Write(DateTime.Now.ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture))
            Me.WriteUTF8ResourceString(writer, 16218, 4257, True)
            writer.Write(Me.rbtnlPresenceofPain.ClientID)
            Me.WriteUTF8ResourceString(writer, 20475, 757, True)
            ' rbtnlRespirationTypes is assigned only when updatepanel1's template runs, so that
            ' must happen before the head renders.
            writer.Write(Me.rbtnlRespirationTypes.ClientID)
            Me.WriteUTF8ResourceString(writer, 21232, 4296, True)
            ' Only the date part of Today is written, in day/month/year order with four-digit
            ' years.
            writer.Write(DateTime.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture))
            Me.WriteUTF8ResourceString(writer, 25528, 2809, True)
            ' Each DateTime.Now call is evaluated separately, so the three timestamps written by
            ' this method can differ if rendering crosses a second boundary.
            writer.Write(DateTime.Now.ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture))
            Me.WriteUTF8ResourceString(writer, 28337, 734, True)
            writer.Write(DateTime.Now.ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture))
            Me.WriteUTF8ResourceString(writer, 29071, 28983, True)
        End Sub

        ''' <summary>
        ''' The span is created empty and assigned to EntryDate so that page code can fill it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlEntryDate() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            Me.EntryDate = span
            span.ID = "EntryDate"
            Return span
        End Function

        ''' <summary>
        ''' Starts hidden through display none. Its literal slice runs from 58054 to 58054 + 282 =
        ''' 58336, right after the last slice written by the head.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlIPAdmissionDateSelDiv() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Me.IPAdmissionDateSelDiv = div
            div.ID = "IPAdmissionDateSelDiv"
            DirectCast(div, IAttributeAccessor).SetAttribute("class", "LGShadow LGBorder")
            DirectCast(div, IAttributeAccessor).SetAttribute("style", "display: none")
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(58054, 282, True))
            Return div
        End Function

        ''' <summary>
        ''' The "active" class marks Nurses Notes as the tab selected at load. Each tab li holds a
        ''' literal anchor whose rel names its content div. Anchors tab1 to tab8 are plain HTML, so
        ''' server code can reach only the li elements.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNUN() As HtmlGenericControl
            Dim item As New HtmlGenericControl("li")
            Me.NUN = item
            DirectCast(item, IAttributeAccessor).SetAttribute("class", "active")
            item.ID = "NUN"
            Dim parser As IParserAccessor = item
            parser.AddParsedSubObject(New LiteralControl("<a href=""#"" rel=""#tab_1_contents"" id=""tab1""" & vbCrLf & "                    class=""tab"">Nurses Notes</a>"))
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPSL() As HtmlGenericControl
            Dim item As New HtmlGenericControl("li")
            Me.PSL = item
            item.ID = "PSL"
            Dim parser As IParserAccessor = item
            parser.AddParsedSubObject(New LiteralControl("<a href=""#"" rel=""#tab_2_contents"" id=""tab2"" class=""tab"">Psychosocial</a>"))
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPAT() As HtmlGenericControl
            Dim item As New HtmlGenericControl("li")
            Me.PAT = item
            item.ID = "PAT"
            Dim parser As IParserAccessor = item
            parser.AddParsedSubObject(New LiteralControl("<a href=""#"" rel=""#tab_3_contents"" id=""tab3"" class=""tab"">Pain Assessment</a>"))
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNNL() As HtmlGenericControl
            Dim item As New HtmlGenericControl("li")
            Me.NNL = item
            item.ID = "NNL"
            Dim parser As IParserAccessor = item
            parser.AddParsedSubObject(New LiteralControl("<a href=""#"" rel=""#tab_4_contents"" id=""tab4"" class=""tab"">Nutritional/ Functional</a>"))
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPET() As HtmlGenericControl
            Dim item As New HtmlGenericControl("li")
            Me.PET = item
            item.ID = "PET"
            Dim parser As IParserAccessor = item
            parser.AddParsedSubObject(New LiteralControl("<a href=""#"" rel=""#tab_5_contents"" id=""tab5"" class=""tab"">Pediatric Assessment</a>"))
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlMEP() As HtmlGenericControl
            Dim item As New HtmlGenericControl("li")
            Me.MEP = item
            item.ID = "MEP"
            Dim parser As IParserAccessor = item
            parser.AddParsedSubObject(New LiteralControl("<a href=""#"" rel=""#tab_6_contents"" id=""tab6"" class=""tab"">Medication/ Procedures</a>"))
            Return item
        End Function

        ''' <summary>
        ''' Its rel "#tab_7_contents" matches the id of the div built by
        ''' __BuildControltab_7_contents.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlEMY() As HtmlGenericControl
            Dim item As New HtmlGenericControl("li")
            Me.EMY = item
            item.ID = "EMY"
            Dim parser As IParserAccessor = item
            parser.AddParsedSubObject(New LiteralControl("<a href=""#"" rel=""#tab_7_contents"" id=""tab7"" class=""tab"">Emergency</a>"))
            Return item
        End Function

        ''' <summary>
        ''' Visible False is server-side, so the li and its anchor are not rendered at all, not
        ''' merely hidden by CSS. Setting TGE.Visible to True at run time is what puts the Triage
        ''' tab into the page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTGE() As HtmlGenericControl
            Dim item As New HtmlGenericControl("li")
            Me.TGE = item
            item.ID = "TGE"
            item.Visible = False
            Dim parser As IParserAccessor = item
            parser.AddParsedSubObject(New LiteralControl("<a href=""#"" rel=""#tab_8_contents"" id=""tab8""" & vbCrLf & "                    class=""tab"">Triage</a>"))
            Return item
        End Function

        ''' <summary>
        ''' An UpdatePanel requires a ScriptManager on the page, and only one is allowed. This
        ''' manager carries the partial postbacks for updatepanel1 and the btnSave trigger.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim manager As New ScriptManager()
            Me.ScriptManager1 = manager
            manager.TemplateControl = Me
            manager.ID = "ScriptManager1"
            Return manager
        End Function

        ''' <summary>
        ''' Renders maxlength 30 for the browser to enforce. div_nextof_kin wraps this box.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxt_nextof_kin() As HtmlInputText
            Dim input As New HtmlInputText()
            Me.txt_nextof_kin = input
            DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txt_nextof_kin"
            DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 98%")
            input.MaxLength = 30
            Return input
        End Function

        ''' <summary>
        ''' Assigned to div_nextof_kin so page code can show, hide or restyle the wrapper together
        ''' with the input inside it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldiv_nextof_kin() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Me.div_nextof_kin = div
            div.TemplateControl = Me
            div.ID = "div_nextof_kin"
            DirectCast(div, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            DirectCast(div, IAttributeAccessor).SetAttribute("style", "border-style: none;")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            input = Me.__BuildControltxt_nextof_kin()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return div
        End Function

        ''' <summary>
        ''' Uses the same onkeypress filter as txtPregDays: a false return from numDotOnly blocks
        ''' the key. The maxlength is 30.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxt_KinMobile() As HtmlInputText
            Dim input As New HtmlInputText()
            Me.txt_KinMobile = input
            DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txt_KinMobile"
            DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 98%")
            input.MaxLength = 30
            DirectCast(input, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
            Return input
        End Function

        ''' <summary>
        ''' This wrapper is not stored in any page field, so code can reach it only through its
        ''' parent's Controls collection.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            div.TemplateControl = Me
            DirectCast(div, IAttributeAccessor).SetAttribute("class", "textdiv")
            DirectCast(div, IAttributeAccessor).SetAttribute("style", "border-style: none")
            Dim input As HtmlInputText
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            input = Me.__BuildControltxt_KinMobile()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return div
        End Function

        ''' <summary>
        ''' HtmlTextArea has no MaxLength property, so the limit of 1000 is written as a raw
        ''' maxlength attribute. Only the browser enforces it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtComplEntry() As HtmlTextArea
            Dim textArea As New HtmlTextArea()
            Me.txtComplEntry = textArea
            DirectCast(textArea, IAttributeAccessor).SetAttribute("class", "multy")
            textArea.Name = "message"
            DirectCast(textArea, IAttributeAccessor).SetAttribute("style", "width: 90%; resize: none;")
            textArea.ID = "txtComplEntry"
            DirectCast(textArea, IAttributeAccessor).SetAttribute("placeholder", "Chief Complaints")
            DirectCast(textArea, IAttributeAccessor).SetAttribute("maxlength", "1000")
            Return textArea
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDiv1() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Me.Div1 = div
            div.TemplateControl = Me
            div.ID = "Div1"
            Dim textArea As HtmlTextArea
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            textArea = Me.__BuildControltxtComplEntry()
            parser.AddParsedSubObject(textArea)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return div
        End Function

        ''' <summary>
        ''' The class attribute carries two classes, multy and Mandatory. The browser limits typing
        ''' to 1900 characters.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtNurseNote() As HtmlTextArea
            Dim textArea As New HtmlTextArea()
            Me.txtNurseNote = textArea
            DirectCast(textArea, IAttributeAccessor).SetAttribute("class", "multy Mandatory")
            textArea.Name = "message"
            DirectCast(textArea, IAttributeAccessor).SetAttribute("maxlength", "1900")
            DirectCast(textArea, IAttributeAccessor).SetAttribute("style", "width: 90%; resize: none;")
            textArea.ID = "txtNurseNote"
            DirectCast(textArea, IAttributeAccessor).SetAttribute("placeholder", "Nursing Notes")
            Return textArea
        End Function

        ''' <summary>
        ''' Assigned to Div2 so the nursing-note area can be handled as one block through its
        ''' wrapper.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDiv2() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Me.Div2 = div
            div.TemplateControl = Me
            div.ID = "Div2"
            Dim textArea As HtmlTextArea
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            textArea = Me.__BuildControltxtNurseNote()
            parser.AddParsedSubObject(textArea)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return div
        End Function

        ''' <summary>
        ''' Uses the same 1900 limit and styling as txtNurseNote, but only the multy class.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPastHistory() As HtmlTextArea
            Dim textArea As New HtmlTextArea()
            Me.txtPastHistory = textArea
            DirectCast(textArea, IAttributeAccessor).SetAttribute("class", "multy")
            textArea.Name = "message"
            DirectCast(textArea, IAttributeAccessor).SetAttribute("maxlength", "1900")
            DirectCast(textArea, IAttributeAccessor).SetAttribute("style", "width: 90%; resize: none;")
            textArea.ID = "txtPastHistory"
            DirectCast(textArea, IAttributeAccessor).SetAttribute("placeholder", "Past History")
            Return textArea
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDiv4() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Me.Div4 = div
            div.TemplateControl = Me
            div.ID = "Div4"
            Dim textArea As HtmlTextArea
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            textArea = Me.__BuildControltxtPastHistory()
            parser.AddParsedSubObject(textArea)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return div
        End Function

        ''' <summary>
        ''' Built the same way as txtPastHistory, with its own placeholder.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtfamilyHistory() As HtmlTextArea
            Dim textArea As New HtmlTextArea()
            Me.txtfamilyHistory = textArea
            DirectCast(textArea, IAttributeAccessor).SetAttribute("class", "multy")
            textArea.Name = "message"
            DirectCast(textArea, IAttributeAccessor).SetAttribute("maxlength", "1900")
            DirectCast(textArea, IAttributeAccessor).SetAttribute("style", "width: 90%; resize: none;")
            textArea.ID = "txtfamilyHistory"
            DirectCast(textArea, IAttributeAccessor).SetAttribute("placeholder", "Family History")
            Return textArea
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDiv5() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Me.Div5 = div
            div.TemplateControl = Me
            div.ID = "Div5"
            Dim textArea As HtmlTextArea
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            textArea = Me.__BuildControltxtfamilyHistory()
            parser.AddParsedSubObject(textArea)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return div
        End Function

        ''' <summary>
        ''' The arrival-mode values are the strings "0" to "5", in the order they are added.
        ''' Selected makes "None" the default on a fresh page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As ListItem
            Dim item As New ListItem()
            item.Value = "0"
            item.Selected = True
            item.Text = "None"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As ListItem
            Dim item As New ListItem()
            item.Value = "1"
            item.Text = "Ambulatory"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As ListItem
            Dim item As New ListItem()
            item.Value = "2"
            item.Text = "Stretcher"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As ListItem
            Dim item As New ListItem()
            item.Value = "3"
            item.Text = "Wheel Chair"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As ListItem
            Dim item As New ListItem()
            item.Value = "4"
            item.Text = "Carried"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As ListItem
            Dim item As New ListItem()
            item.Value = "5"
            item.Text = "Other"
            Return item
        End Function

        ''' <summary>
        ''' Adds the items in order, so each item's index equals its value: Carried is index 4 with
        ''' value "4". Picking "Wheel Chair" posts "3" and gives SelectedIndex 3. Reordering the Add
        ''' calls breaks that match.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal items As ListItemCollection)
            Dim noneItem As ListItem = Me.__BuildControl__control12()
            items.Add(noneItem)
            Dim ambulatoryItem As ListItem = Me.__BuildControl__control13()
            items.Add(ambulatoryItem)
            Dim stretcherItem As ListItem = Me.__BuildControl__control14()
            items.Add(stretcherItem)
            Dim wheelChairItem As ListItem = Me.__BuildControl__control15()
            items.Add(wheelChairItem)
            Dim carriedItem As ListItem = Me.__BuildControl__control16()
            items.Add(carriedItem)
            Dim otherItem As ListItem = Me.__BuildControl__control17()
            items.Add(otherItem)
        End Sub

        ''' <summary>
        ''' The skin is applied before the ID, Style and items, so explicit settings override it.
        ''' The list is fully populated by __BuildControl__control11 before it is returned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnlArrivalMode() As RadioButtonList
            Dim list As New RadioButtonList()
            Me.btnlArrivalMode = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "btnlArrivalMode"
            DirectCast(list, IAttributeAccessor).SetAttribute("Style", "margin-left: 30px;")
            Me.__BuildControl__control11(list.Items)
            Return list
        End Function

        ''' <summary>
        ''' Despite its name, this is a TextBox. Enabled False renders it disabled, so its text is
        ''' not posted while it stays disabled. The maxlength is 30.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldiv_otherMode() As TextBox
            Dim textBox As New TextBox()
            Me.div_otherMode = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "div_otherMode"
            DirectCast(textBox, IAttributeAccessor).SetAttribute("class", "textdiv")
            DirectCast(textBox, IAttributeAccessor).SetAttribute("Style", "margin-left: 30px;")
            textBox.Enabled = False
            textBox.MaxLength = 30
            Return textBox
        End Function

        ''' <summary>
        ''' The first item of a second list, with value "0" and selected by default, like "None" in
        ''' the arrival-mode list.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As ListItem
            Dim item As New ListItem()
            item.Value = "0"
            item.Selected = True
            item.Text = "None"
            Return item
        End Function

        ''' <summary>
        ''' Value "1". The values here also follow the order in which the items are meant to be
        ''' added.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As ListItem
            Dim item As New ListItem()
            item.Value = "1"
            item.Text = "Spouse"
            Return item
        End Function

        ''' <summary>
        ''' Value "2", the next in sequence after "Spouse".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As ListItem
            Dim item As New ListItem()
            item.Value = "2"
            item.Text = "Relative"
            Return item
        End Function
    End Class
End Namespace
