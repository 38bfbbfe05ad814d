Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class emr_vitals_aspx
    Inherits Global.EMR_Vitals

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Each instance sets its own app-relative path, but only the first instance fills the shared
    ''' string resource and dependency list. Later instances see the shared flag already set and
    ''' reuse those values.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/EMR/Vitals.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' An upper bound of 1 gives two slots, indices 0 and 1, one for each path assigned
            ' below.
            Dim dependencies(1) As String
            dependencies(0) = "~/EMR/Vitals.aspx"
            dependencies(1) = "~/EMR/Vitals.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Returning False turns off wiring of handlers by method name, such as Page_Load. Page event
    ''' handlers therefore have to be attached explicitly to run.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The control is stored in the ScriptManager1 page field before it gets its ID, so server code
    ''' reaches it through that field and not through a lookup.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim ctrl As New ScriptManager()
        Me.ScriptManager1 = ctrl
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    ''' <summary>
    ''' Each hidden-input builder from here through hisAlert works the same way. It creates the
    ''' input, stores it in the matching page field so server code can read and write its Value
    ''' across postbacks, writes the type attribute and sets the ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidLoadSignficdata() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hidLoadSignficdata = ctrl
        ' SetAttribute through IAttributeAccessor puts the type straight into the control's
        ' attribute collection, the same way each input below gets its onkeypress, style and
        ' readonly attributes.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidLoadSignficdata"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnChanged() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hdnChanged = ctrl
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnChanged"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidMode() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hidMode = ctrl
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidMode"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidNaCode() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hidNaCode = ctrl
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidNaCode"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidsSlno() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hidsSlno = ctrl
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidsSlno"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhisAlert() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hisAlert = ctrl
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hisAlert"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the lblTempUnit label element. It is not stored in a page field, so server code can
    ''' reach it only by looking it up by ID within its container.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        ' Marks this page as the containing template. The same is done for each row input below,
        ' none of which is kept in a page field.
        ctrl.TemplateControl = Me
        ctrl.ID = "lblTempUnit"
        Dim parser As IParserAccessor = ctrl
        ' The unit text is added as a literal child, so the sup tags render as markup rather than
        ' as encoded text.
        parser.AddParsedSubObject(New LiteralControl("Temp (<sup> O</sup>F)"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtTemp and returns it to the row builder. Like every row input here, it is reachable
    ''' later only by ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ' Typing stops at 7 characters. The pulse and respiration boxes allow 4 and the two blood
        ' pressure boxes allow 5.
        ctrl.MaxLength = 7
        ctrl.ID = "txtTemp"
        ' The browser keeps or cancels the keystroke based on what this handler returns. A false
        ' return from numDotOnly stops the character from reaching the box.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        ' Turning autocomplete off stops the browser from offering earlier entries for this box.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
        Return ctrl
    End Function

    ''' <summary>
    ''' txtPulse takes numOnly instead of numDotOnly, the same handler used by the respiration and
    ''' both blood pressure boxes. Temperature, weight and height use numDotOnly.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.MaxLength = 4
        ctrl.ID = "txtPulse"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.MaxLength = 4
        ctrl.ID = "txtResp"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' This style string differs from its neighbours only by a trailing semicolon, which does
        ' not change the rendered layout.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center;")
        Return ctrl
    End Function

    ''' <summary>
    ''' txtSbp and txtDbp are built identically except for their IDs. The row builder places them in
    ''' one table cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.MaxLength = 5
        ctrl.ID = "txtSbp"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.MaxLength = 5
        ctrl.ID = "txtDbp"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
        Return ctrl
    End Function

    ''' <summary>
    ''' Weight and height share the temperature box's settings: 7 characters and the numDotOnly key
    ''' filter.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.MaxLength = 7
        ctrl.ID = "txtWeight"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.MaxLength = 7
        ctrl.ID = "txtHeight"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center")
        Return ctrl
    End Function

    ''' <summary>
    ''' txtBMI is read-only and has tabindex -1, so it cannot be typed into and keyboard users tab
    ''' past it. Unlike a disabled input, a read-only input still posts its value when the form is
    ''' submitted.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtBMI"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center;")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 9
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("tabindex", "-1")
        Return ctrl
    End Function

    ''' <summary>
    ''' txtBSA uses the same read-only, skip-on-tab settings as txtBMI.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtBSA"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 50px; text-align: center;")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 5
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("tabindex", "-1")
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the given container with the vitals entry row in render order. Static markup and
    ''' inputs are added alternately through IParserAccessor, and the strings between inputs are
    ''' what split them into table cells. Reordering the adds moves inputs between columns.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Control)
        Dim unitLabel As HtmlGenericControl
        Dim bsaText, tempText, pulseText, respText, sbpText, dbpText, weightText, heightText, bmiText As HtmlInputText
        Dim parser As IParserAccessor = __ctrl
        ' First slice of the shared string resource: offset 0, length 1257. It holds the markup
        ' before the unit label.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 1257, True))
        unitLabel = __BuildControl__control3()
        parser.AddParsedSubObject(unitLabel)
        ' This slice starts at 1257, where the first one ended, and runs 1585 characters to 2842.
        ' The final slice starts at that point, so together the three slices cover the resource
        ' contiguously.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1257, 1585, True))
        tempText = __BuildControl__control4()
        parser.AddParsedSubObject(tempText)
        ' Closes the temperature cell and opens the pulse cell. Pulse and respiration cells use
        ' class TableData2, while the temperature, weight, height, BMI and BSA cells use
        ' TableData.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td align=""center"" nowrap="""" class=""TableData FS11"">" & vbCrLf & "                                            "))
        pulseText = __BuildControl__control5()
        parser.AddParsedSubObject(pulseText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td align=""center"" nowrap="""" class=""TableData2 FS11"">" & vbCrLf & "                                            "))
        respText = __BuildControl__control6()
        parser.AddParsedSubObject(respText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td align=""center"" nowrap="""" class=""TableData2 FS11"">" & vbCrLf & "                                            "))
        sbpText = __BuildControl__control7()
        parser.AddParsedSubObject(sbpText)
        ' Only whitespace separates txtSbp from txtDbp, so both blood pressure boxes render inside
        ' a single cell.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        dbpText = __BuildControl__control8()
        parser.AddParsedSubObject(dbpText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td align=""center"" nowrap="""" class=""TableData FS11"">" & vbCrLf & "                                            "))
        weightText = __BuildControl__control9()
        parser.AddParsedSubObject(weightText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td align=""center"" nowrap="""" class=""TableData FS11"">" & vbCrLf & "                                            "))
        heightText = __BuildControl__control10()
        parser.AddParsedSubObject(heightText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td align=""center"" nowrap="""" class=""TableData FS11"">" & vbCrLf & "                                            "))
        bmiText = __BuildControl__control11()
        parser.AddParsedSubObject(bmiText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td align=""center"" nowrap="""" class=""TableData FS11"">" & vbCrLf & "                                            "))
        bsaText = __BuildControl__control12()
        parser.AddParsedSubObject(bsaText)
        ' The last slice runs from 2842 for 316 characters, ending at 3158. It closes the row
        ' markup after txtBSA.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2842, 316, True))
    End Sub

    ''' <summary>
    ''' Rendering interleaves the parts: static string 0, then bound string 0, then static string 1.
    ''' The static parts are the whitespace set here, and the bound part is filled by
    ''' __DataBind__control17 each time a repeater item binds.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                    ")
        ctrl.SetStaticString(1, vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control17
        Return ctrl
    End Function

    ''' <summary>
    ''' Runs on DataBinding for each repeater item. The BindingContainer cast needs the literal to
    ''' sit directly in a RepeaterItem, otherwise it throws InvalidCastException.
    ''' </summary>
    Public Sub __DataBind__control17(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(target.BindingContainer, RepeaterItem)
        ' DataItem is typed Object, so the column lookup is late-bound at run time, and CDate
        ' throws if ENT_DATE is DBNull. No format provider is given, so the month abbreviation and
        ' AM/PM designator follow the current culture; hour 14 renders as 02 with the PM
        ' designator.
        target.SetDataBoundString(0, Convert.ToString(CDate(container.DataItem("ENT_DATE")).ToString("dd MMM yyyy hh:mm tt"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Each hidden field from here on is created inside a repeater item, so every item gets its own
    ''' copy. The RepeaterItem naming container gives the repeated IDs distinct client IDs.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDate"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control18
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies only the day, month and year of ENT_DATE into hidDate, dropping the time that the
    ''' visible literal shows.
    ''' </summary>
    Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        ' The format is applied with InvariantCulture, so the slash renders as a slash in every
        ' culture. Under a culture whose date separator is a dot, the current culture would turn
        ' "dd/MM/yyyy" into dots.
        target.Value = Convert.ToString(CDate(container.DataItem("ENT_DATE")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnTemp"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control19
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the Temperature column as text. Convert.ToString gives an empty string for DBNull, so
    ''' a missing reading leaves the field empty instead of failing the way the date bindings do.
    ''' </summary>
    Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("Temperature"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnTempMin"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control20
        Return ctrl
    End Function

    ''' <summary>
    ''' Each reading gets a trio of hidden fields: the value, a PANIC_MIN and a PANIC_MAX column,
    ''' converted as text with the current culture. A decimal value therefore keeps that culture's
    ''' decimal separator, so 37.5 renders as 37,5 under a comma culture.
    ''' </summary>
    Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("TEMP_PANIC_MIN"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnTempMax"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control21
        Return ctrl
    End Function

    ''' <summary>
    ''' Same pattern for the upper temperature bound: a null column gives an empty string, and any
    ''' other value is converted with the current culture.
    ''' </summary>
    Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("TEMP_PANIC_MAX"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnPulse"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control22
        Return ctrl
    End Function

    ''' <summary>
    ''' The pulse trio follows the temperature trio. Each handler reads exactly one column by name
    ''' from the bound row.
    ''' </summary>
    Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("Pulse"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnPulseMin"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control23
        Return ctrl
    End Function

    ''' <summary>
    ''' Lower pulse bound, copied as text with the same null handling as the other hidden fields.
    ''' </summary>
    Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("PULSE_PANIC_MIN"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnPulseMax"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control24
        Return ctrl
    End Function

    ''' <summary>
    ''' Upper pulse bound, completing the pulse trio.
    ''' </summary>
    Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("PULSE_PANIC_MAX"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnResp"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control25
        Return ctrl
    End Function

    ''' <summary>
    ''' Respiration value. Like the other readings, it is only set when the repeater item binds, so
    ''' it stays empty until DataBind runs.
    ''' </summary>
    Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("Respiration"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnRespMin"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control26
        Return ctrl
    End Function

    ''' <summary>
    ''' Lower respiration bound, read from RESP_PANIC_MIN.
    ''' </summary>
    Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("RESP_PANIC_MIN"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hdnRespMax, the last of the respiration trio. Its Value is assigned only through the
    ''' DataBinding handler attached here.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnRespMax"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control27
        Return ctrl
    End Function
End Class
End Namespace
