<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Experiences_By_Tag.aspx.vb" Inherits="Travelling_Alone.Experiences_By_Tag" %>
<!DOCTYPE html>
<html>
<head><title>Experiences by tag</title></head>
<body>
    <h1>Experiences by tag</h1>
    <p><a href="Warnings_All.aspx">Pick a tag</a> | <a href="Experiences.aspx">Experiences</a></p>
</body>
</html>
