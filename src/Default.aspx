<%@ Page Language="VB" %>
<%-- Start page: a stand-in for the larger product's frame and its sign-in. It takes UserCode from its query
     as the signed-in user's code and shows the particulate reporting page with the rest of the query. --%>
<script runat="server">
    Protected FrameUrl As String

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        If Request.QueryString("UserCode") IsNot Nothing Then Session("UserCode") = Request.QueryString("UserCode")
        Dim query As NameValueCollection = HttpUtility.ParseQueryString(Request.QueryString.ToString())
        query.Remove("UserCode")
        FrameUrl = "NS/NSparticulateReporting.aspx?" & query.ToString()
    End Sub
</script>
<!DOCTYPE html>
<html>
<head>
    <title>Particulate Reporting</title>
    <script type="text/javascript">
        var basepath = '<%= HttpUtility.JavaScriptStringEncode(Request.ApplicationPath.TrimEnd("/"c)) %>';
        var gJsVerion = '1';
    </script>
</head>
<body style="margin:0">
    <iframe src="<%= HttpUtility.HtmlAttributeEncode(FrameUrl) %>" style="border:0;width:100%;height:100vh;display:block"></iframe>
</body>
</html>
