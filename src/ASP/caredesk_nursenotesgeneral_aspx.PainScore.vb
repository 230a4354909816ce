Option Explicit On

Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl


Namespace ASP
Partial Public Class caredesk_nursenotesgeneral_aspx
    Inherits Global.CareDesk_NurseNotesGeneral

    '''<summary>
    '''Control __BuildControldiv_painscore.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControldiv_painscore() As System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __parser As System.Web.UI.IParserAccessor

        ' A plain div is the wrapper, and every later child is appended to it through the parser
        ' interface, so the order of the AddParsedSubObject calls below is the order in which the
        ' markup renders.
        __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        ' The new div is stored in the page's div_painscore field before any child is added, so
        ' other page code can reach the panel through that field once this method has run.
        Me.div_painscore = __ctrl
        ' Setting TemplateControl ties the div to this page, so any relative path it resolves is
        ' taken relative to the page.
        __ctrl.TemplateControl = Me
        ' The parser accessor is the channel for adding children. AddParsedSubObject places each
        ' one in the div's Controls collection in the order it is called.
        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' The server ID matches the field name assigned above. Any lookup of the panel by name
        ' must use this exact string.
        __ctrl.ID = "div_painscore"
        ' The style is written as a raw attribute, so it renders verbatim. display: block shows
        ' the panel on first render, and the 56% height is taken from the div's containing block,
        ' so the panel's height follows its parent's.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: block;width: 100%;box-sizing: border-box;height: 56%;")

        ' CreateResourceBasedLiteralControl copies a block of static markup out of the page's
        ' compiled string resource, taking an offset and a length. Here 69429 plus 439 gives
        ' 69868, exactly where the next block starts, so the two blocks are consecutive slices
        ' with the image placed between them.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(69429, 439, True))
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlImage
        ' The image builder returns its own HtmlImage, which is added between the two resource
        ' slices. Moving these lines would pull the image out of the markup that surrounds it.
        __ctrl2 = Me.__BuildControlimgpainlevels()
        __parser.AddParsedSubObject(__ctrl2)
        ' This slice ends where __BuildControl__control38 begins: 69868 plus 459 is 70327, the
        ' offset used there. The cell that holds chkpain0 must be opened before this point,
        ' because the literal added after chkpain0 starts with a closing </td>.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(69868, 459, True))
        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        ' chkpain0 through chkpain10 are eleven check boxes, each built by its own builder and
        ' placed in its own table cell. The literal after each box closes that box's cell and
        ' opens the next one.
        __ctrl9 = Me.__BuildControlchkpain0()
        __parser.AddParsedSubObject(__ctrl9)
        ' The cells alternate. Those opened for chkpain1, 3, 5, 7 and 9 carry class ClsWongBaker,
        ' and those for chkpain2, 4, 6, 8 and 10 do not. All of these cells are 5% wide and
        ' left-aligned. The ChrW(13) and ChrW(10) pairs only reproduce line breaks and indentation
        ' in the emitted HTML.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style=""text-align: left;width: 5%;"" class=""ClsWongBaker"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl10 = Me.__BuildControlchkpain1()
        __parser.AddParsedSubObject(__ctrl10)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                 </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style=""text-align: left;width: 5%;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl11 = Me.__BuildControlchkpain2()
        __parser.AddParsedSubObject(__ctrl11)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style=""text-align: left;width: 5%;"" class=""ClsWongBaker"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl12 = Me.__BuildControlchkpain3()
        __parser.AddParsedSubObject(__ctrl12)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                 </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style=""text-align: left;width: 5%;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl13 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl13 = Me.__BuildControlchkpain4()
        __parser.AddParsedSubObject(__ctrl13)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style=""text-align: left;width: 5%;"" class=""ClsWongBaker"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl14 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl14 = Me.__BuildControlchkpain5()
        __parser.AddParsedSubObject(__ctrl14)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style=""text-align: left;width: 5%;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl15 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl15 = Me.__BuildControlchkpain6()
        __parser.AddParsedSubObject(__ctrl15)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style=""text-align: left;width: 5%;"" class=""ClsWongBaker"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl16 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl16 = Me.__BuildControlchkpain7()
        __parser.AddParsedSubObject(__ctrl16)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style=""text-align: left;width: 5%;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl17 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl17 = Me.__BuildControlchkpain8()
        __parser.AddParsedSubObject(__ctrl17)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style=""text-align: left;width: 5%;"" class=""ClsWongBaker"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl18 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl18 = Me.__BuildControlchkpain9()
        __parser.AddParsedSubObject(__ctrl18)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                 </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <td style=""text-align: left;width: 5%;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl19 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        ' chkpain10 is the last box. Ten of the cells opened by these literals, at 5% each,
        ' account for half of the table's width.
        __ctrl19 = Me.__BuildControlchkpain10()
        __parser.AddParsedSubObject(__ctrl19)
        ' The final literal closes the last cell, the row and the table, so the table and row must
        ' have been opened in the resource markup above. Adding another check box means inserting
        ' a builder call and a cell-opening literal before this line, not after it.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </table>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))
        ' Returning the div hands back the finished subtree. Nothing in this method adds the div
        ' to a parent, so it appears only where a caller places it.
        __BuildControldiv_painscore = __ctrl

    End Function

    ''' <summary>
    ''' This method fills a container passed in by its caller instead of creating its own control,
    ''' the shape used to build a template's contents. It adds a single slice of static markup and
    ''' no server controls, so nothing in it binds data or raises events.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control38(ByVal __ctrl As System.Web.UI.Control)
        ' The Control is assigned to an IParserAccessor variable by implicit conversion, which
        ' works because every Control implements that interface.
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        ' The offset 70327 continues directly after the div's second slice (69868 + 459), so the
        ' resource blocks are read in the order the markup appears. The slice is 2000 characters
        ' long.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(70327, 2000, True))

    End Sub

    ''' <summary>
    ''' This builder creates the hidden field that carries the row's slno. A fresh instance is built
    ''' for each Repeater item, so each row holds its own copy.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control40() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        ' The handler is attached before the control joins the tree. It does nothing until
        ' DataBind runs on the Repeater, which raises DataBinding on each control in the item.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control40
        ' Every row reuses the ID hdnPainSlno. The RepeaterItem is a naming container, so the
        ' rendered client IDs still differ per row, and server code finds a given row's field
        ' through that item's FindControl.
        __ctrl.ID = "hdnPainSlno"
        __BuildControl__control40 = __ctrl
    End Function

    ''' <summary>
    ''' This handler copies slno from the current data item into the hidden field's value, so the
    ''' row key is posted back with the form.
    ''' </summary>
    Sub __DataBinding__control40(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        ' BindingContainer is the nearest naming container above the control, here the
        ' RepeaterItem. The cast throws InvalidCastException if this control is ever placed
        ' outside a Repeater item template.
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' DataItem is used late bound, so any row type with a default indexer that takes a column
        ' name works, such as a DataRowView. A missing column fails at bind time. Convert.ToString
        ' turns DBNull into an empty string and formats numbers by the current culture, so an slno
        ' of 12 becomes "12".
        target.Value = Convert.ToString(Container.DataItem("slno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub


    ''' <summary>
    ''' This builder creates the hidden field for the row's NP_location. It follows the slno field's
    ''' pattern and differs only in ID and bound column.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control41() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control41
        __ctrl.ID = "hdnPainLocation"
        __BuildControl__control41 = __ctrl
    End Function
    Sub __DataBinding__control41(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' The raw location is kept here and is also shown, HTML-encoded, in the second visible
        ' cell through the literal's bound string 1.
        target.Value = Convert.ToString(Container.DataItem("NP_location"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub


    ''' <summary>
    ''' This builder creates the hidden field for NP_INTENSITY, again one fresh instance per row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control42() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control42
        __ctrl.ID = "hdnPainIntensity"
        __BuildControl__control42 = __ctrl
    End Function
    Sub __DataBinding__control42(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' NP_INTENSITY is bound only here. The visible cells show NP_INTENSITYDESC instead, so the
        ' raw value reaches the client only through this field.
        target.Value = Convert.ToString(Container.DataItem("NP_INTENSITY"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' This builder creates the hidden field holding the intensity description for the row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control43() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control43
        __ctrl.ID = "hdnpainintensityDesc"
        __BuildControl__control43 = __ctrl
    End Function

    Sub __DataBinding__control43(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' This is the same NP_INTENSITYDESC text that the third visible cell displays.
        target.Value = Convert.ToString(Container.DataItem("NP_INTENSITYDESC"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' This builder creates the hidden field for the row's frequency.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control44() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control44
        __ctrl.ID = "hdnPainFrequency"
        __BuildControl__control44 = __ctrl
    End Function
    Sub __DataBinding__control44(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' NP_FREQ feeds both this hidden field and the fourth visible cell.
        target.Value = Convert.ToString(Container.DataItem("NP_FREQ"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' This builder creates the hidden field for the row's duration.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control45() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control45
        __ctrl.ID = "hdnPainDuration"
        __BuildControl__control45 = __ctrl
    End Function
    Sub __DataBinding__control45(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' NP_DURATION is also shown in the sixth visible cell, after the character description.
        target.Value = Convert.ToString(Container.DataItem("NP_DURATION"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' This builder creates the hidden field for NP_CHAR. Its ID uses the prefix hid rather than
    ''' hdn, so lookups must use the string exactly as written.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control46() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control46
        __ctrl.ID = "hidPainCharacter"
        __BuildControl__control46 = __ctrl
    End Function

    Sub __DataBinding__control46(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Like NP_INTENSITY, NP_CHAR appears only in this hidden field. The visible cell shows
        ' NP_CHARDESC.
        target.Value = Convert.ToString(Container.DataItem("NP_CHAR"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' This builder creates the hidden field for the character description.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control47() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control47
        __ctrl.ID = "hidPainCharDesc"
        __BuildControl__control47 = __ctrl
    End Function

    Sub __DataBinding__control47(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' NP_CHARDESC is bound here and again as the fifth visible cell's text.
        target.Value = Convert.ToString(Container.DataItem("NP_CHARDESC"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub


    ''' <summary>
    ''' This builder creates the hidden field for the row's ItemCancel value.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control48() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control48
        __ctrl.ID = "hdnItemCancel"
        __BuildControl__control48 = __ctrl
    End Function

    Sub __DataBinding__control48(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' ItemCancel is never displayed. It reaches the page only through this hidden field.
        target.Value = Convert.ToString(Container.DataItem("ItemCancel"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' This builder creates the hidden field for NP_RADIATION, the last hidden field in the row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control49() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control49
        __ctrl.ID = "hdnRadiation"
        __BuildControl__control49 = __ctrl
    End Function

    Sub __DataBinding__control49(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' NP_RADIATION is bound twice: here and as the seventh displayed string.
        target.Value = Convert.ToString(Container.DataItem("NP_RADIATION"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' This builder creates one literal that renders the row's visible cells by interleaving fixed
    ''' markup with bound text, so a single control covers seven cells.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control50() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl
        ' The arguments are 8 static strings and 7 bound strings. On render the control writes
        ' static 0, bound 0, static 1, bound 1 and so on, ending with static 7, so there is always
        ' one more static string than bound ones.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(8, 7)

        __ctrl.TemplateControl = Me
        ' Static 0 is only whitespace, so bound string 0 (slno) lands inside the first cell, which
        ' the row's leading literal already opened, right after the hidden fields.
        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                ")
        ' Statics 1 to 6 each close the previous cell and open a new one. This gives bound strings
        ' 1 to 6 a cell each: location, intensity description, frequency, character description,
        ' duration and radiation, in that order.
        __ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            <td class=''>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                ")
        __ctrl.SetStaticString(2, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            <td class=''>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                ")
        __ctrl.SetStaticString(3, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            <td class=''>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                ")
        __ctrl.SetStaticString(4, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            <td class=''>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                ")
        __ctrl.SetStaticString(5, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            <td class=''>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                ")
        __ctrl.SetStaticString(6, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            <td class=''>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                ")
        ' The last static string opens a narrow 10px cell and leaves it open. The edit button
        ' added next fills that cell, and the literal after the button closes it.
        __ctrl.SetStaticString(7, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            <td class='' style=""width: 10px"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                ")
        ' The static markup is fixed at build time. The bound slots receive text only when
        ' DataBinding fires.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control50
        __BuildControl__control50 = __ctrl
    End Function

    ''' <summary>
    ''' This handler fills the seven bound slots from the current row. Each value is HTML-encoded,
    ''' so a stored value containing characters such as &lt; is shown as text instead of being read
    ''' as markup.
    ''' </summary>
    Sub __DataBind__control50(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        ' The same RepeaterItem cast applies here. The literal must sit directly inside a Repeater
        ' item.
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' slno is the only column with an explicit DBNull check. IIf evaluates both branches
        ' before choosing, and either way a null slno yields an empty first cell.
        target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(Container.DataItem("slno")), "", Container.DataItem("slno")), System.Globalization.CultureInfo.CurrentCulture)))
        ' The remaining columns rely on Convert.ToString, which already gives an empty string for
        ' DBNull, so a null location or frequency renders as an empty cell.
        target.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("NP_location"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(2, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("NP_INTENSITYDESC"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(3, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("NP_FREQ"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(4, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("NP_CHARDESC"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(5, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("NP_DURATION"), System.Globalization.CultureInfo.CurrentCulture)))
        ' Index 6 is the last bound slot. Adding a displayed column means raising both counts
        ' passed to the constructor and adding a static string for its cell.
        target.SetDataBoundString(6, HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("NP_RADIATION"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub


    ''' <summary>
    ''' This builder creates the row's edit button. A click posts back, and because ImageButton
    ''' bubbles its command, the Repeater raises ItemCommand with CommandName EditRow and this row's
    ''' slno as the argument.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control51() As System.Web.UI.WebControls.ImageButton

        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        __ctrl = New System.Web.UI.WebControls.ImageButton
        __ctrl.TemplateControl = Me
        ' The skin is applied first so that the properties set on the following lines override
        ' anything the page's style sheet theme supplies.
        __ctrl.ApplyStyleSheetSkin(Me)
        ' The relative image path is resolved against this page because TemplateControl was set
        ' above.
        __ctrl.ImageUrl = "../Img/Edit.png"
        __ctrl.Attributes("Style") = "padding: 2px"
        __ctrl.CommandName = "EditRow"
        __ctrl.CssClass = "NewButton"
        ' Like the hidden fields, this ID repeats in every row and stays distinct on the client
        ' through the RepeaterItem naming container.
        __ctrl.ID = "DietListingimgEdit"
        __ctrl.ToolTip = "Edit Item"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control51
        __BuildControl__control51 = __ctrl
    End Function

    Sub __DataBinding__control51(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.WebControls.ImageButton
        target = CType(sender, System.Web.UI.WebControls.ImageButton)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' The row's slno becomes the command argument, which tells the command's receiver which
        ' row was clicked. A null slno gives an empty argument.
        target.CommandArgument = Convert.ToString(Container.DataItem("slno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' This builder creates the row's delete button, the counterpart of the edit button, with its
    ''' own image, padding and command name.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control52() As System.Web.UI.WebControls.ImageButton

        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        __ctrl = New System.Web.UI.WebControls.ImageButton
        __ctrl.TemplateControl = Me
        ' As with the edit button, the skin is applied before the explicit properties so that
        ' those properties win.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "DietListingimgDelete"
        __ctrl.Attributes("title") = "Clear"
        __ctrl.Attributes("Style") = "padding: 0px; cursor: pointer;"

        __ctrl.CssClass = "NewButton"
        __ctrl.ImageUrl = "../Img/Clear.png"
        __ctrl.ToolTip = "Delete Row"
        ' The command name is a plain string, so any comparison against it must use exactly
        ' "DeleteRow".
        __ctrl.CommandName = "DeleteRow"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control52
        __BuildControl__control52 = __ctrl
    End Function

    Sub __DataBinding__control52(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.WebControls.ImageButton
        target = CType(sender, System.Web.UI.WebControls.ImageButton)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Edit and delete carry the same slno, so one key identifies the row for both commands.
        target.CommandArgument = Convert.ToString(Container.DataItem("slno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' This method builds the contents of one Repeater item: a table row whose first cell holds all
    ''' ten hidden fields plus the slno text, followed by the display cells, an edit cell and a
    ''' delete cell. It takes the container to fill, and because each call runs every builder again,
    ''' each item gets its own fresh controls.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control39(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        ' This literal opens the row and its first cell. Everything up to the bound literal's
        ' first closing </td> shares this cell.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            <td class=''>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputHidden
        ' The hidden fields are added in a fixed order: slno, location, intensity, intensity
        ' description, frequency, duration, character, character description, cancel flag and
        ' radiation. Each is separated by a whitespace-only literal.
        __ctrl1 = Me.__BuildControl__control40()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl2 = Me.__BuildControl__control41()
        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl4 = Me.__BuildControl__control42()
        __parser.AddParsedSubObject(__ctrl4)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl5 = Me.__BuildControl__control43()
        __parser.AddParsedSubObject(__ctrl5)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))


        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl6 = Me.__BuildControl__control44()
        __parser.AddParsedSubObject(__ctrl6)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl7 = Me.__BuildControl__control45()
        __parser.AddParsedSubObject(__ctrl7)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl8 = Me.__BuildControl__control46()
        __parser.AddParsedSubObject(__ctrl8)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))


        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl9 = Me.__BuildControl__control47()
        __parser.AddParsedSubObject(__ctrl9)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))


        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl10 = Me.__BuildControl__control48()
        __parser.AddParsedSubObject(__ctrl10)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))

        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl11 = Me.__BuildControl__control49()
        __parser.AddParsedSubObject(__ctrl11)

        ' No separator literal precedes the bound literal. Its static string 0 supplies the
        ' whitespace, and its first bound string, slno, renders right after the last hidden field
        ' in the same cell.
        Dim __ctrl3 As System.Web.UI.DataBoundLiteralControl
        __ctrl3 = Me.__BuildControl__control50()
        __parser.AddParsedSubObject(__ctrl3)

        Dim __ctrl12 As System.Web.UI.WebControls.ImageButton
        ' The edit button goes into the 10px cell that the bound literal's last static string left
        ' open.
        __ctrl12 = Me.__BuildControl__control51()
        __parser.AddParsedSubObject(__ctrl12)

        ' This literal closes the edit cell and opens a second 10px cell for the delete button.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            <td class='' style=""width: 10px"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                                "))
        Dim __ctrl13 As System.Web.UI.WebControls.ImageButton
        __ctrl13 = Me.__BuildControl__control52()
        __parser.AddParsedSubObject(__ctrl13)
        ' This literal closes the delete cell and the row. The trailing whitespace separates this
        ' item's markup from the next item's.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))


    End Sub

End Class
End Namespace
