<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Experiences.aspx.vb" Inherits="Travelling_Alone.Experiences" %>
<!DOCTYPE html>
<html>
<head><title>Experiences</title></head>
<body>
    <h1>Experiences</h1>
    <ul>
        <li><a href="Experiences_All.aspx">All experiences</a></li>
        <li><a href="Experiences_By_Tag.aspx">Experiences by tag</a></li>
        <li><a href="Experiences_Tag.aspx">Tagged experiences</a></li>
        <li><a href="Warnings_All.aspx">Warnings and everything by tag</a></li>
        <li><a href="Edit_Profile.aspx">Edit your profile</a></li>
    </ul>
</body>
</html>
