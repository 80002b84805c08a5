<%@ Page Language="VB" %>
<%-- Stand-in for the sign-in of the larger program: puts the hospital, lab and user that the
     person gives into the session, then goes to the parameter screen. --%>
<script runat="server">
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Request.Form("UserCode") IsNot Nothing Then
            Session("HoCode") = Request.Form("HoCode")
            Session("LbCode") = Request.Form("LbCode")
            Session("UserCode") = Request.Form("UserCode")
            Response.Redirect("../src/LabResultParameterscreen.aspx")
        End If
    End Sub
</script>
<html>
<body>
    <form method="post" action="SignIn.aspx">
        Hospital <input name="HoCode" /> Lab <input name="LbCode" /> User <input name="UserCode" />
        <input type="submit" value="Sign in" />
    </form>
</body>
</html>
