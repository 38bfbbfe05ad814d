Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class emr_vitals_aspx
    Inherits Global.EMR_Vitals

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control69() As System.Web.UI.HtmlControls.HtmlInputText
        ' Each call makes a new box, so every instantiation of the template owns its own control
        ' and its own posted value.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ' With TemplateControl set to the page, anything the box resolves through its template,
        ' such as a relative path, resolves against this page and not against the container it
        ' ends up in.
        ctrl.TemplateControl = Me
        ' IAttributeAccessor writes straight into the attribute collection. That is the same route
        ' the page parser takes for attributes written in markup, so the tag renders type="text"
        ' as given.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Name = "txtComp9"
        ' MaxLength renders as the maxlength attribute, which stops the browser at 7 characters.
        ' For example, 1234.56 fits, while the eighth key of 12345.67 is refused.
        ctrl.MaxLength = 7
        
        ' On postback the typed value is matched back by the box's UniqueID, which is built from
        ' this ID and its naming containers. The template must therefore be instantiated again
        ' with the same IDs in the same place before post data loads, or the entry is not
        ' restored.
        ctrl.ID = "txtComp9"
        ' The inline handler returns whatever numDotOnly returns, and a false return from
        ' onkeypress cancels that key in the browser. The filter therefore works only where that
        ' script function is loaded on the page.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        ' autocomplete off tells the browser not to offer earlier typed values for this field.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' The six boxes built in this file share this inline style, so their cells stay the same
        ' width. Raising MaxLength on one box does not widen it.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
        Return ctrl
    End Function
    
    ''' <summary>
    ''' txtComp10 repeats the txtComp9 setup, with only the ID changed. The ID numbers rise in the
    ''' same order in which the template builder below adds the boxes to the row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control70() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Name = "txtComp10"
        ctrl.MaxLength = 7
        
        ' Each ID must be unique among the boxes of one instantiation, because two controls with
        ' the same ID in one naming container fail when the control tree is built.
        ctrl.ID = "txtComp10"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
        Return ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control71() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Name = "txtComp11"
        ' Each box carries its own maxlength, so changing the cap on one box leaves the others at
        ' 7.
        ctrl.MaxLength = 7
        
        ctrl.ID = "txtComp11"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
        Return ctrl
    End Function
    
    ''' <summary>
    ''' txtComp12 is the fifth box added to the row, after control68's box and txtComp9 to
    ''' txtComp11.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control72() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Name = "txtComp12"
        ctrl.MaxLength = 7
        
        ctrl.ID = "txtComp12"
        ' Every box built in this file uses the same numDotOnly handler, so changing what that
        ' function accepts changes all six of these entry cells at once.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
        Return ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control73() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Name = "txtComp13"
        ctrl.MaxLength = 7
        
        ctrl.ID = "txtComp13"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
        Return ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control74() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Name = "txtComp14"
        ctrl.MaxLength = 7
        
        ' txtComp14 is the last box the template adds, and only the closing markup block follows
        ' it.
        ctrl.ID = "txtComp14"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Fills the control it is handed with one row of entry cells: opening markup, then seven text
    ''' boxes separated by literals that close one cell and open the next, then closing markup.
    ''' Children are appended, so the order of calls here is both the render order and the order of
    ''' the boxes in the control tree.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control67(ByVal __ctrl As System.Web.UI.Control)
        ' IParserAccessor hands each child to the container's own AddParsedSubObject, so the
        ' container receives them as it would children parsed from markup.
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        ' The opening markup is read from the page's string resource at the given position and
        ' length instead of being spelled out here. The true argument marks that block as
        ' ASCII-only text.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3158, 2036, true))
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputText
        ' The first box comes from control68 and starts the row's run of entry cells.
        __ctrl1 = Me.__BuildControl__control68()
        __parser.AddParsedSubObject(__ctrl1)
        ' Each literal between boxes closes the previous cell and opens the next one with class
        ' TableData FS11. Adding or removing a box means adding or removing one such literal with
        ' it, or a td is left unclosed.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            " & _ 
                "                            <td align=""center"" nowrap="""" class=""TableData FS11"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl2 = Me.__BuildControl__control69()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            " & _ 
                "                            <td align=""center"" nowrap="""" class=""TableData FS11"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl3 = Me.__BuildControl__control70()
        __parser.AddParsedSubObject(__ctrl3)
        ' The CrLf and spaces in these literals only keep the markup readable. The td tags are the
        ' part the layout depends on.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            " & _ 
                "                            <td align=""center"" nowrap="""" class=""TableData FS11"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl4 = Me.__BuildControl__control71()
        __parser.AddParsedSubObject(__ctrl4)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            " & _ 
                "                            <td align=""center"" nowrap="""" class=""TableData FS11"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl5 = Me.__BuildControl__control72()
        __parser.AddParsedSubObject(__ctrl5)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            " & _ 
                "                            <td align=""center"" nowrap="""" class=""TableData FS11"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl6 = Me.__BuildControl__control73()
        __parser.AddParsedSubObject(__ctrl6)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            " & _ 
                "                            <td align=""center"" nowrap="""" class=""TableData FS11"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlInputText
        ' Unlike the boxes before it, this one is followed by no literal that opens another cell.
        ' The markup after it comes only from the closing resource block.
        __ctrl7 = Me.__BuildControl__control74()
        __parser.AddParsedSubObject(__ctrl7)
        ' The closing block comes from the same string resource as the opening one, at its own
        ' position and length.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5194, 410, true))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control79() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ' Two static slots and one bound slot render in the order static 0, bound 0, static 1, so
        ' the bound date sits between two runs of line break and indentation.
        ctrl = New System.Web.UI.DataBoundLiteralControl(2,1)
        ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    ")
        ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    ")
        ' The date is not known when the control is built. It is filled in only when the item's
        ' data binding reaches this control.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control79
        Return ctrl
    End Function
    
    ''' <summary>
    ''' Reaches the row through the literal's BindingContainer, which is the RepeaterItem the
    ''' literal was instantiated into.
    ''' </summary>
    Public Sub __DataBind__control79(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ctrl = CType(sender,System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        ' CDate throws on a DBNull ENT_DATE, so every bound row needs an entry date or the bind
        ' stops with an exception. A string value is parsed with the current culture.
        Container = CType(ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' hh is the 12-hour clock and tt the AM/PM designator, so an entry at 14:05 shows as 02:05
        ' PM. ToString gets no provider, so the month abbreviation and the designator come from
        ' the current culture, and a culture with empty designators drops the AM/PM part.
        ctrl.SetDataBoundString(0, System.Convert.ToString(CDate(Container.DataItem("ENT_DATE")).ToString("dd MMM yyyy hh:mm tt"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control80() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ' The field's value is written into the page and posted back with the form, so client
        ' script and the server both read the string the binding set.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' hidDate repeats in every row like the other per-row fields, and each row's copy carries
        ' only that row's date.
        ctrl.ID = "hidDate"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control80
        Return ctrl
    End Function
    
    Public Sub __DataBinding__control80(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' The same ENT_DATE drives both the shown text and this field, but here the time is
        ' dropped. The slash is the culture's date separator, so under a culture that uses dots,
        ' day 3 of April comes out as 03.04 and then the year. Anything that splits this value on
        ' "/" must run under a culture whose separator is "/".
        ctrl.Value = System.Convert.ToString(CDate(Container.DataItem("ENT_DATE")).ToString("dd/MM/yyyy"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control81() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' hdnHR, hdnHRMin and hdnHRMax are built in adjacent builders as one reading-and-limits
        ' group.
        ctrl.ID = "hdnHR"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control81
        Return ctrl
    End Function
    
    Public Sub __DataBinding__control81(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' DataItem is typed Object, so the lookup by "HR" is late-bound and resolved at run time
        ' against whatever object the item holds. A misspelled column name compiles and fails only
        ' when the row binds.
        ctrl.Value = System.Convert.ToString(Container.DataItem("HR"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control82() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnHRMin"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control82
        Return ctrl
    End Function
    
    Public Sub __DataBinding__control82(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' A null HR_PANIC_MIN becomes an empty string just as a null reading does. An empty field
        ' therefore means no lower limit was bound for the row, not a limit of zero.
        ctrl.Value = System.Convert.ToString(Container.DataItem("HR_PANIC_MIN"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control83() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnHRMax"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control83
        Return ctrl
    End Function
    
    Public Sub __DataBinding__control83(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' An integer limit such as 120 comes out as "120" under any culture. Only fractional
        ' limits pick up the culture's decimal separator.
        ctrl.Value = System.Convert.ToString(Container.DataItem("HR_PANIC_MAX"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control84() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' HEADC starts the next group, and its three fields follow the same reading, minimum,
        ' maximum order as the HR group.
        ctrl.ID = "hdnHEADC"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control84
        Return ctrl
    End Function
    
    Public Sub __DataBinding__control84(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ctrl.Value = System.Convert.ToString(Container.DataItem("HEADC"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control85() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnHEADCMin"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control85
        Return ctrl
    End Function
    
    Public Sub __DataBinding__control85(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Sender is the field being bound, cast back from Object. The AddHandler above attaches
        ' this handler to an HtmlInputHidden, so the cast holds for calls made through that
        ' wiring.
        ctrl = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ctrl.Value = System.Convert.ToString(Container.DataItem("HEADC_PANIC_MIN"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control86() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnHEADCMax"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control86
        Return ctrl
    End Function
    
    Public Sub __DataBinding__control86(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' HEADC_PANIC_MAX ends its group. The next builder starts the BirthWeight group.
        ctrl.Value = System.Convert.ToString(Container.DataItem("HEADC_PANIC_MAX"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control87() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' hdnBirthWeight keeps the mixed-case spelling of its column, while its two limit fields
        ' read upper-case columns.
        ctrl.ID = "hdnBirthWeight"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control87
        Return ctrl
    End Function
    
    Public Sub __DataBinding__control87(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' BirthWeight is formatted in whatever numeric type the source returns. An integer column
        ' gives no decimal part, and a decimal column keeps its stored scale, so 3.250 stays 3.250
        ' and is not trimmed to 3.25.
        ctrl.Value = System.Convert.ToString(Container.DataItem("BirthWeight"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control88() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnBirthWeightMin"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control88
        Return ctrl
    End Function
    
    Public Sub __DataBinding__control88(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' The limit columns are upper-case while the reading column is BirthWeight. A rename on
        ' either side of the data must be mirrored in these strings, one string per field.
        ctrl.Value = System.Convert.ToString(Container.DataItem("BIRTHWEIGHT_PANIC_MIN"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control89() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnBirthWeightMax"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control89
        Return ctrl
    End Function
    
    Public Sub __DataBinding__control89(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ctrl.Value = System.Convert.ToString(Container.DataItem("BIRTHWEIGHT_PANIC_MAX"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control90() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' hdnWaistC opens the next group, again built as reading, minimum and maximum in adjacent
        ' builders.
        ctrl.ID = "hdnWaistC"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control90
        Return ctrl
    End Function
    
    Public Sub __DataBinding__control90(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' The value reaches the field as a plain string, so neither the column's type nor any unit
        ' travels with it.
        ctrl.Value = System.Convert.ToString(Container.DataItem("WaistC"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control91() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnWaistCMin"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control91
        Return ctrl
    End Function
    
    Public Sub __DataBinding__control91(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ctrl.Value = System.Convert.ToString(Container.DataItem("WAISTC_PANIC_MIN"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control92() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnWaistCMax"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control92
        Return ctrl
    End Function
    
    Public Sub __DataBinding__control92(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' WAISTC_PANIC_MAX and WAISTC_PANIC_MIN are bound independently, each from its own column,
        ' with nothing here relating one to the other.
        ctrl.Value = System.Convert.ToString(Container.DataItem("WAISTC_PANIC_MAX"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control93() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' hdnHIPC starts the last group in this file, and its maximum field is built at the end.
        ctrl.ID = "hdnHIPC"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control93
        Return ctrl
    End Function
    
    Public Sub __DataBinding__control93(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ctrl.Value = System.Convert.ToString(Container.DataItem("HIPC"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control94() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnHIPCMin"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control94
        Return ctrl
    End Function
    
    Public Sub __DataBinding__control94(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Container = CType(ctrl.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        ' HIPC_PANIC_MIN follows the same rule as the other limits: a null value becomes an empty
        ' string.
        ctrl.Value = System.Convert.ToString(Container.DataItem("HIPC_PANIC_MIN"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control95() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnHIPCMax"
        ' Wires the field to __DataBinding__control95, which runs when the item binds. Like every
        ' builder above, this one only attaches the handler and reads no data itself.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control95
        ' Each call returns a new field, so every row's copy of the group is separate.
        Return ctrl
    End Function
    
End Class
End Namespace
