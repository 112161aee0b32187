<%@ Page Language="C#" %>
<!DOCTYPE html>
<html>
<head>
    <title>Access Denied</title>
    <link href="/styles.css" rel="stylesheet" type="text/css" />
</head>
<body>
    <h2>Access Denied</h2>
    <p>You do not hold the security administrator role needed for this page.</p>
</body>
</html>
