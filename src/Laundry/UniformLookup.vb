Imports System.Collections.Generic
Imports System.Data
Imports System.Web
Imports System.Web.Script.Serialization
Imports System.Web.SessionState
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

' Answers the pickers of the uniform request page: the employees, departments or uniform items
' whose name holds the typed term, as JSON entries for jQuery UI's autocomplete.
Public Class Laundry_UniformLookup
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim genFun As New GenFunction
        genFun.CheckSession()
        Dim term As String = If(context.Request.QueryString("term"), "")
        Dim objBLL As New LaundryBLL
        Dim dt As DataTable
        Select Case context.Request.QueryString("list")
            Case "employee"
                dt = objBLL.GetemployeesForYearlyRequest("", term, "")
            Case "department"
                dt = objBLL.GetDepartments(term)
            Case Else
                dt = objBLL.GetUniformItems(term)
        End Select
        ' Each list gives its code first and its name second.
        Dim entries As New List(Of Dictionary(Of String, String))
        For Each row As DataRow In dt.Rows
            entries.Add(New Dictionary(Of String, String) From {{"id", CStr(row(0))}, {"value", CStr(row(1))}, {"label", row(1) & " (" & row(0) & ")"}})
        Next
        context.Response.ContentType = "application/json"
        context.Response.Write(New JavaScriptSerializer().Serialize(entries))
    End Sub

End Class
