Imports System.Text.RegularExpressions
Imports System.Web

Namespace Passwordstate

    Public Class Common

        Private Const DefaultThemeColour As String = "#1F6FB2"

        ''' <summary>
        ''' With nobody signed in, sends the browser to the sign-in page, which comes back to this
        ''' page (path and query) afterwards.
        ''' </summary>
        Public Shared Sub QuerySessionStatus(PagePath As String)
            Dim context As HttpContext = HttpContext.Current
            If Db.CurrentUserID() <> "" Then Return
            Dim returnUrl As String = PagePath
            If String.Equals(context.Request.Url.AbsolutePath, PagePath, StringComparison.OrdinalIgnoreCase) Then
                returnUrl = context.Request.Url.PathAndQuery
            End If
            context.Response.Redirect("/signin.aspx?ReturnUrl=" & HttpUtility.UrlEncode(returnUrl), True)
        End Sub

        ''' <summary>The head's style block: .BaseColor in the theme colour of the Settings table.</summary>
        Public Shared Function ReturnCSSStyling() As String
            Dim table As DataTable = Db.Query("SELECT Value FROM Settings WHERE Name = ?", "ThemeColour")
            Dim colour As String = DefaultThemeColour
            If table.Rows.Count > 0 Then
                Dim saved As String = table.Rows(0)("Value").ToString().Trim()
                If Regex.IsMatch(saved, "^#[0-9A-Fa-f]{3}([0-9A-Fa-f]{3})?$") Then colour = saved
            End If
            Return "<style type=""text/css"">.BaseColor { background-color: " & colour & " !important; color: #fff; }</style>"
        End Function

        ''' <summary>A row in the debug log.</summary>
        Public Shared Sub AddDebugInfoData(Type As String, Message As String, Level As String)
            Db.Execute("INSERT INTO DebugLog (Type, Message, Level, UserID, LoggedAt) VALUES (?, ?, ?, ?, ?)",
                       Type, Message, Level, Db.CurrentUserID(), Db.Stamp(DateTime.Now))
        End Sub

        ''' <summary>True for an HTML file (.htm, .html).</summary>
        Public Shared Function CheckIfHTMLTypeFile(FileName As String) As Boolean
            Dim extension As String = IO.Path.GetExtension(If(FileName, "")).ToLowerInvariant()
            Return extension = ".htm" OrElse extension = ".html"
        End Function

        Public Shared Function GetCurrentDateTime() As DateTime
            Return DateTime.Now
        End Function

        ''' <summary>The documents grid's icon for a file: /images/filetypes/&lt;extension&gt;.png for the known extensions, else generic.png.</summary>
        Public Shared Function ReturnFileTypeImage(FileName As String) As String
            Dim extension As String = IO.Path.GetExtension(If(FileName, "")).TrimStart("."c).ToLowerInvariant()
            Select Case extension
                Case "txt", "htm", "html", "pdf", "doc", "docx", "xls", "xlsx", "csv", "xml", "zip", "png", "jpg", "gif"
                    Return "/images/filetypes/" & extension & ".png"
                Case Else
                    Return "/images/filetypes/generic.png"
            End Select
        End Function

    End Class

End Namespace
