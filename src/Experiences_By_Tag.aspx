<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Experiences_By_Tag.aspx.vb" Inherits="Travelling_Alone.Experiences_By_Tag" %>
<!DOCTYPE html>
<html>
<head><title>Experiences by tag</title></head>
<body>
    <h1>Experiences by tag</h1>
    <ul>
        <li><a href="Warnings_All.aspx">Pick a tag</a></li>
        <li><a href="Experiences_Tag.aspx">About tags</a></li>
        <li><a href="Experiences.aspx">Experiences</a></li>
    </ul>
</body>
</html>
