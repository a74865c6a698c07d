Imports System.Web
Imports System.Web.Script.Serialization
Imports Cylaza.Mediware.CAS.Core

' Answers the page's suggestions as JSON: the departments (kind=department) or the doctors (kind=doctor)
' of the hospital HoCode whose name holds the typed text.
Public Class CallSheduleLookup
    Implements IHttpHandler

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Try
            Dim objdocbll As New NSDoctorCallSheduleBLL
            Dim HoCode As String = context.Request.QueryString("HoCode")
            Dim SearchText As String = If(context.Request.QueryString("text"), "")
            Dim dt As DataTable
            ' Any other kind, including a missing one, lists doctors.
            If context.Request.QueryString("kind") = "department" Then
                dt = objdocbll.GetDepartments(HoCode, SearchText)
            Else
                dt = objdocbll.GetDoctors(HoCode, SearchText)
            End If
            Dim rows As New List(Of Dictionary(Of String, Object))
            ' Each row becomes a dictionary keyed by column name, so the JSON property names are
            ' the SQL aliases: id and name, or code, name and contact.
            For Each dr As DataRow In dt.Rows
                rows.Add(dt.Columns.Cast(Of DataColumn).ToDictionary(Function(c) c.ColumnName, Function(c) dr(c)))
            Next
            context.Response.ContentType = "application/json"
            context.Response.Write(New JavaScriptSerializer().Serialize(rows))
        Catch ex As Exception
            ' On any error the message and the request URL are logged and no JSON is written to
            ' the response.
            Dim objGenFun As New GenFunction()
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & context.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            ' The handler keeps no fields, and each request creates its own BLL, so one instance
            ' can serve many requests.
            Return True
        End Get
    End Property

End Class
