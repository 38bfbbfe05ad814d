' Builds the table row that a repeater renders once per vitals record, and binds each row's cells
' to that record's fields. The item template goes to the row builder, then to the cell-list
' builder, then to one builder per cell; each cell builder gets its content from a second builder
' that attaches a DataBinding handler. Nothing is read from the data when the controls are built.
' Only when DataBind runs on the repeater does each handler cast its BindingContainer to the
' current RepeaterItem and read a named column from its DataItem. Zero values are shown as empty
' cells, and a footer closes the table markup after the last item.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class emr_vitals_aspx
    Inherits Global.EMR_Vitals

    ''' <summary>
    ''' Shows Pulse, or an empty cell when it is zero. IIf evaluates both branches, so Val is called
    ''' even for a zero value. For example, Pulse 72 gives "72", and Pulse 0 gives "".
    ''' </summary>
    Public Sub __DataBind__control47(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        ' The literal sits inside a cell inside the row, and the RepeaterItem is the nearest
        ' binding container. That is why DataItem refers to the record for this item.
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(IIf(Container.DataItem("Pulse") = 0, "", Val(Container.DataItem("Pulse"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control46() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.Align = "center"
        cell.NoWrap = True
        CType(cell, IAttributeAccessor).SetAttribute("class", "TableHead")
        cell.ID = "tdPulse"
        Dim literal As DataBoundLiteralControl = __BuildControl__control47()
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        ' Adding the literal through IParserAccessor makes it a child of the cell. It is then
        ' bound and rendered along with the cell.
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control49() As DataBoundLiteralControl
        ' Creates one static slot and one data-bound slot. Only the bound slot is filled, with the
        ' text set by the DataBinding handler.
        Dim literal As New DataBoundLiteralControl(1, 1)
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control49
        Return literal
    End Function

    ''' <summary>
    ''' Same zero-to-blank rule as Pulse, applied to Respiration. For example, 18 shows "18".
    ''' </summary>
    Public Sub __DataBind__control49(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(IIf(Container.DataItem("Respiration") = 0, "", Val(Container.DataItem("Respiration"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control48() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.Align = "center"
        cell.NoWrap = True
        CType(cell, IAttributeAccessor).SetAttribute("class", "TableHead")
        cell.ID = "tdResp"
        Dim literal As DataBoundLiteralControl = __BuildControl__control49()
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control51() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(1, 1)
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control51
        Return literal
    End Function

    ''' <summary>
    ''' Combines systolic and diastolic values into one cell. A zero SBP blanks the whole cell
    ''' whatever DBP holds. Otherwise the cell shows SBP, a dash and DBP, with DBP left blank when
    ''' it is zero. For example, 120/80 gives "120-80", 120/0 gives "120-", and 0/80 gives "". DBP
    ''' is not passed through Val, and because IIf evaluates every argument, DBP is read even when
    ''' SBP is zero.
    ''' </summary>
    Public Sub __DataBind__control51(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(IIf(Container.DataItem("SBP") = 0, "", Val(Container.DataItem("SBP")) & "-" & IIf(Container.DataItem("DBP") = 0, "", Container.DataItem("DBP"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control50() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.Align = "center"
        cell.NoWrap = True
        CType(cell, IAttributeAccessor).SetAttribute("class", "TableHead")
        cell.ID = "tdSBP"
        Dim literal As DataBoundLiteralControl = __BuildControl__control51()
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control53() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(1, 1)
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control53
        Return literal
    End Function

    ''' <summary>
    ''' Same zero-to-blank rule as Pulse, applied to Weight.
    ''' </summary>
    Public Sub __DataBind__control53(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(IIf(Container.DataItem("Weight") = 0, "", Val(Container.DataItem("Weight"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control52() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.Align = "center"
        cell.NoWrap = True
        CType(cell, IAttributeAccessor).SetAttribute("class", "TableHead")
        cell.ID = "tdWeight"
        Dim literal As DataBoundLiteralControl = __BuildControl__control53()
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control55() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(1, 1)
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control55
        Return literal
    End Function

    ''' <summary>
    ''' Same zero-to-blank rule as Pulse, applied to Height.
    ''' </summary>
    Public Sub __DataBind__control55(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(IIf(Container.DataItem("Height") = 0, "", Val(Container.DataItem("Height"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control54() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.Align = "center"
        cell.NoWrap = True
        CType(cell, IAttributeAccessor).SetAttribute("class", "TableHead")
        cell.ID = "tdHeight"
        Dim literal As DataBoundLiteralControl = __BuildControl__control55()
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control57() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(1, 1)
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control57
        Return literal
    End Function

    ''' <summary>
    ''' Same zero-to-blank rule as Pulse, applied to BMI.
    ''' </summary>
    Public Sub __DataBind__control57(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(IIf(Container.DataItem("BMI") = 0, "", Val(Container.DataItem("BMI"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control56() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.Align = "center"
        cell.NoWrap = True
        CType(cell, IAttributeAccessor).SetAttribute("class", "TableHead")
        Dim literal As DataBoundLiteralControl = __BuildControl__control57()
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control59() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(1, 1)
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control59
        Return literal
    End Function

    ''' <summary>
    ''' Same zero-to-blank rule as Pulse, applied to BSA.
    ''' </summary>
    Public Sub __DataBind__control59(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(IIf(Container.DataItem("BSA") = 0, "", Val(Container.DataItem("BSA"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control58() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.Align = "center"
        cell.NoWrap = True
        CType(cell, IAttributeAccessor).SetAttribute("class", "TableHead")
        Dim literal As DataBoundLiteralControl = __BuildControl__control59()
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control61() As DataBoundLiteralControl
        ' Creates two static slots and one bound slot. Static slot 1 holds the line break and
        ' indentation, and the bound user text goes in slot 0.
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.SetStaticString(1, vbCrLf & "                                    ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control61
        Return literal
    End Function

    ''' <summary>
    ''' A DBNull USERNAME gives an empty string. Any other value is prefixed with "By " and
    ''' converted to proper case, so "NURSE ONE" becomes "By Nurse One". Unlike IIf, the If operator
    ''' evaluates only the chosen branch, so StrConv never receives DBNull.
    ''' </summary>
    Public Sub __DataBind__control61(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(If(IsDBNull(Container.DataItem("USERNAME")), "", "By " & StrConv(Container.DataItem("USERNAME"), VbStrConv.ProperCase)), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control62() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidNaCode"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control62
        Return hidden
    End Function

    Public Sub __DataBinding__control62(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' Copies NA_CODE into the field's Value as a string formatted with the current culture.
        target.Value = System.Convert.ToString(Container.DataItem("NA_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control63() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidUser"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control63
        Return hidden
    End Function

    Public Sub __DataBinding__control63(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' Calls ToString on the DataItem value before converting it. The conversion to a string
        ' therefore happens on the value itself, not through Convert.
        target.Value = System.Convert.ToString(Container.DataItem("US_CODE").ToString(), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control60() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.Align = "center"
        cell.NoWrap = True
        CType(cell, IAttributeAccessor).SetAttribute("class", "TableHead")
        Dim literal As DataBoundLiteralControl = __BuildControl__control61()
        Dim hidNaCode, hidUser As HtmlInputHidden
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(literal)
        hidNaCode = __BuildControl__control62()
        parser.AddParsedSubObject(hidNaCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        hidUser = __BuildControl__control63()
        parser.AddParsedSubObject(hidUser)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control65() As ImageButton
        Dim button As New ImageButton()
        ' The skin is applied first so that the properties set after it override any values the
        ' skin supplies.
        button.ApplyStyleSheetSkin(Me)
        button.ID = "ImgCopy"
        CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 0px; height: 15px; margin-top: 1px;")
        button.CssClass = "NewButton"
        button.ImageUrl = "../Img/copy.png"
        button.ToolTip = "Copy Row"
        button.CommandName = "CopyRow"
        AddHandler button.DataBinding, AddressOf Me.__DataBinding__control65
        Return button
    End Function

    Public Sub __DataBinding__control65(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As ImageButton = CType(sender, ImageButton)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' Sets the command argument to NA_SLNO as a string. A command handler can then tell which
        ' record's row was clicked.
        target.CommandArgument = System.Convert.ToString(Container.DataItem("NA_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control64() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.Align = "left"
        cell.NoWrap = True
        CType(cell, IAttributeAccessor).SetAttribute("class", "TableHead")
        Dim button As ImageButton
        Dim parser As IParserAccessor = CType(cell, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        button = __BuildControl__control65()
        parser.AddParsedSubObject(button)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control15(ByVal __ctrl As HtmlTableCellCollection)
        Dim firstCell As HtmlTableCell = __BuildControl__control16()
        __ctrl.Add(firstCell)
        Dim bsaCell, userCell, copyCell As HtmlTableCell
        Dim cell42 As HtmlTableCell = __BuildControl__control42()
        __ctrl.Add(cell42)
        Dim cell44 As HtmlTableCell = __BuildControl__control44()
        __ctrl.Add(cell44)
        Dim pulseCell As HtmlTableCell = __BuildControl__control46()
        __ctrl.Add(pulseCell)
        Dim respCell As HtmlTableCell = __BuildControl__control48()
        __ctrl.Add(respCell)
        Dim bpCell As HtmlTableCell = __BuildControl__control50()
        __ctrl.Add(bpCell)
        Dim weightCell As HtmlTableCell = __BuildControl__control52()
        __ctrl.Add(weightCell)
        Dim heightCell As HtmlTableCell = __BuildControl__control54()
        __ctrl.Add(heightCell)
        Dim bmiCell As HtmlTableCell = __BuildControl__control56()
        __ctrl.Add(bmiCell)
        bsaCell = __BuildControl__control58()
        __ctrl.Add(bsaCell)
        userCell = __BuildControl__control60()
        __ctrl.Add(userCell)
        copyCell = __BuildControl__control64()
        __ctrl.Add(copyCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As HtmlTableRow
        ' Creates the row for one repeater item. It is given the ID trvital, and setting
        ' TemplateControl to the page lets the row resolve relative paths and skins against it.
        Dim row As New HtmlTableRow()
        row.TemplateControl = Me
        row.ID = "trvital"
        __BuildControl__control15(row.Cells)
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control13(ByVal __ctrl As Control)
        Dim row As HtmlTableRow
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        row = __BuildControl__control14()
        parser.AddParsedSubObject(row)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control66(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </tbody>" & vbCrLf & "        </table>" & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrptVitals1() As Repeater
        Dim repeater As New Repeater()
        rptVitals1 = repeater
        repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
        repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control13))
        repeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control66))
        repeater.ID = "rptVitals1"
        Return repeater
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control68() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.Name = "txtComp8"
        input.MaxLength = 4
        input.ID = "txtComp8"
        ' The keypress handler returns the result of the client function numOnly. A false return
        ' cancels the keystroke in the browser.
        CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
        Return input
    End Function
End Class
End Namespace
