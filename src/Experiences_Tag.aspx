<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Experiences_Tag.aspx.vb" Inherits="Travelling_Alone.Experiences_Tag" %>
<!DOCTYPE html>
<html>
<head><title>Tagged experiences</title></head>
<body>
    <h1>Tagged experiences</h1>
    <ul>
        <li><a href="Warnings_All.aspx">Pick a tag</a></li>
        <li><a href="Experiences_All.aspx">All experiences</a></li>
        <li><a href="Experiences.aspx">Experiences</a></li>
    </ul>
</body>
</html>
