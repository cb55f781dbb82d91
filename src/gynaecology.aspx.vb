Imports System.Web
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core

Partial Class EMR_Gynaecology
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim genFx As GenFunction
        genFx = New GenFunction
        genFx.CheckSession()
        ' Postbacks are skipped because Load runs before the button's Click handler: reloading
        ' here on a postback would overwrite the user's edits with the stored values before
        ' btSave_Click reads the controls. On postbacks the controls keep their values through
        ' view state.
        If Not IsPostBack Then
            LoadGynaecology()
        End If
    End Sub
    ''' <summary>
    ''' Gathers the visit identity from the request and the examination fields from the form into
    ''' two DTOs, and hands both to AntenatalBLL.SaveGynaecology. On success it reloads the form
    ''' from storage, so the page shows what was actually stored. Any exception, including a bad
    ''' visit date, ends in the catch block and shows the generic save-failed message.
    ''' </summary>
    Protected Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        Dim objAntenatal As New AntenatalBLL
        Dim dto As New AntenatalDTO
        Dim objGenFn As New GenFunction
        Dim objOpdBLL As New OpConsultBLL
        Dim opconsuldto As New OpConsultDto
        Dim VisitDate As Date
        Try

            ' Request(...) searches the query string, form, cookies and server variables in that
            ' order. LoadGynaecology reads the same keys (DoCode, VisitNo, pt_no), so saving and
            ' loading address the same visit as long as the page URL is unchanged.
            opconsuldto.DoctorCode = Request("DoCode")
            opconsuldto.VisitSlNo = Request("VisitNo")
            opconsuldto.PatientNo = Request("pt_no")
            opconsuldto.UserCode = Session("UserCode")
            ' The visit date must be in day/month/year order with two-digit day and month. If
            ' parsing fails, the thrown exception goes to the catch below: nothing is saved, the
            ' text "Invalid Visit Date" reaches only the log, and the user sees "Failed to save".
            If objGenFn.ConvertToDate(Request("VisitDate"), VisitDate, "dd/MM/yyyy") = False Then
                Throw New Exception("Invalid Visit Date")
            End If
            opconsuldto.VisitDate = VisitDate
            ' Every single quote is removed from each free-text field before saving. For example,
            ' "patient's" is stored as "patients", and the reload after a successful save shows
            ' the stripped text.
            dto.ANC_GYNBREAST = txtBreast.Value.Replace("'", "")
            dto.ANC_GYNPERABDOMEN = txtPerabdomen.Value.Replace("'", "")

            ' SUI is stored as "A" for absent, "P" for present, and an empty string when neither
            ' radio button is chosen. LoadGynaecology only recognises "A" and "P" after trimming.
            dto.ANC_GYNSUI = IIf(rdoSUIAbsent.Checked = True, "A", IIf(rdoSUIPresent.Checked = True, "P", ""))
            dto.ANC_GYNVULVA = txtVulva.Value.Replace("'", "")
            dto.ANC_GYNVAGINA = txtVigina.Value.Replace("'", "")
            dto.ANC_GYNSPECULAUM = txtPerspeculam.Value.Replace("'", "")
            dto.ANC_GYNVIGINALEXAM = txtPerViginalExam.Value.Replace("'", "")
            dto.ANC_GYNFORCINES = txtForcines.Value.Replace("'", "")
            dto.ANC_GYNDIAGNOSIS = txtDiagnosis.Value.Replace("'", "")
            dto.ANC_GYNSPCOMMENTS = txtSpecialcomments.Value.Replace("'", "")
            dto.ANC_GYNADVICE = txtAdvice.Value.Replace("'", "")
            dto.ANC_GYNFOLLOWUP = txtFollowup.Value.Replace("'", "")
            ' Each checkbox always yields "Y" or "N", so every flag column gets a value on save.
            ' LoadGynaecology treats anything other than an exact "Y" as unchecked.
            dto.ANC_GYNWELLBUILT = IIf(chkWellBuilt.Checked = True, "Y", "N")
            dto.ANC_GYNUnderWeight = IIf(chkUnderWeight.Checked = True, "Y", "N")
            dto.ANC_GYNOverWeight = IIf(chkOverWeight.Checked = True, "Y", "N")
            dto.ANC_GYNObese = IIf(chkObese.Checked = True, "Y", "N")
            dto.ANC_GYNMorbidObese = IIf(chkMorbidObese.Checked = True, "Y", "N")
            dto.ANC_GYNDiabeticDiet = IIf(chkDiabeticDiet.Checked = True, "Y", "N")
            dto.ANC_GYNIronRich = IIf(chkIronRich.Checked = True, "Y", "N")
            dto.ANC_GYNHighProtein = IIf(chkHighProtein.Checked = True, "Y", "N")
            dto.ANC_GYNRenalDiet = IIf(chkRenalDiet.Checked = True, "Y", "N")
            dto.ANC_GYNHighSodium = IIf(chkHighSodium.Checked = True, "Y", "N")
            ' The names differ between control and column here: chkLowCholestrol is stored in
            ' ANC_GYNLowFat, and below chkPCOS is stored in ANC_GYNPCODiet. The load code uses the
            ' same pairing, so any change must be made in both places.
            dto.ANC_GYNLowFat = IIf(chkLowCholestrol.Checked = True, "Y", "N")
            dto.ANC_GYNLowPurine = IIf(chkLowPurine.Checked = True, "Y", "N")
            dto.ANC_GYNPCODiet = IIf(chkPCOS.Checked = True, "Y", "N")
            ' Only a True return counts as success. A False return shows the same message as an
            ' exception, but nothing is logged.
            If objAntenatal.SaveGynaecology(opconsuldto, dto) = True Then
                objGenFn.RunScript(Me, "ShowError('Info','Data Saved Successfully');", False)
                ' The reload goes through the same lookup as the first page load. The displayed
                ' data therefore comes from whichever consultation LoadGynaecology resolves, and
                ' that consultation may differ from the doctor's own.
                LoadGynaecology()
            Else
                objGenFn.RunScript(Me, "ShowError('Error','Failed to save');", False)
            End If
        Catch ex As Exception
            ' The log entry names the current method through reflection, which yields
            ' "btSave_Click". It also records the exception message and the raw request URL, so
            ' the visit and patient values can be recovered from the query string.
            objGenFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            objGenFn.RunScript(Me, "ShowError('Error','Failed to save');", False)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the form from the notes of one consultation, chosen in up to two steps. It first looks
    ''' up the consultation of the requesting doctor (DoCode). If that consultation is missing, or
    ''' has no notes row, it looks again using every doctor in that doctor's department. Only the
    ''' first notes row is used, and the field mapping is repeated identically in three places.
    ''' </summary>
    Sub LoadGynaecology()
        Dim objAntenatal As New AntenatalBLL
        Dim objOpdBLL As New OpConsultBLL
        Dim objdiagnosisBLL As New DiagnosisBLL
        Dim opconsuldto As New Cylaza.Mediware.CAS.Core.OpConsultDto
        Dim dt As New DataTable
        Dim dtComplaint As New DataTable
        Dim dtExamination As New DataTable
        Dim objGenFn As New GenFunction
        Dim drNotes As DataRow
        Try
            Dim objDoctorSettings As New SettingsBLL
            Dim objDtoeDoctorSettings As New DoctorSettingsDto
            ' The doctor settings are fetched before either lookup, but only DepartmentCode is
            ' used, and only on the department fallback paths.
            objDtoeDoctorSettings = objDoctorSettings.GetDoctorSettings(Request("DoCode"))
            ' The first lookup passes the single requesting doctor's code with "N". The fallback
            ' lookups pass a joined list of codes with "Y".
            opconsuldto = objOpdBLL.GetOpConsultation(Request("VisitNo"), Request("pt_no"), Request("DoCode"), "N")
            ' An OpnKey above zero is the only test for whether a consultation was found. A key of
            ' zero or below sends control to the department fallback further down.
            If opconsuldto.OpnKey > 0 Then
                ' The notes are fetched by key alone: the other filters are passed as empty
                ' strings and DateTime.MinValue. Only the first row of the result is read.
                dt = objAntenatal.LoadAntenatalNotes(opconsuldto.OpnKey, "", "", DateTime.MinValue, DateTime.MinValue, "")
                ' The hidden OPN key is set only on this path, where the doctor's own consultation
                ' exists. The fallback paths leave it unchanged.
                hidOPNKey.Value = opconsuldto.OpnKey
                If dt.Rows.Count > 0 Then
                    drNotes = dt.Rows(0)
                    txtBreast.Value = drNotes("ANC_GYNBREAST").ToString
                    txtPerabdomen.Value = drNotes("ANC_GYNPERABDOMEN").ToString
                    ' The radio buttons are only ever switched on, never cleared. A stored value
                    ' other than "A" or "P" leaves both buttons as they already were, whereas the
                    ' checkboxes below are set explicitly either way.
                    If drNotes("ANC_GYNSUI").ToString.Trim = "A" Then rdoSUIAbsent.Checked = True
                    If drNotes("ANC_GYNSUI").ToString.Trim = "P" Then rdoSUIPresent.Checked = True
                    txtVulva.Value = drNotes("ANC_GYNVULVA").ToString
                    txtVigina.Value = drNotes("ANC_GYNVAGINA").ToString
                    txtPerspeculam.Value = drNotes("ANC_GYNSPECULAUM").ToString
                    txtPerViginalExam.Value = drNotes("ANC_GYNVIGINALEXAM").ToString
                    txtForcines.Value = drNotes("ANC_GYNFORCINES").ToString
                    txtDiagnosis.Value = drNotes("ANC_GYNDIAGNOSIS").ToString
                    txtSpecialcomments.Value = drNotes("ANC_GYNSPCOMMENTS").ToString
                    txtAdvice.Value = drNotes("ANC_GYNADVICE").ToString
                    txtFollowup.Value = drNotes("ANC_GYNFOLLOWUP").ToString
                    ' Each flag is compared with an exact "Y": no trimming and no case folding. A
                    ' lower-case "y" or a DBNull therefore shows as unchecked.
                    If drNotes("ANC_GYNWELLBUILT").ToString = "Y" Then chkWellBuilt.Checked = True Else chkWellBuilt.Checked = False
                    If drNotes("ANC_GYNUnderWeight").ToString = "Y" Then chkUnderWeight.Checked = True Else chkUnderWeight.Checked = False
                    If drNotes("ANC_GYNOverWeight").ToString = "Y" Then chkOverWeight.Checked = True Else chkOverWeight.Checked = False
                    If drNotes("ANC_GYNObese").ToString = "Y" Then chkObese.Checked = True Else chkObese.Checked = False
                    If drNotes("ANC_GYNMorbidObese").ToString = "Y" Then chkMorbidObese.Checked = True Else chkMorbidObese.Checked = False
                    If drNotes("ANC_GYNDiabeticDiet").ToString = "Y" Then chkDiabeticDiet.Checked = True Else chkDiabeticDiet.Checked = False
                    If drNotes("ANC_GYNIronRich").ToString = "Y" Then chkIronRich.Checked = True Else chkIronRich.Checked = False
                    If drNotes("ANC_GYNHighProtein").ToString = "Y" Then chkHighProtein.Checked = True Else chkHighProtein.Checked = False
                    If drNotes("ANC_GYNRenalDiet").ToString = "Y" Then chkRenalDiet.Checked = True Else chkRenalDiet.Checked = False
                    If drNotes("ANC_GYNHighSodium").ToString = "Y" Then chkHighSodium.Checked = True Else chkHighSodium.Checked = False
                    If drNotes("ANC_GYNLowFat").ToString = "Y" Then chkLowCholestrol.Checked = True Else chkLowCholestrol.Checked = False
                    If drNotes("ANC_GYNLowPurine").ToString = "Y" Then chkLowPurine.Checked = True Else chkLowPurine.Checked = False
                    If drNotes("ANC_GYNPCODiet").ToString = "Y" Then chkPCOS.Checked = True Else chkPCOS.Checked = False
                Else
                    ' A consultation exists for this doctor but holds no notes. Control falls back
                    ' to a consultation of any doctor in the same department.
                    Dim doctorDto As New Cylaza.Mediware.CAS.Core.DoctorDto
                    Dim doctorBLL As New Cylaza.Mediware.CAS.Domain.DoctorBLL
                    Dim criteria As New Criteria
                    Dim dtDoctor As New DataTable
                    ' The department filter uses the requesting doctor's DepartmentCode from the
                    ' settings loaded at the top.
                    criteria.Add("DP_CODE", "=", objDtoeDoctorSettings.DepartmentCode, "")
                    Dim doctorCodes As String = ""
                    ' The doctor query is also scoped by HoCode from the session, so the candidate
                    ' doctors depend on both the department and the session's HoCode value.
                    dtDoctor = doctorBLL.RetrieveAsDt(criteria, Session("HoCode"))
                    For Each dtRow As DataRow In dtDoctor.Rows
                        ' The codes are joined with a quote-comma-quote separator: D1, D2 and D3
                        ' become D1','D2','D3, with no outer quotes added here. With no rows, the
                        ' string stays empty.
                        If doctorCodes <> "" Then doctorCodes &= "','"
                        doctorCodes &= dtRow("DoCode")
                    Next
                    ' This second lookup passes the whole joined list instead of one code. The
                    ' result replaces opconsuldto, but hidOPNKey is not updated.
                    opconsuldto = objOpdBLL.GetOpConsultation(Request("VisitNo"), Request("pt_no"), doctorCodes, "Y")
                    If opconsuldto.OpnKey > 0 Then
                        ' This mapping is a copy of the one above, including the control-to-column
                        ' pairs and the "Y" and "A"/"P" rules. All three copies must stay in step
                        ' with each other and with btSave_Click.
                        dt = objAntenatal.LoadAntenatalNotes(opconsuldto.OpnKey, "", "", DateTime.MinValue, DateTime.MinValue, "")
                        If dt.Rows.Count > 0 Then
                            drNotes = dt.Rows(0)
                            txtBreast.Value = drNotes("ANC_GYNBREAST").ToString
                            txtPerabdomen.Value = drNotes("ANC_GYNPERABDOMEN").ToString
                            If drNotes("ANC_GYNSUI").ToString.Trim = "A" Then rdoSUIAbsent.Checked = True
                            If drNotes("ANC_GYNSUI").ToString.Trim = "P" Then rdoSUIPresent.Checked = True
                            txtVulva.Value = drNotes("ANC_GYNVULVA").ToString
                            txtVigina.Value = drNotes("ANC_GYNVAGINA").ToString
                            txtPerspeculam.Value = drNotes("ANC_GYNSPECULAUM").ToString
                            txtPerViginalExam.Value = drNotes("ANC_GYNVIGINALEXAM").ToString
                            txtForcines.Value = drNotes("ANC_GYNFORCINES").ToString
                            txtDiagnosis.Value = drNotes("ANC_GYNDIAGNOSIS").ToString
                            txtSpecialcomments.Value = drNotes("ANC_GYNSPCOMMENTS").ToString
                            txtAdvice.Value = drNotes("ANC_GYNADVICE").ToString
                            txtFollowup.Value = drNotes("ANC_GYNFOLLOWUP").ToString
                            If drNotes("ANC_GYNWELLBUILT").ToString = "Y" Then chkWellBuilt.Checked = True Else chkWellBuilt.Checked = False
                            If drNotes("ANC_GYNUnderWeight").ToString = "Y" Then chkUnderWeight.Checked = True Else chkUnderWeight.Checked = False
                            If drNotes("ANC_GYNOverWeight").ToString = "Y" Then chkOverWeight.Checked = True Else chkOverWeight.Checked = False
                            If drNotes("ANC_GYNObese").ToString = "Y" Then chkObese.Checked = True Else chkObese.Checked = False
                            If drNotes("ANC_GYNMorbidObese").ToString = "Y" Then chkMorbidObese.Checked = True Else chkMorbidObese.Checked = False
                            If drNotes("ANC_GYNDiabeticDiet").ToString = "Y" Then chkDiabeticDiet.Checked = True Else chkDiabeticDiet.Checked = False
                            If drNotes("ANC_GYNIronRich").ToString = "Y" Then chkIronRich.Checked = True Else chkIronRich.Checked = False
                            If drNotes("ANC_GYNHighProtein").ToString = "Y" Then chkHighProtein.Checked = True Else chkHighProtein.Checked = False
                            If drNotes("ANC_GYNRenalDiet").ToString = "Y" Then chkRenalDiet.Checked = True Else chkRenalDiet.Checked = False
                            If drNotes("ANC_GYNHighSodium").ToString = "Y" Then chkHighSodium.Checked = True Else chkHighSodium.Checked = False
                            If drNotes("ANC_GYNLowFat").ToString = "Y" Then chkLowCholestrol.Checked = True Else chkLowCholestrol.Checked = False
                            If drNotes("ANC_GYNLowPurine").ToString = "Y" Then chkLowPurine.Checked = True Else chkLowPurine.Checked = False
                            If drNotes("ANC_GYNPCODiet").ToString = "Y" Then chkPCOS.Checked = True Else chkPCOS.Checked = False
                        End If
                    End If

                End If
            Else
                ' No consultation exists for the requesting doctor at all. The same department
                ' fallback as above runs: the list is built the same way, the lookup is the same,
                ' and the mapping is the same.
                Dim doctorDto As New Cylaza.Mediware.CAS.Core.DoctorDto
                Dim doctorBLL As New Cylaza.Mediware.CAS.Domain.DoctorBLL
                Dim criteria As New Criteria
                Dim dtDoctor As New DataTable
                criteria.Add("DP_CODE", "=", objDtoeDoctorSettings.DepartmentCode, "")
                Dim doctorCodes As String = ""
                dtDoctor = doctorBLL.RetrieveAsDt(criteria, Session("HoCode"))
                For Each dtRow As DataRow In dtDoctor.Rows
                    If doctorCodes <> "" Then doctorCodes &= "','"
                    doctorCodes &= dtRow("DoCode")
                Next
                ' If this lookup also finds nothing, or its notes table is empty, the form keeps
                ' its current values. On a first load those are the defaults from the page markup.
                opconsuldto = objOpdBLL.GetOpConsultation(Request("VisitNo"), Request("pt_no"), doctorCodes, "Y")
                If opconsuldto.OpnKey > 0 Then
                    dt = objAntenatal.LoadAntenatalNotes(opconsuldto.OpnKey, "", "", DateTime.MinValue, DateTime.MinValue, "")
                    If dt.Rows.Count > 0 Then
                        drNotes = dt.Rows(0)
                        txtBreast.Value = drNotes("ANC_GYNBREAST").ToString
                        txtPerabdomen.Value = drNotes("ANC_GYNPERABDOMEN").ToString
                        If drNotes("ANC_GYNSUI").ToString.Trim = "A" Then rdoSUIAbsent.Checked = True
                        If drNotes("ANC_GYNSUI").ToString.Trim = "P" Then rdoSUIPresent.Checked = True
                        txtVulva.Value = drNotes("ANC_GYNVULVA").ToString
                        txtVigina.Value = drNotes("ANC_GYNVAGINA").ToString
                        txtPerspeculam.Value = drNotes("ANC_GYNSPECULAUM").ToString
                        txtPerViginalExam.Value = drNotes("ANC_GYNVIGINALEXAM").ToString
                        txtForcines.Value = drNotes("ANC_GYNFORCINES").ToString
                        txtDiagnosis.Value = drNotes("ANC_GYNDIAGNOSIS").ToString
                        txtSpecialcomments.Value = drNotes("ANC_GYNSPCOMMENTS").ToString
                        txtAdvice.Value = drNotes("ANC_GYNADVICE").ToString
                        txtFollowup.Value = drNotes("ANC_GYNFOLLOWUP").ToString
                        If drNotes("ANC_GYNWELLBUILT").ToString = "Y" Then chkWellBuilt.Checked = True Else chkWellBuilt.Checked = False
                        If drNotes("ANC_GYNUnderWeight").ToString = "Y" Then chkUnderWeight.Checked = True Else chkUnderWeight.Checked = False
                        If drNotes("ANC_GYNOverWeight").ToString = "Y" Then chkOverWeight.Checked = True Else chkOverWeight.Checked = False
                        If drNotes("ANC_GYNObese").ToString = "Y" Then chkObese.Checked = True Else chkObese.Checked = False
                        If drNotes("ANC_GYNMorbidObese").ToString = "Y" Then chkMorbidObese.Checked = True Else chkMorbidObese.Checked = False
                        If drNotes("ANC_GYNDiabeticDiet").ToString = "Y" Then chkDiabeticDiet.Checked = True Else chkDiabeticDiet.Checked = False
                        If drNotes("ANC_GYNIronRich").ToString = "Y" Then chkIronRich.Checked = True Else chkIronRich.Checked = False
                        If drNotes("ANC_GYNHighProtein").ToString = "Y" Then chkHighProtein.Checked = True Else chkHighProtein.Checked = False
                        If drNotes("ANC_GYNRenalDiet").ToString = "Y" Then chkRenalDiet.Checked = True Else chkRenalDiet.Checked = False
                        If drNotes("ANC_GYNHighSodium").ToString = "Y" Then chkHighSodium.Checked = True Else chkHighSodium.Checked = False
                        If drNotes("ANC_GYNLowFat").ToString = "Y" Then chkLowCholestrol.Checked = True Else chkLowCholestrol.Checked = False
                        If drNotes("ANC_GYNLowPurine").ToString = "Y" Then chkLowPurine.Checked = True Else chkLowPurine.Checked = False
                        If drNotes("ANC_GYNPCODiet").ToString = "Y" Then chkPCOS.Checked = True Else chkPCOS.Checked = False
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure in the lookups or in reading the notes, such as a missing column in the
            ' notes row, is logged under the name "LoadGynaecology". The form may then be only
            ' partly filled when the load-failed message appears.
            objGenFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            objGenFn.RunScript(Me, "ShowError('Error','Failed to load');", False)
        End Try
    End Sub
End Class
