Namespace ASP
Partial Public Class emr_vitals_aspx
    Inherits Global.EMR_Vitals

    ''' <summary>
    ''' Runs once per repeater row while that row is data-bound, copying the row's CRT_PANIC_MAX
    ''' field into the hidden input it is attached to.
    ''' </summary>
    Public Sub __DataBinding__control142(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        ' The hidden input's binding container is the RepeaterItem for the current row. That
        ' item's DataItem is the row being bound, so the field is read from the correct record for
        ' each row.
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Convert.ToString turns a DBNull or Nothing field into an empty string. Numbers are
        ' formatted with the server's current culture, so a decimal separator may come out as ","
        ' rather than ".".
        target.Value = System.Convert.ToString(Container.DataItem("CRT_PANIC_MAX"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden input that carries the row's BGLEVEL value. The value is filled in later,
    ''' when the control's DataBinding event fires.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control143() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ' Sets the type attribute explicitly through IAttributeAccessor so that the rendered tag
        ' always states type="hidden".
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' The RepeaterItem is a naming container, so this ID only has to be unique within one row.
        ' Every row gets its own hdnBGLEVEL, and each has a distinct client ID.
        ctrl.ID = "hdnBGLEVEL"
        ' Until DataBind reaches this control, the Value stays empty. The handler is attached here
        ' so that it runs once per row, when the row is bound.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control143
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills hdnBGLEVEL from the row's BGLEVEL field.
    ''' </summary>
    Public Sub __DataBinding__control143(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Unlike the visible tdBGLEVEL cell, this keeps a zero reading as "0" instead of blanking
        ' it. Code that reads the hidden input can therefore tell a zero from a missing (DBNull)
        ' value, which becomes an empty string.
        target.Value = System.Convert.ToString(Container.DataItem("BGLEVEL"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden input for the lower BGLEVEL bound. The ID suffix "Min" pairs it with
    ''' hdnBGLEVEL in the same row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control144() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnBGLEVELMin"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control144
        Return ctrl
    End Function

    ''' <summary>
    ''' Binding handler for hdnBGLEVELMin.
    ''' </summary>
    Public Sub __DataBinding__control144(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The bound is read from BLOODGLUCOSE_PANIC_MIN, not from a field named after BGLEVEL.
        ' Renaming either side requires changing this lookup.
        target.Value = System.Convert.ToString(Container.DataItem("BLOODGLUCOSE_PANIC_MIN"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden input for the upper BGLEVEL bound, completing the value/min/max triple for
    ''' this reading.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control145() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnBGLEVELMax"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control145
        Return ctrl
    End Function

    Public Sub __DataBinding__control145(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Reads BLOODGLUCOSE_PANIC_MAX with the same formatting rules as the other hidden inputs:
        ' DBNull becomes an empty string and numbers use the current culture.
        target.Value = System.Convert.ToString(Container.DataItem("BLOODGLUCOSE_PANIC_MAX"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden input holding the row's raw PAINSCORE value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control146() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnPAINSCORE"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control146
        Return ctrl
    End Function

    Public Sub __DataBinding__control146(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' A zero pain score stays "0" here, while the visible tdPainScore cell shows it as blank.
        target.Value = System.Convert.ToString(Container.DataItem("PAINSCORE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the lower-bound partner of hdnPAINSCORE.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control147() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnPAINSCOREMin"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control147
        Return ctrl
    End Function

    Public Sub __DataBinding__control147(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Reads PAINSCORE_PANIC_MIN for the current row.
        target.Value = System.Convert.ToString(Container.DataItem("PAINSCORE_PANIC_MIN"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the upper-bound partner of hdnPAINSCORE.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control148() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnPAINSCOREMax"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control148
        Return ctrl
    End Function

    Public Sub __DataBinding__control148(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Reads PAINSCORE_PANIC_MAX for the current row.
        target.Value = System.Convert.ToString(Container.DataItem("PAINSCORE_PANIC_MAX"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden input holding the row's raw EWS value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control149() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnEWS"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control149
        Return ctrl
    End Function

    Public Sub __DataBinding__control149(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' As with the other raw-value inputs, a zero EWS is kept as "0" rather than blanked.
        target.Value = System.Convert.ToString(Container.DataItem("EWS"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the lower-bound partner of hdnEWS.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control150() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnEWSMin"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control150
        Return ctrl
    End Function

    Public Sub __DataBinding__control150(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The EWS bounds come from columns prefixed VNN_EWSPANIC, which follow a different naming
        ' pattern from the other bound columns. The lookup must match the data source exactly, or
        ' the late-bound lookup fails at bind time.
        target.Value = System.Convert.ToString(Container.DataItem("VNN_EWSPANIC_MIN"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the upper-bound partner of hdnEWS.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control151() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnEWSMax"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control151
        Return ctrl
    End Function

    Public Sub __DataBinding__control151(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Reads VNN_EWSPANIC_MAX for the current row.
        target.Value = System.Convert.ToString(Container.DataItem("VNN_EWSPANIC_MAX"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds a centred, non-wrapping cell for one row. It holds a data-bound literal followed by
    ''' sixteen hidden inputs, so the row's values and their bounds travel in the markup without
    ''' being displayed.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control134() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        cell.Align = "center"
        cell.NoWrap = True
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "TableHead")
        ' The literal is added first, so its bound text renders before any of the hidden inputs.
        Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control135()
        ' The order of these declarations has no effect. Only the order of the AddParsedSubObject
        ' calls below decides child order.
        Dim ctrl144, ctrl145, ctrl146, ctrl147, ctrl148, ctrl149, ctrl150, ctrl151, ctrl136, ctrl137, ctrl138, ctrl139, ctrl140, ctrl141, ctrl142, ctrl143 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim parser As System.Web.UI.IParserAccessor = cell
        ' Children are appended in call order, which fixes both their index in cell.Controls and
        ' their order in the rendered HTML.
        parser.AddParsedSubObject(literal)
        ctrl136 = Me.__BuildControl__control136()
        parser.AddParsedSubObject(ctrl136)
        ' These whitespace literals only change the layout of the HTML source. Removing them does
        ' not change which values are posted or bound.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                     "))
        ctrl137 = Me.__BuildControl__control137()
        parser.AddParsedSubObject(ctrl137)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
        ctrl138 = Me.__BuildControl__control138()
        parser.AddParsedSubObject(ctrl138)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
        ctrl139 = Me.__BuildControl__control139()
        parser.AddParsedSubObject(ctrl139)
        ' A blank line in the source separates the inputs into groups. From here on, the groups
        ' are triples of value, lower bound and upper bound.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                            "))
        ctrl140 = Me.__BuildControl__control140()
        parser.AddParsedSubObject(ctrl140)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
        ctrl141 = Me.__BuildControl__control141()
        parser.AddParsedSubObject(ctrl141)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
        ctrl142 = Me.__BuildControl__control142()
        parser.AddParsedSubObject(ctrl142)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                            "))
        ' The BGLEVEL triple starts here: hdnBGLEVEL, then hdnBGLEVELMin and hdnBGLEVELMax.
        ctrl143 = Me.__BuildControl__control143()
        parser.AddParsedSubObject(ctrl143)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
        ctrl144 = Me.__BuildControl__control144()
        parser.AddParsedSubObject(ctrl144)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
        ctrl145 = Me.__BuildControl__control145()
        parser.AddParsedSubObject(ctrl145)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                            "))
        ' The PAINSCORE triple: value, then its min and max inputs.
        ctrl146 = Me.__BuildControl__control146()
        parser.AddParsedSubObject(ctrl146)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
        ctrl147 = Me.__BuildControl__control147()
        parser.AddParsedSubObject(ctrl147)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
        ctrl148 = Me.__BuildControl__control148()
        parser.AddParsedSubObject(ctrl148)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                            "))
        ' The EWS triple: value, then its min and max inputs.
        ctrl149 = Me.__BuildControl__control149()
        parser.AddParsedSubObject(ctrl149)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
        ctrl150 = Me.__BuildControl__control150()
        parser.AddParsedSubObject(ctrl150)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
        ctrl151 = Me.__BuildControl__control151()
        parser.AddParsedSubObject(ctrl151)
        ' The trailing whitespace literal closes the cell's content. hdnEWSMax is therefore the
        ' last control child.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
        Return cell
    End Function

    ''' <summary>
    ''' Builds the per-row edit button. It raises a command that identifies its row instead of
    ''' relying on position.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control153() As System.Web.UI.WebControls.ImageButton
        Dim ctrl As New System.Web.UI.WebControls.ImageButton()
        ' The page's stylesheet-theme skin is applied before the properties below are set, so the
        ' explicit CssClass, ImageUrl and ToolTip override any values the skin supplies.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "imgEdit"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 0px")
        ctrl.CssClass = "NewButton"
        ' This relative URL is resolved against the location of the page, so moving the page to
        ' another folder changes which image is found.
        ctrl.ImageUrl = "../Img/Edit.png"
        ctrl.ToolTip = "Edit Row"
        ' When clicked, the ImageButton bubbles this command name up through the RepeaterItem to
        ' the Repeater's ItemCommand event. A handler there can recognise the edit action by
        ' comparing against "EditRow".
        ctrl.CommandName = "EditRow"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control153
        Return ctrl
    End Function

    ''' <summary>
    ''' Stores the row's NA_SLNO value on the button, so that a click carries the key of the row it
    ''' belongs to.
    ''' </summary>
    Public Sub __DataBinding__control153(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.WebControls.ImageButton = CType(sender, System.Web.UI.WebControls.ImageButton)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' CommandArgument is kept in view state, so the key set at bind time is still available on
        ' the postback that raises the command, without rebinding. A DBNull key becomes an empty
        ' string.
        target.CommandArgument = System.Convert.ToString(Container.DataItem("NA_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the left-aligned cell that wraps the edit button, with whitespace literals on either
    ''' side for source formatting only.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control152() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        cell.Align = "left"
        cell.NoWrap = True
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "TableHead")
        Dim editButton As System.Web.UI.WebControls.ImageButton
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        editButton = Me.__BuildControl__control153()
        parser.AddParsedSubObject(editButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
        Return cell
    End Function

    ''' <summary>
    ''' Creates the literal that shows the row's SPO2 reading as text in the tdSPO2 cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control155() As System.Web.UI.DataBoundLiteralControl
        ' The constructor arguments give one static-string slot and one data-bound-string slot.
        ' Index 0 in SetDataBoundString below refers to that single bound slot.
        Dim ctrl As New System.Web.UI.DataBoundLiteralControl(1, 1)
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control155
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the display text for SPO2 into the literal for the current row.
    ''' </summary>
    Public Sub __DataBind__control155(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' IIf evaluates both branches before choosing one, so Val runs even when the value is
        ' zero. A reading of 0 shows as an empty cell, while 98 goes through Val to the Double 98
        ' and is shown as "98". For a string field, Val stops at the first non-numeric character,
        ' so "97%" would display as 97.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(Container.DataItem("SPO2") = 0, "", Val(Container.DataItem("SPO2"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the SPO2 display cell. Giving it a server ID makes it reachable per row through
    ''' FindControl on the RepeaterItem.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control154() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        cell.Align = "center"
        cell.NoWrap = True
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "TableHead")
        ' Inside each row's naming container the ID tdSPO2 is unique, so each row's cell can be
        ' found and restyled on its own.
        cell.ID = "tdSPO2"
        Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control155()
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    ''' <summary>
    ''' Creates the literal that shows the row's CRT reading.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control157() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As New System.Web.UI.DataBoundLiteralControl(1, 1)
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control157
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the CRT display text into the literal.
    ''' </summary>
    Public Sub __DataBind__control157(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' A CRT of zero renders as blank. Any other value passes through Val, so a whole-number
        ' value such as 3 displays as "3", and fractional values use the current culture's decimal
        ' separator.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(Container.DataItem("CRT") = 0, "", Val(Container.DataItem("CRT"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the CRT display cell. The server ID tdCRT lets per-row code locate it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control156() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        cell.Align = "center"
        cell.NoWrap = True
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "TableHead")
        cell.ID = "tdCRT"
        Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control157()
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    ''' <summary>
    ''' Creates the literal that shows the row's BGLEVEL reading.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control159() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As New System.Web.UI.DataBoundLiteralControl(1, 1)
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control159
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the BGLEVEL display text into the literal.
    ''' </summary>
    Public Sub __DataBind__control159(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Blanks a zero reading. The hidden hdnBGLEVEL input in the same row still holds "0" for
        ' that case, so the visible text and the hidden value can differ.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(Container.DataItem("BGLEVEL") = 0, "", Val(Container.DataItem("BGLEVEL"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the BGLEVEL display cell, identified per row as tdBGLEVEL.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control158() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        cell.Align = "center"
        cell.NoWrap = True
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "TableHead")
        cell.ID = "tdBGLEVEL"
        Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control159()
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    ''' <summary>
    ''' Creates the literal that shows the row's PAINSCORE.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control161() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As New System.Web.UI.DataBoundLiteralControl(1, 1)
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control161
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the PAINSCORE display text into the literal.
    ''' </summary>
    Public Sub __DataBind__control161(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' A pain score of exactly 0 is shown as an empty cell, so it looks the same as a row where
        ' no score was entered.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(Container.DataItem("PAINSCORE") = 0, "", Val(Container.DataItem("PAINSCORE"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the pain-score display cell. Its ID is tdPainScore, mixed case, unlike the upper-case
    ''' field name, so lookups by ID must use this spelling.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control160() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        cell.Align = "center"
        cell.NoWrap = True
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "TableHead")
        cell.ID = "tdPainScore"
        Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control161()
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    ''' <summary>
    ''' Creates the literal that shows the row's EWS value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control163() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As New System.Web.UI.DataBoundLiteralControl(1, 1)
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control163
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the EWS display text into the literal.
    ''' </summary>
    Public Sub __DataBind__control163(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Follows the same rule as the other readings: a zero EWS is shown blank, and any other
        ' value is shown as the Double produced by Val, formatted with the current culture.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(Container.DataItem("EWS") = 0, "", Val(Container.DataItem("EWS"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

End Class
End Namespace
