' Stand-in for the full application's sign-in page (signin.aspx), which is not part of this code.
' It asks only for a user name (no password), loads that user's row from the Users table into
' the session and goes back to ReturnUrl.
'
'   GET  /signin.aspx?ReturnUrl=/hosts/host.aspx%3FSortSeed%3D0A   -> the form
'   GET or POST /signin.aspx?user=alice&ReturnUrl=...             -> signed in, redirect to ReturnUrl
Imports System.Web
Imports System.Web.SessionState

Public Class SignInStandIn
    Implements IHttpHandler, IRequiresSessionState

    ' Compared with = True / = False by the page, so these go into the session as Booleans.
    Private Shared ReadOnly BooleanColumns As String() = {"PassiveNode", "ShowPasswordListIDs"}

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim userName As String = If(context.Request("user"), "").Trim()
        Dim returnUrl As String = If(context.Request("ReturnUrl"), "")
        ' Only a path of this site, so the stand-in cannot send anyone elsewhere.
        If Not returnUrl.StartsWith("/") OrElse returnUrl.StartsWith("//") OrElse returnUrl.StartsWith("/\") Then returnUrl = "/"

        If userName = "" Then
            WriteForm(context, returnUrl, "")
            Return
        End If

        Dim users As DataTable = Passwordstate.Db.Query("SELECT * FROM Users WHERE lower(UserID) = lower(?)", userName)
        If users.Rows.Count = 0 Then
            WriteForm(context, returnUrl, "Unknown user '" & userName & "'.")
            Return
        End If

        Dim session As HttpSessionState = context.Session
        Dim row As DataRow = users.Rows(0)
        For Each column As DataColumn In users.Columns
            Dim value As String = row(column).ToString()
            If Array.IndexOf(BooleanColumns, column.ColumnName) >= 0 Then
                session(column.ColumnName) = (value = "True")
            Else
                session(column.ColumnName) = value
            End If
        Next
        ' No licence for remote sites is held here.
        session("RemoteSiteLicensesExpired") = "True"

        context.Response.Redirect(returnUrl, False)
        context.ApplicationInstance.CompleteRequest()
    End Sub

    Private Shared Sub WriteForm(context As HttpContext, returnUrl As String, message As String)
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body>" &
            "<h1>Sign in</h1>" &
            If(message <> "", "<p class=""error"">" & HttpUtility.HtmlEncode(message) & "</p>", "") &
            "<form method=""post"" action=""/signin.aspx"">" &
            "<label>User name <input type=""text"" name=""user"" autofocus></label>" &
            "<input type=""hidden"" name=""ReturnUrl"" value=""" & HttpUtility.HtmlAttributeEncode(returnUrl) & """>" &
            "<button type=""submit"">Sign in</button></form></body></html>")
    End Sub

End Class
