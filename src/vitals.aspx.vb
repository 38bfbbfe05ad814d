Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports ASP
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports System.Reflection

Public Partial Class EMR_Vitals
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Filled only by btSave_Click from the three repeaters' entry inputs. ASP.NET creates a new
    ''' page object for every request, so this DTO starts empty on each postback and carries nothing
    ''' from one save to the next.
    ''' </summary>
    Dim _vitalDto As New VitalsDto
    ''' <summary>
    ''' Shared by FillVitals and the three ItemCommand handlers for reads (RetrieveByVisitDate,
    ''' GetVitalsRange), and by btSave_Click for Add.
    ''' </summary>
    Dim _vitalBLL As New VitalsBLL
    ''' <summary>
    ''' Only FillVitals writes this field: it stores the retrieved rows here and passes them to
    ''' RangeSetting. RangeSetting's parameter and the locals in the ItemCommand handlers share the
    ''' same name and shadow it.
    ''' </summary>
    Dim _dt As New DataTable

    ''' <summary>
    ''' Runs before any button or repeater command handler in the same request. CheckSession comes
    ''' first because later steps read Session("UserCode") and Session("DoCode"). DisableControls
    ''' runs on every request, because a script registered in one response is not sent again with
    ''' the next.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim _genFun As New GenFunction
        _genFun.CheckSession()
        DisableControls()
        ' Only the first GET binds the repeaters. On postbacks, btSave_Click calls FillVitals
        ' itself after a save.
        If Not IsPostBack Then
            FillVitals()
        Else
            ' Marks the form as changed on every postback. The save, edit and copy handlers run
            ' later in the same request and set it back to "0", so it stays "1" only after a
            ' postback that none of them handles.
            hdnChanged.Value = "1"
        End If
    End Sub

    ''' <summary>
    ''' Loads all vital entries for the patient and visit date in the query string. It splits them
    ''' over the three repeaters and then stamps normal ranges onto the entry inputs. It returns
    ''' False when VisitDate does not parse or when any step throws, and logs the exception in that
    ''' case. Otherwise it returns True.
    ''' </summary>
    Private Function FillVitals() As Boolean
        Dim _dtVisitDate As Date
        Try
            Dim _clsDbFunctions As New ClassDbFunctions

            ' VisitDate must be dd/MM/yyyy. If it is not, nothing is bound and no range attributes
            ' are set, so the repeaters render with whatever they held before.
            If _clsDbFunctions.ConvertToDate(Request("VisitDate"), _dtVisitDate, "dd/MM/yyyy") = False Then
                Return False
            End If
            Dim _srchCriteria As String = ""
            ' The meaning of the numeric argument and the two empty strings is defined by
            ' VitalsBLL. The same call, with the same arguments, is repeated in the command
            ' handlers to find the row that was clicked.
            _dt = _vitalBLL.RetrieveByVisitDate(Request("PT_No"), 5, _dtVisitDate, "", "")

            ' Every entry row carries all the vital columns. Each filter keeps a row for a
            ' repeater only when at least one column of that repeater's group is nonzero. For
            ' example, a row with Pulse 72 and SPO2 98 and every other value zero shows in the
            ' first and third repeaters but not the second. A row that is all zeros shows nowhere.
            _srchCriteria = "Temperature<>0 or Pulse<>0 or Respiration<>0 or SBP<>0 or DBP<>0 or Weight<>0 or Height<>0 or BMI<>0 or BSA<>0"

            ' DataTable.Select returns a DataRow array sorted newest ENT_DATE first, and the
            ' repeater binds straight to that array.
            rptVitals1.DataSource = _dt.Select(_srchCriteria, "ENT_DATE desc")
            rptVitals1.DataBind()

            ' This is the second group's columns. Their entry inputs are named txtComp8 to
            ' txtComp14 in RangeSetting and btSave_Click.
            _srchCriteria = "HR<>0 or HEADC<>0 or BirthWeight<>0 or WaistC<>0 or HIPC<>0 or MIDARMC<>0 or HEADNECKC<>0"
            rptVitals2.DataSource = _dt.Select(_srchCriteria, "ENT_DATE desc")
            rptVitals2.DataBind()

            ' This is the third group's columns, entered through txtComp15 to txtComp19.
            _srchCriteria = "SPO2<>0 or BGLEVEL<>0 or PAINSCORE<>0 or CRT<>0 or EWS<>0 "
            rptVitals3.DataSource = _dt.Select(_srchCriteria, "ENT_DATE desc")
            rptVitals3.DataBind()
            ' With two or more rows, the range columns come from Rows(0) of the unsorted table,
            ' not from the newest entry shown. With zero or one row, GetVitalsRange supplies them
            ' for "OP" instead. So a visit with exactly one entry still takes its ranges from the
            ' separate query.
            If _dt.Rows.Count > 1 Then
                RangeSetting(_dt)
            Else
                _dt = _vitalBLL.GetVitalsRange(Request("pt_no"), "", "", "", "OP")
                ' RangeSetting reads Rows(0) of whichever table it is given. If that table is
                ' empty, the exception lands in the Catch below: it is logged, the method returns
                ' False, and the inputs get no range attributes.
                RangeSetting(_dt)
            End If
            Return True
        Catch ex As Exception
            ' Every handler in this page logs in the same shape: method name, exception message
            ' and the raw request URL, with the exception object passed alongside.
            With New GenFunction
                .AddToLogFile((("Method : " _
                                & (Reflection.MethodBase.GetCurrentMethod.Name & (" , Exception: " _
                                & (ex.Message & (" Exception Path : " & Web.HttpContext.Current.Request.RawUrl)))))), ex, "", "")
            End With
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes each vital's normal minimum, normal maximum and unit as data-min, data-max and
    ''' data-unit attributes on the matching entry input, so they reach the browser with the
    ''' rendered markup. It must run after the repeaters are bound, because DataBind rebuilds their
    ''' items and would drop attributes set earlier. It always returns True, and any failure is
    ''' thrown to the caller.
    ''' </summary>
    Private Function RangeSetting(_dt As DataTable) As Boolean
        Dim _SettingsBLL As New SettingsBLL
        Dim _HospSettings As New HospitalSettingsDto

        ' The hospital settings are used here only to choose the temperature unit.
        _HospSettings = _SettingsBLL.GetHospitalSettings()
        ' The entry inputs are found through the first child item of each repeater, not through a
        ' data row. This relies on the markup placing them in that item.
        With rptVitals1.Controls(0).Controls(0)
            ' Val turns the column value into a number, and the attribute stores its string form.
            ' For example, a stored 36.1 becomes data-min "36.1".
            DirectCast(.FindControl("txtTemp"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("TEMP_NORM_MIN")))
            DirectCast(.FindControl("txtTemp"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("TEMP_NORM_MAX")))
            ' Only the exact value "F" selects Fahrenheit. Any other setting value gives Celsius.
            ' For example, "F" sets data-unit to "<sup>o</sup>F", and the label below then reads
            ' "Temp <sup>o</sup>F". The unit text is HTML, so it is written as InnerHtml on the
            ' label.
            DirectCast(.FindControl("txtTemp"), HtmlInputText).Attributes.Add("data-unit", IIf(_HospSettings.DefaultUnitOfTemp = "F", "<sup>o</sup>F", "<sup>o</sup>C"))
            DirectCast(.FindControl("lblTempUnit"), HtmlGenericControl).InnerHtml = "Temp " & IIf(_HospSettings.DefaultUnitOfTemp = "F", "<sup>o</sup>F", "<sup>o</sup>C")
            DirectCast(.FindControl("txtPulse"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("PULSE_NORM_MIN")))
            DirectCast(.FindControl("txtPulse"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("PULSE_NORM_MAX")))
            DirectCast(.FindControl("txtPulse"), HtmlInputText).Attributes.Add("data-unit", "/min")
            DirectCast(.FindControl("txtResp"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("RESP_NORM_MIN")))
            DirectCast(.FindControl("txtResp"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("RESP_NORM_MAX")))
            DirectCast(.FindControl("txtResp"), HtmlInputText).Attributes.Add("data-unit", "/min")
            DirectCast(.FindControl("txtSbp"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("SBP_NORM_MIN")))
            DirectCast(.FindControl("txtSbp"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("SBP_NORM_MAX")))
            DirectCast(.FindControl("txtSbp"), HtmlInputText).Attributes.Add("data-unit", "mm Hg")
            DirectCast(.FindControl("txtDbp"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("DBP_NORM_MIN")))
            DirectCast(.FindControl("txtDbp"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("DBP_NORM_MAX")))
            DirectCast(.FindControl("txtDbp"), HtmlInputText).Attributes.Add("data-unit", "mm Hg")

            ' Weight and height read the WEIGHT_ and HEIGHT_ columns, which have no NORM_ part.
            ' The BMI and BSA inputs get no range attributes at all.
            DirectCast(.FindControl("txtWeight"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("WEIGHT_MIN")))
            DirectCast(.FindControl("txtWeight"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("WEIGHT_MAX")))
            DirectCast(.FindControl("txtWeight"), HtmlInputText).Attributes.Add("data-unit", "kg")
            DirectCast(.FindControl("txtHeight"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("HEIGHT_MIN")))
            DirectCast(.FindControl("txtHeight"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("HEIGHT_MAX")))
            DirectCast(.FindControl("txtHeight"), HtmlInputText).Attributes.Add("data-unit", "cm")

        End With

        ' In the second group, txtComp8 to txtComp14 take HR, head, birth weight, waist, hip,
        ' mid-arm and head-neck ranges, in the same order btSave_Click reads them.
        With rptVitals2.Controls(0).Controls(0)
            DirectCast(.FindControl("txtComp8"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("HR_MIN")))
            DirectCast(.FindControl("txtComp8"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("HR_MAX")))
            DirectCast(.FindControl("txtComp8"), HtmlInputText).Attributes.Add("data-unit", "/min")
            DirectCast(.FindControl("txtComp9"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("HEADC_MIN")))
            DirectCast(.FindControl("txtComp9"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("HEADC_MAX")))
            DirectCast(.FindControl("txtComp9"), HtmlInputText).Attributes.Add("data-unit", "cm")
            DirectCast(.FindControl("txtComp10"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("BIRTHWEIGHT_MIN")))
            DirectCast(.FindControl("txtComp10"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("BIRTHWEIGHT_MAX")))
            DirectCast(.FindControl("txtComp10"), HtmlInputText).Attributes.Add("data-unit", "kg")
            DirectCast(.FindControl("txtComp11"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("WAISTC_MIN")))
            DirectCast(.FindControl("txtComp11"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("WAISTC_MAX")))
            DirectCast(.FindControl("txtComp11"), HtmlInputText).Attributes.Add("data-unit", "cm")
            DirectCast(.FindControl("txtComp12"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("HIPC_MIN")))
            DirectCast(.FindControl("txtComp12"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("HIPC_MAX")))
            DirectCast(.FindControl("txtComp12"), HtmlInputText).Attributes.Add("data-unit", "cm")
            ' The mid-arm input takes its range from MIDARM_ columns, while its value column
            ' elsewhere is MIDARMC.
            DirectCast(.FindControl("txtComp13"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("MIDARM_MIN")))
            DirectCast(.FindControl("txtComp13"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("MIDARM_MAX")))
            DirectCast(.FindControl("txtComp13"), HtmlInputText).Attributes.Add("data-unit", "cm")
            DirectCast(.FindControl("txtComp14"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("HEADNECKC_MIN")))
            DirectCast(.FindControl("txtComp14"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("HEADNECKC_MAX")))
            DirectCast(.FindControl("txtComp14"), HtmlInputText).Attributes.Add("data-unit", "cm")

        End With
        ' In the third group, txtComp17 takes its range from the BLOODGLUCOSE_ columns while its
        ' value is saved as BGLevel. The EWS range comes from the VNN_EWSNORM_ columns. Pain score
        ' and EWS get an empty unit.
        With rptVitals3.Controls(0).Controls(0)
            DirectCast(.FindControl("txtComp15"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("SPO2_NORM_MIN")))
            DirectCast(.FindControl("txtComp15"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("SPO2_NORM_MAX")))
            DirectCast(.FindControl("txtComp15"), HtmlInputText).Attributes.Add("data-unit", "%")
            DirectCast(.FindControl("txtComp16"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("CRT_MIN")))
            DirectCast(.FindControl("txtComp16"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("CRT_MAX")))
            DirectCast(.FindControl("txtComp16"), HtmlInputText).Attributes.Add("data-unit", "sec")
            DirectCast(.FindControl("txtComp17"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("BLOODGLUCOSE_MIN")))
            DirectCast(.FindControl("txtComp17"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("BLOODGLUCOSE_MAX")))
            DirectCast(.FindControl("txtComp17"), HtmlInputText).Attributes.Add("data-unit", "mg/dl")
            DirectCast(.FindControl("txtComp18"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("PAINSCORE_MIN")))
            DirectCast(.FindControl("txtComp18"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("PAINSCORE_MAX")))
            DirectCast(.FindControl("txtComp18"), HtmlInputText).Attributes.Add("data-unit", "")
            DirectCast(.FindControl("txtComp19"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0)("VNN_EWSNORM_MIN")))
            DirectCast(.FindControl("txtComp19"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0)("VNN_EWSNORM_MAX")))
            DirectCast(.FindControl("txtComp19"), HtmlInputText).Attributes.Add("data-unit", "")

        End With
        Return True

    End Function

    ''' <summary>
    ''' Asks OpConsultBLL whether the visit is still editable, using VisitNo, pt_no and DoCode from
    ''' the query string. When it is not, it registers a script that disables every input, select
    ''' and textarea once the DOM is ready. If the check throws, the exception is logged and
    ''' swallowed, so the page stays enabled.
    ''' </summary>
    Private Sub DisableControls()
        Try

            Dim _OpBO As New OpConsultBLL()
            Dim _editable As Boolean = _OpBO.IsEditable(Request("VisitNo"), Request("pt_no"), Request("DoCode"))
            If Not _editable Then
                ' The disabling happens in the browser after the page loads. Because Page_Load
                ' calls this on every request, each response carries the script again.
                RunScript("$(document).ready(function() {    $('input, select,  textarea').attr('disabled','disabled'); });")

            End If

        Catch ex As Exception

            With New GenFunction
                .AddToLogFile((("Method : " _
                                & (Reflection.MethodBase.GetCurrentMethod.Name & (" , Exception: " _
                                & (ex.Message & (" Exception Path : " & Web.HttpContext.Current.Request.RawUrl)))))), ex, "", "")
            End With
        End Try
    End Sub


    ''' <summary>
    ''' Registers an inline script block with ScriptManager. ScriptManager emits only one block per
    ''' type and key, so the key combines the current time to the second with the next Rnd value.
    ''' That lets several calls in one request, such as a success message plus a parent refresh,
    ''' each be sent.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String)
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), System.DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    ''' <summary>
    ''' Runs after Page_Load on a save postback. It validates blood pressure, copies every entry
    ''' input into _vitalDto, and updates an existing row or inserts a new one according to hidMode.
    ''' It then updates visit status through OpConsultBLL, rebinds via FillVitals and optionally
    ''' refreshes the parent panel. Any exception is logged and reported as "Failed to Save
    ''' Vitals.", and hdnChanged then stays "1".
    ''' </summary>
    Protected Sub btSave_Click(sender As Object, e As System.EventArgs) Handles btSave.Click

        Dim _visitDate As Date
        Dim _dtAppointment As New DataTable
        Dim _genFun As New GenFunction

        Try

            ' When hisAlert holds "Y", nothing is saved and the form is marked unchanged.
            If Me.hisAlert.Value = "Y" Then
                hdnChanged.Value = "0"

                Exit Sub
            End If

            With rptVitals1.Controls(0).Controls(0)
                ' The blank check runs only when the two numbers differ. If SBP is "120" and DBP
                ' is blank, Val gives 120 against 0, so the DBP warning shows and the save stops.
                ' If both are blank, 0 equals 0, the check is skipped, and both are saved as 0.
                If Val(DirectCast(.FindControl("txtSbp"), HtmlInputText).Value) <> Val(DirectCast(.FindControl("txtDbp"), HtmlInputText).Value) Then
                    ' Focus only marks the control to receive focus in the returned page. Exit Sub
                    ' leaves all other inputs as posted, so the user can correct the value and
                    ' save again.
                    If DirectCast(.FindControl("txtSbp"), HtmlInputText).Value.Trim = "" Then
                        RunScript("ShowError('Warning','SBP Value cannot be blank');")
                        DirectCast(.FindControl("txtSbp"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    If DirectCast(.FindControl("txtDbp"), HtmlInputText).Value.Trim = "" Then
                        RunScript("ShowError('Warning','DBP Value cannot be blank');")
                        DirectCast(.FindControl("txtDbp"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                End If
                ' Val returns 0 for blank or non-numeric text and stops at the first character it
                ' cannot read, so "72 bpm" gives 72. A stored 0 means not recorded throughout the
                ' page: FillVitals filters out all-zero groups, and the edit handlers show 0 as a
                ' blank input.
                _vitalDto.Temperatue = Val(DirectCast(.FindControl("txtTemp"), HtmlInputText).Value)
                _vitalDto.Pulse = Val(DirectCast(.FindControl("txtPulse"), HtmlInputText).Value)
                _vitalDto.Respiration = Val(DirectCast(.FindControl("txtResp"), HtmlInputText).Value)
                _vitalDto.SBP = Val(DirectCast(.FindControl("txtSbp"), HtmlInputText).Value)
                _vitalDto.DBP = Val(DirectCast(.FindControl("txtDbp"), HtmlInputText).Value)
                _vitalDto.Weight = Val(DirectCast(.FindControl("txtWeight"), HtmlInputText).Value)
                _vitalDto.Height = Val(DirectCast(.FindControl("txtHeight"), HtmlInputText).Value)
                ' BMI and BSA are saved as typed or as filled on the client. Nothing on the server
                ' derives them from weight and height.
                _vitalDto.BMI = Val(DirectCast(.FindControl("txtBMI"), HtmlInputText).Value)
                _vitalDto.BSA = Val(DirectCast(.FindControl("txtBSA"), HtmlInputText).Value)
            End With

            ' The second and third groups use generic input names. The mapping here (txtComp8 is
            ' HR through txtComp19 is EWS) must match RangeSetting and the edit handlers.
            With rptVitals2.Controls(0).Controls(0)
                _vitalDto.HR = Val(DirectCast(.FindControl("txtComp8"), HtmlInputText).Value)
                _vitalDto.HeadC = Val(DirectCast(.FindControl("txtComp9"), HtmlInputText).Value)
                _vitalDto.BirthWeight = Val(DirectCast(.FindControl("txtComp10"), HtmlInputText).Value)
                _vitalDto.WC = Val(DirectCast(.FindControl("txtComp11"), HtmlInputText).Value)
                _vitalDto.HipC = Val(DirectCast(.FindControl("txtComp12"), HtmlInputText).Value)
                _vitalDto.MidArmC = Val(DirectCast(.FindControl("txtComp13"), HtmlInputText).Value)
                _vitalDto.HeadNeckC = Val(DirectCast(.FindControl("txtComp14"), HtmlInputText).Value)
            End With
            With rptVitals3.Controls(0).Controls(0)
                _vitalDto.SPO2 = Val(DirectCast(.FindControl("txtComp15"), HtmlInputText).Value)
                _vitalDto.CRT = Val(DirectCast(.FindControl("txtComp16"), HtmlInputText).Value)
                _vitalDto.BGLevel = Val(DirectCast(.FindControl("txtComp17"), HtmlInputText).Value)
                _vitalDto.PainScore = Val(DirectCast(.FindControl("txtComp18"), HtmlInputText).Value)
                _vitalDto.EWS = Val(DirectCast(.FindControl("txtComp19"), HtmlInputText).Value)
            End With
            ' The date is parsed only after all inputs are read. A bad VisitDate throws into the
            ' Catch, so nothing is added and the user sees the save-failure message.
            If _genFun.ConvertToDate(Request("VisitDate"), _visitDate, "dd/MM/yyyy") = False Then
                Throw New Exception("Invalid Visit Date")

            End If


            ' Patient, doctor, visit number and status come from the query string, and the user
            ' comes from the session. None of them is checked here before Add.
            _vitalDto.PatientNo = Request("pt_no")
            _vitalDto.DoCode = Request("DoCode")
            _vitalDto.UserCode = Session("UserCode")
            _vitalDto.VisitNo = Request("VisitNo")
            _vitalDto.VisitDate = _visitDate
            _vitalDto.VisitStatus = Request("VisitStatus")

            ' hidMode is "Edit" only after an EditRow command found its row, and hidsSlno and
            ' hidNaCode then hold that row's keys, so Add updates it. On success all three are
            ' cleared, so the next save inserts. If Add returns False, no message is shown and the
            ' steps below still run.
            If hidMode.Value = "Edit" Then
                If _vitalBLL.Add(_vitalDto, hidsSlno.Value, hidNaCode.Value) Then
                    hidMode.Value = ""
                    hidNaCode.Value = ""
                    hidsSlno.Value = ""

                    RunScript("ShowSuccess();NextPage();")

                End If

            Else
                ' This is the insert path, used after CopyRow or with no command at all. The row
                ' keys are passed as empty strings even if the hidden fields still hold values.
                If _vitalBLL.Add(_vitalDto, "", "") Then

                    RunScript("ShowSuccess();NextPage();")
                End If
            End If
            ' Runs after every save attempt that did not throw, whichever branch of Add was taken
            ' and whatever it returned.
            Dim _OpBO As New OpConsultBLL
            _OpBO.UpdateRsltReadyStatus(Request("VisitNo"), Request("DoCode"))

            ' This reads the visit's consult status for the same visit and doctor.
            _dtAppointment = _OpBO.GetReconsultstatus(Request("VisitNo"), Request("DoCode"))
            If Not _dtAppointment Is Nothing AndAlso _dtAppointment.Rows.Count > 0 Then
                ' And and AndAlso share precedence in VB and group left to right, so the "C" and
                ' "Y" comparisons run only when both columns are non-null. For example, VSC_STATUS
                ' "C" with RECONSULT "Y" triggers ChangeReconsultStatus, while "C" with "N" or a
                ' null RECONSULT does nothing.
                If Not IsDBNull(_dtAppointment.Rows(0).Item("VSC_STATUS")) And Not IsDBNull(_dtAppointment.Rows(0).Item("RECONSULT")) AndAlso (_dtAppointment.Rows(0).Item("VSC_STATUS") = "C" And _dtAppointment.Rows(0).Item("RECONSULT") = "Y") Then
                    If Not _OpBO.ChangeReconsultStatus(Request("VisitNo"), Request("Docode")) Then
                        RunScript("ShowError('Error','Unable to update visit status');")
                    End If
                End If
            End If
            ' Rebinding shows the new or updated entry in the repeaters. It also reapplies
            ' RangeSetting, because binding replaces the input controls that carried the range
            ' attributes.
            FillVitals()
            Dim _Dto As New DoctorSettingsDto()
            Dim _SettingsBLL As New SettingsBLL
            ' Doctor settings are read for the session's DoCode, not the DoCode in the query
            ' string used above.
            _Dto = _SettingsBLL.GetDoctorSettings(Session("DoCode"))
            If _Dto.ShowVitalsInRightPanel = "Y" Then
                ' When the doctor shows vitals in a side panel, this clicks a button in the parent
                ' window so that panel reloads. It assumes the page is hosted in a frame whose
                ' parent has that element.
                RunScript("window.parent.$('#btnRefershLabResults').click();")

            End If

            ' Reached only when every step above completed without throwing. On any failure the
            ' Page_Load value "1" remains.
            hdnChanged.Value = "0"

        Catch ex As Exception
            With _genFun
                .AddToLogFile((("Method : " _
                                & (Reflection.MethodBase.GetCurrentMethod.Name _
                                & (" , Exception: " _
                                & (ex.Message & (" Exception Path : " _
                                & Web.HttpContext.Current.Request.RawUrl)))))),
                              ex, "", "")

            End With

            RunScript("ShowError('Error','Failed to Save Vitals.');")

        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Handles the Edit and Copy buttons on a row of the first repeater. Both re-query the visit's
    ''' entries, find the clicked row by its serial number and code, and load all three groups of
    ''' that row into the entry inputs. EditRow also records the row keys so the next save updates
    ''' it. CopyRow clears the mode so the next save inserts a new row with these values.
    ''' </summary>
    Protected Sub rptVitals1_ItemCommand(source As Object,
                                        e As System.Web.UI.WebControls.RepeaterCommandEventArgs) _
        Handles rptVitals1.ItemCommand

        Dim _visitDate As Date
        Try
            Dim _dt As New DataTable
            Dim _dr() As DataRow
            Dim _clsDbFunctions As New ClassDbFunctions

            If e.CommandName = "EditRow" Then
                ' Resets the flag Page_Load set to "1", so loading a row into the inputs does not
                ' count as an unsaved change.
                hdnChanged.Value = "0"
                Dim _NaCode As HtmlInputHidden
                ' The clicked row's NA_CODE is read from its hidden input, and the button's
                ' CommandArgument carries its NA_SLNO. Together they pick one entry.
                _NaCode = CType(rptVitals1.Items(e.Item.ItemIndex).FindControl("hidNaCode"), HtmlInputHidden)
                If _clsDbFunctions.ConvertToDate(Request("VisitDate"), _visitDate, "dd/MM/yyyy") = False Then

                    Exit Sub
                End If

                ' This re-runs the same query FillVitals used for this visit date.
                _dt = _vitalBLL.RetrieveByVisitDate(Request("PT_No"), 5, _visitDate, "", "")
                ' The expression compares both keys as quoted text. For example, CommandArgument
                ' "3" and code "N01" produce " NA_SLNO='3' AND NA_CODE='N01' ". If no row matches,
                ' the array is empty.
                _dr = _dt.Select(" NA_SLNO='" & e.CommandArgument.ToString & "' AND NA_CODE='" & _NaCode.Value & "' ")

                ' When nothing matches, mode and keys are left as they were, and the inputs keep
                ' their posted values.
                If _dr.Length > 0 Then
                    Me.hidMode.Value = "Edit"
                    Me.hidNaCode.Value = _NaCode.Value
                    Me.hidsSlno.Value = e.CommandArgument.ToString
                End If
                If _dr.Length > 0 Then
                    With rptVitals1.Controls(0).Controls(0)
                        ' Zero is shown as a blank input, which matches how btSave_Click stores
                        ' blank as 0. For example, a stored 0 gives "" and 37.2 gives "37.2". Only
                        ' Temperature is also checked for DBNull before the comparison.
                        DirectCast(.FindControl("txtTemp"), HtmlInputText).Value = IIf(IsDBNull(_dr(0)("Temperature")) OrElse _dr(0)("Temperature") = 0, "", _dr(0)("Temperature"))
                        DirectCast(.FindControl("txtPulse"), HtmlInputText).Value = IIf(_dr(0)("Pulse") = 0, "", _dr(0)("Pulse"))
                        DirectCast(.FindControl("txtResp"), HtmlInputText).Value = IIf(_dr(0)("Respiration") = 0, "", _dr(0)("Respiration"))
                        DirectCast(.FindControl("txtSbp"), HtmlInputText).Value = IIf(_dr(0)("SBP") = 0, "", _dr(0)("SBP"))
                        DirectCast(.FindControl("txtDbp"), HtmlInputText).Value = IIf(_dr(0)("DBP") = 0, "", _dr(0)("DBP"))
                        DirectCast(.FindControl("txtWeight"), HtmlInputText).Value = IIf(_dr(0)("Weight") = 0, "", _dr(0)("Weight"))
                        DirectCast(.FindControl("txtHeight"), HtmlInputText).Value = IIf(_dr(0)("Height") = 0, "", _dr(0)("Height"))
                        DirectCast(.FindControl("txtBMI"), HtmlInputText).Value = IIf(_dr(0)("BMI") = 0, "", _dr(0)("BMI"))
                        DirectCast(.FindControl("txtBSA"), HtmlInputText).Value = IIf(_dr(0)("BSA") = 0, "", _dr(0)("BSA"))

                    End With
                End If

                ' The second and third groups are filled too, even though the command came from
                ' the first repeater, because one entry row holds every vital.
                If _dr.Length > 0 Then
                    With rptVitals2.Controls(0).Controls(0)
                        DirectCast(.FindControl("txtComp8"), HtmlInputText).Value = IIf(_dr(0)("HR") = 0, "", _dr(0)("HR"))
                        DirectCast(.FindControl("txtComp9"), HtmlInputText).Value = IIf(_dr(0)("HEADC") = 0, "", _dr(0)("HEADC"))
                        DirectCast(.FindControl("txtComp10"), HtmlInputText).Value = IIf(_dr(0)("BirthWeight") = 0, "", _dr(0)("BirthWeight"))
                        DirectCast(.FindControl("txtComp11"), HtmlInputText).Value = IIf(_dr(0)("WaistC") = 0, "", _dr(0)("WaistC"))
                        DirectCast(.FindControl("txtComp12"), HtmlInputText).Value = IIf(_dr(0)("HIPC") = 0, "", _dr(0)("HIPC"))
                        DirectCast(.FindControl("txtComp13"), HtmlInputText).Value = IIf(_dr(0)("MIDARMC") = 0, "", _dr(0)("MIDARMC"))
                        DirectCast(.FindControl("txtComp14"), HtmlInputText).Value = IIf(_dr(0)("HEADNECKC") = 0, "", _dr(0)("HEADNECKC"))
                    End With

                End If
                If _dr.Length > 0 Then
                    With rptVitals3.Controls(0).Controls(0)
                        DirectCast(.FindControl("txtComp15"), HtmlInputText).Value = IIf(_dr(0)("SPO2") = 0, "", _dr(0)("SPO2"))
                        DirectCast(.FindControl("txtComp16"), HtmlInputText).Value = IIf(_dr(0)("CRT") = 0, "", _dr(0)("CRT"))
                        DirectCast(.FindControl("txtComp17"), HtmlInputText).Value = IIf(_dr(0)("BGLEVEL") = 0, "", _dr(0)("BGLEVEL"))
                        DirectCast(.FindControl("txtComp18"), HtmlInputText).Value = IIf(_dr(0)("PAINSCORE") = 0, "", _dr(0)("PAINSCORE"))
                        DirectCast(.FindControl("txtComp19"), HtmlInputText).Value = IIf(_dr(0)("EWS") = 0, "", _dr(0)("EWS"))
                    End With
                End If

            ElseIf e.CommandName = "CopyRow" Then
                ' CopyRow sets hidMode to empty but leaves hidNaCode and hidsSlno as they were.
                ' The insert path in btSave_Click passes empty strings instead of them, so the
                ' copy is saved as a new row.
                hdnChanged.Value = "0"
                Dim _NaCode As HtmlInputHidden
                _NaCode = CType(rptVitals1.Items(e.Item.ItemIndex).FindControl("hidNaCode"), HtmlInputHidden)
                If _clsDbFunctions.ConvertToDate(Request("VisitDate"), _visitDate, "dd/MM/yyyy") = False Then

                    Exit Sub
                End If

                _dt = _vitalBLL.RetrieveByVisitDate(Request("PT_No"), 5, _visitDate, "", "")
                _dr = _dt.Select(" NA_SLNO='" & e.CommandArgument.ToString & "' AND NA_CODE='" & _NaCode.Value & "' ")

                If _dr.Length > 0 Then
                    Me.hidMode.Value = ""
                End If
                If _dr.Length > 0 Then
                    With rptVitals1.Controls(0).Controls(0)
                        DirectCast(.FindControl("txtTemp"), HtmlInputText).Value = IIf(IsDBNull(_dr(0)("Temperature")) OrElse _dr(0)("Temperature") = 0, "", _dr(0)("Temperature"))
                        DirectCast(.FindControl("txtPulse"), HtmlInputText).Value = IIf(_dr(0)("Pulse") = 0, "", _dr(0)("Pulse"))
                        DirectCast(.FindControl("txtResp"), HtmlInputText).Value = IIf(_dr(0)("Respiration") = 0, "", _dr(0)("Respiration"))
                        DirectCast(.FindControl("txtSbp"), HtmlInputText).Value = IIf(_dr(0)("SBP") = 0, "", _dr(0)("SBP"))
                        DirectCast(.FindControl("txtDbp"), HtmlInputText).Value = IIf(_dr(0)("DBP") = 0, "", _dr(0)("DBP"))
                        DirectCast(.FindControl("txtWeight"), HtmlInputText).Value = IIf(_dr(0)("Weight") = 0, "", _dr(0)("Weight"))
                        DirectCast(.FindControl("txtHeight"), HtmlInputText).Value = IIf(_dr(0)("Height") = 0, "", _dr(0)("Height"))
                        DirectCast(.FindControl("txtBMI"), HtmlInputText).Value = IIf(_dr(0)("BMI") = 0, "", _dr(0)("BMI"))
                        DirectCast(.FindControl("txtBSA"), HtmlInputText).Value = IIf(_dr(0)("BSA") = 0, "", _dr(0)("BSA"))

                    End With
                End If

                If _dr.Length > 0 Then
                    With rptVitals2.Controls(0).Controls(0)
                        DirectCast(.FindControl("txtComp8"), HtmlInputText).Value = IIf(_dr(0)("HR") = 0, "", _dr(0)("HR"))
                        DirectCast(.FindControl("txtComp9"), HtmlInputText).Value = IIf(_dr(0)("HEADC") = 0, "", _dr(0)("HEADC"))
                        DirectCast(.FindControl("txtComp10"), HtmlInputText).Value = IIf(_dr(0)("BirthWeight") = 0, "", _dr(0)("BirthWeight"))
                        DirectCast(.FindControl("txtComp11"), HtmlInputText).Value = IIf(_dr(0)("WaistC") = 0, "", _dr(0)("WaistC"))
                        DirectCast(.FindControl("txtComp12"), HtmlInputText).Value = IIf(_dr(0)("HIPC") = 0, "", _dr(0)("HIPC"))
                        DirectCast(.FindControl("txtComp13"), HtmlInputText).Value = IIf(_dr(0)("MIDARMC") = 0, "", _dr(0)("MIDARMC"))
                        DirectCast(.FindControl("txtComp14"), HtmlInputText).Value = IIf(_dr(0)("HEADNECKC") = 0, "", _dr(0)("HEADNECKC"))
                    End With

                End If
                If _dr.Length > 0 Then
                    With rptVitals3.Controls(0).Controls(0)
                        DirectCast(.FindControl("txtComp15"), HtmlInputText).Value = IIf(_dr(0)("SPO2") = 0, "", _dr(0)("SPO2"))
                        DirectCast(.FindControl("txtComp16"), HtmlInputText).Value = IIf(_dr(0)("CRT") = 0, "", _dr(0)("CRT"))
                        DirectCast(.FindControl("txtComp17"), HtmlInputText).Value = IIf(_dr(0)("BGLEVEL") = 0, "", _dr(0)("BGLEVEL"))
                        DirectCast(.FindControl("txtComp18"), HtmlInputText).Value = IIf(_dr(0)("PAINSCORE") = 0, "", _dr(0)("PAINSCORE"))
                        DirectCast(.FindControl("txtComp19"), HtmlInputText).Value = IIf(_dr(0)("EWS") = 0, "", _dr(0)("EWS"))
                    End With
                End If
            End If


        Catch ex As Exception

            Dim _genFun As New GenFunction
            With _genFun
                .AddToLogFile((("Method : " _
               & (Reflection.MethodBase.GetCurrentMethod.Name _
               & (" , Exception: " _
               & (ex.Message & (" Exception Path : " _
               & Web.HttpContext.Current.Request.RawUrl)))))),
             ex, "", "")

            End With
            ' Any failure while loading the row is logged, and the user sees a generic error.
            RunScript("ShowError('Error','Failed to Add/Remove Vitals.');")
        End Try
    End Sub

    ''' <summary>
    ''' Same behaviour as the first repeater's command handler, except that the row's NA_CODE comes
    ''' from this repeater's item. A Finally block also sends script that removes the disabled
    ''' attribute from btSave.
    ''' </summary>
    Protected Sub rptVitals2_ItemCommand(source As Object, e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptVitals2.ItemCommand
        Dim _visitDate As Date
        Try
            Dim _dt As New DataTable
            Dim _dr() As DataRow
            Dim _clsDbFunctions As New ClassDbFunctions

            If e.CommandName = "EditRow" Then
                hdnChanged.Value = "0"
                Dim _NaCode As HtmlInputHidden
                _NaCode = CType(rptVitals2.Items(e.Item.ItemIndex).FindControl("hidNaCode"), HtmlInputHidden)
                If _clsDbFunctions.ConvertToDate(Request("VisitDate"), _visitDate, "dd/MM/yyyy") = False Then

                    Exit Sub
                End If

                _dt = _vitalBLL.RetrieveByVisitDate(Request("PT_No"), 5, _visitDate, "", "")
                ' The keys select the row from the full visit table, not just the rows this
                ' repeater shows, so all groups are loaded.
                _dr = _dt.Select(" NA_SLNO='" & e.CommandArgument.ToString & "' AND NA_CODE='" & _NaCode.Value & "' ")

                If _dr.Length > 0 Then
                    Me.hidMode.Value = "Edit"
                    Me.hidNaCode.Value = _NaCode.Value
                    Me.hidsSlno.Value = e.CommandArgument.ToString
                    With rptVitals1.Controls(0).Controls(0)
                        DirectCast(.FindControl("txtTemp"), HtmlInputText).Value = IIf(IsDBNull(_dr(0)("Temperature")) OrElse _dr(0)("Temperature") = 0, "", _dr(0)("Temperature"))
                        DirectCast(.FindControl("txtPulse"), HtmlInputText).Value = IIf(_dr(0)("Pulse") = 0, "", _dr(0)("Pulse"))
                        DirectCast(.FindControl("txtResp"), HtmlInputText).Value = IIf(_dr(0)("Respiration") = 0, "", _dr(0)("Respiration"))
                        DirectCast(.FindControl("txtSbp"), HtmlInputText).Value = IIf(_dr(0)("SBP") = 0, "", _dr(0)("SBP"))
                        DirectCast(.FindControl("txtDbp"), HtmlInputText).Value = IIf(_dr(0)("DBP") = 0, "", _dr(0)("DBP"))
                        DirectCast(.FindControl("txtWeight"), HtmlInputText).Value = IIf(_dr(0)("Weight") = 0, "", _dr(0)("Weight"))
                        DirectCast(.FindControl("txtHeight"), HtmlInputText).Value = IIf(_dr(0)("Height") = 0, "", _dr(0)("Height"))
                        DirectCast(.FindControl("txtBMI"), HtmlInputText).Value = IIf(_dr(0)("BMI") = 0, "", _dr(0)("BMI"))
                        DirectCast(.FindControl("txtBSA"), HtmlInputText).Value = IIf(_dr(0)("BSA") = 0, "", _dr(0)("BSA"))

                    End With
                    With rptVitals2.Controls(0).Controls(0)
                        DirectCast(.FindControl("txtComp8"), HtmlInputText).Value = IIf(_dr(0)("HR") = 0, "", _dr(0)("HR"))
                        DirectCast(.FindControl("txtComp9"), HtmlInputText).Value = IIf(_dr(0)("HEADC") = 0, "", _dr(0)("HEADC"))
                        DirectCast(.FindControl("txtComp10"), HtmlInputText).Value = IIf(_dr(0)("BirthWeight") = 0, "", _dr(0)("BirthWeight"))
                        DirectCast(.FindControl("txtComp11"), HtmlInputText).Value = IIf(_dr(0)("WaistC") = 0, "", _dr(0)("WaistC"))
                        DirectCast(.FindControl("txtComp12"), HtmlInputText).Value = IIf(_dr(0)("HIPC") = 0, "", _dr(0)("HIPC"))
                        DirectCast(.FindControl("txtComp13"), HtmlInputText).Value = IIf(_dr(0)("MIDARMC") = 0, "", _dr(0)("MIDARMC"))
                        DirectCast(.FindControl("txtComp14"), HtmlInputText).Value = IIf(_dr(0)("HEADNECKC") = 0, "", _dr(0)("HEADNECKC"))
                    End With
                    With rptVitals3.Controls(0).Controls(0)
                        DirectCast(.FindControl("txtComp15"), HtmlInputText).Value = IIf(_dr(0)("SPO2") = 0, "", _dr(0)("SPO2"))
                        DirectCast(.FindControl("txtComp16"), HtmlInputText).Value = IIf(_dr(0)("CRT") = 0, "", _dr(0)("CRT"))
                        DirectCast(.FindControl("txtComp17"), HtmlInputText).Value = IIf(_dr(0)("BGLEVEL") = 0, "", _dr(0)("BGLEVEL"))
                        DirectCast(.FindControl("txtComp18"), HtmlInputText).Value = IIf(_dr(0)("PAINSCORE") = 0, "", _dr(0)("PAINSCORE"))
                        DirectCast(.FindControl("txtComp19"), HtmlInputText).Value = IIf(_dr(0)("EWS") = 0, "", _dr(0)("EWS"))
                    End With
                End If

            ElseIf e.CommandName = "CopyRow" Then
                hdnChanged.Value = "0"
                Dim _NaCode As HtmlInputHidden
                _NaCode = CType(rptVitals2.Items(e.Item.ItemIndex).FindControl("hidNaCode"), HtmlInputHidden)
                If _clsDbFunctions.ConvertToDate(Request("VisitDate"), _visitDate, "dd/MM/yyyy") = False Then

                    Exit Sub
                End If
                _dt = _vitalBLL.RetrieveByVisitDate(Request("PT_No"), 5, _visitDate, "", "")
                _dr = _dt.Select(" NA_SLNO='" & e.CommandArgument.ToString & "' AND NA_CODE='" & _NaCode.Value & "' ")

                If _dr.Length > 0 Then
                    Me.hidMode.Value = ""
                    With rptVitals1.Controls(0).Controls(0)
                        DirectCast(.FindControl("txtTemp"), HtmlInputText).Value = IIf(IsDBNull(_dr(0)("Temperature")) OrElse _dr(0)("Temperature") = 0, "", _dr(0)("Temperature"))
                        DirectCast(.FindControl("txtPulse"), HtmlInputText).Value = IIf(_dr(0)("Pulse") = 0, "", _dr(0)("Pulse"))
                        DirectCast(.FindControl("txtResp"), HtmlInputText).Value = IIf(_dr(0)("Respiration") = 0, "", _dr(0)("Respiration"))
                        DirectCast(.FindControl("txtSbp"), HtmlInputText).Value = IIf(_dr(0)("SBP") = 0, "", _dr(0)("SBP"))
                        DirectCast(.FindControl("txtDbp"), HtmlInputText).Value = IIf(_dr(0)("DBP") = 0, "", _dr(0)("DBP"))
                        DirectCast(.FindControl("txtWeight"), HtmlInputText).Value = IIf(_dr(0)("Weight") = 0, "", _dr(0)("Weight"))
                        DirectCast(.FindControl("txtHeight"), HtmlInputText).Value = IIf(_dr(0)("Height") = 0, "", _dr(0)("Height"))
                        DirectCast(.FindControl("txtBMI"), HtmlInputText).Value = IIf(_dr(0)("BMI") = 0, "", _dr(0)("BMI"))
                        DirectCast(.FindControl("txtBSA"), HtmlInputText).Value = IIf(_dr(0)("BSA") = 0, "", _dr(0)("BSA"))

                    End With
                    With rptVitals2.Controls(0).Controls(0)
                        DirectCast(.FindControl("txtComp8"), HtmlInputText).Value = IIf(_dr(0)("HR") = 0, "", _dr(0)("HR"))
                        DirectCast(.FindControl("txtComp9"), HtmlInputText).Value = IIf(_dr(0)("HEADC") = 0, "", _dr(0)("HEADC"))
                        DirectCast(.FindControl("txtComp10"), HtmlInputText).Value = IIf(_dr(0)("BirthWeight") = 0, "", _dr(0)("BirthWeight"))
                        DirectCast(.FindControl("txtComp11"), HtmlInputText).Value = IIf(_dr(0)("WaistC") = 0, "", _dr(0)("WaistC"))
                        DirectCast(.FindControl("txtComp12"), HtmlInputText).Value = IIf(_dr(0)("HIPC") = 0, "", _dr(0)("HIPC"))
                        DirectCast(.FindControl("txtComp13"), HtmlInputText).Value = IIf(_dr(0)("MIDARMC") = 0, "", _dr(0)("MIDARMC"))
                        DirectCast(.FindControl("txtComp14"), HtmlInputText).Value = IIf(_dr(0)("HEADNECKC") = 0, "", _dr(0)("HEADNECKC"))

                    End With
                    With rptVitals3.Controls(0).Controls(0)
                        DirectCast(.FindControl("txtComp15"), HtmlInputText).Value = IIf(_dr(0)("SPO2") = 0, "", _dr(0)("SPO2"))
                        DirectCast(.FindControl("txtComp16"), HtmlInputText).Value = IIf(_dr(0)("CRT") = 0, "", _dr(0)("CRT"))
                        DirectCast(.FindControl("txtComp17"), HtmlInputText).Value = IIf(_dr(0)("BGLEVEL") = 0, "", _dr(0)("BGLEVEL"))
                        DirectCast(.FindControl("txtComp18"), HtmlInputText).Value = IIf(_dr(0)("PAINSCORE") = 0, "", _dr(0)("PAINSCORE"))
                        DirectCast(.FindControl("txtComp19"), HtmlInputText).Value = IIf(_dr(0)("EWS") = 0, "", _dr(0)("EWS"))
                    End With

                End If
            End If


        Catch ex As Exception

            Dim _genFun As New GenFunction
            With _genFun
                .AddToLogFile((("Method : " _
               & (Reflection.MethodBase.GetCurrentMethod.Name _
               & (" , Exception: " _
               & (ex.Message & (" Exception Path : " _
               & Web.HttpContext.Current.Request.RawUrl)))))),
             ex, "", "")

            End With
            RunScript("ShowError('Error','Failed to Add/Remove Vitals.');")

        Finally
            ' This runs after success, after an exception and after the early Exit Sub on a bad
            ' date. It is registered even when DisableControls has queued a script to disable all
            ' inputs in the same response.
            RunScript("$('#btSave').removeAttr('disabled');")
        End Try

    End Sub


    ''' <summary>
    ''' Same behaviour as the first repeater's command handler, with the row's NA_CODE taken from
    ''' this repeater's item and no Finally block.
    ''' </summary>
    Protected Sub rptVitals3_ItemCommand(source As Object,
                                         e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptVitals3.ItemCommand
        Dim _visitDate As Date
        Try
            Dim _dt As New DataTable
            Dim _dr() As DataRow
            Dim _clsDbFunctions As New ClassDbFunctions

            If e.CommandName = "EditRow" Then
                hdnChanged.Value = "0"
                Dim _NaCode As HtmlInputHidden
                _NaCode = CType(rptVitals3.Items(e.Item.ItemIndex).FindControl("hidNaCode"), HtmlInputHidden)
                If _clsDbFunctions.ConvertToDate(Request("VisitDate"), _visitDate, "dd/MM/yyyy") = False Then

                    Exit Sub
                End If

                _dt = _vitalBLL.RetrieveByVisitDate(Request("PT_No"), 5, _visitDate, "", "")
                _dr = _dt.Select(" NA_SLNO='" & e.CommandArgument.ToString & "' AND NA_CODE='" & _NaCode.Value & "' ")

                If _dr.Length > 0 Then
                    Me.hidMode.Value = "Edit"
                    Me.hidNaCode.Value = _NaCode.Value
                    Me.hidsSlno.Value = e.CommandArgument.ToString
                    With rptVitals1.Controls(0).Controls(0)
                        DirectCast(.FindControl("txtTemp"), HtmlInputText).Value = IIf(IsDBNull(_dr(0)("Temperature")) OrElse _dr(0)("Temperature") = 0, "", _dr(0)("Temperature"))
                        DirectCast(.FindControl("txtPulse"), HtmlInputText).Value = IIf(_dr(0)("Pulse") = 0, "", _dr(0)("Pulse"))
                        DirectCast(.FindControl("txtResp"), HtmlInputText).Value = IIf(_dr(0)("Respiration") = 0, "", _dr(0)("Respiration"))
                        DirectCast(.FindControl("txtSbp"), HtmlInputText).Value = IIf(_dr(0)("SBP") = 0, "", _dr(0)("SBP"))
                        DirectCast(.FindControl("txtDbp"), HtmlInputText).Value = IIf(_dr(0)("DBP") = 0, "", _dr(0)("DBP"))
                        DirectCast(.FindControl("txtWeight"), HtmlInputText).Value = IIf(_dr(0)("Weight") = 0, "", _dr(0)("Weight"))
                        DirectCast(.FindControl("txtHeight"), HtmlInputText).Value = IIf(_dr(0)("Height") = 0, "", _dr(0)("Height"))
                        DirectCast(.FindControl("txtBMI"), HtmlInputText).Value = IIf(_dr(0)("BMI") = 0, "", _dr(0)("BMI"))
                        DirectCast(.FindControl("txtBSA"), HtmlInputText).Value = IIf(_dr(0)("BSA") = 0, "", _dr(0)("BSA"))

                    End With
                    With rptVitals2.Controls(0).Controls(0)
                        DirectCast(.FindControl("txtComp8"), HtmlInputText).Value = IIf(_dr(0)("HR") = 0, "", _dr(0)("HR"))
                        DirectCast(.FindControl("txtComp9"), HtmlInputText).Value = IIf(_dr(0)("HEADC") = 0, "", _dr(0)("HEADC"))
                        DirectCast(.FindControl("txtComp10"), HtmlInputText).Value = IIf(_dr(0)("BirthWeight") = 0, "", _dr(0)("BirthWeight"))
                        DirectCast(.FindControl("txtComp11"), HtmlInputText).Value = IIf(_dr(0)("WaistC") = 0, "", _dr(0)("WaistC"))
                        DirectCast(.FindControl("txtComp12"), HtmlInputText).Value = IIf(_dr(0)("HIPC") = 0, "", _dr(0)("HIPC"))
                        DirectCast(.FindControl("txtComp13"), HtmlInputText).Value = IIf(_dr(0)("MIDARMC") = 0, "", _dr(0)("MIDARMC"))
                        DirectCast(.FindControl("txtComp14"), HtmlInputText).Value = IIf(_dr(0)("HEADNECKC") = 0, "", _dr(0)("HEADNECKC"))
                    End With
                    With rptVitals3.Controls(0).Controls(0)
                        DirectCast(.FindControl("txtComp15"), HtmlInputText).Value = IIf(_dr(0)("SPO2") = 0, "", _dr(0)("SPO2"))
                        DirectCast(.FindControl("txtComp16"), HtmlInputText).Value = IIf(_dr(0)("CRT") = 0, "", _dr(0)("CRT"))
                        DirectCast(.FindControl("txtComp17"), HtmlInputText).Value = IIf(_dr(0)("BGLEVEL") = 0, "", _dr(0)("BGLEVEL"))
                        DirectCast(.FindControl("txtComp18"), HtmlInputText).Value = IIf(_dr(0)("PAINSCORE") = 0, "", _dr(0)("PAINSCORE"))
                        DirectCast(.FindControl("txtComp19"), HtmlInputText).Value = IIf(_dr(0)("EWS") = 0, "", _dr(0)("EWS"))
                    End With
                End If

            ElseIf e.CommandName = "CopyRow" Then
                hdnChanged.Value = "0"
                Dim _NaCode As HtmlInputHidden
                _NaCode = CType(rptVitals3.Items(e.Item.ItemIndex).FindControl("hidNaCode"), HtmlInputHidden)
                If _clsDbFunctions.ConvertToDate(Request("VisitDate"), _visitDate, "dd/MM/yyyy") = False Then

                    Exit Sub
                End If
                _dt = _vitalBLL.RetrieveByVisitDate(Request("PT_No"), 5, _visitDate, "", "")
                _dr = _dt.Select(" NA_SLNO='" & e.CommandArgument.ToString & "' AND NA_CODE='" & _NaCode.Value & "' ")

                If _dr.Length > 0 Then
                    Me.hidMode.Value = ""
                    With rptVitals1.Controls(0).Controls(0)
                        DirectCast(.FindControl("txtTemp"), HtmlInputText).Value = IIf(IsDBNull(_dr(0)("Temperature")) OrElse _dr(0)("Temperature") = 0, "", _dr(0)("Temperature"))
                        DirectCast(.FindControl("txtPulse"), HtmlInputText).Value = IIf(_dr(0)("Pulse") = 0, "", _dr(0)("Pulse"))
                        DirectCast(.FindControl("txtResp"), HtmlInputText).Value = IIf(_dr(0)("Respiration") = 0, "", _dr(0)("Respiration"))
                        DirectCast(.FindControl("txtSbp"), HtmlInputText).Value = IIf(_dr(0)("SBP") = 0, "", _dr(0)("SBP"))
                        DirectCast(.FindControl("txtDbp"), HtmlInputText).Value = IIf(_dr(0)("DBP") = 0, "", _dr(0)("DBP"))
                        DirectCast(.FindControl("txtWeight"), HtmlInputText).Value = IIf(_dr(0)("Weight") = 0, "", _dr(0)("Weight"))
                        DirectCast(.FindControl("txtHeight"), HtmlInputText).Value = IIf(_dr(0)("Height") = 0, "", _dr(0)("Height"))
                        DirectCast(.FindControl("txtBMI"), HtmlInputText).Value = IIf(_dr(0)("BMI") = 0, "", _dr(0)("BMI"))
                        DirectCast(.FindControl("txtBSA"), HtmlInputText).Value = IIf(_dr(0)("BSA") = 0, "", _dr(0)("BSA"))

                    End With
                    With rptVitals2.Controls(0).Controls(0)
                        DirectCast(.FindControl("txtComp8"), HtmlInputText).Value = IIf(_dr(0)("HR") = 0, "", _dr(0)("HR"))
                        DirectCast(.FindControl("txtComp9"), HtmlInputText).Value = IIf(_dr(0)("HEADC") = 0, "", _dr(0)("HEADC"))
                        DirectCast(.FindControl("txtComp10"), HtmlInputText).Value = IIf(_dr(0)("BirthWeight") = 0, "", _dr(0)("BirthWeight"))
                        DirectCast(.FindControl("txtComp11"), HtmlInputText).Value = IIf(_dr(0)("WaistC") = 0, "", _dr(0)("WaistC"))
                        DirectCast(.FindControl("txtComp12"), HtmlInputText).Value = IIf(_dr(0)("HIPC") = 0, "", _dr(0)("HIPC"))
                        DirectCast(.FindControl("txtComp13"), HtmlInputText).Value = IIf(_dr(0)("MIDARMC") = 0, "", _dr(0)("MIDARMC"))
                        DirectCast(.FindControl("txtComp14"), HtmlInputText).Value = IIf(_dr(0)("HEADNECKC") = 0, "", _dr(0)("HEADNECKC"))

                    End With
                    With rptVitals3.Controls(0).Controls(0)
                        DirectCast(.FindControl("txtComp15"), HtmlInputText).Value = IIf(_dr(0)("SPO2") = 0, "", _dr(0)("SPO2"))
                        DirectCast(.FindControl("txtComp16"), HtmlInputText).Value = IIf(_dr(0)("CRT") = 0, "", _dr(0)("CRT"))
                        DirectCast(.FindControl("txtComp17"), HtmlInputText).Value = IIf(_dr(0)("BGLEVEL") = 0, "", _dr(0)("BGLEVEL"))
                        DirectCast(.FindControl("txtComp18"), HtmlInputText).Value = IIf(_dr(0)("PAINSCORE") = 0, "", _dr(0)("PAINSCORE"))
                        DirectCast(.FindControl("txtComp19"), HtmlInputText).Value = IIf(_dr(0)("EWS") = 0, "", _dr(0)("EWS"))
                    End With
                End If
            End If

        Catch ex As Exception

            Dim _genFun As New GenFunction
            With _genFun
                .AddToLogFile((("Method : " _
               & (Reflection.MethodBase.GetCurrentMethod.Name _
               & (" , Exception: " _
               & (ex.Message & (" Exception Path : " _
               & Web.HttpContext.Current.Request.RawUrl)))))),
             ex, "", "")

            End With
            RunScript("ShowError('Error','Failed to Add/Remove Vitals.');")
        End Try
    End Sub


    ''' <summary>
    ''' Runs once per bound item while FillVitals calls DataBind. Only data rows (Item and
    ''' AlternatingItem) are handled, so the header and footer, where the entry inputs sit, are left
    ''' untouched.
    ''' </summary>
    Protected Sub rptVitals1_ItemDataBound(source As Object, e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles rptVitals1.ItemDataBound

        If e.Item.ItemType = ListItemType.AlternatingItem Or e.Item.ItemType = ListItemType.Item Then
            ' The edit icon stays only when the row's hidDate equals today's date as dd/MM/yyyy in
            ' the invariant culture and hidUser equals the session user. A row entered yesterday,
            ' or by someone else today, loses its edit icon. The copy button is not affected.
            If CType(e.Item.FindControl("hidDate"), HtmlInputHidden).Value = Date.Today.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) And CType(e.Item.FindControl("hidUser"), HtmlInputHidden).Value = Session("UserCode").ToString Then

            Else
                e.Item.FindControl("imgEdit").Visible = False
            End If
            ' A value is shown in red when it, its minimum and its maximum are all above zero and
            ' it lies outside the range. For example, pulse 110 with range 60 to 100 turns red,
            ' and 80 does not. A minimum or maximum of 0, or a value of 0, means no highlighting.
            If Not IsDBNull(CType(e.Item.FindControl("hdnTemp"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnTemp"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnTempMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnTempMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnTemp"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnTempMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnTemp"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnTempMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdTemp"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If
            If Not IsDBNull(CType(e.Item.FindControl("hdnPulse"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnPulse"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnPulseMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnPulseMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnPulse"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnPulseMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnPulse"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnPulseMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdPulse"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If
            If Not IsDBNull(CType(e.Item.FindControl("hdnResp"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnResp"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnRespMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnRespMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnResp"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnRespMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnResp"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnRespMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdResp"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If
            If Not IsDBNull(CType(e.Item.FindControl("hdnSBP"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnSBP"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnSBPMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnSBPMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnSBP"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnSBPMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnSBP"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnSBPMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdSBP"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If
            If Not IsDBNull(CType(e.Item.FindControl("hdnDBP"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnDBP"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnDBPMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnDBPMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnDBP"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnDBPMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnDBP"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnDBPMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdSBP"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If
            If Not IsDBNull(CType(e.Item.FindControl("hdnWeight"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnWeight"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnWeightMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnWeightMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnWeight"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnWeightMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnWeight"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnWeightMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdWeight"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If
            If Not IsDBNull(CType(e.Item.FindControl("hdnHeight"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnHeight"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnHeightMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnHeightMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnHeight"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnHeightMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnHeight"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnHeightMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdHeight"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' This applies the same rules as the first repeater's row handler to the second group: the
    ''' edit icon only for today's entries by the current user, and red text for out-of-range
    ''' values.
    ''' </summary>
    Protected Sub rptVitals2_ItemDataBound(source As Object, e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles rptVitals2.ItemDataBound
        If e.Item.ItemType = ListItemType.AlternatingItem Or e.Item.ItemType = ListItemType.Item Then

            If CType(e.Item.FindControl("hidDate"), HtmlInputHidden).Value = Date.Today.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) And CType(e.Item.FindControl("hidUser"), HtmlInputHidden).Value = Session("UserCode").ToString Then

            Else
                e.Item.FindControl("imgEdit").Visible = False
            End If
            ' Heart rate follows the same rule: red only when the value, minimum and maximum are
            ' all positive and the value falls outside the range.
            If Not IsDBNull(CType(e.Item.FindControl("hdnHR"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnHR"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnHRMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnHRMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnHR"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnHRMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnHR"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnHRMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdHR"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If
            If Not IsDBNull(CType(e.Item.FindControl("hdnHEADC"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnHEADC"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnHEADCMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnHEADCMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnHEADC"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnHEADCMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnHEADC"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnHEADCMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdHeadC"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If
            If Not IsDBNull(CType(e.Item.FindControl("hdnBirthWeight"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnBirthWeight"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnBirthWeightMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnBirthWeightMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnBirthWeight"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnBirthWeightMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnBirthWeight"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnBirthWeightMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdBirthWeight"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If
            If Not IsDBNull(CType(e.Item.FindControl("hdnWaistC"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnWaistC"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnWaistCMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnWaistCMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnWaistC"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnWaistCMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnWaistC"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnWaistCMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdWaistc"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If
            If Not IsDBNull(CType(e.Item.FindControl("hdnHIPC"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnHIPC"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnHIPCMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnHIPCMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnHIPC"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnHIPCMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnHIPC"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnHIPCMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdTHIPC"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If
            If Not IsDBNull(CType(e.Item.FindControl("hdnMIDARMC"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnMIDARMC"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnMIDARMCMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnMIDARMCMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnMIDARMC"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnMIDARMCMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnMIDARMC"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnMIDARMCMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdMidArmC"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If
            If Not IsDBNull(CType(e.Item.FindControl("hdnHEADNECKC"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnHEADNECKC"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnHEADNECKCMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnHEADNECKCMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnHEADNECKC"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnHEADNECKCMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnHEADNECKC"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnHEADNECKCMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdHeadNeckC"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' This applies the same rules as the first repeater's row handler to the third group of
    ''' vitals.
    ''' </summary>
    Protected Sub rptVitals3_ItemDataBound(source As Object, e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles rptVitals3.ItemDataBound
        If e.Item.ItemType = ListItemType.AlternatingItem Or e.Item.ItemType = ListItemType.Item Then

            If CType(e.Item.FindControl("hidDate"), HtmlInputHidden).Value = Date.Today.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) And CType(e.Item.FindControl("hidUser"), HtmlInputHidden).Value = Session("UserCode").ToString Then

            Else
                e.Item.FindControl("imgEdit").Visible = False
            End If
            ' For example, SPO2 92 with a range of 95 to 100 is shown in red. With a stored
            ' minimum of 0, no SPO2 value is ever highlighted.
            If Not IsDBNull(CType(e.Item.FindControl("hdnSPO2"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnSPO2"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnSPO2Min"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnSPO2Max"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnSPO2"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnSPO2Min"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnSPO2"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnSPO2Max"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdSPO2"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If
            If Not IsDBNull(CType(e.Item.FindControl("hdnCRT"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnCRT"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnCRTMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnCRTMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnCRT"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnCRTMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnCRT"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnCRTMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdCRT"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If
            If Not IsDBNull(CType(e.Item.FindControl("hdnBGLEVEL"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnBGLEVEL"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnBGLEVELMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnBGLEVELMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnBGLEVEL"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnBGLEVELMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnBGLEVEL"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnBGLEVELMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdBGLEVEL"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If
            If Not IsDBNull(CType(e.Item.FindControl("hdnPAINSCORE"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnPAINSCORE"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnPAINSCOREMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnPAINSCOREMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnPAINSCORE"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnPAINSCOREMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnPAINSCORE"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnPAINSCOREMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdPainScore"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If
            If Not IsDBNull(CType(e.Item.FindControl("hdnEWS"), HtmlInputHidden).Value) Then
                If Val(CType(e.Item.FindControl("hdnEWS"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnEWSMin"), HtmlInputHidden).Value) > 0 _
                    AndAlso Val(CType(e.Item.FindControl("hdnEWSMax"), HtmlInputHidden).Value) > 0 _
                    AndAlso (Val(CType(e.Item.FindControl("hdnEWS"), HtmlInputHidden).Value) < Val(CType(e.Item.FindControl("hdnEWSMin"), HtmlInputHidden).Value) Or Val(CType(e.Item.FindControl("hdnEWS"), HtmlInputHidden).Value) > Val(CType(e.Item.FindControl("hdnEWSMax"), HtmlInputHidden).Value)) Then
                    DirectCast(e.Item.FindControl("tdEWS"), HtmlTableCell).Style.Add("color", "red")
                End If
            End If

        End If
    End Sub

End Class
