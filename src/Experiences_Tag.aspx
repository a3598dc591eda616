<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Experiences_Tag.aspx.vb" Inherits="Travelling_Alone.Experiences_Tag" %>
<!DOCTYPE html>
<html>
<head><title>Tagged experiences</title></head>
<body>
    <h1>Tagged experiences</h1>
    <p><a href="Warnings_All.aspx">Pick a tag</a> | <a href="Experiences.aspx">Experiences</a></p>
</body>
</html>
