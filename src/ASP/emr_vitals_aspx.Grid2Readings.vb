Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    Partial Public Class emr_vitals_aspx
        Inherits Global.EMR_Vitals

        ''' <summary>
        ''' Builds and fills the per-row controls of a Repeater item: hidden inputs, table cells, an
        ''' edit image button and data-bound literals. Each builder creates a control and attaches a
        ''' DataBinding handler. When the Repeater binds a row, that handler casts the sender,
        ''' climbs to its RepeaterItem, reads one named column from the row's DataItem and writes it
        ''' out as a string. Cell builders call the smaller builders in a fixed order and add the
        ''' results through IParserAccessor, so call order is render order. Numeric reading cells
        ''' show a zero as a blank. The first handler puts HIPC_PANIC_MAX into its hidden input.
        ''' </summary>
        Public Sub __DataBinding__control95(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("HIPC_PANIC_MAX"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the hidden input for the row's MIDARMC value. DebuggerNonUserCode makes the
        ''' debugger step over this builder. The value stays empty until the Repeater binds the row
        ''' and the handler attached here runs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control96() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ' The same ID repeats in every row without clashing because RepeaterItem is a naming
            ' container. Server code should reach the field through the item's FindControl rather
            ' than the page.
            ctrl.ID = "hdnMIDARMC"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control96
            Return ctrl
        End Function

        ''' <summary>
        ''' Copies MIDARMC from the bound row into the hidden value. Convert.ToString with
        ''' CurrentCulture formats numbers by the server culture, so 23.5 becomes "23,5" under a
        ''' culture whose decimal separator is a comma. Anything reading this value back has to
        ''' expect that.
        ''' </summary>
        Public Sub __DataBinding__control96(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            ' The cast throws InvalidCastException unless the control's binding container is a
            ' RepeaterItem. These handlers therefore only work for controls placed inside a
            ' Repeater item template.
            container = CType(target.BindingContainer, RepeaterItem)
            ' DataItem is typed Object, so the string lookup is late-bound. It needs a data item
            ' with a string default indexer, such as a DataRowView. A DBNull or Nothing value
            ' yields an empty string.
            target.Value = Convert.ToString(container.DataItem("MIDARMC"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds hdnMIDARMCMin, the lower panic bound that sits next to the hdnMIDARMC value in
        ''' the same cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control97() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMIDARMCMin"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control97
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the lower bound from the MIDARM_PANIC_MIN column, not from a MIDARMC-prefixed
        ''' column, even though the ID carries the C.
        ''' </summary>
        Public Sub __DataBinding__control97(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("MIDARM_PANIC_MIN"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds hdnMIDARMCMax. Together with hdnMIDARMCMin it brackets the value held in
        ''' hdnMIDARMC for the same row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control98() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMIDARMCMax"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control98
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the upper bound from MIDARM_PANIC_MAX, using the same culture-dependent string
        ''' conversion as the value field.
        ''' </summary>
        Public Sub __DataBinding__control98(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("MIDARM_PANIC_MAX"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds hdnHEADNECKC. It starts the next trio of value, minimum and maximum hidden
        ''' inputs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control99() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnHEADNECKC"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control99
            Return ctrl
        End Function

        ''' <summary>
        ''' Writes the row's HEADNECKC reading as text. Unlike the visible reading cells, a zero is
        ''' written as "0" here rather than blanked.
        ''' </summary>
        Public Sub __DataBinding__control99(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("HEADNECKC"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds hdnHEADNECKCMin, the lower panic bound for the HEADNECKC value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control100() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnHEADNECKCMin"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control100
            Return ctrl
        End Function

        ''' <summary>
        ''' Reads HEADNECKC_PANIC_MIN. A missing or null column value leaves the field empty rather
        ''' than zero.
        ''' </summary>
        Public Sub __DataBinding__control100(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("HEADNECKC_PANIC_MIN"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds hdnHEADNECKCMax, the last hidden input added to the TableHead cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control101() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnHEADNECKCMax"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control101
            Return ctrl
        End Function

        ''' <summary>
        ''' Reads HEADNECKC_PANIC_MAX for the upper bound of the HEADNECKC trio.
        ''' </summary>
        Public Sub __DataBinding__control101(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("HEADNECKC_PANIC_MAX"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds a centered, non-wrapping TableHead cell. It shows the data-bound literal from
        ''' __BuildControl__control79, followed by the hidden inputs built by
        ''' __BuildControl__control80 through __BuildControl__control101.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control78() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            ctrl.Align = "center"
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim literal As DataBoundLiteralControl = __BuildControl__control79()
            ' The twenty-two locals only hold each hidden input between building it and adding it
            ' to the cell.
            Dim hidden80, hidden81, hidden82, hidden83, hidden84, hidden85, hidden86, hidden87, hidden88, hidden89, hidden90, hidden91, hidden92, hidden93, hidden94, hidden95, hidden96, hidden97, hidden98, hidden99, hidden100, hidden101 As HtmlInputHidden
            ' AddParsedSubObject appends to the cell's Controls collection. The call order fixes
            ' both the markup order and the child indexes, so code that reaches children by index
            ' would break if this sequence changed. Lookups by ID do not depend on it.
            Dim parser As IParserAccessor = ctrl
            ' The literal goes in first so the visible text precedes the hidden inputs in the cell
            ' markup.
            parser.AddParsedSubObject(literal)
            hidden80 = __BuildControl__control80()
            parser.AddParsedSubObject(hidden80)
            ' The whitespace literals only keep the rendered markup laid out. A double line break
            ' separates groups of three, such as the hdnMIDARMC, hdnMIDARMCMin and hdnMIDARMCMax
            ' trio.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                    "))
            hidden81 = __BuildControl__control81()
            parser.AddParsedSubObject(hidden81)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            hidden82 = __BuildControl__control82()
            parser.AddParsedSubObject(hidden82)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            hidden83 = __BuildControl__control83()
            parser.AddParsedSubObject(hidden83)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            "))
            hidden84 = __BuildControl__control84()
            parser.AddParsedSubObject(hidden84)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            hidden85 = __BuildControl__control85()
            parser.AddParsedSubObject(hidden85)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            hidden86 = __BuildControl__control86()
            parser.AddParsedSubObject(hidden86)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            "))
            hidden87 = __BuildControl__control87()
            parser.AddParsedSubObject(hidden87)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            hidden88 = __BuildControl__control88()
            parser.AddParsedSubObject(hidden88)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            hidden89 = __BuildControl__control89()
            parser.AddParsedSubObject(hidden89)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            "))
            hidden90 = __BuildControl__control90()
            parser.AddParsedSubObject(hidden90)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            hidden91 = __BuildControl__control91()
            parser.AddParsedSubObject(hidden91)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            hidden92 = __BuildControl__control92()
            parser.AddParsedSubObject(hidden92)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            "))
            hidden93 = __BuildControl__control93()
            parser.AddParsedSubObject(hidden93)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            hidden94 = __BuildControl__control94()
            parser.AddParsedSubObject(hidden94)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            ' hidden95 carries HIPC_PANIC_MAX and closes the group that precedes the MIDARMC trio.
            hidden95 = __BuildControl__control95()
            parser.AddParsedSubObject(hidden95)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            "))
            ' The MIDARMC trio goes in as value, minimum, then maximum. The same order is used for
            ' HEADNECKC below.
            hidden96 = __BuildControl__control96()
            parser.AddParsedSubObject(hidden96)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            hidden97 = __BuildControl__control97()
            parser.AddParsedSubObject(hidden97)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            hidden98 = __BuildControl__control98()
            parser.AddParsedSubObject(hidden98)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            "))
            hidden99 = __BuildControl__control99()
            parser.AddParsedSubObject(hidden99)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            hidden100 = __BuildControl__control100()
            parser.AddParsedSubObject(hidden100)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            hidden101 = __BuildControl__control101()
            parser.AddParsedSubObject(hidden101)
            ' The trailing literal only restores the indentation before the cell's closing tag.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the per-row edit button. Clicking it posts back, and the command then bubbles to
        ''' the Repeater.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control103() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ' The style sheet skin is applied before any explicit property is set, so the ID, CSS
            ' class, image and tooltip set below override whatever the skin supplies. Moving the
            ' call later would let the skin overwrite them.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "imgEdit"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 0px")
            ctrl.CssClass = "NewButton"
            ctrl.ImageUrl = "../Img/Edit.png"
            ctrl.ToolTip = "Edit Row"
            ' CommandName arrives in the Repeater's ItemCommand event arguments. It lets that
            ' event's handler tell an edit click apart from other commands raised in the same
            ' item.
            ctrl.CommandName = "EditRow"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control103
            Return ctrl
        End Function

        ''' <summary>
        ''' Puts the row's NA_SLNO into CommandArgument. For example, a row with NA_SLNO 42 sends
        ''' "42" with the EditRow command. CommandArgument is kept in view state, so the postback
        ''' sees it without rebinding when view state is enabled.
        ''' </summary>
        Public Sub __DataBinding__control103(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As ImageButton = CType(sender, ImageButton)
            container = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = Convert.ToString(container.DataItem("NA_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds a left-aligned, non-wrapping TableHead cell whose only server control is the edit
        ''' button, wrapped in whitespace literals.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control102() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            ctrl.Align = "left"
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim editButton As ImageButton
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            editButton = __BuildControl__control103()
            parser.AddParsedSubObject(editButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return ctrl
        End Function

        ''' <summary>
        ''' DataBoundLiteralControl(1, 1) reserves one static slot and one data-bound slot. Only
        ''' data-bound slot 0 is set, so the cell text is just the bound string.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control105() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(1, 1)
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control105
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the cell text from the HR column, showing a blank instead of a zero reading.
        ''' </summary>
        Public Sub __DataBind__control105(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(target.BindingContainer, RepeaterItem)
            ' IIf evaluates both branches before choosing, so Val runs even when HR is 0. Val
            ' returns a Double: 72 renders "72", 0 renders "", and a stored 98.60 renders "98.6"
            ' because the trailing zero is lost.
            target.SetDataBoundString(0, Convert.ToString(IIf(container.DataItem("HR") = 0, "", Val(container.DataItem("HR"))), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Builds the tdHR cell around the HR literal.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control104() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            ctrl.Align = "center"
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            ' The ID lets code locate this cell within each RepeaterItem through FindControl.
            ctrl.ID = "tdHR"
            Dim literal As DataBoundLiteralControl = __BuildControl__control105()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the one-slot literal for the HEADC reading.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control107() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(1, 1)
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control107
            Return ctrl
        End Function

        ''' <summary>
        ''' Same zero-to-blank rule as the HR cell, applied to HEADC. The late-bound comparison
        ''' against 0 happens before Val converts the value.
        ''' </summary>
        Public Sub __DataBind__control107(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(IIf(container.DataItem("HEADC") = 0, "", Val(container.DataItem("HEADC"))), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Builds the tdHeadC cell. Its only child is the HEADC literal.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control106() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            ctrl.Align = "center"
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            ctrl.ID = "tdHeadC"
            Dim literal As DataBoundLiteralControl = __BuildControl__control107()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the one-slot literal for the BirthWeight reading.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control109() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(1, 1)
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control109
            Return ctrl
        End Function

        ''' <summary>
        ''' BirthWeight passes through Val, so a stored 3.250 renders "3.25" and a stored 0 renders
        ''' blank. The remaining digits use the current culture's decimal separator.
        ''' </summary>
        Public Sub __DataBind__control109(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(IIf(container.DataItem("BirthWeight") = 0, "", Val(container.DataItem("BirthWeight"))), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Builds the tdBirthWeight cell holding the BirthWeight literal.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control108() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            ctrl.Align = "center"
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            ctrl.ID = "tdBirthWeight"
            Dim literal As DataBoundLiteralControl = __BuildControl__control109()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the one-slot literal for the WaistC reading.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control111() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(1, 1)
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control111
            Return ctrl
        End Function

        ''' <summary>
        ''' Blanks a zero WaistC. Other values are shown as the Double returned by Val, formatted by
        ''' CurrentCulture.
        ''' </summary>
        Public Sub __DataBind__control111(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(IIf(container.DataItem("WaistC") = 0, "", Val(container.DataItem("WaistC"))), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Builds the cell with ID tdWaistc, whose lowercase ending differs from the column name
        ''' WaistC.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control110() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            ctrl.Align = "center"
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            ctrl.ID = "tdWaistc"
            Dim literal As DataBoundLiteralControl = __BuildControl__control111()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the one-slot literal for the HIPC reading.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control113() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(1, 1)
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control113
            Return ctrl
        End Function

        ''' <summary>
        ''' Shows HIPC, blank when zero. The matching panic maximum travels separately in the hidden
        ''' HIPC_PANIC_MAX input of the same row.
        ''' </summary>
        Public Sub __DataBind__control113(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(IIf(container.DataItem("HIPC") = 0, "", Val(container.DataItem("HIPC"))), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Builds the cell with ID tdTHIPC holding the HIPC literal.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control112() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            ctrl.Align = "center"
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            ctrl.ID = "tdTHIPC"
            Dim literal As DataBoundLiteralControl = __BuildControl__control113()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the one-slot literal for the visible MIDARMC reading.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control115() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(1, 1)
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control115
            Return ctrl
        End Function

        ''' <summary>
        ''' The column is the same one hdnMIDARMC holds, but this cell blanks zero and passes the
        ''' value through Val. The hidden input gets the plain Convert.ToString text instead, so the
        ''' two can differ, for example "0" versus "".
        ''' </summary>
        Public Sub __DataBind__control115(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(IIf(container.DataItem("MIDARMC") = 0, "", Val(container.DataItem("MIDARMC"))), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Builds the tdMidArmC cell, the last reading cell shown here, around the MIDARMC literal.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control114() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            ctrl.Align = "center"
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            ctrl.ID = "tdMidArmC"
            Dim literal As DataBoundLiteralControl = __BuildControl__control115()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

    End Class

End Namespace
