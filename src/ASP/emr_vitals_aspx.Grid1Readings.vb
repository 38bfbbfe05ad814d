' Builds the controls of one Repeater row on the vitals page and fills them from that row's data
' during data binding. Each __BuildControl__ function creates one control, sets its ID and
' attributes, and attaches a __DataBinding__ or __DataBind__ handler. Each handler casts
' BindingContainer to RepeaterItem and copies one column of the item's DataItem into the control.
' __BuildControl__control16 puts the hidden fields into one table cell in a fixed order,
' __BuildControl__control42 does this for the edit button, and __BuildControl__control44 for the
' temperature text. Values reach the markup only when DataBind runs after the builders have placed
' the controls inside a RepeaterItem.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Globalization

Namespace ASP
Partial Class emr_vitals_aspx
    Inherits Global.EMR_Vitals

    ''' <summary>
    ''' Sets the hidden field to the row's RESP_PANIC_MAX value. Convert.ToString turns DBNull or
    ''' Nothing into an empty string, so a missing limit renders as value="" and binding does not
    ''' fail. A number is written with CurrentCulture, so 8.5 becomes "8,5" under a comma-decimal
    ''' culture.
    ''' </summary>
    Public Sub __DataBinding__control27(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        ' CType throws InvalidCastException unless the field's binding container is a
        ' RepeaterItem, so this handler works only for controls built inside a Repeater item
        ' template.
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' DataItem is typed Object, so the lookup by column name is late-bound at run time through
        ' its default member. The bound source must therefore expose a column with this name.
        target.Value = System.Convert.ToString(container.DataItem("RESP_PANIC_MAX"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Creates the hidden field for the row's SBP reading. Every row reuses the ID hdnSBP.
    ''' RepeaterItem is a naming container, so each row still gets its own client ID and posted
    ''' field name.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control28() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdnSBP"

        ' This line only attaches the handler. Value stays empty until DataBind reaches the
        ' control. On a postback without rebinding, the field keeps the value the browser posted.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control28

        __BuildControl__control28 = ctrl

    End Function

    ''' <summary>
    ''' Copies the SBP column into this row's field. The same null and culture rules apply here as
    ''' in the RESP_PANIC_MAX handler.
    ''' </summary>
    Public Sub __DataBinding__control28(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("SBP"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Holds the lower SBP limit. With hdnSBP and hdnSBPMax, one row carries the reading and both
    ''' of its limits side by side.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control29() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdnSBPMin"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control29

        __BuildControl__control29 = ctrl

    End Function

    ''' <summary>
    ''' Fills hdnSBPMin from SBP_PANIC_MIN. A row with no stored limit yields "", so a reader of the
    ''' field sees an empty value where no limit exists.
    ''' </summary>
    Public Sub __DataBinding__control29(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("SBP_PANIC_MIN"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Holds the upper SBP limit. Its place in the markup is fixed by __BuildControl__control16,
    ''' which adds it right after hdnSBPMin.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control30() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdnSBPMax"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control30

        __BuildControl__control30 = ctrl

    End Function

    ''' <summary>
    ''' Writes SBP_PANIC_MAX. A stored Double 180 renders as value="180".
    ''' </summary>
    Public Sub __DataBinding__control30(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("SBP_PANIC_MAX"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Starts the DBP group of reading, lower limit and upper limit. __BuildControl__control16
    ''' separates this group from the SBP group with a double line break.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control31() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdnDBP"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control31

        __BuildControl__control31 = ctrl

    End Function

    ''' <summary>
    ''' Copies DBP. A Double 80.0 converts to "80" because its ToString drops a zero fraction, while
    ''' a Decimal keeps its stored scale, so 80.00 stays "80.00".
    ''' </summary>
    Public Sub __DataBinding__control31(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("DBP"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Holds the lower DBP limit. None of the fields in this cell render visible text, so their
    ''' only effect is the value sent to the browser and posted back.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control32() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdnDBPMin"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control32

        __BuildControl__control32 = ctrl

    End Function

    ''' <summary>
    ''' Reads DBP_PANIC_MIN. The cast of sender assumes this handler is attached only to an
    ''' HtmlInputHidden, which __BuildControl__control32 ensures.
    ''' </summary>
    Public Sub __DataBinding__control32(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("DBP_PANIC_MIN"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Holds the upper DBP limit and closes the DBP group.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control33() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdnDBPMax"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control33

        __BuildControl__control33 = ctrl

    End Function

    ''' <summary>
    ''' Writes DBP_PANIC_MAX as stored. No range check or comparison with the reading happens here.
    ''' </summary>
    Public Sub __DataBinding__control33(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("DBP_PANIC_MAX"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Starts the weight group. The reading comes from column Weight and its limits from
    ''' WEIGHT_PANIC_MIN and WEIGHT_PANIC_MAX.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control34() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdnWeight"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control34

        __BuildControl__control34 = ctrl

    End Function

    ''' <summary>
    ''' Weight is formatted with CurrentCulture, so 72.5 renders "72.5" under en-US and "72,5" under
    ''' de-DE.
    ''' </summary>
    Public Sub __DataBinding__control34(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("Weight"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Holds the lower weight limit, added between hdnWeight and hdnWeightMax.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control35() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdnWeightMin"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control35

        __BuildControl__control35 = ctrl

    End Function

    ''' <summary>
    ''' Reads WEIGHT_PANIC_MIN. A null value gives "" in the same way as the other limit fields.
    ''' </summary>
    Public Sub __DataBinding__control35(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("WEIGHT_PANIC_MIN"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Holds the upper weight limit, which closes the weight group.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control36() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdnWeightMax"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control36

        __BuildControl__control36 = ctrl

    End Function

    ''' <summary>
    ''' Writes WEIGHT_PANIC_MAX, using the same container cast that every handler in this class
    ''' uses.
    ''' </summary>
    Public Sub __DataBinding__control36(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("WEIGHT_PANIC_MAX"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Starts the height group. This is the last group with a reading and two limits; BMI and BSA
    ''' follow without limits.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control37() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdnHeight"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control37

        __BuildControl__control37 = ctrl

    End Function

    ''' <summary>
    ''' Copies the Height column, formatted with CurrentCulture in the same way as Weight.
    ''' </summary>
    Public Sub __DataBinding__control37(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("Height"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Holds the lower height limit.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control38() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdnHeightMin"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control38

        __BuildControl__control38 = ctrl

    End Function

    ''' <summary>
    ''' Reads HEIGHT_PANIC_MIN into hdnHeightMin.
    ''' </summary>
    Public Sub __DataBinding__control38(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("HEIGHT_PANIC_MIN"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Holds the upper height limit, which closes the height group.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control39() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdnHeightMax"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control39

        __BuildControl__control39 = ctrl

    End Function

    ''' <summary>
    ''' Writes HEIGHT_PANIC_MAX. An empty result means the row held no value for that column.
    ''' </summary>
    Public Sub __DataBinding__control39(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("HEIGHT_PANIC_MAX"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Holds the row's BMI. BMI and BSA stand alone, with no lower or upper limit fields.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control40() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdnBMI"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control40

        __BuildControl__control40 = ctrl

    End Function

    ''' <summary>
    ''' Copies the stored BMI column. Nothing here computes BMI from weight and height, so the field
    ''' holds whatever value the row carries.
    ''' </summary>
    Public Sub __DataBinding__control40(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("BMI"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Holds the row's BSA and is the last hidden field added to the cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control41() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdnBSA"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control41

        __BuildControl__control41 = ctrl

    End Function

    ''' <summary>
    ''' Copies the stored BSA column as it is, without deriving it from other columns.
    ''' </summary>
    Public Sub __DataBinding__control41(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("BSA"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the centred, nowrap cell with class TableHead that carries the row's hidden fields.
    ''' It first adds the DataBoundLiteralControl returned by __BuildControl__control17, then the
    ''' hidden fields from control18 through control41 in ascending order, with whitespace literals
    ''' between them. Changing the order of the adds changes only the order of the markup, because
    ''' the hidden fields have no visible output.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control16() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        ctrl.Align = "center"
        ctrl.NoWrap = True
        ctrl.Attributes("class") = "TableHead"

        ' The bound literal comes first, and no whitespace literal follows it, so its text sits
        ' right against the first hidden field in the markup.
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl
        __ctrl = Me.__BuildControl__control17
        ctrl.Controls.Add(__ctrl)

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl1 = Me.__BuildControl__control18
        ctrl.Controls.Add(__ctrl1)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                                     "))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl2 = Me.__BuildControl__control19
        ctrl.Controls.Add(__ctrl2)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                            "))

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl3 = Me.__BuildControl__control20
        ctrl.Controls.Add(__ctrl3)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                            "))

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl4 = Me.__BuildControl__control21
        ctrl.Controls.Add(__ctrl4)

        ' A double line break marks each group boundary. From control28 on, each group is a
        ' reading followed by its lower and upper limit.
        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & ControlChars.CrLf & "                            "))

        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl5 = Me.__BuildControl__control22
        ctrl.Controls.Add(__ctrl5)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                            "))

        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl6 = Me.__BuildControl__control23
        ctrl.Controls.Add(__ctrl6)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                            "))

        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl7 = Me.__BuildControl__control24
        ctrl.Controls.Add(__ctrl7)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & ControlChars.CrLf & "                            "))

        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl8 = Me.__BuildControl__control25
        ctrl.Controls.Add(__ctrl8)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                            "))

        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl9 = Me.__BuildControl__control26
        ctrl.Controls.Add(__ctrl9)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                            "))

        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl10 = Me.__BuildControl__control27
        ctrl.Controls.Add(__ctrl10)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & ControlChars.CrLf & "                            "))

        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl11 = Me.__BuildControl__control28
        ctrl.Controls.Add(__ctrl11)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                            "))

        Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl12 = Me.__BuildControl__control29
        ctrl.Controls.Add(__ctrl12)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                            "))

        Dim __ctrl13 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl13 = Me.__BuildControl__control30
        ctrl.Controls.Add(__ctrl13)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & ControlChars.CrLf & "                            "))

        Dim __ctrl14 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl14 = Me.__BuildControl__control31
        ctrl.Controls.Add(__ctrl14)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                            "))

        Dim __ctrl15 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl15 = Me.__BuildControl__control32
        ctrl.Controls.Add(__ctrl15)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                            "))

        Dim __ctrl16 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl16 = Me.__BuildControl__control33
        ctrl.Controls.Add(__ctrl16)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & ControlChars.CrLf & "                            "))

        Dim __ctrl17 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl17 = Me.__BuildControl__control34
        ctrl.Controls.Add(__ctrl17)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                            "))

        Dim __ctrl18 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl18 = Me.__BuildControl__control35
        ctrl.Controls.Add(__ctrl18)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                            "))

        Dim __ctrl19 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl19 = Me.__BuildControl__control36
        ctrl.Controls.Add(__ctrl19)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & ControlChars.CrLf & "                            "))

        Dim __ctrl20 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl20 = Me.__BuildControl__control37
        ctrl.Controls.Add(__ctrl20)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                            "))

        Dim __ctrl21 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl21 = Me.__BuildControl__control38
        ctrl.Controls.Add(__ctrl21)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                            "))

        Dim __ctrl22 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl22 = Me.__BuildControl__control39
        ctrl.Controls.Add(__ctrl22)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & ControlChars.CrLf & "                            "))

        ' BMI and BSA close the cell, with only a single line break between them.
        Dim __ctrl23 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl23 = Me.__BuildControl__control40
        ctrl.Controls.Add(__ctrl23)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                            "))

        Dim __ctrl24 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl24 = Me.__BuildControl__control41
        ctrl.Controls.Add(__ctrl24)

        ' This literal only adds whitespace before the cell's closing tag.
        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                                "))

        __BuildControl__control16 = ctrl

    End Function

    ''' <summary>
    ''' Creates the row's edit button. ApplyStyleSheetSkin(Me) runs before the properties below are
    ''' set, so the page's stylesheet theme supplies defaults and these explicit values override
    ''' them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control43() As System.Web.UI.WebControls.ImageButton

        Dim ctrl As System.Web.UI.WebControls.ImageButton

        ctrl = New System.Web.UI.WebControls.ImageButton

        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "imgEdit"
        ctrl.Attributes("Style") = "padding: 0px"
        ctrl.CssClass = "NewButton"
        ctrl.ImageUrl = "../Img/Edit.png"
        ctrl.ToolTip = "Edit Row"
        ' A click raises Command, which bubbles up to the Repeater as ItemCommand. A handler there
        ' can recognise this button by the name "EditRow" and read the row key from
        ' CommandArgument.
        ctrl.CommandName = "EditRow"

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control43

        __BuildControl__control43 = ctrl

    End Function

    ''' <summary>
    ''' Stores the row's NA_SLNO as CommandArgument, so the click tells which row to edit. When view
    ''' state is enabled, the argument comes back on the postback without rebinding. A null NA_SLNO
    ''' gives an empty argument.
    ''' </summary>
    Public Sub __DataBinding__control43(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.WebControls.ImageButton

        target = CType(sender, System.Web.UI.WebControls.ImageButton)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.CommandArgument = System.Convert.ToString(container.DataItem("NA_SLNO"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds a left-aligned, nowrap cell that holds only the edit button, with a whitespace
    ''' literal on each side.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control42() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        ctrl.Align = "left"
        ctrl.NoWrap = True
        ctrl.Attributes("class") = "TableHead"

        Dim __ctrl As System.Web.UI.WebControls.ImageButton
        ' The ImageButton variable is declared before this literal but filled after it, so the
        ' whitespace renders ahead of the button.
        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                                    "))

        __ctrl = Me.__BuildControl__control43
        ctrl.Controls.Add(__ctrl)

        ctrl.Controls.Add(New LiteralControl(ControlChars.CrLf & "                                "))

        __BuildControl__control42 = ctrl

    End Function

    ''' <summary>
    ''' Creates the temperature text as a bound literal sized for one static string and one bound
    ''' string.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control45() As System.Web.UI.DataBoundLiteralControl

        Dim ctrl As System.Web.UI.DataBoundLiteralControl

        ctrl = New System.Web.UI.DataBoundLiteralControl(1, 1)

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control45

        __BuildControl__control45 = ctrl

    End Function

    ''' <summary>
    ''' A worked case: a stored Double 38.5 passes both tests, Val returns 38.5, and the cell shows
    ''' "38.5" under en-US.
    ''' </summary>
    Public Sub __DataBind__control45(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        ' IsDBNull is tested first and OrElse stops there, so the comparison with 0 runs only on
        ' values that are not DBNull.
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' A temperature that was not recorded (null) or is stored as zero shows as a blank cell,
        ' not "0": If runs Val only on the value it shows. A text value such as "37.5" is read by
        ' Val with '.' as the decimal point whatever the culture, and the result is then
        ' formatted with CurrentCulture, so it prints as "37,5" under a comma-decimal culture.
        target.SetDataBoundString(0, System.Convert.ToString(If(IsDBNull(container.DataItem("Temperature")) OrElse container.DataItem("Temperature") = 0, "", Val(container.DataItem("Temperature"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the centred cell that wraps the temperature text. This is the only cell in this class
    ''' given an ID, tdTemp. The ID repeats on every row, but because it is scoped by the
    ''' RepeaterItem, FindControl on an item returns that row's cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control44() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        ctrl.Align = "center"
        ctrl.NoWrap = True
        ctrl.Attributes("class") = "TableHead"
        ctrl.ID = "tdTemp"

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl
        __ctrl = Me.__BuildControl__control45
        ctrl.Controls.Add(__ctrl)

        __BuildControl__control44 = ctrl

    End Function

    ''' <summary>
    ''' Creates another bound literal of the same size as the temperature one. Its text is set by
    ''' __DataBind__control47 when data binding reaches it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control47() As System.Web.UI.DataBoundLiteralControl

        Dim ctrl As System.Web.UI.DataBoundLiteralControl

        ' The arguments (1, 1) size the literal for one static string and one bound string, so
        ' index 0 is the only bound slot a handler can fill.
        ctrl = New System.Web.UI.DataBoundLiteralControl(1, 1)

        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control47

        __BuildControl__control47 = ctrl

    End Function

End Class
End Namespace
