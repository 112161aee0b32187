<%@ Page Language="C#" AutoEventWireup="false" Inherits="error_recordnotfound" %>
<!DOCTYPE html>
<html>
<head>
    <title>Record Not Found</title>
    <link href="/styles.css" rel="stylesheet" type="text/css" />
</head>
<body>
    <h2>Record Not Found</h2>
    <p>The record you asked for was not found.</p>
    <p><asp:Literal ID="FunctionCall" runat="server" Mode="Encode" /></p>
</body>
</html>
