<%@ Page Language="VB" %>
<%-- Stand-in for the records system's sign-in page: it checks no password. It signs in the user it is given
     (Session UserCode, UserName and HoCode) and goes back to ReturnUrl. --%>
<script runat="server">
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
        If Request("UserCode") & "" <> "" Then
            Session("UserCode") = Request("UserCode")
            Session("UserName") = Request("UserName")
            Session("HoCode") = Request("HoCode")
            If Request("ReturnUrl") & "" <> "" Then Response.Redirect(Request("ReturnUrl"))
        End If
    End Sub
</script>
<html>
<body>
    <form method="get">
        <input type="hidden" name="ReturnUrl" value="<%= HttpUtility.HtmlAttributeEncode(Request("ReturnUrl")) %>" />
        User code <input name="UserCode" /> User name <input name="UserName" /> Hospital code <input name="HoCode" />
        <input type="submit" value="Sign in" />
    </form>
</body>
</html>
