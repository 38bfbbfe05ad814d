' Builds the server controls for part of a vitals page that the page class runs when it constructs
' itself. The Repeater rptVitals2 takes a header, an item and a footer template. Its item template
' builds one table row per bound record, with cells that show vital readings, the entering user
' and a copy button, plus hidden inputs that hold codes, dates and panic limits. Each data-binding
' handler casts its sender's BindingContainer to the RepeaterItem and reads that item's DataItem
' by column name through late binding. The record must therefore support string indexing, and
' every handler runs only when DataBind reaches that item. The file also builds a row of five
' free-text numeric inputs for entering new values.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    Partial Public Class emr_vitals_aspx
        Inherits Global.EMR_Vitals

        ''' <summary>
        ''' Creates the literal for the head-and-neck cell with one static slot and one bound slot.
        ''' Only the bound slot is filled, so the cell shows just the formatted value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control117() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(1, 1)
            AddHandler literal.DataBinding, AddressOf __DataBind__control117
            Return literal
        End Function

        ''' <summary>
        ''' Shows an empty cell when HEADNECKC equals zero; otherwise it shows the number that Val
        ''' parses from it. IIf evaluates both branches, so Val runs even for zero. Example: a value
        ''' of "12.5" gives 12.5. That Double is then formatted with the current culture, so a
        ''' comma-decimal culture renders "12,5".
        ''' </summary>
        Public Sub __DataBind__control117(sender As Object, e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(IIf(container.DataItem("HEADNECKC") = 0, "", Val(container.DataItem("HEADNECKC"))), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' The ID tdHeadNeckC is unique within each RepeaterItem because RepeaterItem is a naming
        ''' container, so code can look the cell up per row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control116() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.Align = "center"
            cell.NoWrap = True
            CType(cell, IAttributeAccessor).SetAttribute("class", "TableHead")
            cell.ID = "tdHeadNeckC"
            Dim literal As DataBoundLiteralControl = __BuildControl__control117()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        ''' <summary>
        ''' Two static slots and one bound slot: the bound user text renders first, followed by the
        ''' newline and indentation stored in static slot 1.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control119() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(1, vbCrLf & "                                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control119
            Return literal
        End Function

        ''' <summary>
        ''' Uses the short-circuiting If, so StrConv runs only when USERNAME is not DBNull. Example:
        ''' "ADMIN USER" becomes "By Admin User", and a DBNull value gives an empty string.
        ''' </summary>
        Public Sub __DataBind__control119(sender As Object, e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(If(IsDBNull(container.DataItem("USERNAME")), "", "By " & StrConv(CStr(container.DataItem("USERNAME")), VbStrConv.ProperCase)), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Writes type="hidden" explicitly through the attribute accessor, on top of the control's
        ''' own type.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control120() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidNaCode"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control120
            Return hidden
        End Function

        ''' <summary>
        ''' Copies NA_CODE into the hidden field so that the row's code goes out with the page and
        ''' comes back on postback. Convert.ToString turns DBNull into an empty string.
        ''' </summary>
        Public Sub __DataBinding__control120(sender As Object, e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("NA_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control121() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidUser"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control121
            Return hidden
        End Function

        ''' <summary>
        ''' US_CODE is converted with ToString before Convert.ToString, so the culture argument has
        ''' no effect on the result.
        ''' </summary>
        Public Sub __DataBinding__control121(sender As Object, e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("US_CODE").ToString(), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Assembles the user cell in this order: the "By ..." literal, the NA_CODE hidden field,
        ''' whitespace, the US_CODE hidden field, then trailing whitespace. AddParsedSubObject order
        ''' is render order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control118() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.Align = "center"
            cell.NoWrap = True
            CType(cell, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim literal As DataBoundLiteralControl = __BuildControl__control119()
            Dim naCode, user As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            naCode = __BuildControl__control120()
            parser.AddParsedSubObject(naCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            user = __BuildControl__control121()
            parser.AddParsedSubObject(user)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return cell
        End Function

        ''' <summary>
        ''' ApplyStyleSheetSkin runs before the other properties are assigned, so the explicit
        ''' settings below override any theme skin values. Because the button sits inside a
        ''' RepeaterItem, a click bubbles to the Repeater's ItemCommand with CommandName "CopyRow".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control123() As ImageButton
            Dim button As New ImageButton()
            button.ApplyStyleSheetSkin(Me)
            button.ID = "ImgCopy"
            CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 0px; height: 15px; margin-top: 1px;")
            button.CssClass = "NewButton"
            button.ImageUrl = "../Img/copy.png"
            button.ToolTip = "Copy Row"
            button.CommandName = "CopyRow"
            AddHandler button.DataBinding, AddressOf __DataBinding__control123
            Return button
        End Function

        ''' <summary>
        ''' Sets CommandArgument to the row's NA_SLNO, so an ItemCommand handler can tell which
        ''' record the copy request came from.
        ''' </summary>
        Public Sub __DataBinding__control123(sender As Object, e As EventArgs)
            Dim button As ImageButton = CType(sender, ImageButton)
            Dim container As RepeaterItem = CType(button.BindingContainer, RepeaterItem)
            button.CommandArgument = Convert.ToString(container.DataItem("NA_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Wraps the copy button in a left-aligned, non-wrapping cell, with whitespace literals
        ''' around it to match the surrounding markup.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control122() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.Align = "left"
            cell.NoWrap = True
            CType(cell, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim button As ImageButton
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            button = __BuildControl__control123()
            parser.AddParsedSubObject(button)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return cell
        End Function

        ''' <summary>
        ''' The order of Add calls sets the column order in the rendered row. Cells 78 through 114
        ''' come first, then head-and-neck, the user cell and the copy cell last. If a column is
        ''' added or moved, the header template's columns have to move the same way to stay aligned.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control77(cells As HtmlTableCellCollection)
            Dim cell78 As HtmlTableCell = __BuildControl__control78()
            cells.Add(cell78)
            Dim cell118, cell122 As HtmlTableCell
            Dim cell102 As HtmlTableCell = __BuildControl__control102()
            cells.Add(cell102)
            Dim cell104 As HtmlTableCell = __BuildControl__control104()
            cells.Add(cell104)
            Dim cell106 As HtmlTableCell = __BuildControl__control106()
            cells.Add(cell106)
            Dim cell108 As HtmlTableCell = __BuildControl__control108()
            cells.Add(cell108)
            Dim cell110 As HtmlTableCell = __BuildControl__control110()
            cells.Add(cell110)
            Dim cell112 As HtmlTableCell = __BuildControl__control112()
            cells.Add(cell112)
            Dim cell114 As HtmlTableCell = __BuildControl__control114()
            cells.Add(cell114)
            Dim cell116 As HtmlTableCell = __BuildControl__control116()
            cells.Add(cell116)
            cell118 = __BuildControl__control118()
            cells.Add(cell118)
            cell122 = __BuildControl__control122()
            cells.Add(cell122)
        End Sub

        ''' <summary>
        ''' Gives each item's row the ID trvital, which is unique per item through the RepeaterItem
        ''' naming container. TemplateControl is set to the page so the row resolves against it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control76() As HtmlTableRow
            Dim row As New HtmlTableRow()
            row.TemplateControl = Me
            row.ID = "trvital"
            __BuildControl__control77(row.Cells)
            Return row
        End Function

        ''' <summary>
        ''' Item template body, run once per bound record into that record's RepeaterItem. Each call
        ''' creates a fresh set of row controls, so no control instance is shared between items.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control75(container As Control)
            Dim row As HtmlTableRow
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            row = __BuildControl__control76()
            parser.AddParsedSubObject(row)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        End Sub

        ''' <summary>
        ''' Footer template that emits the closing tbody and table tags. Without it the table opened
        ''' around the repeated rows would be left unclosed in the output.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control124(container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </tbody>" & vbCrLf & "        </table>" & vbCrLf & "                        "))
        End Sub

        ''' <summary>
        ''' Assigns the field rptVitals2 before the templates are attached, so page code can reach
        ''' the repeater. Each CompiledTemplateBuilder calls its build method only when the repeater
        ''' instantiates that template during data binding.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlrptVitals2() As Repeater
            Dim repeater As New Repeater()
            rptVitals2 = repeater
            repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control67))
            repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control75))
            repeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control124))
            repeater.ID = "rptVitals2"
            Return repeater
        End Function

        ''' <summary>
        ''' First entry box: at most 4 characters. onkeypress returns the result of numOnly, so a
        ''' false result cancels the keystroke. Autocomplete is turned off.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control126() As HtmlInputText
            Dim input As New HtmlInputText()
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.Name = "txtComp15"
            input.MaxLength = 4
            input.ID = "txtComp15"
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
            Return input
        End Function

        ''' <summary>
        ''' Same settings as txtComp15: a 4-character limit, the numOnly key filter and autocomplete
        ''' off.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control127() As HtmlInputText
            Dim input As New HtmlInputText()
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.Name = "txtComp16"
            input.ID = "txtComp16"
            input.MaxLength = 4
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
            Return input
        End Function

        ''' <summary>
        ''' Allows up to 6 characters, with the same key filter and autocomplete off.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control128() As HtmlInputText
            Dim input As New HtmlInputText()
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.Name = "txtComp17"
            input.ID = "txtComp17"
            input.MaxLength = 6
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
            Return input
        End Function

        ''' <summary>
        ''' Allows up to 7 characters and keeps the numOnly key filter, but sets no autocomplete
        ''' attribute.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control129() As HtmlInputText
            Dim input As New HtmlInputText()
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.Name = "txtComp18"
            input.ID = "txtComp18"
            input.MaxLength = 7
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
            Return input
        End Function

        ''' <summary>
        ''' Allows up to 7 characters and has no onkeypress filter, so any key is accepted in this
        ''' box.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control130() As HtmlInputText
            Dim input As New HtmlInputText()
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.Name = "txtComp19"
            input.ID = "txtComp19"
            input.MaxLength = 7
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
            Return input
        End Function

        ''' <summary>
        ''' Builds the entry row into whichever container it is given. A resource-backed literal
        ''' comes first, then the five inputs, each followed by markup that closes its td and opens
        ''' the next centred data cell. A second resource-backed literal ends the row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control125(container As Control)
            Dim comp15, comp16, comp17, comp18, comp19 As HtmlInputText
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5604, 1879, True))
            comp15 = __BuildControl__control126()
            parser.AddParsedSubObject(comp15)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td align=""center"" nowrap="""" class=""TableData FS11"">" & vbCrLf & "                                            "))
            comp16 = __BuildControl__control127()
            parser.AddParsedSubObject(comp16)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td align=""center"" nowrap="""" class=""TableData FS11"">" & vbCrLf & "                                            "))
            comp17 = __BuildControl__control128()
            parser.AddParsedSubObject(comp17)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td align=""center"" nowrap="""" class=""TableData FS11"">" & vbCrLf & "                                            "))
            comp18 = __BuildControl__control129()
            parser.AddParsedSubObject(comp18)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td align=""center"" nowrap="""" class=""TableData FS11"">" & vbCrLf & "                                            "))
            comp19 = __BuildControl__control130()
            parser.AddParsedSubObject(comp19)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7483, 643, True))
        End Sub

        ''' <summary>
        ''' Static slots 0 and 1 both hold newline indentation, so the bound date renders between
        ''' two whitespace runs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control135() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                    ")
            literal.SetStaticString(1, vbCrLf & "                                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control135
            Return literal
        End Function

        ''' <summary>
        ''' CDate converts ENT_DATE, which is then formatted as a two-digit day, abbreviated month
        ''' name, four-digit year and a 12-hour time with an AM/PM designator. Month names and
        ''' designators come from the current culture.
        ''' </summary>
        Public Sub __DataBind__control135(sender As Object, e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(CDate(container.DataItem("ENT_DATE")).ToString("dd MMM yyyy hh:mm tt"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control136() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidDate"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control136
            Return hidden
        End Function

        ''' <summary>
        ''' Stores ENT_DATE as day/month/year for postback. In .NET custom formats "/" is the
        ''' culture's date separator, so a culture that uses "." produces dots instead of slashes.
        ''' </summary>
        Public Sub __DataBinding__control136(sender As Object, e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(CDate(container.DataItem("ENT_DATE")).ToString("dd/MM/yyyy"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control137() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnSPO2"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control137
            Return hidden
        End Function

        ''' <summary>
        ''' Writes the row's SPO2 reading into hdnSPO2, next to its panic minimum and maximum, so
        ''' all three render together in the item.
        ''' </summary>
        Public Sub __DataBinding__control137(sender As Object, e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("SPO2"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control138() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnSPO2Min"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control138
            Return hidden
        End Function

        ''' <summary>
        ''' Holds the lower SPO2 panic limit for this record. A DBNull limit becomes an empty
        ''' string.
        ''' </summary>
        Public Sub __DataBinding__control138(sender As Object, e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("SPO2_PANIC_MIN"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control139() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnSPO2Max"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control139
            Return hidden
        End Function

        ''' <summary>
        ''' Holds the upper SPO2 panic limit for this record. A DBNull limit becomes an empty
        ''' string.
        ''' </summary>
        Public Sub __DataBinding__control139(sender As Object, e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("SPO2_PANIC_MAX"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control140() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnCRT"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control140
            Return hidden
        End Function

        ''' <summary>
        ''' Writes the row's CRT reading into hdnCRT, which is laid out the same way as the SPO2
        ''' trio.
        ''' </summary>
        Public Sub __DataBinding__control140(sender As Object, e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("CRT"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control141() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnCRTMin"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control141
            Return hidden
        End Function

        ''' <summary>
        ''' Holds the lower CRT panic limit for this record. A DBNull limit becomes an empty string.
        ''' </summary>
        Public Sub __DataBinding__control141(sender As Object, e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("CRT_PANIC_MIN"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Creates the hidden field for the upper CRT panic limit. Its value is filled by
        ''' __DataBinding__control142 when the item binds.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control142() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnCRTMax"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control142
            Return hidden
        End Function

    End Class

End Namespace
