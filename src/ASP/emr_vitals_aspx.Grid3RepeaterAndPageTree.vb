Option Explicit On


Namespace ASP
    Partial Public Class emr_vitals_aspx
        Inherits Global.EMR_Vitals
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Builds one centred, non-wrapping header-styled cell with ID tdEWS for the per-row
        ''' template; because it sits inside a RepeaterItem, which is a naming container, each row's
        ''' copy gets its own client ID prefix.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control162() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            cell.Align = "center"
            cell.NoWrap = True
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "TableHead")
            cell.ID = "tdEWS"
            ' The cell's only content is the data-bound literal returned by
            ' __BuildControl__control163, added through IParserAccessor so it becomes the cell's
            ' child control.
            Dim literal As System.Web.UI.DataBoundLiteralControl = __BuildControl__control163()
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        ''' <summary>
        ''' Creates the literal that shows who recorded the row; the text is filled in only when the
        ''' repeater data-binds, through the handler attached below.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control165() As System.Web.UI.DataBoundLiteralControl
            ' The constructor arguments reserve two static string slots and one data-bound slot.
            ' The literal renders them interleaved: static 0, then bound 0, then static 1. Static
            ' 0 is never set, so the output is the bound text followed by the newline and
            ' indentation placed in slot 1.
            Dim literal As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
            literal.SetStaticString(1, vbCrLf & "                                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control165
            Return literal
        End Function

        ''' <summary>
        ''' Runs once per repeater row during DataBind. It reads the row's data item through
        ''' BindingContainer, which must be a RepeaterItem; placing this literal outside an item
        ''' template would make the CType cast throw.
        ''' </summary>
        Public Sub __DataBind__control165(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' A DBNull USERNAME yields an empty string. Otherwise the name is prefixed with "By "
            ' and put in proper case, so "NURSE ONE" becomes "By Nurse One".
            target.SetDataBoundString(0, System.Convert.ToString(If(IsDBNull(container.DataItem("USERNAME")), "", "By " & StrConv(CStr(container.DataItem("USERNAME")), VbStrConv.ProperCase)), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Hidden input hidUser, which carries the row's US_CODE value to the browser so it can be
        ''' posted back.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control166() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim hidden As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
            CType(hidden, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidUser"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control166
            Return hidden
        End Function

        Public Sub __DataBinding__control166(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' The value is converted with ToString before Convert.ToString, and a DBNull field
            ' becomes an empty string.
            target.Value = System.Convert.ToString(container.DataItem("US_CODE").ToString(), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden input hidNaCode, holding the row's NA_CODE. The page builds a separate form-level
        ''' hidden control through __BuildControlhidNaCode, and the item's naming container keeps
        ''' the two client IDs apart.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control167() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim hidden As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
            CType(hidden, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidNaCode"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control167
            Return hidden
        End Function

        Public Sub __DataBinding__control167(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' Convert.ToString turns a DBNull NA_CODE into an empty string rather than throwing.
            target.Value = System.Convert.ToString(container.DataItem("NA_CODE"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the "recorded by" cell. Children are added in render order: the bound name text,
        ''' hidUser, whitespace, hidNaCode, then closing whitespace. Reordering these calls changes
        ''' where the hidden inputs sit in the markup, but not what they post.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control164() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            cell.Align = "center"
            cell.NoWrap = True
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim literal As System.Web.UI.DataBoundLiteralControl = __BuildControl__control165()
            Dim userHidden, codeHidden As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            userHidden = __BuildControl__control166()
            parser.AddParsedSubObject(userHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
            codeHidden = __BuildControl__control167()
            parser.AddParsedSubObject(codeHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
            Return cell
        End Function

        ''' <summary>
        ''' Placeholder cell whose only content is a non-breaking space, so the column still renders
        ''' with height and styling when it has no data.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control168() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            cell.Align = "center"
            cell.NoWrap = True
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&nbsp;"))
            Return cell
        End Function

        ''' <summary>
        ''' Second placeholder cell, identical to the previous one. Each occupies one column
        ''' position in the row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control169() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            cell.Align = "center"
            cell.NoWrap = True
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&nbsp;"))
            Return cell
        End Function

        ''' <summary>
        ''' Builds the per-row copy button. Its CommandName "CopyRow" and its bound CommandArgument
        ''' bubble up from the ImageButton to the repeater as an ItemCommand, so a handler can tell
        ''' which row to copy.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control171() As System.Web.UI.WebControls.ImageButton
            Dim button As System.Web.UI.WebControls.ImageButton = New System.Web.UI.WebControls.ImageButton()
            ' The stylesheet skin is applied before the explicit properties below are set, so
            ' those explicit values override anything the skin supplies.
            button.ApplyStyleSheetSkin(Me)
            button.ID = "ImgCopy"
            CType(button, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 0px; height: 15px; margin-top: 1px;")
            button.CssClass = "NewButton"
            button.ImageUrl = "../Img/copy.png"
            button.ToolTip = "Copy Row"
            button.CommandName = "CopyRow"
            AddHandler button.DataBinding, AddressOf __DataBinding__control171
            Return button
        End Function

        ''' <summary>
        ''' Binds the row's NA_SLNO into CommandArgument. This happens only during DataBind; on a
        ''' postback without rebinding, the argument comes back from view state.
        ''' </summary>
        Public Sub __DataBinding__control171(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.WebControls.ImageButton = CType(sender, System.Web.UI.WebControls.ImageButton)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' Example: a row with NA_SLNO 7 gives CommandArgument "7" under the current culture. A
            ' DBNull value gives an empty argument.
            target.CommandArgument = System.Convert.ToString(container.DataItem("NA_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Left-aligned cell that wraps the copy button in whitespace literals. It is the last
        ''' column of each row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control170() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            cell.Align = "left"
            cell.NoWrap = True
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim copyButton As System.Web.UI.WebControls.ImageButton
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
            copyButton = __BuildControl__control171()
            parser.AddParsedSubObject(copyButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
            Return cell
        End Function

        ''' <summary>
        ''' Fills a row's cell collection. Column order equals the order of the Add calls, so
        ''' inserting or moving a cell here shifts every later column in the rendered table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control133(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim cell134 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control134()
            __ctrl.Add(cell134)
            Dim cell169, cell170 As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell152 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control152()
            __ctrl.Add(cell152)
            Dim cell154 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control154()
            __ctrl.Add(cell154)
            Dim cell156 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control156()
            __ctrl.Add(cell156)
            Dim cell158 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control158()
            __ctrl.Add(cell158)
            Dim cell160 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control160()
            __ctrl.Add(cell160)
            Dim cell162 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control162()
            __ctrl.Add(cell162)
            Dim cell164 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control164()
            __ctrl.Add(cell164)
            Dim cell168 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control168()
            __ctrl.Add(cell168)
            cell169 = __BuildControl__control169()
            __ctrl.Add(cell169)
            cell170 = __BuildControl__control170()
            __ctrl.Add(cell170)
        End Sub

        ''' <summary>
        ''' Creates the tr with ID trvital and gives it this page as TemplateControl, so
        ''' template-relative resolution inside the row uses the page. Its cells are then populated
        ''' through row.Cells.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control132() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim row As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
            row.TemplateControl = Me
            row.ID = "trvital"
            __BuildControl__control133(row.Cells)
            Return row
        End Function

        ''' <summary>
        ''' Item template body, run once per data item when the repeater binds. Each run creates a
        ''' fresh row, so every item gets its own set of cells, hidden inputs and copy button.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control131(ByVal __ctrl As System.Web.UI.Control)
            Dim row As System.Web.UI.HtmlControls.HtmlTableRow
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
            row = __BuildControl__control132()
            parser.AddParsedSubObject(row)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        End Sub

        ''' <summary>
        ''' Footer template body. It writes only the closing tbody and table tags as literal text,
        ''' so any change to the matching opening markup must keep these tags in step.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control172(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </tbody>" & vbCrLf & "        </table>" & vbCrLf & "                        "))
        End Sub

        ''' <summary>
        ''' Creates the third vitals repeater and stores it in the rptVitals3 field before its
        ''' templates are attached, so page code reaches the same instance that is placed in the
        ''' form.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrptVitals3() As System.Web.UI.WebControls.Repeater
            Dim repeater As System.Web.UI.WebControls.Repeater = New System.Web.UI.WebControls.Repeater()
            rptVitals3 = repeater
            ' Each template wraps a build delegate. The repeater calls the header builder once,
            ' the item builder once per data item, and the footer builder once, in that order,
            ' each time it creates its items.
            repeater.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control125))
            repeater.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control131))
            repeater.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control172))
            repeater.ID = "rptVitals3"
            Return repeater
        End Function

        ''' <summary>
        ''' Save button stored in the btSave field and built with this page as its template control.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtSave() As System.Web.UI.WebControls.Button
            Dim button As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            btSave = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btSave"
            button.CssClass = "NewButton"
            button.Text = "Save & Continue [Alt+S]"
            CType(button, System.Web.UI.IAttributeAccessor).SetAttribute("style", "height:30px;")
            ' With UseSubmitBehavior False, the button renders as type="button" and posts back
            ' through the page's postback script instead of submitting the form natively.
            button.UseSubmitBehavior = False
            Return button
        End Function

        ''' <summary>
        ''' Content of the update panel: a resource-stored static markup block, the save button,
        ''' then a closing div.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control173(ByVal __ctrl As System.Web.UI.Control)
            Dim saveButton As System.Web.UI.WebControls.Button
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The static markup is read from the page's string resource at the given offset and
            ' length. This works only because FrameworkInitialize sets the resource pointer before
            ' the control tree is built.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8126, 518, True))
            saveButton = __BuildControlbtSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                " & vbCrLf & "                    </div>" & vbCrLf & "                "))
        End Sub

        ''' <summary>
        ''' Update panel holding the save button. Postbacks from controls in its content template
        ''' are handled as partial updates, which needs the ScriptManager that the form adds first.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdPanel() As System.Web.UI.UpdatePanel
            Dim panel As System.Web.UI.UpdatePanel = New System.Web.UI.UpdatePanel()
            UpdPanel = panel
            panel.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control173))
            panel.ID = "UpdPanel"
            Return panel
        End Function

        ''' <summary>
        ''' Builds the form and all of its children. The order of the AddParsedSubObject calls is
        ''' the render order of the page body.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlVitals() As System.Web.UI.HtmlControls.HtmlForm
            Dim form As System.Web.UI.HtmlControls.HtmlForm = New System.Web.UI.HtmlControls.HtmlForm()
            Vitals = form
            form.ID = "Vitals"
            Dim scriptManager As System.Web.UI.ScriptManager
            Dim repeater3 As System.Web.UI.WebControls.Repeater
            Dim panel As System.Web.UI.UpdatePanel
            Dim loadSignificantHidden, changedHidden, modeHidden, naCodeHidden, slnoHidden, alertHidden As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim repeater1, repeater2 As System.Web.UI.WebControls.Repeater
            Dim parser As System.Web.UI.IParserAccessor = form
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            ' The ScriptManager is added before the update panel. An UpdatePanel requires a
            ' ScriptManager that appears earlier in the control tree, and moving it later would
            ' cause a failure when the page initializes.
            scriptManager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8644, 307, True))
            loadSignificantHidden = __BuildControlhidLoadSignficdata()
            parser.AddParsedSubObject(loadSignificantHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            " & vbCrLf & "            <div id=""MedTable"" class=""InnTable"" style=""padding: 10px;"">" & vbCrLf & "                "))
            changedHidden = __BuildControlhdnChanged()
            parser.AddParsedSubObject(changedHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                <div class=""LGShadow"">" & vbCrLf & "                    "))
            modeHidden = __BuildControlhidMode()
            parser.AddParsedSubObject(modeHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            naCodeHidden = __BuildControlhidNaCode()
            parser.AddParsedSubObject(naCodeHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            slnoHidden = __BuildControlhidsSlno()
            parser.AddParsedSubObject(slnoHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            alertHidden = __BuildControlhisAlert()
            parser.AddParsedSubObject(alertHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            ' The three repeaters are placed one after another inside the same shadowed div, with
            ' the hidden state fields added before them.
            repeater1 = __BuildControlrptVitals1()
            parser.AddParsedSubObject(repeater1)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                    "))
            repeater2 = __BuildControlrptVitals2()
            parser.AddParsedSubObject(repeater2)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                    "))
            repeater3 = __BuildControlrptVitals3()
            parser.AddParsedSubObject(repeater3)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                <br />" & vbCrLf & "                <p>&nbsp;</p>" & vbCrLf & "            </div>" & vbCrLf & "            "))
            panel = __BuildControlUpdPanel()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </div>" & vbCrLf & "    "))
            Return form
        End Function

        ''' <summary>
        ''' Builds the whole page tree. Culture is initialised first, so the CurrentCulture
        ''' conversions used later in data binding reflect the request's culture.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As emr_vitals_aspx)
            InitializeCulture()
            Dim form As System.Web.UI.HtmlControls.HtmlForm = __BuildControlVitals()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(form)
            ' Replaces default child rendering with __Render__control1. That method renders
            ' Controls(0), so the form must stay the page's first child.
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __Render__control1))
        End Sub

        ''' <summary>
        ''' Writes the page shell from string resources and splices three query-string values into
        ''' script text. The form is rendered in the middle, and the closing body and html tags come
        ''' last.
        ''' </summary>
        Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            Me.WriteUTF8ResourceString(__w, 8951, 4810, True)
            ' JavaScriptStringEncode escapes quotes, backslashes and control characters so the
            ' value stays inside its script string literal. A missing key gives Nothing, which
            ' encodes to an empty string.
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("EntryFrom")))
            Me.WriteUTF8ResourceString(__w, 13761, 10957, True)
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            ' Writes a literal that closes one script string, concatenates "&DoCode=", and opens
            ' another. With pt_no P1 and DoCode D2, the browser assembles "P1&DoCode=D2".
            __w.Write("' + ""&DoCode="" + '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            Me.WriteUTF8ResourceString(__w, 24718, 911, True)
            ' parameterContainer is the page here, and Controls(0) is the form added in
            ' __BuildControlTree.
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
        End Sub

        ''' <summary>
        ''' Startup order matters: base initialisation, then the string resource pointer that the
        ''' resource-based literals depend on, then the tree build, then dependency registration,
        ''' then input validation.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            ' With validation enabled, any later read of form, query-string or cookie values that
            ' contain markup-like input throws HttpRequestValidationException, including the
            ' Request reads during rendering.
            Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1743722472
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
