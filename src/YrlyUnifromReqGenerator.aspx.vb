' Builds and saves a request made of a header plus per-employee item quantity lines. On first load
' the page fills in today's reference date. btnLoadEmployes binds the selected department's
' employees into the repeater. cmdSave checks the header fields and turns each repeater row with a
' positive quantity and an item code into a numbered detail DTO. It then passes the header and
' those details to LaundryBLL.SaveLLuniformRequestHRHOD. All client-side feedback is sent as
' jQuery script blocks registered through ScriptManager, so it runs only when the postback
' response reaches the browser.
Imports System.Collections.Generic
Imports System.Data
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls


Partial Class Laundry_YrlyUnifromReqGenerator
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Shared helper used for the session check, logging and some script registration; other
    ''' handlers create their own GenFunction instead.
    ''' </summary>
    Dim _genFun As New GenFunction

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Runs on every request, postbacks included, before any control is touched.
        _genFun.CheckSession()

        If Not Page.IsPostBack Then
            Try
                ' The date is written with the invariant culture in dd/MM/yyyy, the same pattern
                ' cmdSave later parses with ConvertToDate, so the default value always
                ' round-trips.
                txtRefDate.Value = Date.Now.Date.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            Catch ex As Exception
                _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Queues scripts that disable four client controls and marks the session key "disabled";
    ''' setBaseControlsEnabled reverses both and resets the key to an empty string.
    ''' </summary>
    Public Sub setBaseControlsDisabled()
        Try
            RunScript("$('#txtDate').attr('disabled', 'disabled');")
            RunScript("$('#RDBHR').attr('disabled', 'disabled');")
            RunScript("$('#RDBHOD').attr('disabled', 'disabled');")
            RunScript("$('#txtHRHOD').attr('disabled', 'disabled');")
            Session("statusBaseControl") = "disabled"
        Catch ex As Exception
            Dim ob As New GenFunction
            ob.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    Public Sub setBaseControlsEnabled()
        Try
            RunScript("$('#txtDate').removeAttr('disabled');")
            RunScript("$('#RDBHR').removeAttr('disabled');")
            RunScript("$('#RDBHOD').removeAttr('disabled');")
            RunScript("$('#txtHRHOD').removeAttr('disabled');")
            Session("statusBaseControl") = ""
        Catch ex As Exception
            Dim ob As New GenFunction
            ob.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' The key is the current time to the second plus a Rnd value. RegisterClientScriptBlock drops
    ''' a second block with the same type and key, so several calls in the same second stay distinct
    ''' only through the random part. When addScriptTag is True the script is wrapped in a
    ''' document-ready handler; no caller here passes True.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag = True Then Script = "$(document).ready(function() {   " & Script & "});"
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & CStr(Rnd(1500)), Script, True)
    End Sub

    Public Sub inittxtHRHOD()
        Try
            ' The selector is a bare identifier rather than a '#id' string, so it depends on the
            ' browser exposing the element id as a global variable.
            RunScript("$(txtHRHOD).val('');")
            RunScript("$(txtHRHOD).focus();")
            RunScript("$(txtHRHOD).click();")
        Catch ex As Exception
            Dim ob As New GenFunction
            ob.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    Public Sub inittxtHRHODsearch()
        Try
            RunScript("$(txthrhodSearch).val('');")
            RunScript("$(txthrhodSearch).focus();")
            RunScript("$(txthrhodSearch).click();")
        Catch ex As Exception
            Dim ob As New GenFunction
            ob.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    Protected Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Try
            ' Closes the dialog in the parent window, so this page is expected to be hosted inside
            ' a frame of that dialog.
            RunScript("window.parent.$('#CallingPageDiv').dialog('close');")
        Catch ex As Exception
            Dim ob As New GenFunction
            ob.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Binding an empty DataTable makes the repeater render no rows, discarding any quantities that
    ''' were entered.
    ''' </summary>
    Private Sub Clear()
        txtRefDate.Value = Date.Now.Date.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        txtName.Value = ""
        HidReqById.Value = ""
        txtDepartment.Value = ""
        hidDepartmentId.Value = ""
        txtRemark.Value = ""
        Dim dt As New DataTable
        RptrequestGenerator.DataSource = dt
        RptrequestGenerator.DataBind()
    End Sub


    Protected Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        Try
            Dim objReqHrHodhdrDto As New LLuniformRequestHRHODhdrDto()
            Dim objReqHrHoddtlDtoList As New List(Of LLuniformRequestHRHODdtlDto)
            Dim objDomain As New Cylaza.Mediware.CAS.Domain.LaundryBLL()
            Dim objfunc As New GenFunction
            Dim ReqDate As DateTime

            ' Each validation failure shows a warning, re-enables btSave and exits before anything
            ' is saved.
            If txtRefDate.Value.Trim.Length <= 0 Then
                objfunc.RunScript(Me, "ShowError('Warning','Reference date cannot be blank ');", True)
                txtRefDate.Focus()
                RunScript("$('#btSave').prop('disabled', false);")
                Exit Sub
            End If
            If txtRefDate.Value <> "" Then
                ' A date that cannot be parsed throws, and the Catch below shows the exception
                ' message to the user.
                If Not objfunc.ConvertToDate(txtRefDate.Value, ReqDate, "dd/MM/yyyy") Then Throw New Exception("Invalid Referance Date")
            End If
            ' Both the visible name and the hidden id must be filled, so typed text with no
            ' selected id is rejected.
            If txtName.Value.Trim.Length <= 0 Or HidReqById.Value.Trim.Length <= 0 Then
                objfunc.RunScript(Me, "ShowError('Warning','Requested by cannot be blank');", True)
                RunScript("$('#btSave').prop('disabled', false);")
                txtName.Focus()
                Exit Sub
            End If
            If txtDepartment.Value.Trim.Length <= 0 Or hidDepartmentId.Value.Trim.Length <= 0 Then
                objfunc.RunScript(Me, "ShowError('Warning','Requested department cannot be blank');", True)
                RunScript("$('#btSave').prop('disabled', false);")
                txtDepartment.Focus()
                Exit Sub
            End If
            objReqHrHodhdrDto.ReferenceDate = ReqDate
            objReqHrHodhdrDto.Remarks = txtRemark.Value.Trim
            objReqHrHodhdrDto.UserCode = CStr(Session("UserCode"))
            objReqHrHodhdrDto.WhetherHRorHOD = cmbType.Value
            objReqHrHodhdrDto.UsercodeHRorHOD = HidReqById.Value.Trim

            Dim index As Integer = 0

            ' Only rows with a positive quantity and an item code are kept, and index advances
            ' only for kept rows. For example, quantities 2, 0 and 3 give serials 1 and 2. Val
            ' returns 0 for text that does not start with a number, so such rows are dropped.
            For Each item As RepeaterItem In RptrequestGenerator.Items
                Dim objsubDto As New LLuniformRequestHRHODdtlDto()
                If Val(CType(item.FindControl("txtQuantity"), HtmlInputText).Value.Trim) > 0 And CType(item.FindControl("hidItemCode"), HtmlInputHidden).Value.Trim.Length > 0 Then
                    index = index + 1
                    objsubDto.ListOrderSerial = index
                    ' Every detail line takes the department from the header's hidden field, not
                    ' from the row.
                    objsubDto.DepartmentCode = hidDepartmentId.Value.Trim
                    objsubDto.EmployeeCode = CType(item.FindControl("hidEmpCode"), HtmlInputHidden).Value
                    objsubDto.ItemCode = CType(item.FindControl("hidItemCode"), HtmlInputHidden).Value
                    objsubDto.Qty = Val(CType(item.FindControl("txtQuantity"), HtmlInputText).Value.Trim)
                    objsubDto.EditMode = True
                    objsubDto.RemoveMode = False
                    objReqHrHoddtlDtoList.Add(objsubDto)
                End If
            Next
            If objReqHrHoddtlDtoList.Count <= 0 Then
                ' The focus target is the generated client id of the first row's quantity box.
                objfunc.RunScript(Me, "ShowError('Warning','No item have quantity grater than zero');$('#RptrequestGenerator_txtQuantity_0').focus();", True)
                RunScript("$('#btSave').prop('disabled', false);")
                Exit Sub
            End If
            objReqHrHodhdrDto.UnfrmRqstList = objReqHrHoddtlDtoList

            ' cmdSave is disabled before the BLL call, and the Finally block always queues the
            ' re-enable script, whether the save succeeds, fails or throws.
            RunScript("$('#cmdSave').attr('disabled', 'disabled');")

            Dim result As Boolean = objDomain.SaveLLuniformRequestHRHOD(objReqHrHodhdrDto)

            If result = True Then

                RunScript("ShowError('Info','Data Saved Successfully');")
                RunScript("$('#btSave').prop('disabled', false);")
                ' Fields are cleared only on success, so after a failed save the user's input
                ' stays for another try.
                Clear()
            Else
                RunScript("ShowError('Error','Error on save');")
                RunScript("$('#btSave').prop('disabled', false);")
            End If
        Catch ex As Exception
            ' JavaScriptStringEncode escapes quotes in the message so it cannot end the JavaScript
            ' string early.
            RunScript("ShowError('Error','" & HttpUtility.JavaScriptStringEncode(ex.Message) & "');")
            Dim ob As New GenFunction
            ob.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        Finally
            RunScript("$('#cmdSave').removeAttr('disabled');")
        End Try


    End Sub

    Protected Sub btnLoadEmployes_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnLoadEmployes.ServerClick
        Try
            Dim dt As New DataTable
            Dim objBLL As New LaundryBLL

            ' Rebinding replaces every repeater row, so quantities already typed are lost when
            ' employees are reloaded.
            dt = objBLL.GetemployeesForYearlyRequest(hidDepartmentId.Value.Trim, "", "")

            RptrequestGenerator.DataSource = dt
            RptrequestGenerator.DataBind()
        Catch ex As Exception
            _genFun.RunScript(Me, "ShowError('Error','failed to load employees ');", True)
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
End Class
