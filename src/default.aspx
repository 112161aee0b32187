<%@ Page Language="C#" %>
<!DOCTYPE html>
<html>
<head>
    <title>Password Policies</title>
    <link href="/styles.css" rel="stylesheet" type="text/css" />
</head>
<body>
    <h2>Password Policies</h2>
</body>
</html>
